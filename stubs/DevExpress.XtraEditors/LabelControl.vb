' Stand-in for the outside library DevExpress.XtraEditors: LabelControl, a clickable label painted from its Appearance.
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        NoBorder
        Simple
    End Enum

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        None
        Horizontal
    End Enum

    Public Enum ImageAlignToText
        None
        LeftCenter
    End Enum

    Public Class LabelControl
        Inherits Label

        Private Shared ReadOnly Tips As New System.Windows.Forms.ToolTip
        Private mAutoSizeMode As LabelAutoSizeMode
        Private mBorderStyle As Global.DevExpress.XtraEditors.Controls.BorderStyles
        Private mToolTip As String

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public Property ImageAlignToText As ImageAlignToText

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return mAutoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                mAutoSizeMode = value
                AutoSize = value <> LabelAutoSizeMode.None
            End Set
        End Property

        ''' <summary>
        ''' Only NoBorder and Simple exist here, and only Simple draws anything; DevExpress offers
        ''' further border styles such as Flat and Style3D.
        ''' </summary>
        Public Shadows Property BorderStyle As Global.DevExpress.XtraEditors.Controls.BorderStyles
            Get
                Return mBorderStyle
            End Get
            Set(value As Global.DevExpress.XtraEditors.Controls.BorderStyles)
                mBorderStyle = value
                Invalidate()
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return mToolTip
            End Get
            Set(value As String)
                mToolTip = value
                Tips.SetToolTip(Me, value)
            End Set
        End Property

        ''' <summary>
        ''' Draws the image (beside the text for LeftCenter, else at Appearance.ImageAlign), the text
        ''' aligned by Appearance.TextOptions, and a Simple border in Appearance.BorderColor.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' Appearance.TextOptions, ImageAlign and BorderColor are applied here whatever
            ' Appearance.Options says, whereas in DevExpress each of these settings only takes
            ' effect while its Use flag is on.
            Dim a = Appearance
            Dim img = a.Image
            Dim r = ClientRectangle
            Dim centre = a.TextOptions.HAlignment = HorzAlignment.Center
            Dim flags = TextFormatFlags.NoPrefix Or TextFormatFlags.VerticalCenter Or
                If(a.TextOptions.WordWrap = WordWrap.Wrap, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine)
            If img IsNot Nothing Then
                Dim p As Point
                If ImageAlignToText = ImageAlignToText.LeftCenter Then
                    Dim w = img.Width + 4 + TextRenderer.MeasureText(Text, Font).Width
                    p = New Point(If(centre, Math.Max(0, (r.Width - w) \ 2), 0), (r.Height - img.Height) \ 2)
                    r = New Rectangle(p.X + img.Width + 4, 0, Math.Max(0, r.Width - p.X - img.Width - 4), r.Height)
                    centre = False
                Else
                    ' ContentAlignment values are 1 << (4 * row + column).
                    Dim k = CInt(Math.Log(CInt(a.ImageAlign), 2))
                    p = New Point((k Mod 4) * (r.Width - img.Width) \ 2, (k \ 4) * (r.Height - img.Height) \ 2)
                End If
                e.Graphics.DrawImage(img, p.X, p.Y, img.Width, img.Height)
            End If
            If centre Then flags = flags Or TextFormatFlags.HorizontalCenter
            TextRenderer.DrawText(e.Graphics, Text, Font, r, If(Enabled, ForeColor, SystemColors.GrayText), flags)
            If mBorderStyle = Global.DevExpress.XtraEditors.Controls.BorderStyles.Simple Then
                ControlPaint.DrawBorder(e.Graphics, ClientRectangle, If(a.BorderColor.IsEmpty, SystemColors.ControlDark, a.BorderColor), ButtonBorderStyle.Solid)
            End If
        End Sub
    End Class

End Namespace
