Imports OmronDriver131
Imports MachineFunctions
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class CustomSkipping
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Sends the Value column of every left-to-right row, in grid order, to the PLC starting at
    ''' D8880. The write length is the grid's row count, so a shorter grid writes fewer words.
    ''' Nothing is sent when the first row's Value cell is empty.
    ''' </summary>
    Private Sub mnuSendLeftToRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSendLeftToRight.Click

        If grdLefttoRight.ActiveSheet.GetText(0, 1) = "" Then Return

        ' Any answer other than No, including closing the box, goes ahead with the send.
        If DoQuestionBalloon("Did you READ and SAVE your Standard Skip settings? If so, do you want to Send Custom settings now?", "OK") <> DialogResult.No Then
            ' arrCnt is the last row index, so Step7 gets one entry per grid row; e.g. 5 rows give
            ' arrCnt 4 and five entries.
            arrCnt = grdLefttoRight.ActiveSheet.Rows.Count - 1
            ReDim Step7(arrCnt)
            For i As Integer = 0 To arrCnt
                Step7(i) = grdLefttoRight.ActiveSheet.GetText(i, 1)
            Next
            Dim newOmronPlcAddress As New Omron.OmronPlcAddress("D8880", Step7.Length)
            mOmron.WriteData(newOmronPlcAddress, Step7)
            ' WriteDone carries the start address that was written, so listeners can tell the two
            ' directions apart.
            RaiseEvent WriteDone("D8880")
        End If

    End Sub

    ''' <summary>
    ''' Sends right-to-left values to D8969 as a fixed block of 90 words, unlike the left-to-right
    ''' send, whose length follows the grid.
    ''' </summary>
    Private Sub mnuSendRightToLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSendRightToLeft.Click

        Dim k As Integer
        Dim sTemp As String
        If grdRightToLeft.ActiveSheet.GetText(0, 1) = "" Then Return

        If DoQuestionBalloon("Did you READ and SAVE your Standard Skip settings? If so, do you want to Send Custom settings now?", "OK") <> DialogResult.No Then
            Write_RightToLeft = True
            ' The block is always 90 entries (0 To 89), whatever the grid's row count.
            ReDim Step7(89)
            For k = 0 To 89
                ' Indexes past the last grid row are filled with 98, so a short grid still fills
                ' the block.
                If k > (grdRightToLeft.ActiveSheet.RowCount - 1) Then
                    Step7(k) = 98
                Else
                    sTemp = grdRightToLeft.ActiveSheet.GetText(k, 1).ToString
                    Step7(k) = sTemp
                End If
            Next
            ' After the reverse, the grid's first row lands in the last slot. E.g. with 10 rows,
            ' slots 0 to 79 hold 98 and slots 80 to 89 hold rows 9 down to 0.
            Array.Reverse(Step7)
            Dim newOmronPlcAddress As New Omron.OmronPlcAddress("D8969", Step7.Length)
            mOmron.WriteData(newOmronPlcAddress, Step7)
            RaiseEvent WriteDone("D8969")
        End If

    End Sub

    ''' <summary>
    ''' Makes left to right the active direction: its label turns LightYellow, which every button
    ''' handler checks, and its grid and menu items become the only ones enabled or visible.
    ''' </summary>
    Private Sub btnLeftToRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLeftToRight.Click

        btnLeftToRight.BackColor = Color.LightYellow
        btnLeftToRight.ForeColor = Color.Black
        btnRightToLeft.BackColor = Color.Transparent
        btnRightToLeft.ForeColor = Color.White
        mnuSendLeftToRight.Enabled = True
        mnuSendRightToLeft.Enabled = False

        mnuOpenLeftToRightFile.Enabled = True
        mnuOpenRightToLeftFile.Enabled = False
        mnuDeleteLeftToRight.Enabled = True
        mnuDeleteRightToLeft.Enabled = False
        grdLefttoRight.Visible = True
        grdRightToLeft.Visible = False
        btnSkip1Lane.Enabled = True
        btnSkip1Pair.Enabled = True

        ' The active row goes back to 0, so the step labels show the first row of the grid now
        ' shown.
        grdLefttoRight.ActiveSheet.ActiveRowIndex = 0
        SelectRow(0, grdLefttoRight)
        SetValuesFromGrid(grdLefttoRight)

        ' SkipsOneLane throws on an empty or non-numeric From/To cell, e.g. before any pattern is
        ' built, so the label falls back to "Custom Skipping".
        Try
            If SkipsOneLane(grdLefttoRight) Then
                lblSkipping.Text = "Condition Every Other Lane"
            Else
                lblSkipping.Text = "Condition Every Other Pair"
            End If
        Catch ex As Exception
            lblSkipping.Text = "Custom Skipping"
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of btnLeftToRight_Click with the directions swapped.
    ''' </summary>
    Private Sub btnRightToLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRightToLeft.Click

        btnLeftToRight.BackColor = Color.Transparent
        btnLeftToRight.ForeColor = Color.White
        btnRightToLeft.BackColor = Color.LightYellow
        btnRightToLeft.ForeColor = Color.Black
        mnuSendLeftToRight.Enabled = False
        mnuSendRightToLeft.Enabled = True

        mnuOpenLeftToRightFile.Enabled = False
        mnuOpenRightToLeftFile.Enabled = True
        mnuDeleteLeftToRight.Enabled = False
        mnuDeleteRightToLeft.Enabled = True
        grdLefttoRight.Visible = False
        grdRightToLeft.Visible = True
        btnSkip1Lane.Enabled = True
        btnSkip1Pair.Enabled = True

        grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
        SelectRow(0, grdRightToLeft)
        SetValuesFromGrid(grdRightToLeft)

        Try
            If SkipsOneLane(grdRightToLeft) Then
                lblSkipping.Text = "Condition Every Other Lane"
            Else
                lblSkipping.Text = "Condition Every Other Pair"
            End If
        Catch ex As Exception
            lblSkipping.Text = "Custom Skipping"
        End Try

    End Sub

    ''' <summary>
    ''' Lowers the lane count by 1 in lane mode or 2 in pair mode, and keeps the result only if it
    ''' stays at 6 or more. E.g. 7 in pair mode gives 5, so the label stays 7. CInt throws if the
    ''' label is not numeric.
    ''' </summary>
    Private Sub btnMinusSkip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMinusSkip.Click

        Dim SkipVal As Integer = CInt(lblNumberOfLanesInSkipPatternValue.Text)
        If btnSkip1Lane.BackColor = Color.LightYellow Then SkipVal -= 1
        ' If neither mode label is highlighted, SkipVal is unchanged and simply written back when
        ' it is 6 or more.
        If btnSkip1Pair.BackColor = Color.LightYellow Then SkipVal -= 2
        If SkipVal >= 6 Then lblNumberOfLanesInSkipPatternValue.Text = SkipVal.ToString

    End Sub

    ''' <summary>
    ''' Raises the lane count by the mode's step, but never above half of Lanes. E.g. with Lanes 40
    ''' the cap is 20, so 19 in pair mode gives 21 and the click is ignored.
    ''' </summary>
    Private Sub btnPlusSkip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlusSkip.Click

        Dim SkipVal As Integer = CInt(lblNumberOfLanesInSkipPatternValue.Text)
        If btnSkip1Lane.BackColor = Color.LightYellow Then SkipVal += 1
        If btnSkip1Pair.BackColor = Color.LightYellow Then SkipVal += 2
        If SkipVal > Lanes / 2 Then Exit Sub
        lblNumberOfLanesInSkipPatternValue.Text = SkipVal.ToString

    End Sub

    ''' <summary>
    ''' True when the first row's From and To lanes are two or more apart (skip one lane); neighbours
    ''' mean skip one pair. CInt throws if either cell is empty or not numeric.
    ''' </summary>
    Private Function SkipsOneLane(ByVal grd As FpSpread) As Boolean
        ' GetText(0, 5) is the To column and GetText(0, 4) is the From column, as the "System"
        ' tables lay them out. E.g. From 1, To 3 gives 2 > 1, which is lane mode; From 1, To 2
        ' gives 1, which is pair mode.
        Return Math.Abs(CInt(grd.ActiveSheet.GetText(0, 5)) - CInt(grd.ActiveSheet.GetText(0, 4))) > 1
    End Function

    ''' <summary>
    ''' Column order matches the "System" table: Lanes, Value, Inches, Centimeter, From, To.
    ''' Centimeter is widest because its text carries two decimals.
    ''' </summary>
    Private Sub SetGridSettings(ByVal g As SheetView)

        g.Columns(0).Width = 50
        g.Columns(1).Width = 50
        g.Columns(2).Width = 50
        g.Columns(3).Width = 75
        g.Columns(4).Width = 50
        g.Columns(5).Width = 50

    End Sub

    ''' <summary>
    ''' Returns Value × 0.31 as text, converted implicitly; e.g. 211 gives "65.41".
    ''' </summary>
    Private Function GetInches(ByVal Value As Integer) As String
        Return Value * 0.31
    End Function

    ''' <summary>
    ''' Same factor as GetInches, times 2.54, rounded to two places; e.g. 211 gives 65.41 × 2.54 =
    ''' 166.1414, shown as "166.14".
    ''' </summary>
    Private Function GetCentimeters(ByVal Value As Integer) As String
        Return FormatNumber(Value * 0.31 * 2.54, 2).ToString
    End Function

    ''' <summary>
    ''' Builds a fresh left-to-right lane pattern with LanesInPattern − 1 rows, every Value set to
    ''' 211. E.g. 4 gives rows "1-2", "2-3", "3-4" with From 1, 3, 5 and To 3, 5, 7. Any edits in
    ''' the grid are discarded.
    ''' </summary>
    Private Sub SetGridSkip1LaneLR(ByVal LanesInPattern As Integer)

        ' Tables must be cleared too, because Tables.Add("System") below throws when a table of
        ' that name already exists.
        dsLeftToRight.Clear()
        dsLeftToRight.Tables.Clear()

        Dim Lanes1 As Integer = 0
        Dim From As Integer = 1
        Dim Value As Integer = 211
        Dim [To] As Integer = 3

        For row As Integer = 0 To LanesInPattern - 2
            Lanes1 = row + 1
            ' & binds looser than +, so Lanes1 + 1 is added before joining; row 0 gives "1-2".
            ' GridProperty must hold at least LanesInPattern − 1 entries.
            GridProperty(row) = Lanes1 & "-" & Lanes1 + 1
        Next

        ' Column order fixes the grid indexes used elsewhere: 1 is Value (the only editable
        ' number), 4 is From and 5 is To (read by SkipsOneLane and SetValuesFromGrid).
        Dim table As DataTable = dsLeftToRight.Tables.Add("System")
        table.Columns.Add("Lanes", GetType(String))
        table.Columns.Add("Value", GetType(String))
        table.Columns.Add("Inches", GetType(String))
        table.Columns.Add("Centimeter", GetType(String))
        table.Columns.Add("From", GetType(String))
        table.Columns.Add("To", GetType(String))

        For row As Integer = 0 To LanesInPattern - 2
            Dim dRow As DataRow = dsLeftToRight.Tables("System").NewRow()
            dRow("Lanes") = GridProperty(row)
            dRow("Value") = Value.ToString
            dRow("Inches") = GetInches(Value)
            dRow("Centimeter") = GetCentimeters(Value)
            dRow("From") = From.ToString
            dRow("To") = [To].ToString
            dsLeftToRight.Tables("System").Rows.Add(dRow)
            From += 2
            [To] += 2
        Next

        ' Binding the new table replaces whatever the grid showed before. Widths are set again
        ' because rebinding builds new columns.
        grdLefttoRight.DataSource = dsLeftToRight.Tables("System")
        SetGridSettings(grdLefttoRight.Sheets(0))

        SelectRow(0, grdLefttoRight)
        btnNext.Enabled = True
        btnPrevious.Enabled = True
        SetValuesFromGrid(grdLefttoRight)

    End Sub

    ''' <summary>
    ''' Right-to-left lane pattern. Labels count down from LanesInPattern, e.g. 4 gives "4-3",
    ''' "3-2", "2-1", while From starts at Lanes and To at Lanes − 2, both stepping down by 2. With
    ''' Lanes 40 that gives From 40, 38, 36 and To 38, 36, 34.
    ''' </summary>
    Private Sub SetGridSkip1LaneRL(ByVal LanesInPattern As Integer)

        dsRightToLeft.Clear()
        dsRightToLeft.Tables.Clear()

        Dim Lanes1 As Integer = 0
        Dim From As Integer = Lanes

        Dim Value As Integer
        Value = 211
        Value = 211
        Dim [To] As Integer = Lanes - 2

        For row As Integer = 0 To LanesInPattern - 2
            Lanes1 = LanesInPattern - row
            ' Lanes1 - 1 is worked out before the join, as in the left-to-right builder.
            GridProperty(row) = Lanes1 & "-" & Lanes1 - 1
        Next

        Dim table As DataTable = dsRightToLeft.Tables.Add("System")
        table.Columns.Add("Lanes", GetType(String))
        table.Columns.Add("Value", GetType(String))
        table.Columns.Add("Inches", GetType(String))
        table.Columns.Add("Centimeter", GetType(String))
        table.Columns.Add("From", GetType(String))
        table.Columns.Add("To", GetType(String))

        For row As Integer = 0 To LanesInPattern - 2
            Dim dRow As DataRow = dsRightToLeft.Tables("System").NewRow()
            dRow("Lanes") = GridProperty(row)
            dRow("Value") = Value.ToString
            dRow("Inches") = GetInches(Value)
            dRow("Centimeter") = GetCentimeters(Value)
            dRow("From") = From.ToString
            dRow("To") = [To].ToString
            dsRightToLeft.Tables("System").Rows.Add(dRow)
            From -= 2
            [To] -= 2
        Next

        grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
        SetGridSettings(grdRightToLeft.Sheets(0))

        SelectRow(0, grdRightToLeft)
        btnNext.Enabled = True
        btnPrevious.Enabled = True
        SetValuesFromGrid(grdRightToLeft)

    End Sub

    ''' <summary>
    ''' Writes the whole dataset, including its "System" table, as XML; OpenPatternFromFile reads
    ''' such a file back and binds that table.
    ''' </summary>
    Private Sub SaveLeftToRight(ByVal FilePath As String)

        dsLeftToRight.WriteXml(FilePath)

    End Sub

    Private Sub SaveRightToLeft(ByVal FilePath As String)

        dsRightToLeft.WriteXml(FilePath)

    End Sub

    ''' <summary>
    ''' Left-to-right pair pattern with CInt(LanesInPattern / 2) rows. CInt rounds halves to even,
    ''' so 7 gives 4 rows but 5 gives 2. Labels are consecutive pairs ("1-2", "3-4", ...), while
    ''' From/To step by 4 (1-2, 5-6, 9-10).
    ''' </summary>
    Private Sub SetGridSkip1PairLR(ByVal LanesInPattern As Integer)

        dsLeftToRight.Clear()
        dsLeftToRight.Tables.Clear()

        Dim Lanes1 As Integer = 1
        Dim Lanes2 As Integer = 2

        Dim Value As Integer = 324
        Value = 324

        For row As Integer = 0 To CInt(LanesInPattern / 2) - 1
            GridProperty(row) = Lanes1 & "-" & Lanes2
            Lanes1 += 2
            Lanes2 += 2
        Next

        Dim table As DataTable = dsLeftToRight.Tables.Add("System")
        table.Columns.Add("Lanes", GetType(String))
        table.Columns.Add("Value", GetType(String))
        table.Columns.Add("Inches", GetType(String))
        table.Columns.Add("Centimeter", GetType(String))
        table.Columns.Add("From", GetType(String))
        table.Columns.Add("To", GetType(String))

        Lanes1 = 1
        Lanes2 = 2

        For row As Integer = 0 To CInt(LanesInPattern / 2) - 1
            Dim dRow As DataRow = dsLeftToRight.Tables("System").NewRow()
            dRow("Lanes") = GridProperty(row)
            ' Rows 1, 3, 5 … (indexes 0, 2, …) get 113 and the others 324; the 324 set above is
            ' only a starting value. E.g. 113 gives 35.03 inches and "88.98" cm.
            If IsOdd(row + 1) Then
                Value = 113
            Else
                Value = 324
            End If
            dRow("Value") = Value.ToString
            dRow("Inches") = CStr(Value * 0.31)
            dRow("Centimeter") = FormatNumber(Value * 0.31 * 2.54, 2).ToString
            dRow("From") = Lanes1.ToString
            dRow("To") = Lanes2.ToString
            dsLeftToRight.Tables("System").Rows.Add(dRow)
            Lanes1 += 4
            Lanes2 += 4
        Next

        grdLefttoRight.DataSource = dsLeftToRight.Tables("System")

        SetGridSettings(grdLefttoRight.Sheets(0))

        SelectRow(0, grdLefttoRight)
        btnNext.Enabled = True
        btnPrevious.Enabled = True
        SetValuesFromGrid(grdLefttoRight)

    End Sub

    ''' <summary>
    ''' Right-to-left pair pattern. Labels count down in pairs from LanesInPattern, e.g. 6 gives
    ''' "6-5", "4-3", "2-1". The From/To cells instead start at Lanes and Lanes − 1 and step down by
    ''' 4.
    ''' </summary>
    Private Sub SetGridSkip1PairRL(ByVal LanesInPattern As Integer)

        dsRightToLeft.Clear()
        dsRightToLeft.Tables.Clear()

        Dim From As Integer = LanesInPattern
        Dim Value As Integer = 650
        Dim [To] As Integer = LanesInPattern - 1
        For row As Integer = 0 To CInt(LanesInPattern / 2) - 1
            GridProperty(row) = From & "-" & [To]
            From -= 2
            [To] -= 2
        Next

        Dim table As DataTable = dsRightToLeft.Tables.Add("System")
        table.Columns.Add("Lanes", GetType(String))
        table.Columns.Add("Value", GetType(String))
        table.Columns.Add("Inches", GetType(String))
        table.Columns.Add("Centimeter", GetType(String))
        table.Columns.Add("From", GetType(String))
        table.Columns.Add("To", GetType(String))

        From = Lanes
        [To] = Lanes - 1
        For row As Integer = 0 To CInt(LanesInPattern / 2) - 1
            Dim dRow As DataRow = dsRightToLeft.Tables("System").NewRow()
            dRow("Lanes") = GridProperty(row)
            ' Odd-numbered rows get 113 and even-numbered rows 325.
            If IsOdd(row + 1) Then
                Value = 113
            Else
                Value = 325
            End If
            dRow("Value") = Value.ToString
            dRow("Inches") = CStr(Value * 0.31)
            dRow("Centimeter") = FormatNumber(Value * 0.31 * 2.54, 2).ToString
            dRow("From") = From.ToString
            dRow("To") = [To].ToString
            dsRightToLeft.Tables("System").Rows.Add(dRow)
            From -= 4
            [To] -= 4
        Next

        grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
        SetGridSettings(grdRightToLeft.Sheets(0))

        SelectRow(0, grdRightToLeft)
        btnNext.Enabled = True
        btnPrevious.Enabled = True
        SetValuesFromGrid(grdRightToLeft)

    End Sub

    Private Sub SelectRow(ByVal rIndex As Integer, ByVal grd As FpSpread)

        ' Selects one full row across every column of sheet 0, so the highlight follows the active
        ' row.
        grd.ActiveSheet.Models.Selection.SetSelection(rIndex, 0, 1, grd.Sheets(0).Columns.Count)

    End Sub

    ''' <summary>
    ''' Moves down one row in whichever direction is highlighted; with neither highlighted, nothing
    ''' moves.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click

        If btnLeftToRight.BackColor = Color.LightYellow Then GoNext(grdLefttoRight)
        If btnRightToLeft.BackColor = Color.LightYellow Then GoNext(grdRightToLeft)

    End Sub

    Private Sub GoNext(ByVal grd As FpSpread)

        Dim rCnt As Integer = grd.ActiveSheet.Rows.Count - 1
        Dim currRow As Integer = grd.ActiveSheet.ActiveRowIndex

        ' At the last row the click does nothing; it does not wrap to the top.
        If currRow = rCnt Then Exit Sub

        currRow += 1
        grd.ActiveSheet.ActiveRowIndex = currRow
        SelectRow(currRow, grd)
        SetValuesFromGrid(grd)
        ' Scrolls so the new row sits mid-view when the list is longer than the grid.
        grd.ShowRow(0, currRow, VerticalPosition.Center)

    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrevious.Click

        If btnLeftToRight.BackColor = Color.LightYellow Then GoPrevious(grdLefttoRight)
        If btnRightToLeft.BackColor = Color.LightYellow Then GoPrevious(grdRightToLeft)

    End Sub

    Private Sub GoPrevious(ByVal grd As FpSpread)

        Dim currRow As Integer = grd.ActiveSheet.ActiveRowIndex

        ' Row 0 is the lower bound, so Previous never wraps to the end.
        If currRow = 0 Then Exit Sub

        currRow -= 1
        grd.ActiveSheet.ActiveRowIndex = currRow
        SelectRow(currRow, grd)
        SetValuesFromGrid(grd)
        grd.ShowRow(0, currRow, VerticalPosition.Center)

    End Sub

    ''' <summary>
    ''' Copies the active row's From, To and Value into the step labels, with Value also shown in
    ''' inches and centimetres.
    ''' </summary>
    Private Sub SetValuesFromGrid(ByVal grd As FpSpread)

        Try
            Dim currRow As Integer = grd.ActiveSheet.ActiveRowIndex
            ' An empty From cell leaves the labels as they were, with no message.
            If grd.ActiveSheet.GetText(grd.ActiveSheet.ActiveRowIndex, 4) = "" Then Exit Sub
            lblStartLane.Text = grd.ActiveSheet.GetText(grd.ActiveSheet.ActiveRowIndex, 4)
            lblEndLane.Text = grd.ActiveSheet.GetText(grd.ActiveSheet.ActiveRowIndex, 5)
            Dim Calc As Integer = CInt(grd.ActiveSheet.GetText(currRow, 1))
            lblStep7Value.Text = Calc.ToString
            lblStep7ValueInches.Text = GetInches(Calc)
            lblStep7ValueCent.Text = GetCentimeters(Calc)
        Catch ex As Exception
            doBalloon("This is Not a Lane To  Lane File!", 4)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the labels in step when the user picks a row directly in the grid.
    ''' </summary>
    Private Sub grdLeftToRight_SelectionChanged(ByVal sender As Object, ByVal e As SelectionChangedEventArgs) Handles grdLefttoRight.SelectionChanged
        SetValuesFromGrid(grdLefttoRight)
    End Sub

    Private Sub grdRightToLeft_SelectionChanged(ByVal sender As Object, ByVal e As SelectionChangedEventArgs) Handles grdRightToLeft.SelectionChanged
        SetValuesFromGrid(grdRightToLeft)
    End Sub

    ''' <summary>
    ''' Only nstep 7, the Value column, is handled; any other nstep does nothing. Results outside
    ''' 40..700 are rejected, not clamped: e.g. 45 with −10 gives 35 &lt; 40, so the cell stays 45.
    ''' </summary>
    Private Sub IncDecValues(ByVal rIndex As Integer, ByVal nstep As Integer, ByVal Direction As Integer, ByVal grd As FpSpread, ByVal ds As DataSet)

        Dim i_min As Integer = 40
        Dim i_max As Integer = 700

        Dim CurrContent As Integer = 0

        Select Case nstep
            Case 7
                ' CInt throws on an empty or non-numeric cell, and the exception reaches the
                ' calling button handler.
                CurrContent = CInt(grd.ActiveSheet.GetText(rIndex, 1))
                CurrContent += Direction
                If CurrContent < i_min Then Exit Sub
                If CurrContent > i_max Then Exit Sub
                grd.ActiveSheet.SetText(rIndex, 1, CurrContent.ToString)
                grd.ActiveSheet.SetText(rIndex, 2, GetInches(CurrContent))
                grd.ActiveSheet.SetText(rIndex, 3, GetCentimeters(CurrContent))
                ' The dataset row is updated as well, so a later WriteXml save holds the new
                ' value.
                ds.Tables("System").Rows(rIndex)(1) = CurrContent.ToString
                lblStep7Value.Text = grd.ActiveSheet.GetText(rIndex, 1)
                lblStep7ValueInches.Text = GetInches(CurrContent)
                lblStep7ValueCent.Text = GetCentimeters(CurrContent)
        End Select

    End Sub

    Private Function ReadStep7DM(ByVal Dir As PLCTC.MemoryType) As String()

        Select Case Dir
            Case PLCTC.MemoryType.DM

            Case PLCTC.MemoryType.HR

            Case PLCTC.MemoryType.IR

        End Select

    End Function

    ''' <summary>
    ''' Rebuilds the highlighted direction's grid as a lane pattern from the lane-count label,
    ''' throwing away any edits, then marks lane mode. If neither direction is highlighted, only the
    ''' mode labels change.
    ''' </summary>
    Private Sub btnSkip1Lane_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSkip1Lane.Click

        If btnLeftToRight.BackColor = Color.LightYellow Then
            grdLefttoRight.Enabled = True
            SetGridSkip1LaneLR(CInt(lblNumberOfLanesInSkipPatternValue.Text))
            mnuSaveLeftToRight.Enabled = True
            mnuSaveRightToLeft.Enabled = False
            mnuSendLeftToRight.Enabled = True
            mnuSendRightToLeft.Enabled = False
            mnuDeleteLeftToRight.Enabled = True
            mnuDeleteRightToLeft.Enabled = False
        End If

        If btnRightToLeft.BackColor = Color.LightYellow Then
            grdRightToLeft.Enabled = True
            SetGridSkip1LaneRL(CInt(lblNumberOfLanesInSkipPatternValue.Text))
            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = True
            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = True
            mnuDeleteLeftToRight.Enabled = False
            mnuDeleteRightToLeft.Enabled = True
        End If

        btnSkip1Lane.BackColor = Color.LightYellow
        btnSkip1Lane.ForeColor = Color.Black
        btnSkip1Pair.BackColor = Color.Transparent
        btnSkip1Pair.ForeColor = Color.White
        lblSkipping.Text = "Condition Every Other Lane"
        ' Runs after both grids may have been rebuilt, so the zoom applies to the new content.
        ChangeScreen()

    End Sub

    ''' <summary>
    ''' Pair-mode counterpart of btnSkip1Lane_Click, using the pair builders.
    ''' </summary>
    Private Sub btnSkip1Pair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSkip1Pair.Click

        If btnLeftToRight.BackColor = Color.LightYellow Then
            grdLefttoRight.Enabled = True
            SetGridSkip1PairLR(CInt(lblNumberOfLanesInSkipPatternValue.Text))
            mnuSaveLeftToRight.Enabled = True
            mnuSaveRightToLeft.Enabled = False
            mnuSendLeftToRight.Enabled = True
            mnuSendRightToLeft.Enabled = False
            mnuDeleteLeftToRight.Enabled = True
            mnuDeleteRightToLeft.Enabled = False
        End If

        If btnRightToLeft.BackColor = Color.LightYellow Then
            grdRightToLeft.Enabled = True
            SetGridSkip1PairRL(CInt(lblNumberOfLanesInSkipPatternValue.Text))
            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = True
            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = True
            mnuDeleteLeftToRight.Enabled = False
            mnuDeleteRightToLeft.Enabled = True
        End If

        btnSkip1Lane.BackColor = Color.Transparent
        btnSkip1Lane.ForeColor = Color.White
        btnSkip1Pair.BackColor = Color.LightYellow
        btnSkip1Pair.ForeColor = Color.Black
        lblSkipping.Text = "Condition Every Other Pair"
        ChangeScreen()

    End Sub

    Private Sub ChangeScreen()

        ' Zoom is applied only when the main window is already maximized; otherwise the grids keep
        ' their current zoom.
        If mMain.WindowState <> FormWindowState.Maximized Then
            Return
        End If

        mMain.WindowState = FormWindowState.Maximized
        grdLefttoRight.ZoomFactor = 1.35
        grdRightToLeft.ZoomFactor = 1.35

    End Sub

    Private Sub lblStep7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblStep7.Click

        '***If grd LeftToRight is on
        If btnLeftToRight.BackColor = Color.LightYellow Then
            ' An empty Lanes cell in row 0 means no pattern is loaded. Return here also skips the
            ' right-to-left check below.
            If grdLefttoRight.ActiveSheet.GetText(0, 0) = "" Then Return

            lblStep7.BackColor = Color.LightYellow
            lblStep7.ForeColor = Color.Black
            lblStep7Value.BackColor = Color.LightYellow
            lblStep7Value.ForeColor = Color.Black

            ' Enables the single-row adjust buttons and navigation; the label highlight shows that
            ' Value is the field being edited.
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True
            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
            btnNext.Enabled = True
            btnPrevious.Enabled = True

        End If

        '***If grd RightToLeft is on
        If btnRightToLeft.BackColor = Color.LightYellow Then

            If grdRightToLeft.ActiveSheet.GetText(0, 0) = "" Then Return

            lblStep7.BackColor = Color.LightYellow
            lblStep7.ForeColor = Color.Black
            lblStep7Value.BackColor = Color.LightYellow
            lblStep7Value.ForeColor = Color.Black

            btnMinus1.Enabled = True
            btnMinus10.Enabled = True
            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
            btnNext.Enabled = True
            btnPrevious.Enabled = True

        End If

    End Sub

    Private Sub mnuSaveLeftToRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSaveLeftToRight.Click

        ' An empty FileName, e.g. when the dialog is cancelled, saves nothing. The name is used as
        ' entered, with no extension added here.
        Dim NewFile As New SaveBox(True, False)
        NewFile.ShowDialog()

        If NewFile.FileName <> "" Then
            ' The folder is created only when something is about to be saved into it.
            If Not System.IO.Directory.Exists(AppPath() & "SkipLaneToLaneLR") Then System.IO.Directory.CreateDirectory(AppPath() & "SkipLaneToLaneLR")
            SaveLeftToRight(AppPath() & "SkipLaneToLaneLR" & IO.Path.DirectorySeparatorChar & NewFile.FileName)
        End If

    End Sub

    Private Sub mnuSaveRightToLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSaveRightToLeft.Click

        Dim NewFile As New SaveBox(False, False)
        NewFile.ShowDialog()

        If NewFile.FileName <> "" Then
            If Not System.IO.Directory.Exists(AppPath() & "SkipLaneToLaneRL") Then System.IO.Directory.CreateDirectory(AppPath() & "SkipLaneToLaneRL")
            SaveRightToLeft(AppPath() & "SkipLaneToLaneRL" & IO.Path.DirectorySeparatorChar & NewFile.FileName)
        End If

    End Sub

    Private Sub mnuDeleteLeftToRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeleteLeftToRight.Click

        ' Deletes the picked XML file at once, with no further confirmation; an empty FilePath
        ' deletes nothing.
        Dim Deletebox As New PatternList(AppPath() & "SkipLaneToLaneLR", "xml")
        Deletebox.ShowDialog()

        If Deletebox.FilePath <> "" Then
            System.IO.File.Delete(Deletebox.FilePath)
        End If

    End Sub

    Private Sub mnuDeleteRightToLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeleteRightToLeft.Click

        Dim Deletebox As New PatternList(AppPath() & "SkipLaneToLaneRL", "xml")
        Deletebox.ShowDialog()

        If Deletebox.FilePath <> "" Then
            System.IO.File.Delete(Deletebox.FilePath)
        End If

    End Sub

    Private Sub mnuOpenLeftToRightFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenLeftToRightFile.Click

        ' The folder is created first so the list dialog has a folder to show even before any
        ' save.
        If Not System.IO.Directory.Exists(AppPath() & "SkipLaneToLaneLR") Then System.IO.Directory.CreateDirectory(AppPath() & "SkipLaneToLaneLR")
        Dim PatListBox As New PatternList(AppPath() & "SkipLaneToLaneLR", "xml")
        PatListBox.ShowDialog()
        ' "L" selects the left-to-right branch of OpenPatternFromFile, which also resets the menus
        ' and the mode highlight.
        If PatListBox.FilePath <> "" Then OpenPatternFromFile(PatListBox.FilePath, "L")

    End Sub

    Private Sub mnuOpenRightToLeftFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenRightToLeftFile.Click

        If Not System.IO.Directory.Exists(AppPath() & "SkipLaneToLaneRL") Then System.IO.Directory.CreateDirectory(AppPath() & "SkipLaneToLaneRL")
        Dim PatListBox As New PatternList(AppPath() & "SkipLaneToLaneRL", "xml")
        PatListBox.ShowDialog()
        ' "R" selects the right-to-left branch of OpenPatternFromFile.
        If PatListBox.FilePath <> "" Then OpenPatternFromFile(PatListBox.FilePath, "R")

    End Sub

End Class
