''' <summary>
''' Routes the Header control's back, exit, maximize and minimize requests to the mMain form,
''' loading its start page on back and changing its window state on the window buttons.
''' </summary>
Public Class KosiSettings

    Private Sub Header_BackRequest(sender As System.Object, e As System.EventArgs) Handles Header.BackRequest
        mMain.LoadPage(mMain.States.StartPage)
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub

    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        ' Toggles: only a maximized window goes back to Normal, and any other state, Minimized
        ' included, becomes Maximized.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnCheckForUpdates_LabelClicked()

    End Sub

End Class
