Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports Xunit
Imports ZaldeVio

''' <summary>
''' The PLC tool screens, each opened from its Home tile against the PLC stand-in, and the frame
''' and reply rules of the project's own PLCTC that ClockTC and Set IP Address rest on.
''' </summary>
<Collection("PLC")>
Public Class PlcScreenTests
    Implements IDisposable

    ''' <summary>Texts of the message boxes answered with OK while a test runs (also one shown from a receive thread).</summary>
    Private ReadOnly Said As New List(Of String)
    ''' <summary>
    ''' Polls every 50 ms for open message boxes. As a Forms timer it ticks only while the UI thread
    ''' pumps messages, such as inside a modal dialog's loop or DoEvents, so boxes are answered in
    ''' the middle of a button click.
    ''' </summary>
    Private ReadOnly Boxes As New Timer With {.Interval = 50}

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with an empty Said list and
    ''' its own timer.
    ''' </summary>
    Public Sub New()
        AddHandler Boxes.Tick, Sub()
                                   ' Works over a copy of the list, because clicking OK closes the
                                   ' box, and that would change Application.OpenForms while it is
                                   ' being walked.
                                   For Each b In Application.OpenForms.OfType(Of MyMessageBox)().ToList()
                                       ' Skips a box that already has a result, so a box that has
                                       ' been answered but not yet hidden is not recorded a second
                                       ' time on the next tick.
                                       If b.Visible AndAlso b.DialogResult = DialogResult.None Then
                                           Said.Add(b.lblAlert.Text)
                                           b.btnOK.PerformClick()
                                       End If
                                   Next
                               End Sub
        Boxes.Start()
    End Sub

    ''' <summary>
    ''' Stops the polling and closes the main window. The next access to the My.Forms default
    ''' instance then finds it disposed and builds a new one, so each test starts from a fresh
    ''' window.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Boxes.Dispose()
        Main.Close()
    End Sub

    Private Shared ReadOnly Property Main As mMain
        Get
            Return ZaldeVio.My.MyProject.Forms.mMain
        End Get
    End Property

    ''' <summary>The program's main window at its start page.</summary>
    Private Shared Function Start() As Home
        ' Shows the window and loads the start page, then pumps messages so the page is laid out.
        ' The page is taken to be the window's first control, and the cast fails if it is not a
        ' Home.
        Main.Show()
        Main.LoadPage(mMain.States.StartPage)
        Application.DoEvents()
        Return CType(Main.Controls(0), Home)
    End Function

    ''' <summary>The driver, to look at or set PLC memory beside the screens.</summary>
    Private Shared Function Plc() As OmronDriver131.Omron.FINSHostLinkCom
        Return New OmronDriver131.Omron.FINSHostLinkCom With {.PortName = "127.0.0.1", .TreatDataAsHex = True}
    End Function

    <Fact>
    Public Sub DataMemoryModifier_WritesAWordAndReadsItBack_RefusesANonNumericAddressOrValue()
        Dim read = "", after = ""
        ' The steps to run once the screen is open. They are given before the Home tile click
        ' below that opens it.
        Answer(Of DataMemoryModifier)(Sub(f)
                                          f.txtWriteAddress.Text = "100"
                                          f.txtValue.Text = "12AB"
                                          f.btnWrite.PerformClick()
                                          f.txtReadAddress.Text = "100"
                                          f.btnRead.PerformClick()
                                          read = f.txtReadValue.Text
                                          ' The letter O instead of a zero makes the address
                                          ' non-numeric. The read is refused and txtReadValue
                                          ' keeps "12AB", which is why after must equal read.
                                          f.txtReadAddress.Text = "1O1"
                                          f.btnRead.PerformClick()
                                          after = f.txtReadValue.Text
                                          ' An empty write value is refused with "Write Value must
                                          ' be a number".
                                          f.txtValue.Text = ""
                                          f.btnWrite.PerformClick()
                                          f.btnCancel.PerformClick()
                                      End Sub)
        Click(Start().btnDMModifier)
        Assert.Equal("12AB", read)
        Assert.Equal("12AB", after)
        ' The success text, with its double space, then the two refusals, in the order the clicks
        ' made them.
        Assert.Equal({"Value of 12AB was written  to Data Memory 100", "Starting Address Must Be A Number", "Write Value must be a number"}, Said)
    End Sub

    <Fact>
    Public Sub HRModifier_WritesOneAndZeroToABit_RefusesAWrongFormat()
        Dim reads As New List(Of String)
        Answer(Of HR_Modifier)(Sub(f)
                                   f.txtWriteAddress.Text = "12.10"
                                   f.txtReadAddress.Text = "12.10"
                                   ' Writes 1 and then 0 to bit 10 of word 12, and reads the bit
                                   ' back after each write.
                                   For Each v In {"1", "0"}
                                       f.txtValue.Text = v
                                       f.btnWrite.PerformClick()
                                       f.btnRead.PerformClick()
                                       reads.Add(f.txtReadValue.Text)
                                   Next
                                   ' The read address has no dot between word and bit, so it
                                   ' breaks the word.bit format.
                                   f.txtReadAddress.Text = "1210"
                                   f.btnRead.PerformClick()
                                   f.txtWriteAddress.Text = "0100"
                                   f.txtValue.Text = "1"
                                   f.btnWrite.PerformClick()
                                   f.txtWriteAddress.Text = "12.10"
                                   ' A value other than 0 or 1 is refused for a bit write.
                                   f.txtValue.Text = "0.7"
                                   f.btnWrite.PerformClick()
                                   f.btnCancel.PerformClick()
                               End Sub)
        Click(Start().btnHR)
        Assert.Equal({"1", "0"}, reads)
        Assert.Equal("Incorrect Format of HR address", Said(2))
        Assert.StartsWith("Format Example", Said(3))
        Assert.Equal("Write Value must be a ZERO(0) or a ONE(1)", Said(4))
        ' A fresh driver finds H100 still "0000", so the dot-less write address 0100 was never
        ' written.
        Assert.Equal("0000", Plc().ReadAny("H100")(0))
    End Sub

    ''' <summary>Sets the PLC's clock to YYMMDDhhmmss plus a two-digit day of week.</summary>
    Private Shared Sub SetMachineClock(data As String)
        ' Mode 1 writes the clock, as the AfterWriteDone event this method waits for shows. The
        ' link is closed only after that event, so the write is not cut off.
        Dim setup As New PLCTC("127.0.0.1"), written = False
        AddHandler setup.AfterWriteDone, Sub() written = True
        setup.Open()
        setup.ReadWriteClock(1, data)
        Assert.True(Wait(Function() written))
        setup.Close()
    End Sub

    <Fact>
    Public Sub ClockSetting_ReadsTheMachineClock_SetsItFromThePCAndReadsItBack()
        ' "20010203040504" is YY=20, MM=01, DD=02, hh=03, mm=04, ss=05, day 04, which the screen
        ' shows as 2 January 2020.
        SetMachineClock("20010203040504")
        Dim machine As New List(Of String)
        Answer(Of ClockTC)(Sub(f)
                               ' Keeps the old label text so the wait below can tell when the
                               ' read's reply has arrived.
                               Dim before = f.lblMDate.Text
                               f.btnRead.PerformClick()
                               Wait(Function() f.lblMDate.Text <> before)
                               machine.Add(f.lblMDate.Text)
                               ' Write sets the machine clock from the PC, so the second read-back
                               ' must show today's date.
                               f.btnWrite.PerformClick()
                               Wait(Function() f.lblMDate.Text <> machine(0))
                               machine.Add(f.lblMDate.Text)
                               Click(f.CloseBox)
                           End Sub)
        Click(Start().btnClock)
        Assert.Equal({New Date(2020, 1, 2).ToLongDateString, Date.Now.ToLongDateString}, machine)
        ' Only the write shows a message; the read adds none.
        Assert.Equal({"Clock Set Successful"}, Said)

        ' In a day-first culture with other day names, 13 January 2020 still reads as 1, Monday.
        SetMachineClock("20011303040501")
        Dim dayOfWeek = ""
        ' Sets the default culture for threads that have none of their own, so the screen parses
        ' under day-first dates and German day names.
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Answer(Of ClockTC)(Sub(f)
                                   f.btnRead.PerformClick()
                                   Wait(Function() f.txtDayOfWeek.Text <> "")
                                   dayOfWeek = f.txtDayOfWeek.Text
                                   Click(f.CloseBox)
                               End Sub)
            Click(Start().btnClock)
        Finally
            ' Restores the default even when an assertion inside fails, so later tests run under
            ' the usual culture.
            Globalization.CultureInfo.DefaultThreadCurrentCulture = Nothing
        End Try
        ' "20011303040501" is 13 January 2020 with day 01, so the screen must show "1" and not a
        ' German day name or a day-first misreading.
        Assert.Equal("1", dayOfWeek)
    End Sub

    <Fact>
    Public Sub SetIPAddress_ScanListsThePlcWithItsSerial_PickedEntryIsSavedAndShownOnHome()
        ' Starts from a different saved port, so the test can show that picking a scan entry
        ' replaces it.
        ZaldeVio.My.MySettings.Default.Com = "COM9"
        Try
            Dim found = ""
            Answer(Of Set_IP_Address)(Sub(f)
                                          f.btnScan.PerformClick()
                                          found = f.lstIP.Items(0)
                                          f.lstIP.SelectedIndex = 0
                                          ' The screen takes the pick from a click on the list, so
                                          ' SelectedIndex alone is followed by a click.
                                          Click(f.lstIP)
                                          f.btnSetIPAddress.PerformClick()
                                          Click(f.CloseBox)
                                      End Sub)
            ' Home is built after Set IP Address closes, so its label reads the newly saved
            ' setting.
            Dim home = Start()
            Click(home.btnIP)
            Assert.Equal("127.0.0.1 : PLCSTANDIN01" & vbCrLf, found)
            Assert.Equal("127.0.0.1", ZaldeVio.My.MySettings.Default.Com)
            Assert.Equal("127.0.0.1", home.lblIP.Text)
        Finally
            ZaldeVio.My.MySettings.Default.Com = "127.0.0.1"
        End Try
    End Sub

    <Fact>
    Public Sub SystemSettings_StepsAValueWithinItsRange_SendsAll_ReadsThemBackAfterACancelledExit()
        Click(Start().btnSystemSettings)
        Dim page = CType(Main.Controls(0), SystemSettings), sheet = page.grdSettings.ActiveSheet
        ' A click on the first row (Last Squirt, 20 to 57).
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(page.grdSettings, {New MouseEventArgs(MouseButtons.Left, 1, 100, 30, 0)})
        Click(page.btnPlus1)
        Click(page.btnPlus10)
        Assert.Equal("51", sheet.GetText(0, 2))
        Click(page.btnSend)
        Assert.Equal({"Send System Settings?", "Settings Sent"}, Said)
        ' Keeps the 12 sent values, then overwrites every row with "1", so the read afterwards has
        ' to bring them back from the PLC.
        Dim sent = Enumerable.Range(0, 12).Select(Function(r) sheet.GetText(r, 2)).ToArray()
        For r = 0 To 11
            sheet.SetText(r, 2, "1")
        Next
        ' Exit answered Cancel keeps the page's PLC link.
        Boxes.Stop()
        Answer(Of MyMessageBox)(Sub(b) b.btnCancel.PerformClick())
        Run(page.Header, "bExit_Click", Nothing, EventArgs.Empty)
        ' Restarted before Read so that the "Read Done" box is answered and recorded.
        Boxes.Start()
        Click(page.btnRead)
        ' The reply comes back asynchronously, so the test waits for its message before looking at
        ' the grid.
        Assert.True(Wait(Function() Said.Contains("Read Done")))
        Assert.Equal(sent, Enumerable.Range(0, 12).Select(Function(r) sheet.GetText(r, 2)))
        ' The first row's value, as sent, sits in D39 as the word "0051".
        Assert.Equal("0051", Plc().ReadAny("D39")(0))
    End Sub

    <Fact>
    Public Sub PlcData_ReadsAllWords_SavesOpensWritesBackAndDeletesTheFile()
        ' Marks the first and the last data memory word so that both ends of the read and of the
        ' write-back can be checked.
        Dim mem = Plc()
        mem.WriteData("D0", "102")
        mem.WriteData("D32767", "7FFF")
        Click(Start().btnSaveRestorePLCData)
        Dim page = CType(Main.Controls(0), PLCData), sheet = page.grd.ActiveSheet
        ' The whole read takes about 20 s and the write back about 70 s (a 200 ms pause a block).
        Click(page.btnReadPLCData)
        ' The grid holds 10 words a row. D32767 is 3276 × 10 + 7, so it sits at row 3276, column
        ' 7, and D0 sits at row 0, column 0.
        Assert.Equal({"0102", "7FFF"}, {sheet.GetText(0, 0), sheet.GetText(3276, 7)})
        ' The file name is the name typed in the save box plus "_PLC.xml", in the PLCData folder
        ' beside the program.
        Dim file = IO.Path.Combine(Application.StartupPath, "PLCData", "tplc_PLC.xml")
        Answer(Of SaveBox)(Sub(b)
                               b.txtFileName.Text = "tplc"
                               Click(b.btnOK)
                           End Sub)
        Click(page.btnSave)
        Assert.True(IO.File.Exists(file))
        ' Clears both words so that only the write-back from the file can restore them.
        mem.WriteData("D0", "0")
        mem.WriteData("D32767", "0")
        ' Under Mono the list shows "PLCData/tplc_PLC.xml": the folder path holds a backslash.
        Dim pick As Action(Of PatternList) = Sub(l)
                                                 For i = 0 To l.lstPatterns.Items.Count - 1
                                                     ' Matches on the end of the entry, so the entry is
                                                     ' found whichever path separator the list shows.
                                                     If CStr(l.lstPatterns.Items(i)).EndsWith("tplc_PLC.xml") Then l.lstPatterns.SelectedIndex = i
                                                 Next
                                                 ' Cancels when no entry matches, so the list closes
                                                 ' and the missing file shows up as a failed
                                                 ' assertion instead of a dialog left open.
                                                 Click(If(l.lstPatterns.SelectedIndex < 0, l.btnCancel, l.btnOpen))
                                             End Sub
        ' The same picker answers the Open list here and the Delete list further down.
        Answer(pick)
        Click(page.btnOpen)
        Click(page.btnWrite)
        Assert.Equal({"0102", "7FFF"}, {mem.ReadAny("D0")(0), mem.ReadAny("D32767")(0)})
        Answer(pick)
        Click(page.btnDelete)
        Assert.False(IO.File.Exists(file))
        ' Only MyMessageBox texts are recorded, so the save box and the pattern lists add nothing
        ' here.
        Assert.Equal({"Read All PLC Data?", "Reading 32768 Data Memories Done", "Write Displayed Data to PLC?", "Done Write"}, Said)
    End Sub

    ''' <summary>
    ''' A PLC on 127.0.0.2 port 5000 that keeps each request and answers it with reply(request),
    ''' or not at all when that is Nothing.
    ''' </summary>
    Private Shared Function FakePlc(requests As List(Of String), reply As Func(Of String, String)) As TcpListener
        Dim l As New TcpListener(IPAddress.Parse("127.0.0.2"), 5000)
        l.Start()
        ' Serves one connection on a background thread, so the thread cannot keep the test process
        ' alive.
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Using c = l.AcceptTcpClient(), s = c.GetStream()
                                                  Dim f = ""
                                                  Do
                                                      ' Reads one byte at a time. ReadByte gives -1 once
                                                      ' the client closes, which ends the loop.
                                                      Dim b = s.ReadByte()
                                                      If b < 0 Then Exit Do
                                                      f &= ChrW(b)
                                                      ' A host link frame ends with "*" and a carriage
                                                      ' return, so each complete request is handled on its
                                                      ' own.
                                                      If f.EndsWith("*" & vbCr) Then
                                                          ' Locked because the test thread and the reply
                                                          ' function both read the list while this thread adds
                                                          ' to it.
                                                          SyncLock requests
                                                              requests.Add(f)
                                                          End SyncLock
                                                          Dim a = reply(f)
                                                          ' ASCII gives one byte a character, so the string's
                                                          ' length is also the byte count.
                                                          If a IsNot Nothing Then s.Write(Text.Encoding.ASCII.GetBytes(a), 0, a.Length)
                                                          f = ""
                                                      End If
                                                  Loop
                                              End Using
                                          Catch ex As Exception
                                          End Try
                                      End Sub) With {.IsBackground = True}
        t.Start()
        Return l
    End Function

    <Fact>
    Public Sub PlcTc_FramesCarryHexAddressCountAndFcs_ReplyWordsBecomeTextAndBcdValues()
        Dim requests As New List(Of String), got As New List(Of Object)
        ' Words "4142" and "0050" after end code 0000.
        Dim l = FakePlc(requests, Function(f) "@00FA00C0000200000000000000010100004142005030*" & vbCr)
        Try
            Dim p As New PLCTC("127.0.0.2")
            AddHandler p.ReadDone, Sub(type, initial, msg, values, text) got.Add({values, text})
            Assert.True(p.Open())
            ' Address 11030 goes out as hex 2B16 and count 6 as 0006. The next read has 100 as
            ' 0064 and count 10 as 000A, and each frame ends with its two-digit FCS.
            p.Read(PLCTC.MemoryType.DM, "11030", 6)
            ' Each read waits until the link is no longer busy before the next request is sent.
            Assert.True(Wait(Function() got.Count = 1 AndAlso Not p.IsBusy))
            p.Read(PLCTC.MemoryType.DM, "100", 10)
            Assert.True(Wait(Function() got.Count = 2 AndAlso Not p.IsBusy))
            p.ReadWriteClock(0, "")
            Assert.True(Wait(Function() got.Count = 3))
            p.Close()
            Assert.Equal({"@00FA0800002000000000000000101822B1600000606*" & vbCr,
                          "@00FA080000200000000000000010182006400000A04*" & vbCr,
                          "@00FA08000020000000000000007017B*" & vbCr}, requests)
            ' The reply words are taken as BCD digits, so "4142" gives 4142 and "0050" gives 50.
            Assert.Equal({4142, 50}, got(0)(0))
            ' The same words as ASCII pairs: 41 and 42 give "AB", and 00 and 50 give a NUL and
            ' "P".
            Assert.Equal({"AB", Chr(0) & "P"}, got(0)(1))
        Finally
            l.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub PlcTc_ErrorEndCodeGivesNoWords_LostReplyEndsInReadError_AndTheLinkIsFreeAgain()
        Dim requests As New List(Of String), got As New List(Of Integer()), errors = 0
        ' End code 1103 (address out of range) with no data, then no reply at all.
        Dim l = FakePlc(requests, Function(f) If(requests.Count = 1, "@00FA00C00002000000000000000101110335*" & vbCr, Nothing))
        Try
            Dim p As New PLCTC("127.0.0.2")
            AddHandler p.ReadDone, Sub(type, initial, msg, values, text) got.Add(values)
            AddHandler p.ReadError, Sub() errors += 1
            ' Cuts the private reply timeout to 500 ms, so the lost reply ends in ReadError
            ' quickly.
            CType(GetType(PLCTC).GetField("_mTimeOut", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(p), Timer).Interval = 500
            p.Open()
            ' 100 words from 32760 run past D32767, and the fake answers with end code 1103.
            p.Read(PLCTC.MemoryType.DM, "32760", 100)
            Assert.True(Wait(Function() got.Count = 1 AndAlso Not p.IsBusy))
            ' An error end code gives ReadDone a single 0 instead of any words.
            Assert.Equal({0}, got(0))
            p.Read(PLCTC.MemoryType.DM, "0", 1)
            ' The link is busy as soon as the request has been sent, and stays busy until the
            ' timeout fires.
            Assert.True(p.IsBusy)
            Assert.True(Wait(Function() errors = 1))
            Assert.False(p.IsBusy)
            ' The lost reply raises only ReadError and no second ReadDone.
            Assert.Equal(1, got.Count)
            p.Close()
        Finally
            l.Stop()
        End Try
    End Sub
End Class
