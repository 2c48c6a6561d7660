' Keeps the pattern designer's views in step with mPattern and with reads and downloads reported
' by mSender. A completed read replaces mPattern and ReloadPattern rebuilds every grid and derived
' display from it. Settings are edited in two steps: CellClick stores the clicked row in grdRow,
' then MouseUp raises a custom event whose handler opens an edit dialog for that row. Edits write
' to mPattern first, and then the affected grids and calculations are refreshed.
Imports FarPoint.Win.Spread
Partial Public Class PatternDesign
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The incoming pattern replaces mPattern outright, and then every view is rebuilt from it.
    ''' </summary>
    Private Sub mSender_GotPattern(ByVal pattern As Kegel.Pattern, ByVal slot As Integer) Handles mSender.GotPattern
        mWait.Abort()
        mPattern = pattern
        ReloadPattern()
        doBalloon("Read Successful!", 3)
    End Sub

    Private Sub mSender_PatternSent() Handles mSender.PatternSent
        doBalloon("Download Complete!", 3)
        ' The saved date is a date-only value, taken from today's short date string.
        AddDownloadedPattern(DownloadSlot, lblPatternName.Text, CDate(Today.ToShortDateString()))
    End Sub

    ''' <summary>
    ''' The two load screen grids and the settings grid are filled first, and the graph, ratio,
    ''' overhead, combo and oil-total steps run after them. The combo setup runs for index 0 and for
    ''' index 1.
    ''' </summary>
    Private Sub ReloadPattern()
        SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))
        SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
        grdSettings.DataSource = mSender.GetPatternSystemSettingsOnRead()
        lblPatternName.Text = mPattern.Pattern
        txtNotes.Text = mPattern.Notes
        PopulateCompositeGraph()
        Ratios()
        Overhead()
        SetLoadScreenCombos(0)
        SetLoadScreenCombos(1)
        CalculateOilTotals()
    End Sub

