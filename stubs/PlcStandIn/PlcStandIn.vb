' PLC stand-in (a device stand-in, not a rebuilt PLC): a console program that answers Host Link frames carrying FINS commands
' on 127.0.0.1 port 5000, for the project's PLCTC and the OmronDriver131 stand-in. Start: mono PlcStandIn.exe [port]
' Answers 0101/0102 (memory area read/write) on DM words (area 82), HR words/bits (B2/32), CIO words/bits (B0/30), and
' 0701/0702 (clock read/write). DM 0-32767, HR 0-511 and CIO 0-6143 are kept while it runs: all zero at start, except
' D11030-D11035, which hold the serial number "PLCSTANDIN01" as ASCII. One reply per request, written at once.
Imports System.Globalization
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module PlcStandIn
    Private ReadOnly DM(32767) As Integer, HR(511) As Integer, CIO(6143) As Integer
    Private ClockOffset As TimeSpan
    Private ReadOnly Gate As New Object

    Sub Main(args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 5000)
        Dim serial = "PLCSTANDIN01"
        For i = 0 To 5
            DM(11030 + i) = AscW(serial(2 * i)) * 256 + AscW(serial(2 * i + 1))
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("PLC stand-in listening on 127.0.0.1:" & port)
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start(client)
        Loop
    End Sub

    ' Each connection gets its own thread; frames end with "*" CR.
    Private Sub Serve(client As Object)
        Using c As TcpClient = client
            Dim stream = c.GetStream()
            Dim frame As New Text.StringBuilder
            Try
                Do
                    Dim b = stream.ReadByte()
                    If b < 0 Then Exit Do
                    frame.Append(ChrW(b))
                    If b = 13 AndAlso frame.Length > 1 AndAlso frame(frame.Length - 2) = "*" Then
                        Dim reply As String
                        SyncLock Gate
                            reply = Answer(frame.ToString())
                        End SyncLock
                        Dim bytes = Text.Encoding.ASCII.GetBytes(reply)
                        stream.Write(bytes, 0, bytes.Length)
                        frame.Clear()
                    End If
                Loop
            Catch ex As IO.IOException
            End Try
        End Using
    End Sub

    ' Request: @00FA0, 20-character header, command, parameters, FCS, "*" CR.
    ' Reply: @00FA, "00", header with source and destination swapped, command, end code, data, FCS, "*" CR.
    Private Function Answer(f As String) As String
        If f.Length < 34 OrElse Not f.StartsWith("@") OrElse f.Substring(3, 2) <> "FA" Then Return WithFcs("@00IC")
        If WithFcs(f.Substring(0, f.Length - 4)) <> f Then Return WithFcs(f.Substring(0, 5) & "13")
        Dim hdr = f.Substring(6, 20), cmd = f.Substring(26, 4), p = f.Substring(30, f.Length - 34)
        Dim code = "0000", data = ""
        Select Case cmd
            Case "0101", "0102"
                Try
                    code = Memory(cmd = "0102", p, data)
                Catch ex As Exception
                    code = "1100"
                End Try
            Case "0701"
                Dim clock = Date.Now.Add(ClockOffset)
                data = clock.ToString("yyMMddHHmmss", CultureInfo.InvariantCulture) & "0" & CInt(clock.DayOfWeek)
            Case "0702"
                Dim t As Date
                If Date.TryParseExact(Left(p, 12), "yyMMddHHmmss", CultureInfo.InvariantCulture, DateTimeStyles.None, t) Then
                    ClockOffset = t - Date.Now
                Else
                    code = "1100"
                End If
            Case Else
                code = "0401"
        End Select
        Return WithFcs(f.Substring(0, 5) & "00C00002" & hdr.Substring(12, 6) & hdr.Substring(6, 6) & hdr.Substring(18, 2) & cmd & code & data)
    End Function

    ' Parameters: area (2), word (4), bit (2), count (4), then for a write 4 hex digits a word or 2 a bit.
    Private Function Memory(write As Boolean, p As String, ByRef data As String) As String
        Dim area = p.Substring(0, 2), word = Convert.ToInt32(p.Substring(2, 4), 16)
        Dim bit = Convert.ToInt32(p.Substring(6, 2), 16), count = Convert.ToInt32(p.Substring(8, 4), 16)
        Dim mem As Integer(), isBit = area.StartsWith("3")
        Select Case area
            Case "82" : mem = DM
            Case "B2", "32" : mem = HR
            Case "B0", "30" : mem = CIO
            Case Else : Return "1101"
        End Select
        Dim size = If(isBit, 2, 4), values = p.Substring(12)
        If count = 0 OrElse bit > 15 OrElse If(isBit, word + (bit + count - 1) \ 16, word + count - 1) >= mem.Length Then Return "1103"
        If write AndAlso values.Length <> count * size Then Return "1003"
        For i = 0 To count - 1
            Dim w = If(isBit, word + (bit + i) \ 16, word + i), m = If(isBit, 1 << ((bit + i) Mod 16), &HFFFF)
            If write Then
                Dim v = Convert.ToInt32(values.Substring(i * size, size), 16)
                mem(w) = If(Not isBit, v, If(v <> 0, mem(w) Or m, mem(w) And Not m))
            Else
                data &= If(isBit, If((mem(w) And m) <> 0, "01", "00"), mem(w).ToString("X4"))
            End If
        Next
        Return "0000"
    End Function

    ' FCS: XOR of every character from "@" on, as 2 hex digits, then "*" CR.
    Private Function WithFcs(s As String) As String
        Dim x = 0
        For Each c In s
            x = x Xor AscW(c)
        Next
        Return s & x.ToString("X2") & "*" & vbCr
    End Function
End Module
