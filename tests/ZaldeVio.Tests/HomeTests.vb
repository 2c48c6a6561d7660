Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports ZaldeVio

''' <summary>
''' The start page: what it shows from the settings, and the tiles that open its panels and dialogs.
''' </summary>
<Collection("PLC")>
Public Class HomeTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this captures the settings as
    ''' they stood before that test, and Dispose restores them after it.
    ''' </summary>
    Private ReadOnly saved As Object() = {ZaldeVio.My.MySettings.Default.Com, ZaldeVio.My.MySettings.Default.MachineIndex, ZaldeVio.My.MySettings.Default.Lanes}

    ''' <summary>Puts back the settings a test changed, for the tests that run after it.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ZaldeVio.My.MySettings.Default.Com = saved(0)
        ZaldeVio.My.MySettings.Default.MachineIndex = saved(1)
        ZaldeVio.My.MySettings.Default.Lanes = saved(2)
        ' Saving also writes the restored values to the user settings file, so a later run does
        ' not start from a test's COM port, lanes or machine.
        ZaldeVio.My.MySettings.Default.Save()
    End Sub

    ''' <summary>Starts the program's main window (the default instance every page calls) on Home.</summary>
    Private Shared Function Start() As Home
        ' DoEvents handles the pending messages from Show, so the window's first page is in place
        ' before Controls(0) is read and cast to Home.
        ZaldeVio.My.Forms.mMain.Show()
        Application.DoEvents()
        Return CType(ZaldeVio.My.Forms.mMain.Controls(0), Home)
    End Function

    <Fact>
    Public Sub Start_ShowsSettingsAndPanels_MaximizeKeepsTheChosenPanel_HeaderDrags()
        ZaldeVio.My.MySettings.Default.Com = "COM7"
        ZaldeVio.My.MySettings.Default.Lanes = "24"
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON70
        Dim page = Start()
        ' Disposing the main window at the end means the next test's Start gets a new default
        ' instance from My.Forms rather than this one.
        Using m = ZaldeVio.My.Forms.mMain
            Assert.Equal("COM7", page.lblComPort.Text)
            ' Both the port label and the IP label are expected to show the same saved Com value.
            Assert.Equal("COM7", page.lblIP.Text)
            Assert.Equal("24", page.lblLaneCount.Text)
            Assert.Equal("IW 7.0", page.lblMachine.Text)
            Assert.Equal("Version 1.0.0.0", page.lblApplicationVersion.Text)
            Dim panels = {page.pnSettings, page.pnTools, page.pnOilPatterns, page.pnLibrary}
            ' Maximize before any big button leaves every panel hidden.
            Run(page.Header, "bMaximize_Click", Nothing, EventArgs.Empty)
            Assert.DoesNotContain(panels, Function(p) p.Visible)
            ' Each big button must leave exactly its own panel visible and the other three hidden.
            For Each pair In {(page.btnSettings, page.pnSettings), (page.btnTools, page.pnTools), (page.btnOilPatterns, page.pnOilPatterns), (page.btnLibrary, page.pnLibrary)}
                Click(pair.Item1)
                Assert.Equal({pair.Item2}, panels.Where(Function(p) p.Visible))
            Next
            ' The last button clicked in the loop was Library, so the second maximize must keep
            ' pnLibrary as the only visible panel.
            Run(page.Header, "bMaximize_Click", Nothing, EventArgs.Empty)
            Assert.Equal({page.pnLibrary}, panels.Where(Function(p) p.Visible))
            ' Dragging the header by 40,30 moves the window by as much.
            Dim left = m.Left, top = m.Top
            ' The handlers are given no mouse event args, so the real cursor is moved instead: 540
            ' - 500 = 40 and 330 - 300 = 30 give the shift asserted below.
            Cursor.Position = New Drawing.Point(500, 300)
            Run(page.Header, "Header_HeaderMouseDown", page.Header, Nothing)
            Cursor.Position = New Drawing.Point(540, 330)
            Run(page.Header, "Header_MouseMove", page.Header, Nothing)
            Run(page.Header, "Header_MouseUp", page.Header, Nothing)
            Assert.Equal(left + 40, m.Left)
            Assert.Equal(top + 30, m.Top)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_AnsweredNo_KeepsTheProgram()
        ' This Home is built on its own and shown through Host, not through the main window, so
        ' mMain is not involved.
        Dim page As New Home
        Using Host(page)
            Dim asked = ""
            ' Cancel on the exit question stands for "No"; the page must then still exist, and the
            ' question text is checked exactly.
            Answer(Of MyMessageBox)(Sub(box)
                                        asked = box.lblAlert.Text
                                        box.btnCancel.PerformClick()
                                    End Sub)
            Run(page.Header, "bExit_Click", Nothing, EventArgs.Empty)
            Assert.Equal("Close Kosi and Exit?", asked)
            Assert.False(page.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub SelectMachine_ShowsTheModel_AndWalkTilesOnlyForIW()
        ' Starting on IKON33 (shown as "K3.3") makes the walk and centre-lanes buttons hidden in
        ' the settings panel, so their later visibility comes from the change of model.
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON33
        Dim page As New Home
        Using Host(page)
            Assert.Equal("K3.3", page.lblMachine.Text)
            Click(page.btnSettings)
            Assert.False(page.btnWalkSettings.Visible)
            Assert.False(page.btnCenterLanes.Visible)
            Answer(Of SelectMachine)(Sub(sel)
                                         sel.drpThoughtware.SelectedIndex = 16 ' IW7.1
                                         ' Setting SelectedIndex in code does not raise
                                         ' SelectionChangeCommitted in Windows Forms, so the
                                         ' handler is invoked directly to act as a user's pick.
                                         Run(sel.drpThoughtware, "OnSelectionChangeCommitted", EventArgs.Empty)
                                         Click(sel.CloseBox)
                                     End Sub)
            Click(page.btnSelectMachine)
            Assert.Equal("IW7.1", page.lblMachine.Text)
            ' The saved MachineIndex is the model's value, 114, not the drop-down position 16.
            Assert.Equal(114, ZaldeVio.My.MySettings.Default.MachineIndex)
            Assert.True(page.btnWalkSettings.Visible)
            Assert.True(page.btnSystemSettings.Visible)
            Assert.True(page.btnCenterLanes.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SetCom_SteppedPortIsSaved_CancelKeepsTheOld()
        ' From COM1, +10 and then +1 give 12, so OK must save and show "COM12".
        ZaldeVio.My.MySettings.Default.Com = "COM1"
        Dim page As New Home
        Using Host(page)
            Answer(Of IncDecInteger)(Sub(dlg)
                                         dlg.btnPlus10.PerformClick()
                                         dlg.btnPlus1.PerformClick()
                                         dlg.btnOK.PerformClick()
                                     End Sub)
            Click(page.btnPort)
            Assert.Equal("COM12", page.lblComPort.Text)
            Assert.Equal("COM12", ZaldeVio.My.MySettings.Default.Com)
            ' A +1 followed by Cancel must leave COM12, not COM13, on the label.
            Answer(Of IncDecInteger)(Sub(dlg)
                                         dlg.btnPlus1.PerformClick()
                                         dlg.btnCancel.PerformClick()
                                     End Sub)
            Click(page.btnPort)
            Assert.Equal("COM12", page.lblComPort.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CenterLanes_EnteredCountIsShown_EmptyEntryKeepsTheOld()
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON70
        ZaldeVio.My.MySettings.Default.Lanes = "24"
        Dim page As New Home
        Using Host(page)
            ' Entering 40 and pressing OK must store "40" as the lane count in the settings.
            Answer(Of NumberPad)(Sub(pad)
                                     pad.txtResult.Text = "40"
                                     pad.btnOK.PerformClick()
                                 End Sub)
            Click(page.btnCenterLanes)
            Assert.Equal("40", ZaldeVio.My.MySettings.Default.Lanes)
            ' An empty entry cannot be confirmed, so Cancel closes the pad and the label keeps 40.
            Answer(Of NumberPad)(Sub(pad)
                                     pad.txtResult.Text = ""
                                     pad.btnOK.PerformClick() ' ignored: the pad stays open
                                     pad.btnCancel.PerformClick()
                                 End Sub)
            Click(page.btnCenterLanes)
            Assert.Equal("40", page.lblLaneCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PatternHistory_ShowsNewestFirst_PrintWritesTheFile_ClearEmptiesIt()
        ' Deleting the history file and clearing dsP first leaves exactly the two rows added here,
        ' whatever earlier tests wrote.
        File.Delete(AppPath() & "Patterns.xml")
        dsP.Clear()
        AddDownloadedPattern("3", "HOUSE", #12/31/2023#)
        AddDownloadedPattern("5", "SPORT", #1/2/2024#)
        Dim page As New Home
        Using Host(page)
            Dim first = ""
            Answer(Of PatternHistory)(Sub(h)
                                          ' Row 0, column 1 of the grid is read to check ordering:
                                          ' SPORT, the later date, must come first.
                                          first = h.grd.Sheets(0).GetText(0, 1)
                                          ' The first message box answered follows Print and the
                                          ' second follows the clear; Print may fail to open the
                                          ' written file, which is why that exception is caught.
                                          Answer(Of MyMessageBox)(Sub(box) box.btnOK.PerformClick())
                                          Try
                                              h.mnuPrint.PerformClick()
                                          Catch ex As System.ComponentModel.Win32Exception
                                              ' no program here opens a .txt file
                                          End Try
                                          Answer(Of MyMessageBox)(Sub(box) box.btnOK.PerformClick())
                                          h.mnuClearPatternDownloadHistory.PerformClick()
                                      End Sub)
            Click(page.btnPatternHistory)
            Assert.Equal("SPORT", first)
            ' The file lists the newest row first and writes dates as year-month-day, for example
            ' 2024-01-02.
            Dim printed = File.ReadAllLines(AppPath() & "PatternHistory.txt")
            File.Delete(AppPath() & "PatternHistory.txt")
            Assert.Equal({"Program [5] Name [SPORT] Date [2024-01-02]", "Program [3] Name [HOUSE] Date [2023-12-31]"}, printed)
            ' Clearing the history must delete Patterns.xml as well as empty the rows held in
            ' memory.
            Assert.False(File.Exists(AppPath() & "Patterns.xml"))
            Assert.Equal(0, dsP.dtPatterns.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectingBluetoothHelp_ShowsTheStepsAndCloses()
        Dim page As New Home
        Using Host(page)
            Dim steps = ""
            Answer(Of Help)(Sub(h)
                                steps = h.Title.Text & h.Note.Text
                                h.btnCancel.PerformClick()
                            End Sub)
            Click(page.btnConnectBlueHelp)
            ' Title and note are joined with no separator, so the expected text runs "device."
            ' straight into "1.".
            Assert.StartsWith("How to connect to the Bluetooth device.1. Plug device", steps)
            ' Cancel must actually close the help window, leaving no Help form open.
            Assert.Empty(Application.OpenForms.OfType(Of Help))
        End Using
    End Sub

    <Fact>
    Public Sub ProductCalculator_EachButtonShowsItsWorkbook_BackReturnsHome()
        ' The five calculator workbooks are copied from the test output folder into AppPath,
        ' overwriting any there, and the Finally block deletes them even when an assertion fails.
        Dim books = {"ConditionerCalc", "ConcentratedCleaner", "SuperConcentratedCleaner", "FlexCartridgeConditioner", "FlexCloth"}
        For Each b In books
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, b & ".xlsx"), AppPath() & b & ".xlsx", True)
        Next
        Try
            ' Clicking the tile replaces Home with the calculator page as the window's first
            ' control.
            Click(Start().btnProductCalculator)
            Using m = ZaldeVio.My.Forms.mMain
                Dim calc = CType(m.Controls(0), pProductCalculator)
                Dim buttons = {calc.btnConditioner, calc.btnConcentratedCleaner, calc.btnSuperConcentratedCleaner, calc.btnFlexCartridge, calc.btnCloth}
                Dim grids = {calc.grdConditioner, calc.grdConcentratedCleaner, calc.grdSuperConcentratedCleaner, calc.grdFlexCartridge, calc.grdCloth}
                Dim titles = {"Conditioner Calculator", "Concentrated Cleaner Calculator", "Super Concentrated Cleaner Calculator", "Flex Cartridge Conditioner Calculator", "Flex Cloth Calculator"}
                For i = 0 To 4
                    Click(buttons(i))
                    ' Each button must show only its own grid, with the title in cell (0,0) and
                    ' "Lanes" in cell (2,0) of the active sheet.
                    Assert.Equal({grids(i)}, grids.Where(Function(g) g.Visible))
                    Assert.Equal(titles(i), grids(i).ActiveSheet.GetText(0, 0))
                    Assert.Equal("Lanes", grids(i).ActiveSheet.GetText(2, 0))
                Next
                ' Back must put a Home page back as the window's first control.
                Run(calc.Header, "bBack_Click", Nothing, EventArgs.Empty)
                Assert.IsType(Of Home)(m.Controls(0))
            End Using
        Finally
            For Each b In books
                File.Delete(AppPath() & b & ".xlsx")
            Next
        End Try
    End Sub

    <Fact>
    Public Sub SevenDayPlannerAndKlothSettings_OpenAndClose()
        Click(Start().btnSevenDayPlanner)
        Using m = ZaldeVio.My.Forms.mMain
            Dim planner = CType(m.Controls(0), SevenDayPlanner)
            Run(planner.Header, "bBack_Click", Nothing, EventArgs.Empty)
            ' The page is read afresh from the window after Back rather than kept from Start.
            Dim page = CType(m.Controls(0), Home)
            Dim opened = False
            ' The flag proves the cloth settings dialog was shown; the next assertion proves Close
            ' left none open.
            Answer(Of ClothSettings)(Sub(cs)
                                         opened = True
                                         cs.btnClose.PerformClick()
                                     End Sub)
            Click(page.btnKloth)
            Assert.True(opened)
            Assert.Empty(Application.OpenForms.OfType(Of ClothSettings))
        End Using
    End Sub

    <Fact>
    Public Sub CheckForUpdates_SaysNoUpdateLocationAnswers()
        Dim page As New Home
        Using Host(page)
            Dim caption = ""
            ' A Windows Forms timer ticks on the UI thread's message loop, so it can find the box
            ' the click opens by its title; it stops at the first match so the box is closed once,
            ' and caption stays empty if no such box appears.
            Dim timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Check For Updates")
                                       If box Is Nothing Then Return
                                       timer.Stop()
                                       caption = box.Text
                                       box.Close()
                                   End Sub
            timer.Start()
            Click(page.btnCheckForUpdates)
            Assert.Equal("Check For Updates", caption)
        End Using
    End Sub

    <Fact>
    Public Sub WebLinks_WithoutInternet_SayItIsRequired()
        ' The current default proxy is kept so the Finally block can restore it for the tests that
        ' run after this one, even on failure.
        Dim proxy = Net.WebRequest.DefaultWebProxy
        ' A proxy that nothing answers stands for a machine with no internet connection.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9")
        Dim page As New Home
        Try
            Using Host(page)
                ' All seven web tiles are expected to show the same message when the internet
                ' cannot be reached.
                For Each tile In {page.btnPatternLibrary, page.btnWhitePapers, page.btnInsideLine, page.btnManuals, page.btnMSDS, page.btnTechTips, page.btnCatalogs}
                    Dim said = ""
                    Answer(Of MyMessageBox)(Sub(box)
                                                said = box.lblAlert.Text
                                                box.btnOK.PerformClick()
                                            End Sub)
                    Click(tile)
                    Assert.Equal("Requires an Internet connection", said)
                Next
            End Using
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub
End Class
