Imports System.Net.Sockets
Imports Xunit

''' <summary>
''' Starts the PLC stand-in on 127.0.0.1:5000 (the port MultiPort and the driver use) for the tests
''' that talk to a PLC, and points the Com setting at it.
''' </summary>
Public Class PlcStandIn
    Implements IDisposable

    Private ReadOnly process As Process

    Public Sub New()
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PlcStandIn.exe")
        process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        For i = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", 5000)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ZaldeVio.My.MySettings.Default.Com = "127.0.0.1"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        process.Kill()
    End Sub
End Class

<CollectionDefinition("PLC")>
Public Class PlcCollection
    Implements ICollectionFixture(Of PlcStandIn)
End Class
