Imports System.ComponentModel
Imports System.Net
Imports Pantheon.Software.Networking

Public Class PatternLibrary
    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As EventArgs) Handles Header.BackRequest
        mMain.LoadPage(mMain.States.StartPage)
    End Sub
    Private Sub CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        Common.CloseKosi()
    End Sub
    Private Sub MaxBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then mMain.WindowState = FormWindowState.Normal Else mMain.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub MinBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub
    Private Event LoadCompleted()

    Private Sub PatternLibrary_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblInfo.Text = "Patterns are downloaded straight to Patterns folder in Kosi" & vbCr &
           "They will be available in the Patterns drop down box on the designer screen." & vbCr &
           "PDFs are downloaded to the PDF folder in Kosi and will open after download is complete."
        ' Only the PDF folder is created here, so that a PDF download always has a target folder
        ' to write into.
        If Not IO.Directory.Exists(Common.AppPath + "PDF") Then IO.Directory.CreateDirectory(Common.AppPath + "PDF")
        ' Raising this event at the end of Load means the category list is filled only after the
        ' info text and PDF folder are in place.
        RaiseEvent LoadCompleted()
    End Sub

    Private Sub PatternLibrary_LoadCompleted() Handles Me.LoadCompleted
        'Populate category list
        Dim KV3 As New JalmeriaWebService.KV3WSHub
        ' Display and value members are set before DataSource, so the list shows each category's
        ' Name and SelectedValue returns its ID as soon as data arrives. Binding the data source
        ' raises SelectedValueChanged, which fills the pattern list for the first category.
        CatList.DisplayMember = "Name"
        CatList.ValueMember = "ID"
        CatList.DataSource = KV3.PatternCategories
        ' The download buttons are enabled only once the category list has been bound.
        btnDownloadTxtFile.Enabled = True
        btnDownloadPDF.Enabled = True
    End Sub

    Private Sub CatList_SelectedValueChanged(sender As Object, e As EventArgs) Handles CatList.SelectedValueChanged
        Dim KV3 As New JalmeriaWebService.KV3WSHub
        Dim PatCat As New JalmeriaWebService.PatternCategory
        PatList.DisplayMember = "Name"
        PatList.ValueMember = "ID"
        ' SelectedValue holds the ID chosen through ValueMember and is converted to Integer
        ' implicitly here.
        Dim CatID As Integer = CatList.SelectedValue
        ' Rebinding the pattern list to the chosen category's patterns changes its selection,
        ' which refreshes the detail labels through PatList_SelectedIndexChanged.
        PatList.DataSource = KV3.Patterns(CatID)
    End Sub

    Private Sub PatList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PatList.SelectedIndexChanged
        Dim Pat As JalmeriaWebService.Pattern = PatList.SelectedItem
        ' The selection can be empty while the list is being rebound, so nothing is shown then.
        If Pat Is Nothing Then Exit Sub
        lblName.Text = Pat.Name
        lblForwardDistanceValue.Text = Pat.ForwardDistance.ToString
        lblReverseDistanceValue.Text = Pat.ReverseDistance.ToString
        lblOilPerBoardValue.Text = Pat.OilPerBoard.ToString
        lblForwardOilValue.Text = Pat.ForwardOil.ToString
        lblReverseOilValue.Text = Pat.ReverseOil.ToString
        ' The ratio is rounded to two decimals for display; for example, 3.14159 shows as 3.14.
        lblRatioValue.Text = FormatNumber(Pat.Ratio, 2)
        lblTotalOilValue.Text = Pat.TotalOil.ToString
        lblNotes.Text = Pat.Notes

        Dim KV3 As New JalmeriaWebService.KV3WSHub

    End Sub

    ''' <summary>
    ''' Both download buttons share this one downloader, so its progress and completion events drive
    ''' the same progress bar and balloon for PDF and pattern downloads alike.
    ''' </summary>
    Private WithEvents FD As New FileDownloader


    Private Sub FD_DownloadCompleted(sender As Object, e As FileDownloadCompletedEventArgs) Handles FD.DownloadCompleted
        PBar.Visible = False
        Common.doBalloon("Pattern Download Complete", 3)
    End Sub
    Private Sub FD_DownloadProgressChanged(sender As Object, e As FileDownloadProgressChangedEventArgs) Handles FD.DownloadProgressChanged
        ' ProgressPercentage runs from 0 to 100, which matches the progress bar's range.
        PBar.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Fetches the selected pattern's PDF into the PDF folder, renames it to the pattern's name and
    ''' opens it, unless a PDF with that name is already there.
    ''' </summary>
    Private Sub btnDownloadPDF_Click(sender As Object, e As EventArgs) Handles btnDownloadPDF.Click
        Dim Pat As JalmeriaWebService.Pattern = PatList.SelectedItem
        If Pat Is Nothing Then Exit Sub
        Dim FileName As String = Pat.PDFFileName
        Dim PatternName As String = Pat.Name

        ' The server file name is appended to the base address as is; only the local names below
        ' are checked.
        Dim url As String = "http://www.patternlibrary.example/v3/desen/" + FileName
        Dim file As String = Common.AppPath + "PDF\"
        Dim LocalFileName As String = LocalName(FileName)
        Dim LocalPatternName As String = LocalName(PatternName)
        ' Both names must pass LocalName before anything is fetched. For example, a pattern named
        ' "Sport/House" contains a slash and is rejected with this balloon.
        If LocalFileName.Length = 0 OrElse LocalPatternName.Length = 0 Then
            Common.doBalloon(PatternName & " is not available from this screen," & vbCr & "Try our web site www.patternlibrary.example", 4)
            Exit Sub
        End If

        'start download
        Try
            ' A No answer leaves before the progress bar is shown, so nothing is downloaded.
            If Common.DoQuestionBalloon("Download " & PatternName & " PDF ?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
            PBar.Visible = True
            FD.Download(url, file)
        Catch ex As Exception
            Common.doBalloon(PatternName & " is not available from this screen," & vbCr & "Try our web site www.patternlibrary.example", 4)
            Exit Sub
        End Try

        ' The downloaded file sits under its server name. If a PDF with the pattern's name already
        ' exists, the new copy is deleted and the user is told; otherwise the copy takes the
        ' pattern's name and opens in the default viewer.
        If IO.File.Exists(file + LocalPatternName + ".pdf") Then
            MsgBox("File Already exists")
            IO.File.Delete(file + LocalFileName)
        Else
            My.Computer.FileSystem.RenameFile(file & LocalFileName, LocalPatternName + ".pdf")
            Process.Start(file + LocalPatternName + ".pdf")
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as the PDF button, but writes to the Patterns folder with a .txt
    ''' extension and opens nothing afterwards.
    ''' </summary>
    Private Sub btnDownloadTxtFile_Click(sender As Object, e As EventArgs) Handles btnDownloadTxtFile.Click
        Dim Pat As JalmeriaWebService.Pattern = PatList.SelectedItem
        If Pat Is Nothing Then Exit Sub
        Dim FileName As String = Pat.KOSIFileName
        Dim PatternName As String = Pat.Name

        Dim url As String = "http://www.patternlibrary.example/v3/desen/" + FileName
        Dim file As String = Common.AppPath + "Patterns\"
        Dim LocalFileName As String = LocalName(FileName)
        Dim LocalPatternName As String = LocalName(PatternName)
        If LocalFileName.Length = 0 OrElse LocalPatternName.Length = 0 Then
            Common.doBalloon(PatternName & " is not available from this screen." & vbCr & "Try our web site www.patternlibrary.example", 4)
            Exit Sub
        End If

        'start download
        Try
            If Common.DoQuestionBalloon("Download " & PatternName & " ?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
            PBar.Visible = True
            FD.Download(url, file)
        Catch ex As Exception
            Common.doBalloon(PatternName & " is not available from this screen." & vbCr & "Try our web site www.patternlibrary.example", 4)
            Exit Sub
        End Try

        ' The existing pattern-named .txt file is kept silently, and only the file just downloaded
        ' under its server name is removed.
        If IO.File.Exists(file + LocalPatternName + ".txt") Then
            IO.File.Delete(file + LocalFileName)
        Else
            My.Computer.FileSystem.RenameFile(file & LocalFileName, LocalPatternName + ".txt")
        End If

    End Sub


    ''' <summary>
    ''' This WebClient is separate from FD, but its progress and completion handlers update the same
    ''' progress bar.
    ''' </summary>
    Public WithEvents download As New WebClient

    Private Sub download_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles download.DownloadProgressChanged
        PBar.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' A variant of the text download that uses the WebClient and writes into a Patterns2 folder,
    ''' with no rename step.
    ''' </summary>
    Private Sub DownloadTextFile()
        Dim Pat As JalmeriaWebService.Pattern = PatList.SelectedItem
        Dim FileName As String = Pat.KOSIFileName
        Dim PatternName As String = Pat.Name

        Dim url As String = "http://www.patternlibrary.example/v3/desen/" + FileName
        Dim file As String = Common.AppPath + "Patterns2\"
        Dim LocalFileName As String = LocalName(FileName)
        Dim LocalPatternName As String = LocalName(PatternName)
        If LocalFileName.Length = 0 OrElse LocalPatternName.Length = 0 Then
            Common.doBalloon(PatternName & " is not available from this screen." & vbCr & "Try our web site www.patternlibrary.example", 4)
            Exit Sub
        End If

        'start download
        Try
            If Common.DoQuestionBalloon("Download " & PatternName & " ?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
            PBar.Visible = True
            ' DownloadFileAsync returns at once. Its progress and its end are reported later
            ' through the download_ event handlers below.
            download.DownloadFileAsync(New Uri(url), file)
        Catch ex As Exception
            Common.doBalloon(PatternName & " is not available from this screen." & vbCr & "Try our web site www.patternlibrary.example", 4)
            Exit Sub
        End Try

        ' Only the server-named file is deleted, and only when a pattern-named .txt file already
        ' exists.
        If IO.File.Exists(file + LocalPatternName + ".txt") Then IO.File.Delete(file + LocalFileName)

    End Sub

    Private Sub download_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles download.DownloadFileCompleted
        PBar.Visible = False
        Common.doBalloon("Pattern Download Complete", 3)

    End Sub

    ''' <summary>
    ''' Returns the name unchanged only if it is a plain single file name. It returns empty for null
    ''' or empty input, for any character Path.GetInvalidFileNameChars reports (which includes path
    ''' separators), and for "." or "..". This keeps combined paths inside the target folder.
    ''' </summary>
    Private Shared Function LocalName(ByVal name As String) As String
        If String.IsNullOrEmpty(name) OrElse name.IndexOfAny(IO.Path.GetInvalidFileNameChars()) >= 0 Then Return String.Empty
        If name = "." OrElse name = ".." Then Return String.Empty
        Return name
    End Function

    Private Sub PowerTCP()


    End Sub

End Class
