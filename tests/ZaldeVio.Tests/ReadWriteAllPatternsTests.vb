Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports ZaldeVio

''' <summary>
''' Read/Write All Patterns against the PLC stand-in: read the 15 slots into the grid and save them,
''' open a .patt file and write its 15 slots, and go back Home. A whole read or write is paced by
''' the library (about 0.1 s a request), so these tests take tens of seconds.
''' </summary>
<Collection("PLC")>
Public Class ReadWriteAllPatternsTests

    ''' <summary>Closes the balloon the page shows, from the PLC reply's thread, when a chain ends.</summary>
    Private Shared Sub CloseBalloon(text As String, seconds As Integer)
        Dim box As MyMessageBox = Nothing
        Assert.True(Wait(Function()
                             box = Application.OpenForms.OfType(Of MyMessageBox)().FirstOrDefault(Function(b) b.lblAlert.Text = text)
                             Return box IsNot Nothing
                         End Function, seconds))
        box.Invoke(Sub() box.btnOK.PerformClick())
        Assert.True(Wait(Function() Not box.Visible, 5))
    End Sub

    ''' <summary>Answers the next file dialog as a user does: types the path and presses Open/Save.</summary>
    Private Shared Sub AnswerFile(path As String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().DeclaringType Is GetType(CommonDialog))
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   Dim boxes As New List(Of Control) From {f}, i = 0
                                   Do While i < boxes.Count
                                       boxes.AddRange(boxes(i).Controls.Cast(Of Control)())
                                       i += 1
                                   Loop
                                   boxes.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                   CType(f.AcceptButton, Button).PerformClick()
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Saves the grid through Save All Patterns (answering Yes) to a temp file and reads the file back.</summary>
    Private Shared Function SaveAndReadBack(page As ReadWriteAllPatterns, name As String) As DataTable
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), name)
        IO.File.Delete(path)
        Answer(Of MyMessageBox)(Sub(b) b.btnOK.PerformClick())
        AnswerFile(path)
        Click(page.btnSave)
        Dim ds As New DataSet
        ds.ReadXml(path)
        Return ds.Tables("Data")
    End Function

    ''' <summary>Sends a pattern to a slot through the library, as the page's write does.</summary>
    Private Shared Sub Send(slot As Integer, lines As String())
        Dim p As New ManageAllPatterns.Pattern
        p.OpenPatternFromFile(lines)
        Dim rw As New ManageAllPatterns.PatternReadWrite("127.0.0.1", "50", ZaldeVio.My.MySettings.Default.MachineIndex)
        Dim sent = 0
        AddHandler rw.PatternSent, Sub(s As Integer) sent = s
        rw.OmronWritePattern(slot, p)
        Assert.True(Wait(Function() sent = slot, 10))
        rw.PLCTC.ClosePort()
    End Sub

    ''' <summary>The data of count DM words from address, 4 characters a word.</summary>
    Private Shared Function Words(address As Integer, count As Integer) As String
        Dim plc As New ManageAllPatterns.PLCTC("127.0.0.1"), reply As String = Nothing
        AddHandler plc.ReadDone, Sub(t, i, message, v, s) reply = message
        plc.Read(ManageAllPatterns.PLCTC.MemoryType.DM, address, count)
        Assert.True(Wait(Function() reply IsNot Nothing, 5))
        plc.ClosePort()
        Return reply.Substring(35, count * 4)
    End Function

    <Fact>
    Public Sub Read_FillsEachSlotsColumn_AndSaveWritesThemToAFile()
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON33
        Dim lines = LibraryTests.PatternLines("HOUSE")
        Send(1, lines)
        Send(2, Enumerable.Repeat("", 256).ToArray())
        Send(15, lines)
        Dim page As New ReadWriteAllPatterns
        Using Host(page)
            Answer(Of MyMessageBox)(Sub(b) b.btnOK.PerformClick())
            Click(page.btnRead)
            CloseBalloon("All Patterns Read", 90)
            Dim sheet = page.grd.ActiveSheet
            Assert.Equal("HOUSE", sheet.GetText(1, 15).Trim())
            For Each i In {5, 12, 13, 14, 15, 29, 30, 44, 45, 59, 60, 136, 137, 75, 76, 77, 90, 91, 92, 105, 106, 107, 120, 121, 122, 211, 212, 213}
                Assert.Equal(lines(i), sheet.GetText(i, 1))
                Assert.Equal(lines(i), sheet.GetText(i, 15))
            Next
            ' Slot 2 has no screens: its column keeps none of slot 1's second forward row.
            Assert.Equal("", sheet.GetText(15, 2))

            Assert.Equal("40", SaveAndReadBack(page, "trw-read.patt").Rows(12)("Slot15"))
        End Using
    End Sub

    <Fact>
    Public Sub FromHome_OpenAFileAndWriteAll15Slots_ThenBackDuringAReadClosesThePort()
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON71
        ' A file as the page saves it: slots 1 and 15 hold a pattern, the others have no screens.
        Dim first = LibraryTests.PatternLines("FIRST"), last = LibraryTests.PatternLines("LAST")
        Dim file As New DataSet, table = file.Tables.Add("Data")
        table.Columns.Add("ItemName")
        For s = 1 To 15
            table.Columns.Add("Slot" & s)
        Next
        For i = 0 To 255
            table.Rows.Add("Line " & i, first(i), "", "", "", "", "", "", "", "", "", "", "", "", "", last(i))
        Next
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "trw-open.patt")
        file.WriteXml(path)

        Dim main = ZaldeVio.My.MyProject.Forms.mMain
        main.Show()
        Application.DoEvents()
        Click(CType(main.Controls(0), Home).btnReadWriteAllPatterns)
        Dim page = CType(main.Controls(0), ReadWriteAllPatterns)
        AnswerFile(path)
        Click(page.btnOpen)
        Assert.Equal("LAST", page.grd.ActiveSheet.GetText(1, 15))
        Assert.True(page.btnWrite.Enabled)
        ' Save with no read writes the opened file again.
        Assert.Equal("LAST", SaveAndReadBack(page, "trw-copy.patt").Rows(1)("Slot15"))

        Answer(Of MyMessageBox)(Sub(b) b.btnOK.PerformClick())
        Click(page.btnWrite)
        CloseBalloon("Done Writing all 15 Patterns", 30)
        ' The 7x models keep names from D9840; slot 15's blocks hold the file's values.
        Assert.Equal("464952535420", Words(9840, 3))
        Assert.Equal("4C4153542020", Words(9980, 3))
        Assert.Equal("000300400000", Words(773, 3))
        Dim pairs = Words(2090, 60), loads = Words(3130, 30), speeds = Words(3650, 30), feet = Words(2630, 30)
        Assert.Equal("00000038000000380002", pairs.Substring(0, 20))
        Assert.Equal("0000003800030035000000380002", pairs.Substring(120, 28))
        Assert.Equal("001000000000", loads.Substring(0, 12))
        Assert.Equal("0000000400000000", loads.Substring(60, 16))
        Assert.Equal("001400200010", speeds.Substring(0, 12))
        Assert.Equal("0018001800180010", speeds.Substring(60, 16))
        Assert.Equal("017804000400", feet.Substring(0, 12))
        Assert.Equal("0300019800000000", feet.Substring(60, 16))

        ' Back while a read runs: Home again, the port closed, and no connection error shown.
        Answer(Of MyMessageBox)(Sub(b) b.btnOK.PerformClick())
        Click(page.btnRead)
        Dim plc = page.GetType().GetField("_mSender", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(page).PLCTC
        Dim port As ManageAllPatterns.MultiPort = plc.GetType().GetField("_SerialPort", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(plc)
        Dim later = Date.Now.AddMilliseconds(300)
        Assert.True(Wait(Function() Date.Now > later, 1))
        Assert.True(port.IsOpen())
        Run(page.Header, "bBack_Click", Nothing, EventArgs.Empty)
        Assert.IsType(Of Home)(main.Controls(0))
        Assert.False(port.IsOpen())
        later = Date.Now.AddMilliseconds(500)
        Assert.True(Wait(Function() Date.Now > later, 1))
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) f.GetType().DeclaringType Is GetType(MessageBox))
        main.Close()
    End Sub
End Class
