' Stand-in for the outside driver library OmronDriver131: reads and writes OMRON PLC memory with Host Link frames carrying FINS commands,
' over TCP to PortName:5000 when PortName holds a dot, over a serial port otherwise.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Threading.Tasks

Namespace OmronDriver131.Omron

    Public Class FINSHostLinkCom
        Inherits Component

        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 115200
        Public Property DataBits As Integer = 8
        Public Property Parity As IO.Ports.Parity = IO.Ports.Parity.None
        Public Property StopBits As IO.Ports.StopBits = IO.Ports.StopBits.One
        Public Property TreatDataAsHex As Boolean
        Public Property AsyncMode As Boolean
        Public Property SynchronizingObject As ISynchronizeInvoke
        Public Property DisableSubscriptions As Boolean
        Public Property PollRateOverride As Integer
        Public Property Tag As Object
        Public Property TargetNetworkAddress As Byte
        Public Property TargetNodeAddress As Byte
        Public Property TargetUnitAddress As Byte

        Public Event DataReceived As EventHandler(Of Common.PlcComEventArgs)
        Public Event ComError As EventHandler(Of Common.PlcComErrorEventArgs)

        Private mLink As IDisposable
        Private mStream As IO.Stream
        Private mDisposed As Boolean
        ' Each request is chained after the one before, so one transaction runs at a time.
        Private mQueue As Task = Task.FromResult(0)
        Private ReadOnly mGate As New Object

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' Reads count words (or bits, for a "w.bb" address). AsyncMode False: returns the values after DataReceived has been
        ''' raised on this thread. AsyncMode True: returns Nothing at once; DataReceived comes through SynchronizingObject.
        ''' </summary>
        Public Function ReadAny(address As String, Optional count As Integer = 1) As String()
            Dim a As New OmronPlcAddress(address, count)
            Return Request(a, "0101" & a.Frame(), True)
        End Function

        Public Sub WriteData(address As OmronPlcAddress, values As String())
            Dim data = ""
            For Each v In values
                Dim n = If(TreatDataAsHex, Convert.ToInt32(v, 16), CInt(v))
                data &= If(address.IsBit, n.ToString("X2"), n.ToString("X4"))
            Next
            Request(address, "0102" & address.Frame() & data, False)
        End Sub

        Public Sub WriteData(address As String, value As String)
            WriteData(New OmronPlcAddress(address, 1), {value})
        End Sub

        Private Function Request(a As OmronPlcAddress, command As String, isRead As Boolean) As String()
            Dim frame = WithFcs("@00FA0800002" & TargetNetworkAddress.ToString("X2") & TargetNodeAddress.ToString("X2") &
                                TargetUnitAddress.ToString("X2") & "00000000" & command)
            Dim values As String() = Nothing
            Dim job As Task
            SyncLock mGate
                job = mQueue.ContinueWith(Sub(t)
                                              If mDisposed Then Return
                                              Try
                                                  values = Transact(frame, a)
                                              Catch ex As Exception
                                                  CloseLink() ' the next request connects again
                                              End Try
                                              ' The link is idle again here, so a handler may issue the next request.
                                              If AsyncMode Then Raise(a, values, isRead)
                                          End Sub)
                mQueue = job
            End SyncLock
            If AsyncMode Then Return Nothing
            job.Wait()
            Raise(a, values, isRead)
            Return values
        End Function

        Private Sub Raise(a As OmronPlcAddress, values As String(), isRead As Boolean)
            Dim fire As Action = Sub()
                                     If values Is Nothing Then
                                         RaiseEvent ComError(Me, New Common.PlcComErrorEventArgs)
                                     ElseIf isRead Then
                                         RaiseEvent DataReceived(Me, New Common.PlcComEventArgs(a.Text, values))
                                     End If
                                 End Sub
            If AsyncMode AndAlso SynchronizingObject IsNot Nothing Then SynchronizingObject.BeginInvoke(fire, Nothing) Else fire()
        End Sub

        ' Sends one frame and waits for its reply; throws when the link fails, no reply comes in 5 s, or the PLC reports an error.
        Private Function Transact(frame As String, a As OmronPlcAddress) As String()
            If mStream Is Nothing Then Open()
            Dim bytes = Text.Encoding.ASCII.GetBytes(frame)
            mStream.Write(bytes, 0, bytes.Length)
            Dim sb As New Text.StringBuilder
            Do Until sb.Length > 1 AndAlso sb(sb.Length - 1) = vbCr AndAlso sb(sb.Length - 2) = "*"
                Dim b = mStream.ReadByte()
                If b < 0 Then Throw New IO.IOException("The PLC closed the link.")
                sb.Append(ChrW(b))
            Loop
            Dim r = sb.ToString()
            ' Reply: @00FA, Host Link end code, 20-character header, command, FINS end code (chars 32-35), data, FCS, "*" CR.
            If r.Length < 39 OrElse r.Substring(5, 2) <> "00" OrElse r.Substring(31, 4) <> "0000" OrElse WithFcs(r.Substring(0, r.Length - 4)) <> r Then
                Throw New IO.IOException("PLC error reply: " & r)
            End If
            Dim data = r.Substring(35, r.Length - 39), size = If(a.IsBit, 2, 4)
            Dim values(data.Length \ size - 1) As String
            For i = 0 To values.Length - 1
                Dim w = data.Substring(i * size, size)
                values(i) = If(TreatDataAsHex AndAlso Not a.IsBit, w, Convert.ToInt32(w, 16).ToString())
            Next
            Return values
        End Function

        Private Sub Open()
            If PortName.Contains(".") Then
                Dim c As New Net.Sockets.TcpClient With {.NoDelay = True}
                mLink = c
                If Not c.ConnectAsync(PortName, 5000).Wait(3000) Then Throw New TimeoutException("No answer from " & PortName)
                mStream = c.GetStream()
            Else
                Dim p As New IO.Ports.SerialPort(PortName, BaudRate, Parity, DataBits, StopBits)
                mLink = p
                p.Open()
                mStream = p.BaseStream
            End If
            mStream.ReadTimeout = 5000
        End Sub

        Private Sub CloseLink()
            If mLink IsNot Nothing Then mLink.Dispose()
            mLink = Nothing
            mStream = Nothing
        End Sub

        Friend Shared Function WithFcs(s As String) As String
            Dim x = 0
            For Each c In s
                x = x Xor AscW(c)
            Next
            Return s & x.ToString("X2") & "*" & vbCr
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            mDisposed = True
            CloseLink()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' "D100" is a DM word, "H12" an HR word, "H12.10" an HR bit, "20" a CIO word and "22.09" a CIO bit (bit numbers are decimal).
    ''' </summary>
    Public Class OmronPlcAddress
        Friend ReadOnly Text As String, Area As String, Word As Integer, Bit As Integer, Count As Integer, IsBit As Boolean

        Public Sub New(address As String, count As Integer)
            Text = address
            Me.Count = count
            Dim a = address.Trim().ToUpperInvariant(), letter = a.Substring(0, 1)
            If letter = "D" OrElse letter = "H" Then a = a.Substring(1) Else letter = ""
            Dim parts = a.Split("."c)
            Word = CInt(parts(0))
            IsBit = parts.Length > 1
            If IsBit Then Bit = CInt(parts(1))
            ' FINS memory area codes: 82 DM word, B2 HR word, 32 HR bit, B0 CIO word, 30 CIO bit.
            Select Case letter
                Case "D" : Area = "82"
                Case "H" : Area = If(IsBit, "32", "B2")
                Case Else : Area = If(IsBit, "30", "B0")
            End Select
        End Sub

        Friend Function Frame() As String
            Return Area & Word.ToString("X4") & Bit.ToString("X2") & Count.ToString("X4")
        End Function
    End Class

End Namespace

Namespace OmronDriver131.Omron.MultiPort

    ''' <summary>
    ''' Finds the PLC port answering on this machine: only 127.0.0.1 port 5000 is probed.
    ''' </summary>
    Public Class Scan
        Public ReadOnly Property LastScanResults As New List(Of ScanResult)

        Public Sub Scan()
            LastScanResults.Clear()
            Using c As New Net.Sockets.TcpClient
                Try
                    If c.ConnectAsync("127.0.0.1", 5000).Wait(1000) Then LastScanResults.Add(New ScanResult With {.IpAddress = "127.0.0.1"})
                Catch ex As Exception
                End Try
            End Using
        End Sub
    End Class

    Public Class ScanResult
        Public Property IpAddress As String
    End Class

End Namespace

Namespace OmronDriver131.Common

    Public Class PlcComEventArgs
        Inherits EventArgs

        Public ReadOnly Property PlcAddress As String
        Public ReadOnly Property Values As Collection(Of String)

        Friend Sub New(address As String, values As String())
            PlcAddress = address
            Me.Values = New Collection(Of String)(values.ToList())
        End Sub
    End Class

    Public Class PlcComErrorEventArgs
        Inherits EventArgs
    End Class

End Namespace
