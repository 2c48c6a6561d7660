' Shows the pattern download history kept in Patterns.xml in the application folder, and lets the
' user print or clear it. Loading binds the file's first table to the grid and sorts it; grouping
' collapses the groups. Printing writes the grid rows to PatternHistory.txt and opens that file,
' while clearing deletes the XML after the user confirms.
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Public Class PatternHistory

    Private Sub PatternHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As New DataSet

        ' Without the file the DataSet has no tables, so Tables(0) throws and the empty Catch
        ' leaves the grid unbound.
        If IO.File.Exists(AppPath() & "Patterns.xml") Then
           ds.ReadXml(AppPath() & "Patterns.xml")
        End If

        Try

            grd.Sheets(0).DataSource = ds.Tables(0)

            With grd.Sheets(0)
                .Columns(0).Width = 80
                .Columns(1).Width = 250
                .Columns(2).Width = 300
                ' Sorts on the third column, which the print output labels Date.
                .SortRows(2, False, True)
            End With

        Catch ex As Exception

        End Try

    End Sub

    Private Sub grd_Grouped(sender As Object, e As EventArgs) Handles grd.Grouped
        Dim fps As FpSpread = DirectCast(sender, FpSpread)
        If TypeOf fps.ActiveSheet.Models.Data Is GroupDataModel Then
            Dim groupDataMgr As GroupDataModel = DirectCast(fps.ActiveSheet.Models.Data, GroupDataModel)
            ' Collapses every group header row, so a new grouping starts fully collapsed.
            For i As Integer = 0 To fps.ActiveSheet.RowCount - 1
                If groupDataMgr.IsGroup(i) Then
                    groupDataMgr.GetGroup(i).Expanded = False
                End If
            Next
        End If
    End Sub

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click

        If Common.DoQuestionBalloon("Print Pattern Download History?", "OK") = Windows.Forms.DialogResult.Yes Then

            Dim sTextFile As String = ""

            sTextFile = "PatternHistory.txt"

            Dim SW As System.IO.StreamWriter
            SW = New System.IO.StreamWriter(AppPath() & sTextFile)

            ' Reads cell text from the grid rather than the XML, so the file follows the grid's
            ' current row order.
            For i As Integer = 0 To grd.Sheets(0).Rows.Count - 1
                SW.WriteLine("Program [" & grd.Sheets(0).GetText(i, 0) & "] Name [" & grd.Sheets(0).GetText(i, 1) & "] Date [" & grd.Sheets(0).GetText(i, 2) & "]")
            Next

            SW.Close()
            SW = Nothing

            Diagnostics.Process.Start(AppPath() & sTextFile)
        End If

    End Sub

    Private Sub mnuClearPatternDownloadHistory_Click(sender As Object, e As EventArgs) Handles mnuClearPatternDownloadHistory.Click
        If Common.DoQuestionBalloon("Clear Pattern Download History?  This will be Permanent!", "OK") = Windows.Forms.DialogResult.Yes Then
            ' Deleting the XML makes the clear last, because loading fills the grid only from that
            ' file.
            File.Delete(AppPath() & "Patterns.xml")
            dsP.Clear()
            Me.Close()
        End If
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles CloseBox.Click
        Me.Close()
    End Sub
End Class
