''' <summary>
''' The Kloth Settings dialog. Nothing in the program says what it holds, so it shows its title and
''' a Close button.
''' </summary>
Public Class ClothSettings
    Inherits Form

    Friend WithEvents btnClose As New Button With {.Text = "Close", .Dock = DockStyle.Bottom, .Height = 38, .FlatStyle = FlatStyle.Flat}

    Public Sub New()
        Dim title As New Label With {.Text = "Kloth Settings", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Font = New Font("Segoe UI Semibold", 15.75!, FontStyle.Bold)}
        Controls.Add(title)
        Controls.Add(btnClose)
        BackColor = Color.FromArgb(64, 64, 64)
        ForeColor = Color.White
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(400, 150)
        Text = "Kloth Settings"
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
