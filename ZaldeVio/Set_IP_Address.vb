' Lets the user find a PLC on the network and save its address as the Com setting. A scan lists
' each address found. For each address that begins with a digit, the scan opens a PLCTC connection
' and reads six DM words starting at 11030 on a worker thread. The ReadDone handler joins the six
' returned strings into SerialNumber, which the scan then shows beside the address, and
' AfterReadDone closes the connection. Clicking a list entry copies its address into the text box,
' and the set button saves it.
Imports OmronDriver131.Omron.MultiPort

Public Class Set_IP_Address
    Private WithEvents mPLC As PLCTC
    Private PortNumber As String
    Private mRead As Boolean
    Private mTask As System.Threading.Thread

    Private SerialNumber As String

    ''' <summary>
    ''' Connects using the saved Com setting and leaves an existing connection in place.
    ''' </summary>
    Private Sub InitializePLC()
        PortNumber = My.Settings.Com
        mRead = False
        Me.Opacity = 100
        If IsNothing(mPLC) Then
            mPLC = New PLCTC(PortNumber)
            System.Threading.Thread.Sleep(200)
            mPLC.Open()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the parameterless overload, this one closes any open connection and connects to the
    ''' given address instead, waiting 200 ms between construction and Open.
    ''' </summary>
    Private Sub InitializePLC(IP As String)
        PortNumber = IP
        mRead = False
        Me.Opacity = 100
        If IsNothing(mPLC) Then
            mPLC = New PLCTC(PortNumber)
            System.Threading.Thread.Sleep(200)
            mPLC.Open()
        Else
            ClosePLC()
            mPLC = New PLCTC(PortNumber)
            System.Threading.Thread.Sleep(200)
            mPLC.Open()
        End If
    End Sub
    ''' <summary>
    ''' Errors from Close are swallowed, so calling this with no connection does nothing visible,
    ''' and mPLC is cleared only when Close succeeds.
    ''' </summary>
    Private Sub ClosePLC()
        Try
            mPLC.Close()
            mPLC = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadSerialNumber()
        mPLC.Read(PLCTC.MemoryType.DM, "11030", 6)
    End Sub
    Private Sub GetSerialNumber()
        ' The read runs on its own thread, and its result arrives only through the ReadDone event.
        mTask = New System.Threading.Thread(AddressOf ReadSerialNumber)
        mTask.Start()
    End Sub

    Private Sub btnSetIPAddress_Click(sender As Object, e As EventArgs) Handles btnSetIPAddress.Click
        ' Saves the typed address under the Com key that the parameterless InitializePLC reads on
        ' its next connect.
        Common.WriteSettings("Com", txtIP.Text)
        lblIP.Text = txtIP.Text
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles CloseBox.Click
        ClosePLC()
        Me.Close()
    End Sub
    Private Sub ScanForIPAddress()
        lstIP.Items.Clear()
        Try
            Dim Scanner As New Scan
            Scanner.Scan()
            If Scanner.LastScanResults.Count = 0 Then
                lstIP.Items.Add("No IP Found, Enter IP Manually")
                Exit Sub
            End If
            Dim tmp = ""
            For Each ip In Scanner.LastScanResults
                ' Only addresses that start with a digit are probed for a serial number.
                If IsNumeric(ip.IpAddress.Substring(0, 1)) Then
                    ' Reset before each probe so that this text is listed if no ReadDone updates
                    ' it.
                    SerialNumber = "No Serial number found"
                    System.Threading.Thread.Sleep(250)
                    InitializePLC(ip.IpAddress)
                    System.Threading.Thread.Sleep(250)
                    GetSerialNumber()
                    System.Threading.Thread.Sleep(250)
                End If
                tmp = ip.IpAddress & " : " & SerialNumber & vbCrLf
                lstIP.Items.Add(tmp)
            Next
        Catch ex As Exception
            Common.doBalloon(New String(ex.Message.ToArray), 5)
        End Try
    End Sub

    Private Sub mPLC_ReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, ByVal stringValue() As String) Handles mPLC.ReadDone
        ' Uses exactly the first six strings, one for each word read at DM 11030.
        SerialNumber = stringValue(0) &
        stringValue(1) &
        stringValue(2) &
        stringValue(3) &
        stringValue(4) &
        stringValue(5)
    End Sub

    Private Sub mPLC_AfterReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.AfterReadDone
        ClosePLC()
    End Sub

    Private Sub btnScan_Click(sender As Object, e As EventArgs) Handles btnScan.Click
        lstIP.Items.Clear()
        ScanForIPAddress()
    End Sub

    Private Sub Set_IP_Address_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub lstIP_Click(sender As Object, e As EventArgs) Handles lstIP.Click
        Dim tmp = ""
        For Each ch In lstIP.Text
            If ch = " " Then
                Exit For
            Else
                tmp = tmp & ch
            End If
        Next
        txtIP.Text = tmp
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        ReadSerialNumber()
    End Sub
End Class
