Imports System.Net.Mail

''' <summary>
''' Mails one saved pattern file as an attachment. The mail server is My.Settings.SmtpServer on port
''' My.Settings.SmtpPort; the sender address is the recipient's own.
''' </summary>
Public Class SendEmail
    Private mPath As String

    Public Sub New(ByVal path As String)
        InitializeComponent()
        mPath = path
        txtSubject.Text = "Pattern: " & IO.Path.GetFileNameWithoutExtension(path)
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        If Trim(txtTo.Text) = "" Then
            Common.doBalloon("Enter an e-mail address", 3)
            Exit Sub
        End If
        Try
            Using Mail As New MailMessage(Trim(txtTo.Text), Trim(txtTo.Text), txtSubject.Text, "The pattern file is attached.")
                Mail.Attachments.Add(New Attachment(mPath))
                Dim Smtp As New SmtpClient(My.Settings.SmtpServer, My.Settings.SmtpPort)
                Smtp.Send(Mail)
            End Using
            Common.doBalloon("E-mail sent", 3)
            Me.Close()
        Catch ex As Exception
            Common.doBalloon("E-mail could not be sent: " & ex.Message, 5)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
