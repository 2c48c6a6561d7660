Imports System.Text
Imports EnhancedSerialPort
Imports System.Net.Sockets
Imports System.Threading

Public Class MultiPort
   Dim WithEvents SerialPort As SerialPort
    '__________________________________
    'TCP
    Dim tcpClient As TcpClient

    Dim receiveBuffer As Byte()
    Dim sb As StringBuilder
    Dim hostname As String
    '__________________________________

    Public Event DataReceived()
    Public Event ErrorReceived(message As String)

    Public Sub New(portName As String)
        ' A port name containing a dot is taken as a network host, anything else as a serial port
        ' name. Only one transport is ever created, so other members pick it by checking which
        ' field is set.
        If portName.Contains(".") Then
            tcpClient = New TcpClient()
            hostname = portName
            ' VB array bounds are upper indexes, so this buffer holds 8193 bytes.
            receiveBuffer = New Byte(8192) {}
            sb = New StringBuilder()
            tcpClient.ReceiveTimeout = 5000
            Return
        End If

        SerialPort = New SerialPort()
        SerialPort.PortName = portName
        SerialPort.Parity = IO.Ports.Parity.None
        SerialPort.DataBits = 8
        SerialPort.StopBits = IO.Ports.StopBits.One
        SerialPort.BaudRate = 115200
        SerialPort.ReadTimeout = 6000
        SerialPort.WriteTimeout = 6000
        ' DataReceived fires as soon as a single byte is waiting.
        SerialPort.ReceivedBytesThreshold = 1
    End Sub

    ''' <summary>
    ''' Number of bytes ready to read.
    ''' </summary>
    ''' <returns>int</returns>
    Public Function BytesToRead() As Int32
        If SerialPort IsNot Nothing Then
            Return SerialPort.BytesToRead()
        ElseIf sb IsNot Nothing Then
            ' ASCII decoding yields one character per byte, so the buffered length equals the byte
            ' count.
            Return sb.Length
        End If
    End Function

    ''' <summary>
    ''' Closes the port connection, disposes the internal stream object and the Port.
    ''' </summary>
    Public Sub Close()
        If SerialPort IsNot Nothing Then SerialPort.Close()
        If tcpClient IsNot Nothing Then tcpClient.Close()
    End Sub

    ''' <summary>
    ''' Opens a port connection.
    ''' </summary>
    Public Sub Open()
        If SerialPort IsNot Nothing Then SerialPort.Open()
        If tcpClient IsNot Nothing Then
            tcpClient.Connect(hostname, 5000)
            ' Starts the receive loop; each completion in tcp_Receive posts the next read.
            tcpClient.Client.BeginReceive(receiveBuffer, 0, receiveBuffer.Length, SocketFlags.None, New AsyncCallback(AddressOf tcp_Receive), Me)
        End If
    End Sub

    Public Function IsOpen() As Boolean
        If SerialPort IsNot Nothing Then
            Return SerialPort.IsOpen()
        ElseIf tcpClient IsNot Nothing Then
            ' A closed TcpClient has no Client, and its Connected would throw.
            Return tcpClient.Client IsNot Nothing AndAlso tcpClient.Connected
        End If
    End Function

    Public Sub Write(Buffer As String)
        Console.WriteLine("WRITE")
        Threading.Thread.Sleep(100)
        ' A TCP port closed meanwhile (Back while a read or write chain runs) sends nothing.
        If tcpClient IsNot Nothing AndAlso tcpClient.Client Is Nothing Then Return
        If SerialPort IsNot Nothing Then SerialPort.Write(Buffer)
        If tcpClient IsNot Nothing Then tcpClient.Client.Send(System.Text.Encoding.ASCII.GetBytes(Buffer))
        Console.WriteLine("WRITE DONE")
    End Sub

    Public Function ReadByte() As Int32
        If SerialPort IsNot Nothing Then
            Return SerialPort.ReadByte()
        ElseIf sb IsNot Nothing Then
            ' TCP data is kept as ASCII text, so each character converts back to one byte value.
            Dim firstByte = Asc(sb(0))
            sb = sb.Remove(0, 1)
            Return firstByte
        End If
    End Function

    ''' <summary>
    ''' Discards the contents of the serial port's internal buffer.
    ''' </summary>
    Public Sub DiscardInBuffer()
        If SerialPort IsNot Nothing Then SerialPort.DiscardInBuffer()
        If sb IsNot Nothing Then sb.Clear()
    End Sub


    Private Sub SerialPort_DataReceived() Handles SerialPort.DataReceived
        Console.WriteLine("RECEIVED")
        RaiseEvent DataReceived()
    End Sub

    Private Sub SerialPort_ErrorReceived(e As IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort.ErrorReceived
        RaiseEvent ErrorReceived(e.EventType.ToString())
    End Sub


    '______________________________________________
    '           TCP
    Private Sub tcp_Receive(ar As IAsyncResult)
        If tcpClient.Client Is Nothing Then Return
        Dim bytesread As Integer = -1
        Try
            bytesread = tcpClient.Client.EndReceive(ar)
            If bytesread > 0 Then
                sb.Append(Encoding.ASCII.GetString(receiveBuffer, 0, bytesread))
                RaiseEvent DataReceived()
            End If
        Catch ex As ObjectDisposedException
            ' ignore this when disconnect.
        Catch ex As Exception
            RaiseEvent ErrorReceived(ex.ToString())
        Finally
            Try
                ' The next read is posted only while connected and the remote side has not closed,
                ' so the loop stops after Close.
                If bytesread <> 0 AndAlso tcpClient.Client IsNot Nothing AndAlso tcpClient.Connected Then
                    tcpClient.Client.BeginReceive(receiveBuffer, 0, receiveBuffer.Length, SocketFlags.None, New AsyncCallback(AddressOf tcp_Receive), Me)
                End If
            Catch ex As System.Exception

            End Try

        End Try
    End Sub
End Class
