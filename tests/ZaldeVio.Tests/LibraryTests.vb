Imports ManageAllPatterns
Imports Xunit

''' <summary>
''' The library's pattern model (a slot's 256 values read back into a pattern) and its PLC replies.
''' </summary>
Public Class LibraryTests

    ''' <summary>
    ''' A slot's 256 values as the page's grid and .patt file hold them (blank where the slot has
    ''' nothing): two forward rows ending at the 40 feet of travel, three reverse rows down to 0.
    ''' </summary>
    Friend Shared Function PatternLines(name As String) As String()
        Dim lines = Enumerable.Repeat("", 256).ToArray()
        lines(0) = "-1" : lines(1) = name : lines(5) = "3" : lines(10) = "50" : lines(12) = "40" : lines(13) = "30"
        ' Forward: boards 2-38, 10 loads at speed 14 (ends at 17.8 ft), then no loads to 40 ft.
        lines(14) = "2" : lines(29) = "38" : lines(44) = "10" : lines(59) = "14" : lines(136) = "17.8"
        lines(15) = "2" : lines(30) = "38" : lines(45) = "0" : lines(60) = "20" : lines(137) = "40"
        ' Reverse: the fixed first row to 30 ft, boards 5-35 with 4 loads (to 19.8 ft), no loads to 0.
        lines(75) = "2" : lines(90) = "38" : lines(105) = "0" : lines(120) = "18" : lines(211) = "30"
        lines(76) = "5" : lines(91) = "35" : lines(106) = "4" : lines(121) = "18" : lines(212) = "19.8"
        lines(77) = "2" : lines(92) = "38" : lines(107) = "0" : lines(122) = "18" : lines(213) = "0"
        Return lines
    End Function

    <Fact>
    Public Sub OpenPatternFromFile_ReadsSettingsAndBothDirections()
        Dim p As New Pattern
        p.OpenPatternFromFile(PatternLines("HOUSE"))
        Assert.Equal("HOUSE", p.Pattern)
        Assert.Equal(3, p.StartBrush)
        Assert.Equal(40, p.Travel)
        Assert.Equal(2, p.Forwards.Count)
        Assert.Equal(10, p.Forwards(0).Loads)
        Assert.Equal(17.8!, p.Forwards(0).EndFootage)
        Assert.Equal(40.0!, p.Forwards(1).EndFootage)
        ' The first reverse row keeps its end footage, so the rows after it are accepted.
        Assert.Equal(3, p.Reverses.Count)
        Assert.Equal(30.0!, p.Reverses(0).EndFootage)
        Assert.Equal(5, p.Reverses(1).Start)
        Assert.Equal(19.8!, p.Reverses(1).EndFootage)
    End Sub

    <Fact>
    Public Sub OpenPatternFromFile_ASlotWithNoScreens_GivesAnEmptyPattern()
        Dim p As New Pattern
        p.OpenPatternFromFile(Enumerable.Repeat("", 256).ToArray())
        Assert.Equal(0, p.Travel)
        Assert.Equal(0, p.Forwards.Count)
        Assert.Equal(0, p.Reverses.Count)
    End Sub

    <Fact>
    Public Sub PLCTC_AReplyArrivingInTwoParts_IsReadWhole()
        ' A PLC of its own on 127.0.0.2:5000 (the port PLCTC uses) that sends its reply in two parts.
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Parse("127.0.0.2"), 5000)
        server.Start()
        Dim plc = Threading.Tasks.Task.Run(Function() New ManageAllPatterns.PLCTC("127.0.0.2"))
        Using c = server.AcceptTcpClient(), stream = c.GetStream()
            Dim values As Integer() = Nothing
            AddHandler plc.Result.ReadDone, Sub(t, i, message, v, s) values = v
            plc.Result.Read(ManageAllPatterns.PLCTC.MemoryType.DM, "100", 2)
            stream.Read(New Byte(99) {}, 0, 100)
            Dim reply = Text.Encoding.ASCII.GetBytes("@00FA00C00002000000000000000101000000120034" & "00*" & vbCr)
            stream.Write(reply, 0, 20)
            Threading.Thread.Sleep(200)
            stream.Write(reply, 20, reply.Length - 20)
            Threading.SpinWait.SpinUntil(Function() values IsNot Nothing, 3000)
            Assert.Equal({12, 34}, values)
            plc.Result.ClosePort()
        End Using
        server.Stop()
    End Sub
End Class
