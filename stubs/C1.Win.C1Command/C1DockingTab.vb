' Stand-in for the outside library C1.Win.C1Command: C1DockingTab shows one of its C1DockingTabPage pages at a time, with an optional tab strip.
Imports System.ComponentModel

Namespace C1.Win.C1Command

    Public Enum TabStyleEnum
        Classic
    End Enum

    Public Enum VisualStyle
        Custom
        Office2010Black
    End Enum

    ''' <summary>
    ''' A panel whose child controls are its pages, numbered in the order they were added; only the
    ''' selected page is visible. With ShowTabs a strip of page titles on top selects by click.
    ''' </summary>
    Public Class C1DockingTab
        Inherits Panel
        Implements ISupportInitialize

        Private Const StripHeight As Integer = 24
        Private mSelectedIndex As Integer
        Private mShowTabs As Boolean

        Public Sub New()
            ShowTabs = True
        End Sub

        Public Property TabsSpacing As Integer
        Public Property TabStyle As TabStyleEnum
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleBase As VisualStyle

        Public Property SelectedIndex As Integer
            Get
                Return mSelectedIndex
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Controls.Count Then Return
                mSelectedIndex = value
                ShowSelected()
            End Set
        End Property

        Public Property ShowTabs As Boolean
            Get
                Return mShowTabs
            End Get
            Set(value As Boolean)
                mShowTabs = value
                Padding = New Padding(0, If(value, StripHeight, 0), 0, 0)
                Invalidate()
            End Set
        End Property

        Private Sub ShowSelected()
            For i = 0 To Controls.Count - 1
                Controls(i).Visible = i = mSelectedIndex
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            e.Control.Dock = DockStyle.Fill
            ShowSelected()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not mShowTabs OrElse Controls.Count = 0 Then Return
            Dim w = Width \ Controls.Count
            For i = 0 To Controls.Count - 1
                Dim r As New Rectangle(i * w, 0, w - 1, StripHeight - 1)
                Dim page = TryCast(Controls(i), C1DockingTabPage)
                If i = mSelectedIndex Then
                    Using b As New SolidBrush(If(page Is Nothing OrElse page.TabBackColor.IsEmpty, SystemColors.Window, page.TabBackColor))
                        e.Graphics.FillRectangle(b, r)
                    End Using
                End If
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
                TextRenderer.DrawText(e.Graphics, Controls(i).Text, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If mShowTabs AndAlso e.Y < StripHeight AndAlso Controls.Count > 0 Then SelectedIndex = e.X \ (Width \ Controls.Count)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DockingTabPage
        Inherits Panel

        Public Property TabBackColor As Color
    End Class

End Namespace
