Partial Public Class StandardSkipping
    Inherits System.Windows.Forms.UserControl

    Private Sub lblStep7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStep7.Click
        ' The direction being edited is the one whose button is LightYellow. Each direction is
        ' tested separately, so if both were yellow, both would be updated.
        If btnLeftToRight.BackColor = Color.LightYellow Then
            ' Steps cannot be chosen while the grid for this direction is disabled. Once a step is
            ' chosen, the ±1 and ±10 buttons are enabled.
            If grdLeftToRight.Enabled = False Then Exit Sub
            lblStep1.BackColor = Color.Transparent
            lblStep1.ForeColor = Color.White
            lblStep2.BackColor = Color.Transparent
            lblStep2.ForeColor = Color.White
            lblStep7.BackColor = Color.LightYellow
            lblStep7.ForeColor = Color.Black
            lblStep8.BackColor = Color.Transparent
            lblStep8.ForeColor = Color.White
            lblStep1Value.BackColor = Color.Transparent
            lblStep1Value.ForeColor = Color.White
            lblStep2Value.BackColor = Color.Transparent
            lblStep2Value.ForeColor = Color.White
            lblStep7Value.BackColor = Color.LightYellow
            lblStep7Value.ForeColor = Color.Black
            lblStep8Value.BackColor = Color.Transparent
            lblStep8Value.ForeColor = Color.White
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True
            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
        End If
        ' This is a separate If rather than ElseIf, so it runs even after the left-to-right branch
        ' has run.
        If btnRightToLeft.BackColor = Color.LightYellow Then
            If grdRightToLeft.Enabled = False Then Exit Sub
            lblStep1.BackColor = Color.Transparent
            lblStep1.ForeColor = Color.White
            lblStep2.BackColor = Color.Transparent
            lblStep2.ForeColor = Color.White
            lblStep7.BackColor = Color.LightYellow
            lblStep7.ForeColor = Color.Black
            lblStep8.BackColor = Color.Transparent
            lblStep8.ForeColor = Color.White
            lblStep1Value.BackColor = Color.Transparent
            lblStep1Value.ForeColor = Color.White
            lblStep2Value.BackColor = Color.Transparent
            lblStep2Value.ForeColor = Color.White
            lblStep7Value.BackColor = Color.LightYellow
            lblStep7Value.ForeColor = Color.Black
            lblStep8Value.BackColor = Color.Transparent
            lblStep8Value.ForeColor = Color.White
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True
            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
        End If
    End Sub
    Private Sub lblStep8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStep8.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            If grdLeftToRight.Enabled = False Then Exit Sub
            lblStep1.BackColor = Color.Transparent
            lblStep1.ForeColor = Color.White
            lblStep2.BackColor = Color.Transparent
            lblStep2.ForeColor = Color.White
            lblStep7.BackColor = Color.Transparent
            lblStep7.ForeColor = Color.White
            lblStep8.BackColor = Color.LightYellow
            lblStep8.ForeColor = Color.Black
            lblStep1Value.BackColor = Color.Transparent
            lblStep1Value.ForeColor = Color.White
            lblStep2Value.BackColor = Color.Transparent
            lblStep2Value.ForeColor = Color.White
            lblStep7Value.BackColor = Color.Transparent
            lblStep7Value.ForeColor = Color.White
            lblStep8Value.BackColor = Color.LightYellow
            lblStep8Value.ForeColor = Color.Black
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True
            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            If grdRightToLeft.Enabled = False Then Exit Sub
            lblStep1.BackColor = Color.Transparent
            lblStep1.ForeColor = Color.White
            lblStep2.BackColor = Color.Transparent
            lblStep2.ForeColor = Color.White
            lblStep7.BackColor = Color.Transparent
            lblStep7.ForeColor = Color.White
            lblStep8.BackColor = Color.LightYellow
            lblStep8.ForeColor = Color.Black
            lblStep1Value.BackColor = Color.Transparent
            lblStep1Value.ForeColor = Color.White
            lblStep2Value.BackColor = Color.Transparent
            lblStep2Value.ForeColor = Color.White
            lblStep7Value.BackColor = Color.Transparent
            lblStep7Value.ForeColor = Color.White
            lblStep8Value.BackColor = Color.LightYellow
            lblStep8Value.ForeColor = Color.Black
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True
            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
        End If
    End Sub
    Private Sub SetValuesFromGrid(ByVal grd As FarPoint.Win.Spread.FpSpread)
        Try
            Dim row As Integer = grd.ActiveSheet.ActiveRowIndex
            lblStartLane.Text = GetStartLane(grd.ActiveSheet.GetText(grd.ActiveSheet.ActiveRowIndex, 0))
            lblEndLane.Text = GetEndLane(grd.ActiveSheet.GetText(grd.ActiveSheet.ActiveRowIndex, 0))
            lblStep1Value.Text = grd.ActiveSheet.GetText(row, 1)
            ' One unit is 0.31 inches and one inch is 2.54 cm. For example, 100 units gives 31.00
            ' inches and 78.74 cm.
            lblStep1ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(row, 1)) * 0.31, 2)
            lblStep1ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(row, 1)) * 0.31 * 2.54, 2)

            lblStep2Value.Text = grd.ActiveSheet.GetText(row, 2)
            lblStep2ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(row, 2)) * 0.31, 2)
            lblStep2ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(row, 2)) * 0.31 * 2.54, 2)

            lblStep7Value.Text = grd.ActiveSheet.GetText(row, 3)
            lblStep7ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(row, 3)) * 0.31, 2)
            lblStep7ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(row, 3)) * 0.31 * 2.54, 2)

            lblStep8Value.Text = grd.ActiveSheet.GetText(row, 4)
            lblStep8ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(row, 4)) * 0.31, 2)
            lblStep8ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(row, 4)) * 0.31 * 2.54, 2)
        Catch ex As Exception
            doBalloon("This is Not a Lane To  Lane File!", 4)
            If grd Is grdLeftToRight Then
                dsLeftToRight.Tables("System").Clear()
                grd.DataSource = dsLeftToRight.Tables("System")
                ' Rebinding the DataSource resets the sheet, so the grid settings are reapplied
                ' after each bind.
                SetGridSettings(grd.Sheets(0))
            End If
            If grd Is grdRightToLeft Then
                dsRightToLeft.Tables("System").Clear()
                grd.DataSource = dsRightToLeft.Tables("System")
                SetGridSettings(grd.Sheets(0))
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the text before the first "-". The loop runs IndexOf+1 times from -1, leaving
    ''' LaneStart equal to the dash position. For "3-4" it returns "3". With no dash, LaneStart
    ''' stays -1 and Substring throws, which the caller's Catch handles.
    ''' </summary>
    Private Function GetStartLane(ByVal SelectedLanes As String) As String
        Dim LaneStart As Integer = -1

        For i As Integer = 0 To SelectedLanes.IndexOf("-")
            LaneStart = LaneStart + 1
        Next
        Return SelectedLanes.Substring(0, LaneStart)
    End Function
    ''' <summary>
    ''' Returns the text after the first "-". For "12-13" the dash is at index 2, the loop counts 2
    ''' characters, and the result is "13". With no dash it returns the whole text.
    ''' </summary>
    Private Function GetEndLane(ByVal SelectedLanes As String) As String
        Dim LaneEnd As Integer = 0
        For i As Integer = SelectedLanes.IndexOf("-") + 1 To SelectedLanes.Length - 1
            LaneEnd = LaneEnd + 1
        Next
        Return SelectedLanes.Substring(SelectedLanes.IndexOf("-") + 1, LaneEnd)
    End Function
    Private Sub grdLeftToRight_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grdLeftToRight.SelectionChanged
        Call SetValuesFromGrid(grdLeftToRight)
    End Sub
    Private Sub grdRightToLeft_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grdRightToLeft.SelectionChanged
        Call SetValuesFromGrid(grdRightToLeft)
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then GoNext(grdLeftToRight)
        If btnRightToLeft.BackColor = Color.LightYellow Then GoNext(grdRightToLeft)
    End Sub
    Private Sub GoNext(ByVal grd As FarPoint.Win.Spread.FpSpread)
        Dim RowCount As Integer
        Dim RowIndex As Integer
        ' RowCount holds the index of the last row. Next stops there and does not wrap around.
        RowCount = grd.ActiveSheet.Rows.Count - 1
        RowIndex = grd.ActiveSheet.ActiveRowIndex
        If RowIndex <> RowCount Then
            RowIndex = RowIndex + 1
            grd.ActiveSheet.ActiveRowIndex = RowIndex
            Call SelectRow(RowIndex, grd)
            Call SetValuesFromGrid(grd)
            ' Centres the new active row so that rows reached with the Next and Previous buttons
            ' stay visible.
            grd.ShowRow(0, RowIndex, FarPoint.Win.Spread.VerticalPosition.Center)
        End If
    End Sub
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then GoPrevious(grdLeftToRight)
        If btnRightToLeft.BackColor = Color.LightYellow Then GoPrevious(grdRightToLeft)
    End Sub
    Private Sub GoPrevious(ByVal grd As FarPoint.Win.Spread.FpSpread)
        Dim RowIndex As Integer
        RowIndex = grd.ActiveSheet.ActiveRowIndex
        ' Previous stops at the first row and does not wrap around.
        If RowIndex <> 0 Then
            RowIndex = RowIndex - 1
            grd.ActiveSheet.ActiveRowIndex = RowIndex
            Call SelectRow(RowIndex, grd)
            Call SetValuesFromGrid(grd)
            grd.ShowRow(0, RowIndex, FarPoint.Win.Spread.VerticalPosition.Center)
        End If
    End Sub
    Private Sub SelectRow(ByVal rIndex As Integer, ByVal grd As FarPoint.Win.Spread.FpSpread)
        ' Selects the whole row: one row, across every column.
        grd.ActiveSheet.Models.Selection.SetSelection(rIndex, 0, 1, grd.Sheets(0).Columns.Count)
    End Sub
    Private Sub btnMinus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus10.Click
        Dim rIndex As Integer
        If btnLeftToRight.BackColor = Color.LightYellow Then
            rIndex = grdLeftToRight.ActiveSheet.ActiveRowIndex
            IncDecValues(rIndex, GetStep(), -10, grdLeftToRight, dsLeftToRight)
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            rIndex = grdRightToLeft.ActiveSheet.ActiveRowIndex
            IncDecValues(rIndex, GetStep(), -10, grdRightToLeft, dsRightToLeft)
        End If
    End Sub
    Private Sub btnPlus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus10.Click
        Dim rIndex As Integer
        If btnLeftToRight.BackColor = Color.LightYellow Then
            rIndex = grdLeftToRight.ActiveSheet.ActiveRowIndex
            IncDecValues(rIndex, GetStep(), 10, grdLeftToRight, dsLeftToRight)
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            rIndex = grdRightToLeft.ActiveSheet.ActiveRowIndex
            IncDecValues(rIndex, GetStep(), 10, grdRightToLeft, dsRightToLeft)
        End If
    End Sub
    Private Sub btnMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus1.Click
        Dim rIndex As Integer
        If btnLeftToRight.BackColor = Color.LightYellow Then
            rIndex = grdLeftToRight.ActiveSheet.ActiveRowIndex
            IncDecValues(rIndex, GetStep(), -1, grdLeftToRight, dsLeftToRight)
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            rIndex = grdRightToLeft.ActiveSheet.ActiveRowIndex
            IncDecValues(rIndex, GetStep(), -1, grdRightToLeft, dsRightToLeft)
        End If
    End Sub
    Private Sub btnPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus1.Click
        Dim rIndex As Integer
        If btnLeftToRight.BackColor = Color.LightYellow Then
            rIndex = grdLeftToRight.ActiveSheet.ActiveRowIndex
            IncDecValues(rIndex, GetStep(), 1, grdLeftToRight, dsLeftToRight)
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            rIndex = grdRightToLeft.ActiveSheet.ActiveRowIndex
            IncDecValues(rIndex, GetStep(), 1, grdRightToLeft, dsRightToLeft)
        End If
    End Sub
    ''' <summary>
    ''' Changes the highlighted step by Direction (±1 or ±10) on the active row, bounded per step. A
    ''' step that would leave its range is dropped rather than clamped: at 395 on step 1, +10 gives
    ''' 405 &gt; 400, so the value stays 395 instead of becoming 400. An nstep of -1 matches no case
    ''' and changes nothing.
    ''' </summary>
    Private Sub IncDecValues(ByVal rIndex As Integer, ByVal nstep As Integer, ByVal Direction As Integer, ByVal grd As FarPoint.Win.Spread.FpSpread, ByVal ds As Data.DataSet)
        ' These defaults are replaced by each case's own limits.
        Dim miValue As Integer = 40
        Dim mxValue As Integer = 600
        Dim NewValue As Integer = 0

        ' Step numbers map to grid columns: step 1 to column 1, step 2 to column 2, step 7 to
        ' column 3, step 8 to column 4.
        Select Case nstep
            Case 1
                mxValue = 400
                miValue = 30
                ' The start value comes from the label, not the grid, so the label must already
                ' show the active row. SetValuesFromGrid keeps it in step on every row change.
                NewValue = CInt(lblStep1Value.Text)
                NewValue = NewValue + Direction
                ' Step 1 is limited to 30 to 400 units.
                If NewValue < miValue OrElse NewValue > mxValue Then Exit Sub
                ' When the all-rows box is ticked, every row's column takes the new value computed
                ' from the active row.
                If rdAllStep1.Checked Then
                    For i As Integer = 0 To grd.ActiveSheet.Rows.Count - 1
                        grd.ActiveSheet.SetText(i, 1, NewValue.ToString)
                    Next
                Else
                    grd.ActiveSheet.SetText(rIndex, 1, NewValue.ToString)
                End If
                ds.Tables("System").Rows(rIndex)(1) = NewValue.ToString
                lblStep1Value.Text = grd.ActiveSheet.GetText(rIndex, 1)
                lblStep1ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 1)) * 0.31, 2)
                lblStep1ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 1)) * 0.31 * 2.54, 2)
            Case 2
                mxValue = 1500
                miValue = 40
                NewValue = CInt(lblStep2Value.Text)
                NewValue = NewValue + Direction
                ' Step 2 is limited to 40 to 1500 units.
                If NewValue < miValue OrElse NewValue > mxValue Then Exit Sub
                If rdAllStep2.Checked Then
                    For i As Integer = 0 To grd.ActiveSheet.Rows.Count - 1
                        grd.ActiveSheet.SetText(i, 2, NewValue.ToString)
                    Next
                Else
                    grd.ActiveSheet.SetText(rIndex, 2, NewValue.ToString)
                End If
                ds.Tables("System").Rows(rIndex)(2) = NewValue.ToString
                lblStep2Value.Text = grd.ActiveSheet.GetText(rIndex, 2)
                lblStep2ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 2)) * 0.31, 2)
                lblStep2ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 2)) * 0.31 * 2.54, 2)
            Case 7
                mxValue = 1000
                miValue = 40
                NewValue = CInt(lblStep7Value.Text)
                NewValue = NewValue + Direction
                ' Step 7 is limited to 40 to 1000 units.
                If NewValue < miValue OrElse NewValue > mxValue Then Exit Sub
                ' Step 7 has no apply-to-all checkbox, so only the active row changes.
                grd.ActiveSheet.SetText(rIndex, 3, NewValue.ToString)
                ds.Tables("System").Rows(rIndex)(3) = NewValue.ToString
                Dim v As Integer = CInt(grd.ActiveSheet.GetText(rIndex, 3))
                lblStep7Value.Text = v.ToString
                lblStep7ValueInches.Text = FormatNumber(v * 0.31, 2)
                lblStep7ValueCent.Text = FormatNumber(v * 0.31 * 2.54, 2)
            Case 8
                mxValue = 1500
                miValue = 40
                NewValue = CInt(lblStep8Value.Text)
                NewValue = NewValue + Direction
                ' Step 8 is limited to 40 to 1500 units.
                If NewValue >= miValue AndAlso NewValue <= mxValue Then
                    If rdAllStep8.Checked = True Then
                        For q As Integer = 0 To grd.ActiveSheet.Rows.Count - 1
                            grd.ActiveSheet.SetText(q, 4, NewValue.ToString)
                        Next
                    Else
                        grd.ActiveSheet.SetText(rIndex, 4, NewValue.ToString)
                    End If
                    ds.Tables("System").Rows(rIndex)(4) = NewValue.ToString
                    lblStep8Value.Text = grd.ActiveSheet.GetText(rIndex, 4)
                    lblStep8ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 4)) * 0.31, 2)
                    lblStep8ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 4)) * 0.31 * 2.54, 2)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' The highlighted step is the one whose label back colour is LightYellow. The click handlers
    ''' must keep using exactly that colour. If more than one label were yellow, the lower step
    ''' number wins. Returns -1 when no step is selected.
    ''' </summary>
    Private Function GetStep() As Integer
        If lblStep1.BackColor = Color.LightYellow Then Return 1
        If lblStep2.BackColor = Color.LightYellow Then Return 2
        If lblStep7.BackColor = Color.LightYellow Then Return 7
        If lblStep8.BackColor = Color.LightYellow Then Return 8
        Return -1
    End Function
    Private Sub mnuDeleteLeftToRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteLeftToRight.Click
        Dim pl As New PatternList(AppPath() & "LaneToLaneLR", "xml")
        pl.ShowDialog()
        ' An empty FilePath means no pattern was picked, so nothing is deleted.
        If pl.FilePath <> "" Then
            System.IO.File.Delete(pl.FilePath)
        End If
    End Sub
    Private Sub mnuDeleteRightToLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRightToLeft.Click
        Dim pl As New PatternList(AppPath() & "LaneToLaneRL", "xml")
        pl.ShowDialog()
        If pl.FilePath <> "" Then
            System.IO.File.Delete(pl.FilePath)
        End If
    End Sub
    Private Sub mnuOpenLeftToRightFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenLeftToRightFile.Click
        Dim wasEnabled As Boolean = grdLeftToRight.Enabled
        Try
            grdLeftToRight.Enabled = True
            Dim pl As New PatternList(AppPath() & "LaneToLaneLR", "xml")
            pl.ShowDialog()
            ' Closing the list without a choice leaves the current grid and menus as they were.
            If pl.FilePath = "" Then
                grdLeftToRight.Enabled = wasEnabled
                Exit Sub
            End If
            OpenPatternFromFile(pl.FilePath, "L")
            grdLeftToRight.ActiveSheet.ActiveRowIndex = 0
            Call SelectRow(0, grdLeftToRight)
            lblStartLane.Text = GetStartLane(grdLeftToRight.ActiveSheet.GetText(grdLeftToRight.ActiveSheet.ActiveRowIndex, 0))
            lblEndLane.Text = GetEndLane(grdLeftToRight.ActiveSheet.GetText(grdLeftToRight.ActiveSheet.ActiveRowIndex, 0))

            grdLeftToRight.Enabled = True
            btnNext.Enabled = True
            btnPrevious.Enabled = True
            ' After opening, only the menus for the opened direction are enabled, so saving,
            ' sending or deleting acts on that direction.
            mnuSendLeftToRight.Enabled = True
            mnuSendRightToLeft.Enabled = False
            mnuSaveLeftToRight.Enabled = True
            mnuSaveRightToLeft.Enabled = False
            mnuDeleteLeftToRight.Enabled = True
            mnuDeleteRightToLeft.Enabled = False
            grdLeftToRight.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Center)
        Catch ex As Exception
            doBalloon("The pattern file could not be opened: " & ex.Message, 4)
        End Try
    End Sub
    Private Sub mnuOpenRightToLeftFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenRightToLeftFile.Click
        Try
            Dim pl As New PatternList(AppPath() & "LaneToLaneRL", "xml")
            pl.ShowDialog()
            If pl.FilePath = "" Then Exit Sub
            ' "R" selects the right-to-left DataSet and grid in OpenPatternFromFile.
            OpenPatternFromFile(pl.FilePath, "R")
            grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
            Call SelectRow(0, grdRightToLeft)
            lblStartLane.Text = GetStartLane(grdRightToLeft.ActiveSheet.GetText(grdRightToLeft.ActiveSheet.ActiveRowIndex, 0))
            lblEndLane.Text = GetEndLane(grdRightToLeft.ActiveSheet.GetText(grdRightToLeft.ActiveSheet.ActiveRowIndex, 0))

            grdRightToLeft.Enabled = True
            btnNext.Enabled = True
            btnPrevious.Enabled = True
            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = True
            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = True
            mnuDeleteLeftToRight.Enabled = False
            mnuDeleteRightToLeft.Enabled = True
            grdRightToLeft.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Center)
        Catch ex As Exception
            doBalloon("The pattern file could not be opened: " & ex.Message, 4)
        End Try
    End Sub
    Private Sub SaveLeftToRight() Handles mnuSaveLeftToRight.Click
        Dim sb As New SaveBox(True, False)
        sb.ShowDialog()
        ' An empty FileName means the save box was cancelled, so nothing is written.
        If sb.FileName <> "" Then
            Dim filename As String = sb.FileName

            ' AppPath() is joined directly to the folder name, so it must end with a path
            ' separator. Patterns are saved into the same LaneToLaneLR folder that the open and
            ' delete lists read.
            dsLeftToRight.WriteXml(AppPath() & "LaneToLaneLR" & IO.Path.DirectorySeparatorChar & filename)
        End If
    End Sub
    Private Sub SaveRightToLeft() Handles mnuSaveRightToLeft.Click
        Dim sb As New SaveBox(False, False)
        sb.ShowDialog()
        If sb.FileName <> "" Then
            Dim filename As String = sb.FileName
            ' Right-to-left patterns are kept in the LaneToLaneRL folder, separate from
            ' left-to-right patterns.
            dsRightToLeft.WriteXml(AppPath() & "LaneToLaneRL" & IO.Path.DirectorySeparatorChar & filename)
        End If
    End Sub
    Private Sub OpenPatternFromFile(ByVal Path As String, ByVal LeftOrRight As String)
        Select Case LeftOrRight
            Case "L"
                ' DataSet.ReadXml adds rows to the existing tables, so the table is cleared first
                ' to avoid appending the new pattern to the old one. The file must contain a table
                ' named "System".
                dsLeftToRight.Tables("System").Clear()
                dsLeftToRight.ReadXml(Path)
                grdLeftToRight.DataSource = dsLeftToRight.Tables("System")
                SetGridSettings(grdLeftToRight.Sheets(0))
                grdLeftToRight.ActiveSheet.ActiveRowIndex = 0
                Call SelectRow(0, grdLeftToRight)
                ' Filling the labels from row 0 here lets IncDecValues read a current value
                ' straight after opening.
                Call SetValuesFromGrid(grdLeftToRight)
            Case "R"
                dsRightToLeft.Tables("System").Clear()
                dsRightToLeft.ReadXml(Path)
                grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
                SetGridSettings(grdRightToLeft.Sheets(0))
                grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
                Call SelectRow(0, grdRightToLeft)
                Call SetValuesFromGrid(grdRightToLeft)
        End Select
    End Sub

End Class
