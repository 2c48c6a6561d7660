' Lets the user build and edit a pattern's forward and reverse load-screen lists held in mPattern,
' and redraws every view derived from them. Combo boxes supply the values and the Add buttons
' commit them. The context-menu handlers switch the Add buttons into edit or insert mode through
' the shared mConextMenuSelection flag: -1 add, 0 edit, 1 insert, 2 delete, 3 delete to end. Each
' successful change rebuilds the grid with SetGrid, then refreshes oil totals, the composite
' chart, Ratios and the Overhead lane picture, in that order. Opening a pattern from the
' quick-open dialog also records its path in the application settings.
Option Strict Off
Imports System.IO
Imports FarPoint.Win.Spread
Imports C1.Win.C1Chart
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports FarPoint.Win.Spread.CellType
Imports DevExpress.XtraEditors.Repository
Imports OmronDriver131
Imports ZaldeVio.Jalmeria
Imports DevExpress.Utils.Menu

Partial Public Class PatternDesign
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds per-board oil amounts for both directions and loads them into series 0 (forward) and
    ''' series 1 (reverse) of the chart's first group. Each load screen with nonzero Loads adds FVPB
    ''' * Loads to every board from Start to Stop inclusive. For example, Loads 2 with FVPB 5 over
    ''' boards 3 to 5 adds 10 to each of those three entries. Overlapping screens accumulate. Start
    ''' and Stop must stay within 0 to 39, the array bounds, and a screen whose Start is greater
    ''' than its Stop adds nothing.
    ''' </summary>
    Public Sub PopulateCompositeGraph()
        Dim CompositeForwardData(39) As Single
        Dim CompositeReverseData(39) As Single
        Dim XData(39) As Single
        Dim XLabels(39) As String
        Dim G As Integer
        Dim C1Axis As Axis
        Dim oLoadScreen As LoadScreen

        ' Positions 1 to 39 take their own number as X; slot 0 keeps the default 0.
        For G = 1 To 39
            XData(G) = G
        Next G


        For Each oLoadScreen In mPattern.Forwards
            ' Screens with zero loads are skipped, so they add nothing to the graph even when they
            ' carry an end footage.
            If oLoadScreen.Loads <> 0 Then
                For G = oLoadScreen.Start To oLoadScreen.Stop
                    CompositeForwardData(G) += mPattern.FVPB * oLoadScreen.Loads
                Next G
            End If
        Next

        For Each oLoadScreen In mPattern.Reverses
            If oLoadScreen.Loads <> 0 Then
                For G = oLoadScreen.Start To oLoadScreen.Stop
                    CompositeReverseData(G) += mPattern.FVPB * oLoadScreen.Loads
                Next G
            End If
        Next

        Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).Y.CopyDataIn(CompositeForwardData)
        Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).X.CopyDataIn(XData)
        Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(1).Y.CopyDataIn(CompositeReverseData)
        Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(1).X.CopyDataIn(XData)
        Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).FillStyle.Color1 = Color.DarkTurquoise
        Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(1).FillStyle.Color1 = Color.Blue


        ' Replaces the numeric X annotation with labels that count up to 20 and back down toward
        ' the right edge: positions 1 to 20 are labelled 1 to 20, while 21 becomes 19 and 39
        ' becomes 1.
        C1Axis = Chart.ChartArea.AxisX
        C1Axis.ValueLabels.Clear()

        For Counter As Integer = 1 To 39
            If Counter > 20 Then
                C1Axis.ValueLabels.Add(Counter, (40 - Counter).ToString)
            Else
                C1Axis.ValueLabels.Add(Counter, Counter.ToString)
            End If
        Next

        ' Switches the axis to value-label annotation so the labels just added are shown instead
        ' of computed numbers.
        C1Axis.AnnoMethod = AnnotationMethodEnum.ValueLabels
        C1Axis = Nothing
    End Sub

    ''' <summary>
    ''' Paints the FpLane sheet (rows 0 to 38, columns 0 to 61) as a picture of the lane: a
    ''' green-blue gradient along the travel, coloured cells where GetGraph reports crossings, a
    ''' silver last column and black marker cells every fifth row. Cell colour writes go through
    ''' Me.Invoke onto the thread that owns the control. The colour reads and the final marker
    ''' writes are made directly.
    ''' </summary>
    Private Sub Overhead()
        Dim GraphNUM As Integer
        Dim G1 As Integer = 0, Blue As Integer = 0, Red As Integer = 255
        Dim I, J, OVCount As Integer
        Dim Black As Boolean


        'All cells to white
        For I = 0 To 60
            ' Clears columns 0 to 60 of every row; column 61 is painted separately further down.
            For J = 0 To 38
                Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(J, I).BackColor = Color.White))
            Next
        Next


        'Begin to calculate colors of cells
        For I = 1 To mPattern.Travel
            ' The gradient advances 6 per column before painting, so column 1 gets green and blue
            ' 6, column 10 gets 60, and from column 43 on both are clamped at 255. Only rows 1 to
            ' 37 are painted, so rows 0 and 38 stay white.
            Blue += 6
            G1 += 6
            For J = 1 To 37
                If Blue > 255 Then Blue = 255
                If G1 > 255 Then G1 = 255
                Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(J, I).BackColor = Color.FromArgb(255, 0, G1, Blue)))
            Next
        Next

        'get colors for box crossings
        For I = 2 To 38
            For J = 0 To mPattern.Travel
                OVCount = mPattern.GetGraph(I, J)
                If OVCount = 1 Then
                    Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(I - 1, 60 - J).BackColor = Color.Purple))
                ElseIf OVCount = 2 Then
                    Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(I - 1, 60 - J).BackColor = Color.Orange))
                ElseIf OVCount = 3 Then
                    Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(I - 1, 60 - J).BackColor = Color.Red))
                End If
            Next
        Next

        'Get colors for ratios
        For I = 2 To 38
            For J = 0 To mPattern.Travel
                ' The ratio gradient restarts at green 0 and blue 55 for every cell examined, and
                ' steps by 7 per column.
                G1 = 0
                Blue = 55
                ' Reads the cell's current colour straight from the sheet, without Invoke, and
                ' sets Black from its red, green and blue components.
                If FpLane.ActiveSheet.Cells(I - 1, 60 - J).BackColor.G >> 24 = 0 _
                    And FpLane.ActiveSheet.Cells(I - 1, 60 - J).BackColor.B >> 24 = 0 _
                    And FpLane.ActiveSheet.Cells(I - 1, 60 - J).BackColor.R >> 24 = 0 _
                    And FpLane.ActiveSheet.Cells(I - 1, 60 - J).BackColor.G <> 0 _
                    Then
                    Black = True
                Else
                    Black = False
                End If
                If Black = True Then
                    ' When Black is set, every column from distance J up to Travel in that row is
                    ' repainted. The first repainted cell gets green 7 and blue 62 and the fifth
                    ' gets green 35 and blue 90; blue reaches its 255 clamp on the 29th step.
                    For K As Integer = J To mPattern.Travel
                        Blue += 7
                        G1 += 7
                        If Blue > 255 Then Blue = 255
                        If G1 > 255 Then G1 = 255
                        Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(I - 1, 60 - K).BackColor = Color.FromArgb(255, 0, G1, Blue)))
                    Next
                End If
            Next
        Next


        'Draw lines for over crossings
        For J = 0 To mPattern.Travel
            ' Crossings are painted a second time so that gradient written by the ratio pass does
            ' not hide them. The colour mapping and cell placement are the same as above.
            For I = 2 To 38
                GraphNUM = mPattern.GetGraph(I, J)
                Select Case GraphNUM
                    Case 1
                        Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(I - 1, 60 - J).BackColor = Color.Purple))
                    Case 2
                        Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(I - 1, 60 - J).BackColor = Color.Orange))
                    Case 3
                        Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(I - 1, 60 - J).BackColor = Color.Red))
                End Select
            Next
        Next


        ' Column 61 lies outside the 0 to 60 range that is mirrored below, so its silver stays at
        ' the right edge.
        For I = 0 To 38
            Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(I, 61).BackColor = Color.Silver))
        Next

        ' Takes a snapshot of columns 0 to 60 for all 39 rows, row by row: 39 * 61 = 2379 colours,
        ' matching the array's upper bound of 2378. The snapshot must be complete before any
        ' write-back, because writing in place would overwrite cells not yet copied.
        Dim CarTravel As Color() = New Color(2378) {}
        Dim Index As Integer
        For Y = 0 To 38
            For X = 0 To 60
                CarTravel(Index) = FpLane.ActiveSheet.Cells(Y, X).BackColor
                Index += 1
            Next
        Next

        Index = 0
        For Y = 0 To 38
            For X = 60 To 0 Step -1
                ' Invoke waits for the delegate to run, so the lambda reads Index before the
                ' increment that follows.
                Me.Invoke(New Action(Sub() FpLane.ActiveSheet.Cells(Y, X).BackColor = CarTravel(Index)))
                Index += 1
            Next
        Next

        ' After mirroring, rows 4, 9, 14, 19, 24, 29 and 34 get black cells with white text at
        ' both ends, one marker every fifth row.
        For I = 0 To 38
            Select Case I
                Case 4, 9, 14, 19, 24, 29, 34
                    FpLane.ActiveSheet.Cells(I, 0).BackColor = Color.Black
                    FpLane.ActiveSheet.Cells(I, 0).ForeColor = Color.White
                    FpLane.ActiveSheet.Cells(I, 60).BackColor = Color.Black
                    FpLane.ActiveSheet.Cells(I, 60).ForeColor = Color.White
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Shows total oil per direction and their sum in mL, plus the matching crossed counts, all
    ''' computed by mPattern. It only formats, so it must be called after every list change to keep
    ''' the labels current.
    ''' </summary>
    Private Sub CalculateOilTotals()

        lblOVF.Text = mPattern.TotalOil(MachineFunctions.Direction.Forward).ToString & " mL"
        lblOVR.Text = mPattern.TotalOil(MachineFunctions.Direction.Reverse).ToString & " mL"
        lblOVT.Text = (mPattern.TotalOil(MachineFunctions.Direction.Forward) + mPattern.TotalOil(MachineFunctions.Direction.Reverse)).ToString & " mL"
        lblBCF.Text = mPattern.TotalCrossed(MachineFunctions.Direction.Forward).ToString
        lblBCR.Text = mPattern.TotalCrossed(MachineFunctions.Direction.Reverse).ToString
        lblBCT.Text = (mPattern.TotalCrossed(MachineFunctions.Direction.Forward) + mPattern.TotalCrossed(MachineFunctions.Direction.Reverse)).ToString
    End Sub

    ''' <summary>
    ''' Puts the entry combos back on their first items after a row has been committed, with the
    ''' loads combo on its second item. 0 resets the forward set and 1 the reverse set. 2 resets
    ''' both, except drpFEnd, which case 2 does not touch. Any other value does nothing.
    ''' </summary>
    Private Sub SetLoadScreenCombos(ByVal LoadScreen As Integer)
        Select Case LoadScreen
            Case 0
                drpFStart.SelectedIndex = 0
                drpFStop.SelectedIndex = 0
                drpFLoads.SelectedIndex = 1
                drpFSpeed.SelectedIndex = 0
                drpFEnd.SelectedIndex = 0
            Case 1
                drpRStart.SelectedIndex = 0
                drpRStop.SelectedIndex = 0
                drpRLoads.SelectedIndex = 1
                drpRSpeed.SelectedIndex = 0
                drpREnd.SelectedIndex = 0
            Case 2
                drpFStart.SelectedIndex = 0
                drpFStop.SelectedIndex = 0
                drpFLoads.SelectedIndex = 1
                drpFSpeed.SelectedIndex = 0
                drpRStart.SelectedIndex = 0
                drpRStop.SelectedIndex = 0
                drpRLoads.SelectedIndex = 1
                drpRSpeed.SelectedIndex = 0
                drpREnd.SelectedIndex = 0
        End Select
    End Sub

    ''' <summary>
    ''' Copies one stored load screen into the combos of the given direction (0 forward, 1 reverse).
    ''' The end footage is copied only when the row's loads text is "0".
    ''' </summary>
    Private Sub SetCombosWithRowData(ByVal Row As Integer, ByVal LoadScreen As Integer)

        Select Case LoadScreen
            Case 0
                drpFStart.Text = mPattern.Forwards(Row).StartText
                drpFStop.Text = mPattern.Forwards(Row).StopText
                drpFLoads.Text = mPattern.Forwards(Row).Loads.ToString
                drpFSpeed.Text = mPattern.Forwards(Row).Speed.ToString
                If drpFLoads.Text = "0" Then
                    drpFEnd.Text = mPattern.Forwards(Row).EndFootage.ToString
                End If
            Case 1
                drpRStart.Text = mPattern.Reverses(Row).StartText
                drpRStop.Text = mPattern.Reverses(Row).StopText
                drpRLoads.Text = mPattern.Reverses(Row).Loads.ToString
                drpRSpeed.Text = mPattern.Reverses(Row).Speed.ToString
                If drpRLoads.Text = "0" Then
                    drpREnd.Text = mPattern.Reverses(Row).EndFootage.ToString
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Both loads combos share this handler; the fourth character of the sender's name ('F' in
    ''' drpFLoads, 'R' in drpRLoads) tells which direction fired. For forward, any entry but the
    ''' first resets and disables the end combo, while the first entry enables it and prefills it
    ''' with the pattern's Travel. The reverse end combo is only reset, never enabled or disabled
    ''' here.
    ''' </summary>
    Private Sub drpFLoads_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles drpFLoads.SelectedIndexChanged, drpRLoads.SelectedIndexChanged
        If DirectCast(sender, ComboBox).Name.Substring(3, 1) = "F" Then
            If drpFLoads.SelectedIndex <> 0 Then
                drpFEnd.SelectedIndex = 0
                drpFEnd.Enabled = False
            Else
                drpFEnd.Text = mPattern.Travel.ToString
                drpFEnd.Enabled = True
            End If
        Else
            drpREnd.SelectedIndex = 0
        End If
        CalculateOilTotals()
    End Sub

    ''' <summary>
    ''' Copies the start combo's index into the stop combo so both move together; the user can
    ''' change the stop afterwards.
    ''' </summary>
    Private Sub drpFStart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles drpFStart.SelectedIndexChanged
        drpFStop.SelectedIndex = drpFStart.SelectedIndex
    End Sub

    Private Sub drpRStart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles drpRStart.SelectedIndexChanged
        drpRStop.SelectedIndex = drpRStart.SelectedIndex
    End Sub

    ''' <summary>
    ''' Commits the forward entry according to mConextMenuSelection: 0 edits the selected row, 1
    ''' inserts after it, and anything else appends. Edit and insert both restore the "Add Load"
    ''' caption, hide Cancel and set the flag to -1, so the next click appends again.
    ''' </summary>
    Private Sub btnFAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFAdd.Click
        Dim Row As Integer

        If mConextMenuSelection = 0 Then    'EDIT
            ' The row is captured before EditLoadScreenRow is called, because a successful edit
            ' clears the grid selection.
            Row = fpForward.ActiveSheet.GetSelection(0).Row
            EditLoadScreenRow(fpForward.ActiveSheet.GetSelection(0).Row, 0)

            ' Reloads the combos from the stored row, so after an edit they show the values
            ' mPattern actually kept. If the edit was rejected, they show the row's unchanged
            ' values.
            drpFStart.Text = mPattern.Forwards(Row).StartText
            drpFStop.Text = mPattern.Forwards(Row).StopText
            drpFLoads.Text = mPattern.Forwards(Row).Loads.ToString
            drpFSpeed.Text = mPattern.Forwards(Row).Speed.ToString
            If drpFLoads.Text = "0" Then drpFEnd.Text = mPattern.Forwards(Row).EndFootage.ToString
            CalculateOilTotals()

            btnFAdd.Text = "Add Load"
            btnFCancel.Visible = False
            mConextMenuSelection = -1
            Exit Sub
        End If

        If mConextMenuSelection = 1 Then    'Insert
            InsertLoadScreenRow(fpForward.ActiveSheet.GetSelection(0).Row, 0)
            CalculateOilTotals()

            btnFAdd.Text = "Add Load"
            btnFCancel.Visible = False
            mConextMenuSelection = -1
            Exit Sub
        End If

        AddLoadScreenRow(0)
        CalculateOilTotals()
    End Sub

    ''' <summary>
    ''' Does the same as btnFAdd_Click for the reverse list, using direction 1 and the reverse
    ''' combos, grid and buttons.
    ''' </summary>
    Private Sub btnRAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRAdd.Click
        Dim Row As Integer

        If mConextMenuSelection = 0 Then    'EDIT
            Row = fpReverse.ActiveSheet.GetSelection(0).Row
            EditLoadScreenRow(fpReverse.ActiveSheet.GetSelection(0).Row, 1)

            drpRStart.Text = mPattern.Reverses(Row).StartText
            drpRStop.Text = mPattern.Reverses(Row).StopText
            drpRLoads.Text = mPattern.Reverses(Row).Loads.ToString
            drpRSpeed.Text = mPattern.Reverses(Row).Speed.ToString
            If drpRLoads.Text = "0" Then drpREnd.Text = mPattern.Reverses(Row).EndFootage.ToString

            CalculateOilTotals()

            btnRAdd.Text = "Add Load"
            btnRCancel.Visible = False
            mConextMenuSelection = -1
            Exit Sub
        End If

        If mConextMenuSelection = 1 Then    'Insert
            InsertLoadScreenRow(fpReverse.ActiveSheet.GetSelection(0).Row, 1)
            CalculateOilTotals()

            btnRAdd.Text = "Add Load"
            btnRCancel.Visible = False
            mConextMenuSelection = -1
            Exit Sub
        End If

        AddLoadScreenRow(1)
        CalculateOilTotals()
    End Sub

    ''' <summary>
    ''' The context-menu Edit only arms edit mode; nothing changes until btnFAdd is clicked. A
    ''' negative selected row is refused with a balloon.
    ''' </summary>
    Private Sub EditRowForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditRowForward.Click
        If fpForward.ActiveSheet.GetSelection(0).Row < 0 Then
            DoBalloon("Invalid row selection", 3)
            Exit Sub
        End If

        mConextMenuSelection = 0

        btnFAdd.Text = "Edit Load"
        btnFCancel.Visible = True
    End Sub

    Private Sub EditRowReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditRowReverse.Click
        If fpReverse.ActiveSheet.GetSelection(0).Row < 0 Then
            DoBalloon("Invalid row selection", 3)
            Exit Sub
        End If

        mConextMenuSelection = 0

        btnRAdd.Text = "Edit Load"
        btnRCancel.Visible = True
    End Sub

    ''' <summary>
    ''' Arms insert mode; when btnFAdd is clicked, the new row goes directly after the selected one.
    ''' </summary>
    Private Sub InsertRowForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertRowForward.Click
        If fpForward.ActiveSheet.GetSelection(0).Row < 0 Then
            DoBalloon("Invalid row selection", 3)
            Exit Sub
        End If

        mConextMenuSelection = 1
        btnFAdd.Text = "Insert Load"
        btnFCancel.Visible = True
    End Sub

    Private Sub InsertRowReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertRowReverse.Click
        If fpReverse.ActiveSheet.GetSelection(0).Row < 0 Then
            DoBalloon("Invalid row selection", 3)
            Exit Sub
        End If

        mConextMenuSelection = 1
        btnRAdd.Text = "Insert Load"
        btnRCancel.Visible = True
    End Sub

    ''' <summary>
    ''' Deletes as soon as the user confirms, rather than arming the Add button. A No answer leaves
    ''' the list and the flag unchanged.
    ''' </summary>
    Private Sub DeleteRowForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowForward.Click
        If fpForward.ActiveSheet.GetSelection(0).Row < 0 Then
            DoBalloon("Invalid row selection", 3)
            Exit Sub
        End If


        ' msg is a class field, reused by the other question prompts.
        msg = "Delete Selected Row?"
        If DoQuestionBalloon(msg, "OK") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        mConextMenuSelection = 2
        DeleteLoadScreenRow(fpForward.ActiveSheet.GetSelection(0).Row, 0)
        CalculateOilTotals()
    End Sub

    Private Sub DeleteRowReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowReverse.Click
        If fpReverse.ActiveSheet.GetSelection(0).Row < 0 Then
            DoBalloon("Invalid row selection", 3)
            Exit Sub
        End If

        msg = "Delete Selected Row?"
        If DoQuestionBalloon(msg, "OK") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        mConextMenuSelection = 2
        DeleteLoadScreenRow(fpReverse.ActiveSheet.GetSelection(0).Row, 1)
        CalculateOilTotals()
    End Sub

    ''' <summary>
    ''' After confirmation, removes the selected row and every row after it.
    ''' </summary>
    Private Sub DeleteRowsToEndForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowsToEndForward.Click
        If fpForward.ActiveSheet.GetSelection(0).Row < 0 Then
            DoBalloon("Invalid row selection", 3)
            Exit Sub
        End If

        msg = "You are about to eliminate several forward load screens, are you sure?"
        If DoQuestionBalloon(msg, "OK") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        mConextMenuSelection = 3
        DeleteLoadScreenRowsToEnd(fpForward.ActiveSheet.GetSelection(0).Row, 0)
        CalculateOilTotals()
    End Sub

    Private Sub DeleteRowsToEndReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowsToEndReverse.Click
        If fpReverse.ActiveSheet.GetSelection(0).Row < 0 Then
            DoBalloon("Invalid row selection", 3)
            Exit Sub
        End If

        msg = "You are about to eliminate several reverse load screens, are you sure?"
        If DoQuestionBalloon(msg, "OK") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        mConextMenuSelection = 3
        DeleteLoadScreenRowsToEnd(fpReverse.ActiveSheet.GetSelection(0).Row, 1)
        CalculateOilTotals()
    End Sub

    ''' <summary>
    ''' Leaves edit or insert mode without changes: restores the Add caption, resets the flag to -1
    ''' and clears the grid selection so no row stays targeted.
    ''' </summary>
    Private Sub btnFCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFCancel.Click
        btnFAdd.Text = "Add Load"
        mConextMenuSelection = -1
        btnFCancel.Visible = False
        fpForward.Sheets(0).ClearSelection()
    End Sub

    Private Sub btnRCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRCancel.Click
        btnRAdd.Text = "Add Load"
        mConextMenuSelection = -1
        btnRCancel.Visible = False
        fpReverse.Sheets(0).ClearSelection()
    End Sub

    ''' <summary>
    ''' Appends a row built from the combos to the given direction's list. Start is the start combo
    ''' index plus 2 and Stop is 38 minus the stop combo index, so the first entry in both gives 2
    ''' and 38. Add returns an empty string on success, otherwise a message, which is shown in a
    ''' balloon and ends the method before any redraw. CInt throws if a combo's text is not numeric.
    ''' </summary>
    Private Sub AddLoadScreenRow(ByVal LoadScreen As Integer)

        Dim strAdd As String = ""

        Select Case LoadScreen
            Case 0
                ' A grid already holding 15 rows ignores the click without a message.
                If fpForward.ActiveSheet.Rows.Count = 15 Then
                    Exit Sub
                End If
                strAdd = mPattern.Forwards.Add(drpFStart.SelectedIndex + 2, 38 - drpFStop.SelectedIndex, CInt(drpFLoads.Text), CInt(drpFSpeed.Text), CInt(drpFEnd.Text))
                If strAdd <> "" Then
                    DoBalloon(strAdd, 5)
                    Exit Sub
                End If
                SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))
                SetLoadScreenCombos(0)
                ' After a forward add, the user is asked about reverse settings when the reverse
                ' list has at most one row and the last forward row ends exactly at Travel. A No
                ' answer appends a default reverse row (2, 38, 0 loads, 14, 0) and refreshes the
                ' reverse grid. The forward list holds at least the row just added, so Count - 1
                ' is a valid index.
                If (mPattern.Reverses.Count = 0 Or mPattern.Reverses.Count = 1) And mPattern.Travel = mPattern.Forwards.Item(mPattern.Forwards.Count - 1).EndFootage Then  'If no reverse load screens then create one
                    msg = "Will this pattern require reverse settings?"
                    If DoQuestionBalloon(msg, "OK") = Windows.Forms.DialogResult.No Then
                        strAdd = mPattern.Reverses.Add(2, 38, 0, 14, 0)
                        If strAdd <> "" Then
                            DoBalloon(strAdd, 5)
                            Exit Sub
                        End If
                        SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
                    End If
                End If
            Case 1
                If fpReverse.ActiveSheet.Rows.Count = 15 Then
                    Exit Sub
                End If

                strAdd = mPattern.Reverses.Add(drpRStart.SelectedIndex + 2, 38 - drpRStop.SelectedIndex, CInt(drpRLoads.Text), CInt(drpRSpeed.Text), CInt(drpREnd.Text))
                If strAdd <> "" Then
                    DoBalloon(strAdd, 5)
                    Exit Sub
                End If
                SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
                SetLoadScreenCombos(1)

        End Select

        ' Every list change uses the same redraw order: totals, composite chart, Ratios, then
        ' Overhead.
        CalculateOilTotals()
        PopulateCompositeGraph()
        Ratios()
        Overhead()

    End Sub

    ''' <summary>
    ''' Replaces the row at index with the combo values, using the same Start and Stop mapping as
    ''' AddLoadScreenRow. The call ends without changes when the grid is empty or the edit is
    ''' rejected; a rejection leaves the list and the views as they were.
    ''' </summary>
    Private Sub EditLoadScreenRow(ByVal index As Integer, ByVal LoadScreen As Integer)
        Dim strAdd As String = ""
        Dim intRow As Integer = 0

        Select Case LoadScreen
            Case 0
                If fpForward.ActiveSheet.Rows.Count = 0 Then
                    Exit Sub
                End If
                strAdd = mPattern.Forwards.Edit(index, drpFStart.SelectedIndex + 2, 38 - drpFStop.SelectedIndex, CInt(drpFLoads.Text), CInt(drpFSpeed.Text), CInt(drpFEnd.Text))
                If strAdd <> "" Then
                    DoBalloon(strAdd, 5)
                    Exit Sub
                End If

                SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))
                fpForward.Sheets(0).ClearSelection()
            Case 1
                If fpReverse.ActiveSheet.Rows.Count = 0 Then
                    Exit Sub
                End If
                ' The selection is read before Edit and before the ClearSelection below, because
                ' it decides whether RTravel is updated.
                intRow = fpReverse.ActiveSheet.GetSelection(0).Row

                strAdd = mPattern.Reverses.Edit(index, drpRStart.SelectedIndex + 2, 38 - drpRStop.SelectedIndex, CInt(drpRLoads.Text), CInt(drpRSpeed.Text), CInt(drpREnd.Text))
                If strAdd <> "" Then
                    DoBalloon(strAdd, 5)
                    Exit Sub
                End If
                ' Editing the first reverse row also copies the end combo value into
                ' mPattern.RTravel.
                If intRow = 0 Then
                    mPattern.RTravel = CInt(drpREnd.Text)
                End If
                SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
                fpReverse.Sheets(0).ClearSelection()
        End Select

        CalculateOilTotals()
        PopulateCompositeGraph()
        Ratios()
        Overhead()
    End Sub

    ''' <summary>
    ''' Inserts the combo values after the selected row. AddAt receives index + 1, so with row 2
    ''' selected the new row becomes row 3 and the old row 3 moves down. Nothing happens when the
    ''' grid is full at 15 rows or empty, since there is no row to insert after.
    ''' </summary>
    Private Sub InsertLoadScreenRow(ByVal index As Integer, ByVal LoadScreen As Integer)
        Dim strAdd As String = ""

        Select Case LoadScreen
            Case 0
                If fpForward.ActiveSheet.Rows.Count = 15 Or fpForward.ActiveSheet.Rows.Count = 0 Then
                    Exit Sub
                End If
                strAdd = mPattern.Forwards.AddAt(index + 1, drpFStart.SelectedIndex + 2, 38 - drpFStop.SelectedIndex, CInt(drpFLoads.Text), CInt(drpFSpeed.Text), CInt(drpFEnd.Text))
                If strAdd <> "" Then
                    DoBalloon(strAdd, 5)
                    Exit Sub
                End If

                SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))

            Case 1
                If fpReverse.ActiveSheet.Rows.Count = 15 Or fpReverse.ActiveSheet.Rows.Count = 0 Then
                    Exit Sub
                End If

                strAdd = mPattern.Reverses.AddAt(index + 1, drpRStart.SelectedIndex + 2, 38 - drpRStop.SelectedIndex, CInt(drpRLoads.Text), CInt(drpRSpeed.Text), CInt(drpREnd.Text))
                If strAdd <> "" Then
                    DoBalloon(strAdd, 5)
                    Exit Sub
                End If
                SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
        End Select

        CalculateOilTotals()
        PopulateCompositeGraph()
        Ratios()
        Overhead()

    End Sub

    ''' <summary>
    ''' Removes the row currently selected in the grid of the given direction, then rebuilds that
    ''' grid and the derived views. Does nothing when the grid has no rows.
    ''' </summary>
    Private Sub DeleteLoadScreenRow(ByVal index As Integer, ByVal LoadScreen As Integer)

        Select Case LoadScreen
            Case 0
                If fpForward.ActiveSheet.Rows.Count = 0 Then
                    Exit Sub
                End If

                mPattern.Forwards.Remove(fpForward.ActiveSheet.GetSelection(0).Row)

                SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))
            Case 1
                If fpReverse.ActiveSheet.Rows.Count = 0 Then
                    Exit Sub
                End If

                mPattern.Reverses.Remove(fpReverse.ActiveSheet.GetSelection(0).Row)

                SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
        End Select

        CalculateOilTotals()
        PopulateCompositeGraph()
        Ratios()
        Overhead()

    End Sub

    Private Sub DeleteLoadScreenRowsToEnd(ByVal index As Integer, ByVal LoadScreen As Integer)
        Dim I As Integer

        Select Case LoadScreen
            Case 0
                If fpForward.ActiveSheet.Rows.Count = 0 Then
                    Exit Sub
                End If
                I = mPattern.Forwards.Count - 1
                For X As Integer = fpForward.ActiveSheet.GetSelection(0).Row To I
                    mPattern.Forwards.RemoveAt(I)
                    I -= 1
                Next

                SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))
            Case 1
                If fpReverse.ActiveSheet.Rows.Count = 0 Then
                    Exit Sub
                End If
                I = mPattern.Reverses.Count - 1
                For X As Integer = fpReverse.ActiveSheet.GetSelection(0).Row To I
                    mPattern.Reverses.RemoveAt(I)
                    I -= 1
                Next

                SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
        End Select

        CalculateOilTotals()
        PopulateCompositeGraph()
        Ratios()
        Overhead()

    End Sub

    ''' <summary>
    ''' Shows the pattern list as a modal dialog. An empty SelectedPattern means nothing was chosen,
    ''' and the current pattern stays open. Using disposes the dialog after the choice has been
    ''' read.
    ''' </summary>
    Private Sub btnQuickOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuickOpen.Click

        Using oPop As New PopPatternList
            oPop.ShowDialog()
            If oPop.SelectedPattern <> "" Then
                mPatternPath = oPop.SelectedPattern
                OpenPatternFromDropDown(mPatternPath)
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Loads the pattern file into mPattern, then stores the path as the last opened pattern and
    ''' saves the settings. If the open throws, the setting is not updated.
    ''' </summary>
    Private Sub OpenPatternFromDropDown(ByVal Path As String)

        mPattern.OpenPatternFromFile(Path, True)

        My.Settings.LastPatternOpened = Path
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Gives the first nine columns of a load-screen grid's first sheet fixed widths; column 4 is
    ''' the widest at 52.
    ''' </summary>
    Private Sub FormatLoadScreenGrid(ByVal fpData As FarPoint.Win.Spread.FpSpread)

        fpData.Sheets(0).Columns(0).Width = 38.0F
        fpData.Sheets(0).Columns(1).Width = 38.0F
        fpData.Sheets(0).Columns(2).Width = 40.0F
        fpData.Sheets(0).Columns(3).Width = 40.0F
        fpData.Sheets(0).Columns(4).Width = 52.0F
        fpData.Sheets(0).Columns(5).Width = 40.0F
        fpData.Sheets(0).Columns(6).Width = 40.0F
        fpData.Sheets(0).Columns(7).Width = 40.0F
        fpData.Sheets(0).Columns(8).Width = 40.0F
    End Sub

End Class
