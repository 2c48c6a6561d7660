Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports OmronDriver131.Omron
Imports Xunit
Imports ZaldeVio

''' <summary>
''' Pattern Design, driven through its own handlers against the PLC stand-in, and the rules of the
''' pattern model it rests on. Every message box is answered OK and its text kept in Said.
''' </summary>
<Collection("PLC")>
Public Class PatternDesignTests
    Implements IDisposable

    ''' <summary>
    ''' Keeps the text of each message box the Boxes timer answers, in the order the boxes appeared.
    ''' Tests compare the whole list or read its first or last entry, so each one relies on starting
    ''' with it empty. xUnit builds a new instance of this class for every test, which gives each
    ''' test a fresh list.
    ''' </summary>
    Private ReadOnly Said As New List(Of String)
    ''' <summary>
    ''' This WinForms timer only ticks while the UI thread pumps messages, as a modal dialog or
    ''' Application.DoEvents does. That is how boxes raised inside a click get answered before the
    ''' click returns.
    ''' </summary>
    Private ReadOnly Boxes As New Timer With {.Interval = 50}
    ''' <summary>
    ''' Words written by Put and read back by Words travel as hex digit strings. For example, 17.8
    ''' ft comes back as "0178" and board 38 as "0038".
    ''' </summary>
    Private ReadOnly Plc As New FINSHostLinkCom With {.PortName = "127.0.0.1", .TreatDataAsHex = True}
    ''' <summary>
    ''' Ends with a separator, so file names are appended to it directly.
    ''' </summary>
    Private ReadOnly Folder As String = AppPath() & "Patterns" & Path.DirectorySeparatorChar
    ''' <summary>
    ''' Holds every pattern file a test wrote, for Dispose to delete. File.Delete does not throw for
    ''' a file that is already gone, such as one the page's Delete removed.
    ''' </summary>
    Private ReadOnly Made As New List(Of String)

    Public Sub New()
        ' The settings object outlives each test, and the Read test switches the model to IKON33.
        ' Resetting it here keeps later tests on IKON70, which the Open test expects to show as
        ' "IW 7.0".
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON70
        ' CreateDirectory does nothing when the folder already exists.
        Directory.CreateDirectory(Folder)
        AddHandler Boxes.Tick, Sub()
                                   ' ToList takes a snapshot first, because clicking OK closes the
                                   ' form and changes Application.OpenForms while it is being
                                   ' walked.
                                   For Each b In Application.OpenForms.OfType(Of MyMessageBox)().Where(Function(f) f.Visible).ToList()
                                       Said.Add(b.lblAlert.Text)
                                       b.btnOK.PerformClick()
                                   Next
                                   For Each b In Application.OpenForms.OfType(Of MyPatternMessageBox)().Where(Function(f) f.Visible).ToList()
                                       ' The slot label is appended after " #", which gives
                                       ' entries such as "Send TSEND #15".
                                       Said.Add(b.lblAlert.Text & " #" & b.lblSlot.Text)
                                       b.btnOK.PerformClick()
                                   Next
                               End Sub
        ' The timer starts before any form is shown, so even the first box a test raises is
        ' answered.
        Boxes.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is disposed first, so no tick can click a box while the PLC connection and the
        ' files are being released.
        Boxes.Dispose()
        Plc.Dispose()
        Made.ForEach(AddressOf File.Delete)
    End Sub

    ''' <summary>Writes the HOUSE pattern (LibraryTests) under name into the Patterns folder.</summary>
    Private Function PatternFile(name As String, Optional lines As String() = Nothing) As String
        ' The path is recorded before the file is written, so it is deleted even if the write or a
        ' later assert fails.
        Made.Add(Folder & name & ".txt")
        ' Without lines, the HOUSE layout is written with name in its name line, so the page shows
        ' name as the pattern name.
        File.WriteAllLines(Made.Last(), If(lines, LibraryTests.PatternLines(name)))
        Return Made.Last()
    End Function

    ''' <summary>Shows Pattern Design as it opens with the last pattern name.txt.</summary>
    Private Function Open(name As String, ByRef page As PatternDesign) As Form
        ' The setting is changed before the page is built, so the new page opens this file rather
        ' than one left over from an earlier test.
        ZaldeVio.My.MySettings.Default.LastPatternOpened = PatternFile(name)
        page = New PatternDesign
        Return Host(page)
    End Function

    Private Shared Function Model(page As PatternDesign) As Jalmeria.Pattern
        ' Reads the private _mPattern field by reflection. Renaming that field breaks this helper
        ' at run time, not at compile time.
        Return CType(GetType(PatternDesign).GetField("_mPattern", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(page), Jalmeria.Pattern)
    End Function

    ''' <summary>Clicks a grid row with the left or right mouse button, as a user does.</summary>
    Private Shared Sub ClickRow(g As FpSpread, row As Integer, Optional button As MouseButtons = MouseButtons.Left)
        Dim s = g.ActiveSheet
        ' Aims at the middle of column 0: the row header's width plus half the column's width,
        ' scaled by the zoom.
        Dim x = (s.RowHeader.Columns(0).Width + s.Columns(0).Width / 2) * g.ZoomFactor
        ' Every row is taken to be as tall as row 0. With a 20-pixel header and 20-pixel rows at
        ' zoom 1, row 1 lands at 20 + 20 × 1.5 = 50.
        Dim y = (s.ColumnHeader.Rows(0).Height + s.Rows(0).Height * (row + 0.5)) * g.ZoomFactor
        Dim e As New MouseEventArgs(button, 1, CInt(x), CInt(y), 0)
        ' Calling the grid's own mouse-down and mouse-up handlers makes it select the row as it
        ' would for a real click.
        Run(g, "OnMouseDown", e)
        Run(g, "OnMouseUp", e)
        ' Lets queued messages and any Boxes tick run before the caller reads the grid.
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(g As FpSpread, column As Integer) As String()
        ' Returns one cell text per row, top to bottom; an empty sheet gives an empty array.
        Return Enumerable.Range(0, g.ActiveSheet.RowCount).Select(Function(r) g.ActiveSheet.GetText(r, column)).ToArray()
    End Function

    Private Sub Put(address As String, ParamArray values As String())
        ' Writes the values to consecutive words, starting at address.
        Plc.WriteData(New OmronPlcAddress(address, values.Length), values)
    End Sub

    Private Function Words(address As String, count As Integer) As String()
        Return Plc.ReadAny(address, count)
    End Function

    <Fact>
    Public Sub Open_RestoresTheLastPattern_OrOffersTheList()
        ' The file must exist before Pattern Design opens, so that the page restores it instead of
        ' offering the list.
        ZaldeVio.My.MySettings.Default.LastPatternOpened = PatternFile("THOUSE")
        Dim main = ZaldeVio.My.MyProject.Forms.mMain
        ' Any pattern list offered is read and cancelled.
        Dim listed As New List(Of String)
        ' A second timer handles the pattern list: it records the offered names and cancels, so an
        ' unexpected list cannot block the test.
        Dim lists As New Timer With {.Interval = 50}
        AddHandler lists.Tick, Sub()
                                   For Each l In Application.OpenForms.OfType(Of PopPatternList)().Where(Function(f) f.Visible).ToList()
                                       listed.AddRange(l.pList.Items.Cast(Of String))
                                       Click(l.btnCancel)
                                   Next
                               End Sub
        lists.Start()
        Try
            main.Show()
            ' Clicking Home's label replaces Home with Pattern Design as main.Controls(0).
            Click(CType(main.Controls(0), Home).lblPatternDesign)
            Dim page = Assert.IsType(Of PatternDesign)(main.Controls(0))
            ' No list was offered, because the last pattern's file was found.
            Assert.Empty(listed)
            Assert.Equal("THOUSE", page.lblPatternName.Text)
            ' Column 2 holds the loads, here 10 and 0 from the HOUSE rows.
            Assert.Equal({"10", "0"}, Rows(page.fpForward, 2))
            Assert.Equal("IW 7.0", page.lblMachine.Text)
            ' After the last pattern was deleted, the list is offered.
            ZaldeVio.My.MySettings.Default.LastPatternOpened = "None"
            ' Goes back to Home the way the header's back button does, passing no sender.
            Run(page.Header, "bBack_Click", Nothing, EventArgs.Empty)
            Click(CType(main.Controls(0), Home).lblPatternDesign)
            ' The list offers file names with their extension.
            Assert.Contains("THOUSE.txt", listed)
            ' Cancelling the list leaves the page with a blank pattern name.
            Assert.Equal("", CType(main.Controls(0), PatternDesign).lblPatternName.Text)
        Finally
            ' Disposing in Finally keeps a failed assert from leaving the main form open for later
            ' tests. The next access to My.Forms.mMain then builds a new instance.
            lists.Dispose()
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub QuickOpen_LoadsThePickedPattern_AndRemembersIt()
        Dim page As PatternDesign = Nothing
        ' A second pattern file with the HOUSE layout, named TSPORT, for the list to offer.
        Dim second = PatternFile("TSPORT")
        Using Open("THOUSE", page)
            Answer(Of PopPatternList)(Sub(l)
                                          l.pList.SelectedItem = "TSPORT.txt"
                                          Click(l.btnOK)
                                          ' If OK did not take the selection, Cancel closes the
                                          ' list, so the test fails on the asserts instead of
                                          ' waiting on an open form.
                                          If l.SelectedPattern = "" Then Click(l.btnCancel)
                                      End Sub)
            Click(page.btnQuickOpen)
            Assert.Equal("TSPORT", page.lblPatternName.Text)
            ' The setting now holds the full path that PatternFile returned for TSPORT.
            Assert.Equal(second, ZaldeVio.My.MySettings.Default.LastPatternOpened)
        End Using
    End Sub

    <Fact>
    Public Sub FileMenu_SaveDeleteNew_BlankNamesAreRefused()
        Dim page As PatternDesign = Nothing
        Using Open("THOUSE", page)
            Answer(Of FileMenu)(Sub(m)
                                    ' A single space counts as blank, so the first Save is
                                    ' refused; the second, with TOWN, saves.
                                    m.txtName.Text = " "
                                    Click(m.btnSave)
                                    m.txtName.Text = "TOWN"
                                    Click(m.btnSave)
                                End Sub)
            Click(page.btnFile)
            Assert.Equal({"Pattern Must Have a Name", "Pattern Saved"}, Said)
            ' Saving wrote to the opened file's path: THOUSE.txt now has TOWN in its name line.
            Assert.Equal("TOWN", File.ReadAllLines(Folder & "THOUSE.txt")(1))
            ' OK on a blank name keeps the box open; a new pattern cancelled there keeps the one shown.
            Answer(Of FileMenu)(Sub(m) Click(m.btnNew))
            Dim blankKeptOpen = False
            Answer(Of InputBox)(Sub(b)
                                    b.txtResult.Text = "  "
                                    Click(b.btnOK)
                                    ' A DialogResult of None after OK means the blank name was
                                    ' refused and the box stayed open.
                                    blankKeptOpen = b.DialogResult = DialogResult.None
                                    Click(b.btnCancel)
                                End Sub)
            Click(page.btnFile)
            ' Queued for the second File click, which deletes the pattern.
            Answer(Of FileMenu)(Sub(m) Click(m.btnDelete))
            Click(page.btnFile)
            Assert.True(blankKeptOpen)
            Assert.False(File.Exists(Folder & "THOUSE.txt"))
            Assert.Equal("None", ZaldeVio.My.MySettings.Default.LastPatternOpened)
            ' After Delete, the setting reads "None" and the page shows "New Pattern".
            Assert.Equal("New Pattern", page.lblPatternName.Text)
            Answer(Of FileMenu)(Sub(m) Click(m.btnNew))
            Answer(Of InputBox)(Sub(b)
                                    b.txtResult.Text = "TNEW"
                                    Click(b.btnOK)
                                End Sub)
            Click(page.btnFile)
            Assert.Equal("TNEW", page.lblPatternName.Text)
            Assert.Equal(0, page.fpForward.ActiveSheet.RowCount)
            ' A new pattern starts with no rows and the default settings 50, 40, 9 and 40.
            Assert.Equal({"50", "40", "9", "40"}, Rows(page.grdSettings, 1))
        End Using
    End Sub

    <Fact>
    Public Sub LoadScreens_EditInsertDeleteAdd_ARefusedRowSaysWhy()
        Dim page As PatternDesign = Nothing
        Using Open("THOUSE", page)
            ' A left click selects row 0 for the edit that follows.
            ClickRow(page.fpForward, 0)
            page.EditRowForward.PerformClick()
            ' The dropdown's index equals the load count, as the grid shows: index 12 gives 12 and
            ' index 2 gives 2.
            page.drpFLoads.SelectedIndex = 12
            Click(page.btnFAdd)
            Assert.Equal({"12", "0"}, Rows(page.fpForward, 2))
            ClickRow(page.fpForward, 1, MouseButtons.Right)
            ' Inserting at row 1 places the new row between the edited row and the last one.
            page.InsertRowForward.PerformClick()
            page.drpFLoads.SelectedIndex = 2
            Click(page.btnFAdd)
            Assert.Equal({"12", "2", "0"}, Rows(page.fpForward, 2))
            ClickRow(page.fpForward, 1, MouseButtons.Right)
            page.DeleteRowForward.PerformClick()
            Assert.Equal({"12", "0"}, Rows(page.fpForward, 2))
            ClickRow(page.fpForward, 1, MouseButtons.Right)
            ' Deleting to the end from row 1 leaves only the first row.
            page.DeleteRowsToEndForward.PerformClick()
            Assert.Equal({"12"}, Rows(page.fpForward, 2))
            page.drpFLoads.SelectedIndex = 0
            ' With 12 loads, the first row ends at 14 × 11 × 17 / 12 = 218.2 tenths, which is 21.8
            ' ft. A 20 ft end is therefore not past the start, and the row is refused.
            page.drpFEnd.Text = "20"
            Click(page.btnFAdd)
            Assert.Equal("End footage must be greater than start footage", Said.Last())
            page.drpFEnd.Text = "40"
            Click(page.btnFAdd)
            Assert.Equal({"12", "0"}, Rows(page.fpForward, 2))
            ' Column 6 holds the end footage.
            Assert.Equal("40", page.fpForward.ActiveSheet.GetText(1, 6))

            ClickRow(page.fpReverse, 1, MouseButtons.Right)
            ' Deleting to the end from reverse row 1 leaves only the fixed first row, with 0
            ' loads.
            page.DeleteRowsToEndReverse.PerformClick()
            Assert.Equal({"0"}, Rows(page.fpReverse, 2))
            ' Start index 3 shows as board 5 ("5L") in column 0.
            page.drpRStart.SelectedIndex = 3
            page.drpRLoads.SelectedIndex = 4
            page.drpRSpeed.Text = "18"
            ' With 4 loads at speed 18 the row runs back 18 × 4 × 17 / 12 = 102 tenths from 30 ft.
            ' The no-load row added after it reaches 0 ft, so a further Add is refused.
            Click(page.btnRAdd)
            page.drpRLoads.SelectedIndex = 0
            Click(page.btnRAdd)
            Assert.Equal({"0", "4", "0"}, Rows(page.fpReverse, 2))
            Assert.Equal({"2L", "5L", "2L"}, Rows(page.fpReverse, 0))
            Click(page.btnRAdd)
            Assert.Equal("End of pattern reached, can't add more loads", Said.Last())
            ' Validate returns an empty string when the pattern passes every check.
            Assert.Equal("", Model(page).Validate())
        End Using
    End Sub

    <Fact>
    Public Sub Settings_SteppedValuesReachThePattern_TravelCapsDropBrush_NotesLoseLineBreaks()
        Dim lines = LibraryTests.PatternLines("TSET")
        ' Sets the slot values that the drop-brush settings are read from to 40, which equals the
        ' travel.
        lines(250) = "40" : lines(255) = "40"
        ZaldeVio.My.MySettings.Default.LastPatternOpened = PatternFile("TSET", lines)
        Dim page As New PatternDesign
        Using Host(page)
            ' Oil volume +1, forward distance -1, start brush +10, drop brush -10.
            For row = 0 To 3
                ' Copies the loop variable, so each queued action uses its own row.
                Dim r = row
                Answer(Of IncDecSettings)(Sub(d)
                                              ' Row 0 gets +1, row 1 gets −1, row 2 gets +10 and
                                              ' row 3 gets −10.
                                              Dim b = {d.btnPlus1, d.btnMinus1, d.btnPlus10, d.btnMinus10}(r)
                                              b.PerformClick()
                                              Click(d.btnOK)
                                          End Sub)
                ' Clicking a settings row opens the dialog, which the action queued just before
                ' answers.
                ClickRow(page.grdSettings, row)
            Next
            ' 50 + 1 = 51 and 40 − 1 = 39, so the start brush becomes 3 + 10 = 13. The drop brush
            ' is held at the new travel of 39, and 39 − 10 = 29.
            Assert.Equal({"51", "39", "13", "29"}, Rows(page.grdSettings, 1))
            Dim p = Model(page)
            ' AdvanceBufferDrop follows the drop brush to 29.
            Assert.Equal({51, 39, 13, 29, 29}, {p.FVPB, p.Travel, p.StartBrush, p.DropBrushInReverse, p.AdvanceBufferDrop})
            page.txtNotes.Text = "Oil" & vbCrLf & "Sport"
            ' Line breaks are removed from the notes.
            Assert.Equal("OilSport", p.Notes)
        End Using
    End Sub

    <Fact>
    Public Sub Views_FollowAnEditedRow_ChartRatiosOverheadAndTotals()
        Dim page As PatternDesign = Nothing
        Using Open("THOUSE", page)
            ' Reads the private Values array behind the chart's first series by reflection.
            Dim chart = Function() CType(GetType(C1.Win.C1Chart.ChartDataArray).GetField("Values", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(page.Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).Y), Single())
            ' Returns the chart values at indexes 2 and 5, two zone cells, the colours of lane
            ' rows 1 and 10 in column 5, and both totals.
            Dim views = Function() {chart()(2).ToString(), chart()(5).ToString(), page.grdTrackZone.ActiveSheet.GetText(1, 1), page.grdArrowZone.ActiveSheet.GetText(0, 1),
                                    page.FpLane.ActiveSheet.Cells(1, 5).BackColor.Name, page.FpLane.ActiveSheet.Cells(10, 5).BackColor.Name, page.lblOVF.Text, page.lblBCT.Text}
            ' Forward 10 loads of 50 on boards 2-38 up to 17.8 ft; the loaded reverse row (boards 5-35) runs from 30 ft back to 19.8 ft.
            Assert.Equal({"500", "500", "1.13", "550", "Purple", "Purple", "18.5 mL", "494"}, views())
            ClickRow(page.fpForward, 0)
            page.EditRowForward.PerformClick()
            ' Start index 3 moves the forward loads to begin at board 5. Chart value 2 drops to 0
            ' and lane row 1 turns White, while value 5 and row 10 keep their oil.
            page.drpFStart.SelectedIndex = 3
            Click(page.btnFAdd)
            ' Now boards 5-35 only.
            Assert.Equal({"0", "500", "1.67", "175", "White", "Purple", "15.5 mL", "434"}, views())
        End Using
    End Sub

    <Fact>
    Public Sub Send_WritesEachBlockToTheSlot_AndTheHistoryNamesIt()
        ' The machine's version words are written before the page opens, so the version check on
        ' Send has something to compare.
        Put("D11050", "4957", "2037", "2E30") ' the machine's version: IW 7.0
        Dim page As PatternDesign = Nothing
        Using Open("TSEND", page)
            Answer(Of ReadSendPattern)(Sub(d)
                                           Click(d.btnPlus10)
                                           ' From slot 1, +10 gives 11 and four +1 steps reach 15.
                                           For i = 1 To 5 ' the fifth step, past 15, is ignored
                                               Click(d.btnPlus1)
                                           Next
                                           Click(d.btnReadWrite)
                                       End Sub)
            Click(page.btnSend)
            Assert.True(Wait(Function() Said.Contains("Download Complete!"), 8))
            ' The first box is the send prompt, with the chosen slot appended.
            Assert.Equal("Send TSEND #15", Said(0))
            ' Slot 15 of an IW 7.0: name D9980, settings D773, start/stop D2090 (reverse +30), loads D3130, speeds D3650, end footage D2630.
            Assert.Equal({"5453", "454E", "4420", "2020"}, Words("D9980", 4))
            ' Start brush 3 and travel 40 are stored with the same digits.
            Assert.Equal({"0003", "0040", "0000"}, Words("D773", 3))
            ' Starts are stored as the board minus 2 and stops as the board itself, so boards 2-38
            ' become "0000" and "0038".
            Assert.Equal({"0000", "0038", "0000", "0038"}, Words("D2090", 4))
            ' The reverse block sits 30 words after the forward one; boards 5-35 become "0003" and
            ' "0035".
            Assert.Equal({"0000", "0038", "0003", "0035"}, Words("D2120", 4))
            Assert.Equal({"0010", "0000"}, Words("D3130", 2))
            Assert.Equal({"0014", "0020"}, Words("D3650", 2))
            ' End footage is stored in tenths of a foot: 17.8 becomes "0178" and 40 becomes
            ' "0400".
            Assert.Equal({"0178", "0400"}, Words("D2630", 2))
            OpenPatternsDataset()
            ' The send adds a history row that records slot 15 and the name TSEND.
            Assert.Contains(dsP.dtPatterns.Rows.Cast(Of dsPatterns.dtPatternsRow), Function(r) r.Programs = "15" AndAlso r.Name = "TSEND")
        End Using
    End Sub

    <Fact>
    Public Sub Read_ShowsTheSlotsPattern_AMachineOfAnotherVersionSaysSo()
        ' The page is set to IKON33 so that its model matches the version written to the PLC.
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON33
        Put("D11050", "4B33", "2E33", "0000") ' K3.3
        ' Slot 2 of a K3.3: name D12070 "TREAD", start brush 9, 38 ft, drop brush 30 (D734);
        ' forward boards 4-36 with 8 loads, then none to 38 ft; reverse none to 20 ft, then none to 0.
        Put("D12070", "5452", "4541", "4400", "0", "0", "0", "0", "0", "0", "0")
        Put("D734", "9", "38", "30")
        ' A stored start of 2 reads back as board 4.
        Put("D1310", "2", "36", "0", "38")
        Put("D2740", "8", "0")
        Put("D3260", "16", "20")
        ' The first end footage is stored as 0 but is recomputed from loads and speed: 16 × 7 × 17
        ' / 12 = 158.7 tenths, which is 15.8 ft. The second, 380, reads as 38.
        Put("D2240", "0", "380")
        Put("D1340", "0", "38", "0", "38")
        Put("D2755", "0", "0")
        Put("D3275", "18", "18")
        Put("D2255", "200", "0")
        Dim page As PatternDesign = Nothing
        Using Open("THOUSE", page)
            Dim slot2 = Sub(d As ReadSendPattern)
                            Click(d.btnPlus1)
                            Click(d.btnReadWrite)
                        End Sub
            ' One +1 step from slot 1 selects slot 2.
            Answer(slot2)
            Click(page.btnRead)
            Assert.True(Wait(Function() Said.Contains("Read Successful!"), 8))
            Assert.Equal("Read from slot #2 to current display?", Said(0))
            Assert.Equal("TREAD", page.lblPatternName.Text)
            Assert.Equal({"4L", "2L"}, Rows(page.fpForward, 0))
            Assert.Equal({"15.8", "38"}, Rows(page.fpForward, 6))
            Assert.Equal({"20", "0"}, Rows(page.fpReverse, 6))
            Assert.Equal({"50", "38", "9", "30"}, Rows(page.grdSettings, 1))
            Assert.StartsWith("This Pattern Up Loaded From Slot # 2 ", page.txtNotes.Text)
            ' The wait form must have closed before the window's enabled state is checked.
            Assert.True(Wait(Function() Not Application.OpenForms.OfType(Of WaitForm).Any(), 8))
            ' The window takes clicks again (Mono keeps that state beneath Control.Enabled).
            Assert.True(CBool(GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("IsEnabled", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {page.FindForm().Handle})))

            ' Switching the page back to IKON70 while the PLC still reports the other version
            ' makes the next Read refuse.
            ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON70
            Answer(slot2)
            Click(page.btnRead)
            Assert.True(Wait(Function() Said.Last().EndsWith("They Must Match"), 8))
            Assert.Equal("Kosi Thoughtware is : IW 7.0   /   PLC Thoughtware is : K3.3 They Must Match", Said.Last())
            Assert.True(Wait(Function() Not Application.OpenForms.OfType(Of WaitForm).Any(), 8))
        End Using
    End Sub

    <Fact>
    Public Sub Report_WritesTheFilledWorkbookAndThePdf()
        Dim pdf = AppPath() & "Reports" & Path.DirectorySeparatorChar & "MyReport.pdf"
        ' The report template is copied from the test output into AppPath, overwriting any copy
        ' already there.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "StandardReport.xlsx"), AppPath() & "StandardReport.xlsx", True)
        Directory.CreateDirectory(AppPath() & "Reports")
        ' Removing any earlier PDF makes the later assert check the file this report writes.
        File.Delete(pdf)
        Dim page As PatternDesign = Nothing
        Using Open("TREPORT", page)
            page.txtNotes.Text = "Sport shot"
            Click(page.btnReport)
            Using book As New ClosedXML.Excel.XLWorkbook(AppPath() & "MyReport.xlsx")
                Dim ws = book.Worksheet(1)
                ' Each cell is given as (row, column).
                Dim cells = {(2, 3), (4, 4), (4, 12), (5, 4), (5, 8), (5, 12), (33, 2)}
                ' The last volume is the sum of the two before it: 18.5 + 6.2 = 24.7 mL.
                Assert.Equal({"TREPORT", "40", "50 ul", "18.5 mL", "6.2 mL", "24.7 mL", "Sport shot"}, cells.Select(Function(c) ws.Cell(c.Item1, c.Item2).GetString()))
                Assert.Equal(5, ws.Pictures.Count)
            End Using
            ' A PDF file begins with "%PDF".
            Assert.StartsWith("%PDF", File.ReadAllText(pdf))
            Assert.Equal("Sport shot", File.ReadAllLines(Folder & "TREPORT.txt")(2))
        End Using
    End Sub

    <Fact>
    Public Sub Email_SendsTheSavedPatternFile()
        ' Port 0 lets the system pick a free port, which is then read back from LocalEndpoint.
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        server.Start()
        ZaldeVio.My.MySettings.Default.SmtpServer = "127.0.0.1"
        ZaldeVio.My.MySettings.Default.SmtpPort = CType(server.LocalEndpoint, Net.IPEndPoint).Port
        ' The server runs on a pool thread, because AcceptTcpClient blocks until the page
        ' connects.
        Dim mail = Threading.Tasks.Task.Run(Function() Smtp(server))
        Dim page As PatternDesign = Nothing
        Try
            Using Open("TMAIL", page)
                page.txtNotes.Text = "Mailed"
                Answer(Of SendEmail)(Sub(f)
                                         f.txtTo.Text = "lanes@example.com"
                                         Click(f.btnSend)
                                         Click(f.btnCancel) ' closes it if the send failed
                                     End Sub)
                Click(page.btnEmailPattern)
                ' Waits at most 5000 ms for the server to finish.
                Assert.True(mail.Wait(5000))
                Assert.Contains("E-mail sent", Said)
                Assert.Contains("Subject: Pattern: TMAIL", mail.Result)
                Assert.Contains("TMAIL.txt", mail.Result)
                ' The attachment's base64 is broken across lines, so CRLFs are removed before
                ' comparing the first 60 characters of the saved file's encoding.
                Assert.Contains(Convert.ToBase64String(File.ReadAllBytes(Folder & "TMAIL.txt")).Substring(0, 60), mail.Result.Replace(vbCrLf, ""))
            End Using
        Finally
            server.Stop()
        End Try
    End Sub

    ''' <summary>A mail server that takes one message and returns what the client sent.</summary>
    Private Shared Function Smtp(server As Net.Sockets.TcpListener) As String
        ' AutoFlush sends each reply at once, and the CRLF line endings are what SMTP requires.
        Using c = server.AcceptTcpClient(), s = c.GetStream(), r As New StreamReader(s), w As New StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
            Dim text As New Text.StringBuilder
            ' The client waits for this 220 greeting before sending anything.
            w.WriteLine("220 ready")
            Do
                Dim line = r.ReadLine()
                ' Stops on QUIT or when the connection closes, where ReadLine returns Nothing.
                If line Is Nothing OrElse line = "QUIT" Then Exit Do
                text.AppendLine(line)
                ' After DATA, lines are collected until one holds only ".", which ends the
                ' message.
                If line = "DATA" Then
                    w.WriteLine("354 go on")
                    Do
                        line = r.ReadLine()
                        text.AppendLine(line)
                    Loop Until line Is Nothing OrElse line = "."
                End If
                ' "250 ok" answers each command, and also the end of the message.
                w.WriteLine("250 ok")
            Loop
            w.WriteLine("221 bye")
            Return text.ToString()
        End Using
    End Function

    <Fact>
    Public Sub LoadScreenRules_RefuseWithTheirMessages_AndARefusedInsertLeavesNoRow()
        ' This pattern has no name, which is why Validate fails at the end of the test.
        Dim p As New Jalmeria.Pattern With {.Travel = 40, .FVPB = 50}
        Dim f = p.Forwards
        ' Add's arguments are start, stop, loads, speed and end footage. The first forward row is
        ' refused when it has 0 loads.
        Assert.Equal("Loads in first forward screen can't be 0", f.Add(2, 38, 0, 14, 30))
        Assert.Equal("Load stream must cross at least 4 boards", f.Add(2, 4, 10, 14, 0))
        Assert.Equal("", f.Add(2, 38, 10, 14, 0))
        ' 30 × 29 × 17 / 12 = 1232.5 tenths, which is 123 ft, far past the 40 ft travel.
        Assert.Equal("You Entered a value that caused the oil pattern distance to be exceeded", f.Add(2, 38, 30, 30, 0))
        ' A no-load row ending at 17 ft does not get past the previous row's 17.8 ft.
        Assert.Equal("End footage must be greater than start footage", f.Add(2, 38, 0, 14, 17))
        Assert.Equal("", f.Add(2, 38, 0, 14, 30))
        ' Once a row has 0 loads, no later row may carry loads.
        Assert.Equal("You cannot enter a load value greater than 0 when a previous load value is 0", f.Add(2, 38, 5, 14, 0))
        Assert.Equal("", f.Add(2, 38, 0, 14, 40))
        Assert.Equal("End of pattern reached, can't add more loads", f.Add(2, 38, 0, 14, 40))
        ' Inserting before a row: never before the first, and a row that would run past the distance is not kept.
        Assert.Equal("Can't add a new first row", f.AddAt(1, 5, 35, 2, 14, 0))
        Assert.Equal("You Entered a value that caused the oil pattern distance to be exceeded, row will not be added", f.AddAt(2, 5, 35, 30, 30, 0))
        Assert.Equal({17.8!, 30, 40}, f.Cast(Of Jalmeria.LoadScreen).Select(Function(s) s.EndFootage))
        ' Later rows use every load: 14 × 2 × 17 / 12 = 39.7 tenths, so the row runs from 17.8 to
        ' 21.7 ft.
        Assert.Equal("", f.AddAt(2, 5, 35, 2, 14, 0))
        Assert.Equal({17.8!, 21.7!, 30, 40}, f.Cast(Of Jalmeria.LoadScreen).Select(Function(s) s.EndFootage))
        ' Reverse: the first row is always boards 2-38 with no loads; rows run down to 0.
        Dim r = p.Reverses
        Assert.Equal("", r.Add(5, 35, 4, 18, 30))
        ' Whatever is passed first, the first reverse row is kept as boards 2-38 with 0 loads and
        ' the given end.
        Assert.Equal({2, 38, 0}, {r(0).Start, r(0).Stop, r(0).Loads})
        ' A row ending at 30 ft does not move back from the 30 ft start.
        Assert.Equal("End footage must be smaller than start footage", r.Add(2, 38, 0, 18, 30))
        Assert.Equal("", r.Add(5, 35, 4, 18, 0))
        ' 30 loads at speed 30 from 19.8 ft would run back past 0.
        Assert.Equal("You entered a value that caused the reverse distance to be less than 0", r.Add(5, 35, 30, 30, 0))
        Assert.Equal("", r.Add(2, 38, 0, 18, 0))
        Assert.Equal("End of pattern reached, can't add more loads", r.Add(2, 38, 0, 18, 0))
        Assert.Equal("Pattern must have a name", p.Validate()) ' both directions are complete
    End Sub

    <Fact>
    Public Sub EndFootage_FirstRowCountsOneLoadLess_LaterRowsAddToTheStart_ZeroLoadsKeepTheirs()
        Dim p As New Jalmeria.Pattern With {.Travel = 40, .FVPB = 50}
        p.Forwards.Add(2, 38, 10, 14, 0)  ' 14 x 9 x 17 / 12 = 178.5 tenths, cut to 17.8 ft
        p.Forwards.Add(5, 35, 4, 18, 0)   ' 18 x 4 x 17 / 12 = 102 tenths from 17.8
        p.Forwards.Add(2, 38, 0, 14, 40)
        ' Each row starts where the previous one ended, and the first starts at 0.
        Assert.Equal({0, 17.8!, 28}, p.Forwards.Cast(Of Jalmeria.LoadScreen).Select(Function(s) s.StartFootage))
        Assert.Equal({17.8!, 28, 40}, p.Forwards.Cast(Of Jalmeria.LoadScreen).Select(Function(s) s.EndFootage))
        p.Reverses.Add(2, 38, 0, 18, 30)
        p.Reverses.Add(5, 35, 4, 18, 0)   ' back 10.2 ft from 30
        ' Reverse rows start at the travel of 40 and then at 30.
        Assert.Equal({40, 30}, p.Reverses.Cast(Of Jalmeria.LoadScreen).Select(Function(s) s.StartFootage))
        Assert.Equal(19.8!, p.Reverses(1).EndFootage)
        ' A row that would end past the distance stops at the distance, the first as the later ones.
        p.Forwards(0).Loads = 40
        Assert.Equal(40.0!, p.Forwards(0).EndFootage)
        Assert.Equal(40.0!, p.Forwards(1).EndFootage)
    End Sub

    <Fact>
    Public Sub PatternFile_SavedAndOpened_KeepsSettingsRowsAndNotes()
        Dim p As New Jalmeria.Pattern
        ' Here the pattern is opened from a path rather than from an array of lines.
        p.OpenPatternFromFile(PatternFile("TROUND"))
        p.Notes = "Sport shot"
        p.FVPB = 45
        p.StartBrush = 12
        p.AdvanceBufferDrop = 35
        ' Recorded before saving, so the file is deleted even if an assert fails.
        Made.Add(Folder & "TROUND2.txt")
        p.SaveAsTC(Folder & "TROUND2.txt")
        Dim lines = File.ReadAllLines(Folder & "TROUND2.txt")
        ' The file keeps the slot's layout of 256 lines.
        Assert.Equal(256, lines.Length)
        Dim q As New Jalmeria.Pattern
        q.OpenPatternFromFile(Folder & "TROUND2.txt")
        Assert.Equal({"TROUND", "Sport shot", Folder & "TROUND2.txt"}, {q.Pattern, q.Notes, q.Path})
        ' DropBrushInReverse comes back as 35 even though only AdvanceBufferDrop was set.
        Assert.Equal({45, 40, 12, 35, 35}, {q.FVPB, q.Travel, q.StartBrush, q.DropBrushInReverse, q.AdvanceBufferDrop})
        For Each side In {(p.Forwards, q.Forwards), (p.Reverses, q.Reverses)}
            ' Each row's five fields are compared as tuples, in order, for both directions.
            Assert.Equal(side.Item1.Cast(Of Jalmeria.LoadScreen).Select(Function(s) (s.Start, s.Stop, s.Loads, s.Speed, s.EndFootage)),
                         side.Item2.Cast(Of Jalmeria.LoadScreen).Select(Function(s) (s.Start, s.Stop, s.Loads, s.Speed, s.EndFootage)))
        Next
        ' All three reverse rows, including the fixed first row, survive the round trip.
        Assert.Equal(3, q.Reverses.Count)
    End Sub

End Class
