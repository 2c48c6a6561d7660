' Stand-in for the outside library C1.Win.C1Sizer: C1Sizer and C1SizerLight keep child controls in proportion when their container is resized.
Imports System.ComponentModel

Namespace C1.Win.C1Sizer

    Friend Module Proportions

        ''' <summary>
        ''' Moves and sizes the undocked children of parent by the ratio of its client size to
        ''' oldSize, the client size they were laid out for.
        ''' </summary>
        Friend Sub Proportion(parent As Control, oldSize As Size)
            Dim now = parent.ClientSize
            If oldSize.Width <= 0 OrElse oldSize.Height <= 0 OrElse now.Width <= 0 OrElse now.Height <= 0 OrElse now = oldSize Then Return
            Dim sx = now.Width / oldSize.Width
            Dim sy = now.Height / oldSize.Height
            For Each c As Control In parent.Controls
                If c.Dock = DockStyle.None Then c.SetBounds(CInt(c.Left * sx), CInt(c.Top * sy), CInt(c.Width * sx), CInt(c.Height * sy))
            Next
        End Sub

    End Module

    ''' <summary>
    ''' A container whose children grow and shrink with it once initialisation has ended.
    ''' GridDefinition is kept as given.
    ''' </summary>
    Public Class C1Sizer
        Inherits Panel
        Implements ISupportInitialize

        Private mSize As Size

        Public Property GridDefinition As String

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mSize = Size.Empty
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mSize = ClientSize
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            If Not mSize.IsEmpty Then
                Proportion(Me, mSize)
                mSize = ClientSize
            End If
            MyBase.OnResize(e)
        End Sub

        ' Control.Scale scales the children itself, so they are left alone meanwhile.
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            Dim wasOn = Not mSize.IsEmpty
            mSize = Size.Empty
            MyBase.ScaleControl(factor, specified)
            If wasOn Then mSize = ClientSize
        End Sub
    End Class

    ''' <summary>Scales the children of the controls given to SetAutoResize with their resizes.</summary>
    Public Class C1SizerLight
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mSizes As New Dictionary(Of Control, Size)

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetAutoResize(ctl As Control, value As Boolean)
            RemoveHandler ctl.Resize, AddressOf Resized
            mSizes.Remove(ctl)
            If value Then
                mSizes(ctl) = ctl.ClientSize
                AddHandler ctl.Resize, AddressOf Resized
            End If
        End Sub

        Private Sub Resized(sender As Object, e As EventArgs)
            Dim ctl = DirectCast(sender, Control)
            Proportion(ctl, mSizes(ctl))
            mSizes(ctl) = ctl.ClientSize
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
