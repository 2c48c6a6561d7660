' Stand-in for the outside library NineRays.Windows.Forms.Magnetic: ShapeButton and Shape3DButton, clickable buttons drawn as arrow shapes.
Imports System.Drawing.Drawing2D

Namespace NineRays.Windows.Forms.Magnetic

    Public Enum ShapeKinds
        ArrowLeft
        ArrowRight
        LeftArrow
        RightArrow
        Left
        Right
    End Enum

    ''' <summary>How a button's text is drawn: with Enabled, raised (or sunk when Raised is off) by a shadow and a highlight.</summary>
    Public Class Text3D
        Public Sub New(enabled As Boolean, raised As Boolean, shadowColor As Color, highlightColor As Color)
            Me.Enabled = enabled
            Me.Raised = raised
            Me.ShadowColor = shadowColor
            Me.HighlightColor = highlightColor
        End Sub

        Public ReadOnly Property Enabled As Boolean
        Public ReadOnly Property Raised As Boolean
        Public ReadOnly Property ShadowColor As Color
        Public ReadOnly Property HighlightColor As Color
    End Class

    ''' <summary>
    ''' A button drawn as its Shape, filled with FaceColor (darkened while pressed) and outlined in
    ''' ForeColor, with its Text in the middle.
    ''' </summary>
    Public Class ShapeButton
        Inherits Control

        Private mFaceColor As Color = SystemColors.Control
        Private mShape As ShapeKinds
        Private mText3D As Text3D
        Private mPressed As Boolean

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property FaceColor As Color
            Get
                Return mFaceColor
            End Get
            Set(value As Color)
                mFaceColor = value
                Invalidate()
            End Set
        End Property

        Public Property Shape As ShapeKinds
            Get
                Return mShape
            End Get
            Set(value As ShapeKinds)
                mShape = value
                Invalidate()
            End Set
        End Property

        Public Property Text3D As Text3D
            Get
                Return mText3D
            End Get
            Set(value As Text3D)
                mText3D = value
                Invalidate()
            End Set
        End Property

        Protected Overridable Function PressedFace() As Color
            Return Color.FromArgb(96, Color.Black)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            mPressed = e.Button = MouseButtons.Left
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            mPressed = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Outlines as fractions of the box, pointing right; left kinds are mirrored.
            Dim pts As Single()
            Select Case mShape
                Case ShapeKinds.ArrowLeft, ShapeKinds.ArrowRight
                    pts = {0, 0, 1, 0.5, 0, 1}
                Case ShapeKinds.LeftArrow, ShapeKinds.RightArrow
                    pts = {0, 0.25, 0.55, 0.25, 0.55, 0, 1, 0.5, 0.55, 1, 0.55, 0.75, 0, 0.75}
                Case Else
                    pts = {0, 0, 0.75, 0, 1, 0.5, 0.75, 1, 0, 1}
            End Select
            Dim mirror = mShape = ShapeKinds.ArrowLeft OrElse mShape = ShapeKinds.LeftArrow OrElse mShape = ShapeKinds.Left
            Dim w = Width - 3, h = Height - 3
            Dim poly(pts.Length \ 2 - 1) As PointF
            For i = 0 To poly.Length - 1
                poly(i) = New PointF(1 + If(mirror, 1 - pts(2 * i), pts(2 * i)) * w, 1 + pts(2 * i + 1) * h)
            Next
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using b As New SolidBrush(If(mPressed, PressedFace(), mFaceColor)), p As New Pen(If(Enabled, ForeColor, SystemColors.GrayText), 2)
                g.FillPolygon(b, poly)
                g.DrawPolygon(p, poly)
            End Using
            Dim r = ClientRectangle
            Dim f = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak
            If mText3D IsNot Nothing AndAlso mText3D.Enabled AndAlso Enabled Then
                Dim d = If(mText3D.Raised, 1, -1)
                r.Offset(-d, -d)
                TextRenderer.DrawText(g, Text, Font, r, mText3D.HighlightColor, f)
                r.Offset(2 * d, 2 * d)
                TextRenderer.DrawText(g, Text, Font, r, mText3D.ShadowColor, f)
                r = ClientRectangle
            End If
            TextRenderer.DrawText(g, Text, Font, r, If(Enabled, ForeColor, SystemColors.GrayText), f)
        End Sub
    End Class

    ''' <summary>A ShapeButton whose face turns PressedColor while pressed.</summary>
    Public Class Shape3DButton
        Inherits ShapeButton

        Public Property PressedColor As Color = SystemColors.ControlDark

        Protected Overrides Function PressedFace() As Color
            Return PressedColor
        End Function
    End Class

End Namespace
