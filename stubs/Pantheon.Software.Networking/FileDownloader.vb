' Stand-in for the outside library Pantheon.Software.Networking: FileDownloader hands the download to System.Net.WebClient.
Imports System.ComponentModel
Imports System.Net

Namespace Pantheon.Software.Networking

    Public Class FileDownloadCompletedEventArgs
        Inherits EventArgs
    End Class

    Public Class FileDownloadProgressChangedEventArgs
        Inherits EventArgs
        Public Property ProgressPercentage As Integer
    End Class

    Public Class FileDownloader

        Public Event DownloadCompleted(sender As Object, e As FileDownloadCompletedEventArgs)
        Public Event DownloadProgressChanged(sender As Object, e As FileDownloadProgressChangedEventArgs)

        ''' <summary>
        ''' Downloads url into folder under the url's own file name, raising progress while the
        ''' form keeps painting, and returns once the file is written; a failed download throws.
        ''' </summary>
        Public Sub Download(url As String, folder As String)
            Dim done As AsyncCompletedEventArgs = Nothing
            Using wc As New WebClient
                AddHandler wc.DownloadProgressChanged, Sub(s, e) RaiseEvent DownloadProgressChanged(Me, New FileDownloadProgressChangedEventArgs With {.ProgressPercentage = e.ProgressPercentage})
                AddHandler wc.DownloadFileCompleted, Sub(s, e) done = e
                wc.DownloadFileAsync(New Uri(url), folder & url.Substring(url.LastIndexOf("/"c) + 1))
                Do While done Is Nothing
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                Loop
            End Using
            If done.Error IsNot Nothing Then Throw done.Error
            RaiseEvent DownloadCompleted(Me, New FileDownloadCompletedEventArgs)
        End Sub

    End Class

End Namespace
