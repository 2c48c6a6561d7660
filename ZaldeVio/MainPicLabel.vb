''' <summary>
''' A tile: a picture beside a title on a coloured panel. A click anywhere on the tile raises
''' LabelClicked.
''' </summary>
Public Class MainPicLabel
    Inherits UserControl

    Private WithEvents picBox As New PictureBox
    Private WithEvents lblTitle As New Label

    Public Event LabelClicked()

    Public Sub New()
        picBox.Dock = DockStyle.Left
        picBox.SizeMode = PictureBoxSizeMode.Zoom
        lblTitle.Dock = DockStyle.Fill
        lblTitle.TextAlign = ContentAlignment.MiddleCenter
        ' The label is added first and the picture box last, so the picture box docks first and
        ' takes the left strip, and the label fills the rest.
        Controls.Add(lblTitle)
        Controls.Add(picBox)
        Cursor = Cursors.Hand
    End Sub

    Public Property Title As String
        Get
            Return lblTitle.Text
        End Get
        Set(value As String)
            lblTitle.Text = value
        End Set
    End Property

    Public Property TitleForColor As Color
        Get
            Return lblTitle.ForeColor
        End Get
        Set(value As Color)
            lblTitle.ForeColor = value
        End Set
    End Property

    Public Property PanelBackColor As Color
        Get
            Return lblTitle.BackColor
        End Get
        Set(value As Color)
            ' Both child controls get the colour so the tile looks even; the getter reads it back
            ' from the label.
            lblTitle.BackColor = value
            picBox.BackColor = value
        End Set
    End Property

    Public Property Picture As Image
        Get
            Return picBox.Image
        End Get
        Set(value As Image)
            picBox.Image = value
            ' Setting Nothing hides the picture box, so the title then fills the whole tile.
            picBox.Visible = value IsNot Nothing
        End Set
    End Property

    ''' <summary>
    ''' Clicks on the tile itself, the picture or the title all raise the same event, so the whole
    ''' tile acts as one button.
    ''' </summary>
    Private Sub Tile_Click(sender As Object, e As EventArgs) Handles Me.Click, picBox.Click, lblTitle.Click
        RaiseEvent LabelClicked()
    End Sub
End Class