#Region "Grid Data Updating"
    ''' <summary>
    ''' A delegate for the event raised on mouse up, whose handler acts on the row that CellClick
    ''' last stored in grdRow.
    ''' </summary>
    Public Delegate Sub After_grdSettings_CellClickEventHandler()

    Private Sub grdSettings_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSettings.MouseUp

        RaiseEvent After_grdSettings_CellClick()
    End Sub

    ''' <summary>
    ''' grid event to remember the clicked row for setting minimum and maximum values
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdSettings_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles grdSettings.CellClick
        grdRow = e.Row
    End Sub

    Private Sub PatternDesign_After_grdSettings_CellClick() Handles Me.After_grdSettings_CellClick

        ToggleIntialSettingsMinMaxValues(grdRow)
    End Sub


    ''' <summary>
    ''' Rows 0 to 3 map to FVPB, Travel, StartBrush and DropBrushInReverse, and any other row does
    ''' nothing. The value in row 1 is passed to every dialog as its fourth argument. Rows 1 to 3
    ''' are parsed with CInt before the Select, so non-numeric text there throws even when another
    ''' row was clicked.
    ''' </summary>
    Private Sub ToggleIntialSettingsMinMaxValues(ByVal index As Integer)

        Dim description As String = grdSettings.ActiveSheet.GetText(index, 0)
        Dim currValue As String = grdSettings.ActiveSheet.GetText(index, 1)
        Dim startBrush As Integer = CInt(grdSettings.ActiveSheet.GetText(1, 1))
        Dim loadless As Integer = CInt(grdSettings.ActiveSheet.GetText(2, 1))
        Dim dbir As Integer = CInt(grdSettings.ActiveSheet.GetText(3, 1))
        Select Case index
            Case 0
                Dim showOilRateOptions As New IncDecSettings(description, index, CInt(currValue), startBrush)
                showOilRateOptions.ShowDialog()
                ' An EditValue of -1 means the dialog returned no value, so the pattern and grid
                ' stay unchanged.
                If showOilRateOptions.EditValue <> -1 Then
                    mPattern.FVPB = showOilRateOptions.EditValue
                    grdSettings.ActiveSheet.SetText(index, 1, showOilRateOptions.EditValue.ToString())
                    ' A change to FVPB alters the load screens, so both grids and the derived
                    ' displays are rebuilt; the StartBrush and DropBrushInReverse edits refresh
                    ' only their own cell.
                    SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))
                    SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
                    Overhead()
                    PopulateCompositeGraph()
                    Ratios()
                End If
            Case 1
                Dim showTravelOptions As New IncDecSettings(description, index, CInt(currValue), startBrush)
                showTravelOptions.ShowDialog()
                If showTravelOptions.EditValue <> -1 Then
                    mPattern.Travel = showTravelOptions.EditValue
                    grdSettings.ActiveSheet.SetText(index, 1, mPattern.Travel.ToString)

                    ' dbir holds the row 3 value read before the dialog opened. For example, with
                    ' dbir 40 and Travel lowered to 35, row 3, DropBrushInReverse and
                    ' AdvanceBufferDrop all become 35.
                    If dbir > mPattern.Travel Then
                        grdSettings.ActiveSheet.SetText(3, 1, mPattern.Travel.ToString())
                        mPattern.DropBrushInReverse = mPattern.Travel
                        mPattern.AdvanceBufferDrop = mPattern.Travel
                    End If

                    SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))
                    SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
                    Overhead()
                    PopulateCompositeGraph()
                    Ratios()
                End If
            Case 2
                Dim showStartBrushOptions As New IncDecSettings(description, index, CInt(currValue), startBrush)
                showStartBrushOptions.ShowDialog()
                If showStartBrushOptions.EditValue <> -1 Then
                    mPattern.StartBrush = showStartBrushOptions.EditValue
                    grdSettings.ActiveSheet.SetText(index, 1, mPattern.StartBrush.ToString())
                End If
            Case 3
                Dim showDropBrushInReverseOptions As New IncDecSettings(description, index, CInt(currValue), startBrush)
                showDropBrushInReverseOptions.ShowDialog()
                If showDropBrushInReverseOptions.EditValue <> -1 Then
                    mPattern.DropBrushInReverse = showDropBrushInReverseOptions.EditValue
                    ' AdvanceBufferDrop is kept equal to DropBrushInReverse, as in the Travel
                    ' clamp above.
                    mPattern.AdvanceBufferDrop = showDropBrushInReverseOptions.EditValue
                    grdSettings.ActiveSheet.SetText(index, 1, mPattern.DropBrushInReverse.ToString())
                End If
        End Select

    End Sub

    Private Sub mSender_GotPatternName(ByVal pattern As Kegel.Pattern, ByVal slot As Integer) Handles mSender.GotPatternName
        ' Only the name is copied, and the rest of mPattern is kept.
        mPattern.Pattern = pattern.Pattern
    End Sub

    Private Sub txtNotes_TextChanged(sender As Object, e As EventArgs) Handles txtNotes.TextChanged
        ' While mIsLoading is set, text filled in by code neither updates the notes nor marks the
        ' pattern changed.
        If Not mIsLoading Then
            Dim c As Char
            Dim tempString = ""
            For Each c In txtNotes.Text
                ' Line feed and carriage return characters are dropped, so "a", CR, LF, "b" is
                ' stored as "ab".
                If Not Asc(c) = 10 And Not Asc(c) = 13 Then tempString &= c.ToString()
            Next
            mPattern.Notes = tempString
            mChanged = True
        End If
    End Sub
#End Region
    Private Sub btnEmailPattern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailPattern.Click
        ' The email opens only after a successful save, so it uses the saved file at mPattern.Path.
        If SavePattern(False) Then
            Dim aEmailForm As New SendEmail(mPattern.Path)
            aEmailForm.ShowDialog()
        End If
    End Sub

    Private Sub mSender_GotError(ByVal msg As String) Handles mSender.GotError
        ' mWait is checked for Nothing here before it is aborted.
        If mWait IsNot Nothing Then mWait.Abort()
        doBalloon(msg, 5)
    End Sub


    ''' <summary>
    ''' The values count from 0 in the order they are declared.
    ''' </summary>
    Private Enum ContextMenuSelection
        Edit
        Insert
        DeleteRow
        DeleteRowToEnd
    End Enum

    Public Enum LoadScreenSelection
        Forward
        Reverse
        Both
    End Enum

End Class
