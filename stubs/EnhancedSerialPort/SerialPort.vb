' Stand-in for the outside library EnhancedSerialPort: the SerialPort that MultiPort uses, handing the work to System.IO.Ports.SerialPort.
Namespace EnhancedSerialPort

    Public Class SerialPort
        Private WithEvents mPort As IO.Ports.SerialPort

        Public Event DataReceived()
        Public Event ErrorReceived(e As IO.Ports.SerialErrorReceivedEventArgs)

        ' The settings are kept here and handed to the port when it opens.
        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property DataBits As Integer = 8
        Public Property Parity As IO.Ports.Parity = IO.Ports.Parity.None
        Public Property StopBits As IO.Ports.StopBits = IO.Ports.StopBits.One
        Public Property ReadTimeout As Integer = -1
        Public Property WriteTimeout As Integer = -1
        Public Property ReceivedBytesThreshold As Integer = 1

        Public Sub Open()
            mPort = New IO.Ports.SerialPort(PortName, BaudRate, Parity, DataBits, StopBits) With {
                .ReadTimeout = ReadTimeout, .WriteTimeout = WriteTimeout, .ReceivedBytesThreshold = ReceivedBytesThreshold}
            mPort.Open()
        End Sub

        Public Sub Close()
            If mPort IsNot Nothing Then mPort.Close()
        End Sub

        Public Function IsOpen() As Boolean
            Return mPort IsNot Nothing AndAlso mPort.IsOpen
        End Function

        Public Function BytesToRead() As Integer
            Return mPort.BytesToRead
        End Function

        Public Function ReadByte() As Integer
            Return mPort.ReadByte()
        End Function

        Public Sub Write(text As String)
            mPort.Write(text)
        End Sub

        Public Sub DiscardInBuffer()
            mPort.DiscardInBuffer()
        End Sub

        Private Sub mPort_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles mPort.DataReceived
            RaiseEvent DataReceived()
        End Sub

        Private Sub mPort_ErrorReceived(sender As Object, e As IO.Ports.SerialErrorReceivedEventArgs) Handles mPort.ErrorReceived
            RaiseEvent ErrorReceived(e)
        End Sub
    End Class

End Namespace
