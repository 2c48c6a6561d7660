' Stand-in for the outside library DevExpress.XtraEditors: TextEdit, ListBoxControl and XtraUserControl on their Windows Forms twins.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The settings of a TextEdit; its Appearance is the editor's own.</summary>
    Public Class RepositoryItemTextEdit
        Implements ISupportInitialize

        Friend Sub New(owner As Control)
            Appearance = New AppearanceObject(owner)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum HighlightStyle
        Standard
    End Enum

    ''' <summary>
    ''' This TextEdit is a Windows Forms TextBox itself, whereas the DevExpress TextEdit derives
    ''' from its own editor base class and hosts an inner text box.
    ''' </summary>
    Public Class TextEdit
        Inherits TextBox

        Public Sub New()
            Properties = New Repository.RepositoryItemTextEdit(Me)
        End Sub

        Public ReadOnly Property Properties As Repository.RepositoryItemTextEdit
    End Class

    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public Property HighlightedItemStyle As HighlightStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraUserControl
        Inherits UserControl

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
    End Class

End Namespace
