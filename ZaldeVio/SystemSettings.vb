' Lets an operator view, read and send twelve machine settings held in the data memory of an Omron
' PLC over a serial FINS Host Link connection. A grid bound to a built-in table lists each
' setting's name, its D-register number and a value, and the grid's row order ties every step
' together. Reading is a chain: each reply fills one grid row and raises ReadDone, which requests
' the next register. Sending copies the grid into arrays, then AfterWriteDone writes the registers
' one after another, with cnt as the shared index. Cell clicks pick the row and its allowed range
' for the ±1/±10 buttons.
Imports OmronDriver131
Imports FarPoint.Win.Spread
Imports EnhancedSerialPort1

Public Class SystemSettings

  Private WithEvents mOmron As Omron.FINSHostLinkCom
  Private Event ReadDone(Address As String)
  Private Event WriteDone(Address As String)
  Private Event AfterWriteDone(Initial As String)
  ''' <summary>
  ''' Grid row picked by the last cell click, used by the step buttons; it stays 0 until a click
  ''' changes it.
  ''' </summary>
  Dim r As Integer
  ''' <summary>
  ''' Bounds for the selected row, set in grdSettings_CellClick; both stay 0 until a cell is
  ''' clicked.
  ''' </summary>
  Dim MinVal As Integer
  Dim MaxVal As Integer
  ''' <summary>
  ''' Index 0 to 11 matches grid rows 0 to 11, so there are twelve entries; filled in btnSend_Click
  ''' before the write chain starts.
  ''' </summary>
  Dim SettingValues(11) As String
  Dim DMValues(11) As String
  ''' <summary>
  ''' Position in the write chain, advanced by SystemSettings_AfterWriteDone and reset to 0 only
  ''' after the twelfth write.
  ''' </summary>
  Dim cnt As Integer = 0

  ''' <summary>
  ''' Disposes the PLC link and clears the field, so a later InitializeOmron call builds a new link
  ''' instead of reusing a disposed one.
  ''' </summary>
  Private Sub KillOmron()
    If Not IsNothing(mOmron) Then mOmron.Dispose()
    mOmron = Nothing
  End Sub

  Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
    KillOmron()
    mMain.LoadPage(mMain.States.StartPage)
  End Sub

  Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
    Common.CloseKosi()
  End Sub

  ''' <summary>
  ''' Toggles the window and scales the grid to match: maximized uses zoom 1.35 and 25-pixel rows,
  ''' and normal restores zoom 1.0 and the sheet's default row height.
  ''' </summary>
  Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
    If mMain.WindowState = FormWindowState.Maximized Then
      mMain.WindowState = FormWindowState.Normal
      grdSettings.ZoomFactor = 1.0
      Dim h As Integer = grdSettings.ActiveSheet.Rows.Default.Height
      For x As Integer = 0 To grdSettings.ActiveSheet.Rows.Count - 1
        grdSettings.ActiveSheet.Rows(x).Height = h
      Next
    Else
      mMain.WindowState = FormWindowState.Maximized
      grdSettings.ZoomFactor = 1.35
      For x As Integer = 0 To grdSettings.ActiveSheet.Rows.Count - 1
        grdSettings.ActiveSheet.Rows(x).Height = 25
      Next
    End If
  End Sub

  Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
    mMain.WindowState = FormWindowState.Minimized
  End Sub

  Private drag As Boolean
  Private posX As Integer
  Private posY As Integer


  Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Header.MouseUp, MyBase.MouseUp
    drag = False
  End Sub

  Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Header.MouseMove, MyBase.MouseMove
    If drag = True Then
      mMain.Top = Cursor.Position.Y - posY
      mMain.Left = Cursor.Position.X - posX
    End If
    Me.Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Keeps the cursor's offset from the form's top-left corner. For example, a click at screen X
  ''' 500 on a form whose Left is 300 gives posX 200, so moving the cursor to 650 puts Left at 450.
  ''' </summary>
  Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Header.MouseDown, MyBase.MouseDown
    drag = True
    posX = Cursor.Position.X - mMain.Left
    posY = Cursor.Position.Y - mMain.Top
  End Sub

  ''' <summary>
  ''' Builds the link only once, with 115200 baud, 8 data bits, no parity and one stop bit, on the
  ''' port named in My.Settings.Com. Replies come back through the DataReceived event because
  ''' AsyncMode is on.
  ''' </summary>
  Private Sub InitializeOmron()
    If IsNothing(mOmron) Then
      mOmron = New Omron.FINSHostLinkCom
      mOmron.BaudRate = 115200
      mOmron.DataBits = 8
      mOmron.Parity = IO.Ports.Parity.None
      mOmron.StopBits = IO.Ports.StopBits.One
      mOmron.PortName = My.Settings.Com
      mOmron.TreatDataAsHex = True
      mOmron.AsyncMode = True
      mOmron.SynchronizingObject = Me
    End If
  End Sub

  ''' <summary>
  ''' The grid is bound before the zoom loop runs, because that loop needs the rows to exist.
  ''' </summary>
  Private Sub SystemSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    grdSettings.DataSource = ContructSettingsTable()
    grdSettings.ActiveSheet.Columns(0).Width = 250
    InitializeOmron()
    If mMain.WindowState = FormWindowState.Maximized Then
      grdSettings.ZoomFactor = 1.35
      For x As Integer = 0 To grdSettings.ActiveSheet.Rows.Count - 1
        grdSettings.ActiveSheet.Rows(x).Height = 25
      Next
    End If
  End Sub

  ''' <summary>
  ''' Row order here is a contract: grdSettings_CellClick, mOmron_DataReceived and btnSend_Click all
  ''' address settings by row index 0 to 11. The DM column holds the register number as text without
  ''' the "D" prefix. The Value column holds defaults that a read overwrites.
  ''' </summary>
  Private Function ContructSettingsTable() As DataTable
    Dim w As New DataSet()
    w.Tables.Add("SystemSettings")
    Dim t As DataTable = w.Tables("SystemSettings")
    t.Columns.Add("Name", GetType(String))
    t.Columns.Add("DM", GetType(String))
    t.Columns.Add("Value", GetType(Integer))


    Dim rw As DataRow
    rw = w.Tables(0).NewRow
    rw("Name") = "Last Squirt"
    rw("DM") = CStr(39)
    rw("Value") = 50
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Lift Duster"
    rw("DM") = CStr(38)
    rw("Value") = 0
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Vacuum Start"
    rw("DM") = CStr(40)
    rw("Value") = 12
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Forward Cleaning Distance"
    rw("DM") = CStr(718)
    rw("Value") = 718
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Stop By Sensor"
    rw("DM") = CStr(23652)
    rw("Value") = 2
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Backup Distance For Squeegee Wipe"
    rw("DM") = CStr(190)
    rw("Value") = 14
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Advance Buffer Drop"
    rw("DM") = CStr(24)
    rw("Value") = 24
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Buffer Up Stop Delay"
    rw("DM") = CStr(1)
    rw("Value") = 0
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Drop Squeegee"
    rw("DM") = CStr(10021)
    rw("Value") = 95
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Drop Duster"
    rw("DM") = CStr(10024)
    rw("Value") = 68
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Start Cleaner"
    rw("DM") = CStr(10023)
    rw("Value") = 100
    w.Tables(0).Rows.Add(rw)
    rw = w.Tables(0).NewRow
    rw("Name") = "Start Oil"
    rw("DM") = CStr(10022)
    rw("Value") = 68
    w.Tables(0).Rows.Add(rw)

    Return w.Tables(0)

  End Function


  ''' <summary>
  ''' Starts the read chain with the first row's register only. Each later register is requested by
  ''' SystemSettings_ReadDone after the previous reply arrives, so one missing reply stops the chain
  ''' at that point.
  ''' </summary>
  Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
    If Common.DoQuestionBalloon("Read System Settings?",
                                      "OK") = Windows.Forms.DialogResult.No Then
      Exit Sub
    End If
    mOmron.ReadAny("D39")
  End Sub

  Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click

    If Common.DoQuestionBalloon("Send System Settings?",
                                      "OK") = Windows.Forms.DialogResult.No Then
      Exit Sub
    End If

    ' Takes a snapshot of every row's DM and value text, so edits made during the send do not
    ' change what is written.
    For x As Integer = 0 To 11
      SettingValues(x) = grdSettings.ActiveSheet.GetText(x, 2)
      DMValues(x) = grdSettings.ActiveSheet.GetText(x, 1)
    Next

    ' Writes row 0 here, then raises AfterWriteDone with its address so the handler can go on with
    ' rows 1 to 11.
    Dim v(0) As String
    v(0) = SettingValues(0)
    Dim oaddy As New Omron.OmronPlcAddress("D" & DMValues(0), 1)
    mOmron.WriteData(oaddy, v)
    RaiseEvent AfterWriteDone("D" & DMValues(0))

  End Sub


  ''' <summary>
  ''' Runs the remaining writes by recursion. It is raised right after each WriteData call, waits
  ''' 100 ms, and checks that the address is the one at cnt. It then moves cnt on, writes that row
  ''' and raises itself again. When cnt goes past 11 it resets to 0 and shows the balloon. All
  ''' twelve writes and sleeps, about 1.2 s, therefore run inside the first btnSend_Click call. An
  ''' address that does not match cnt ends the chain without writing anything.
  ''' </summary>
  Private Sub SystemSettings_AfterWriteDone(Initial As String) Handles Me.AfterWriteDone
    Threading.Thread.Sleep(100)
    If Initial = "D" & DMValues(cnt) Then
      cnt += 1
      If cnt > 11 Then
        cnt = 0
        Common.doBalloon("Settings Sent", 5)
        Exit Sub
      End If

      Dim v(0) As String
      v(0) = SettingValues(cnt)
      Dim oaddy As New Omron.OmronPlcAddress("D" & DMValues(cnt), 1)
      mOmron.WriteData(oaddy, v)
      RaiseEvent AfterWriteDone("D" & DMValues(cnt))
    End If
  End Sub

  ''' <summary>
  ''' Matches the reply's address to a grid row, using the same order as ContructSettingsTable, and
  ''' puts the first returned value into the Value column. For example, "D718" fills row 3. It then
  ''' raises ReadDone so the next register is requested. Addresses not listed are ignored and no
  ''' further read is made.
  ''' </summary>
  Private Sub mOmron_DataReceived(ByVal sender As Object,
    ByVal e As OmronDriver131.Common.PlcComEventArgs) _
    Handles mOmron.DataReceived

    Select Case e.PlcAddress
      Case "D39"
        grdSettings.ActiveSheet.SetText(0, 2, e.Values(0))
        RaiseEvent ReadDone("D39")
        Exit Sub
      Case "D38"
        grdSettings.ActiveSheet.SetText(1, 2, e.Values(0))
        RaiseEvent ReadDone("D38")
        Exit Sub
      Case "D40"
        grdSettings.ActiveSheet.SetText(2, 2, e.Values(0))
        RaiseEvent ReadDone("D40")
        Exit Sub
      Case "D718"
        grdSettings.ActiveSheet.SetText(3, 2, e.Values(0))
        RaiseEvent ReadDone("D718")
        Exit Sub
      Case "D23652"
        grdSettings.ActiveSheet.SetText(4, 2, e.Values(0))
        RaiseEvent ReadDone("D23652")
        Exit Sub
      Case "D190"
        grdSettings.ActiveSheet.SetText(5, 2, e.Values(0))
        RaiseEvent ReadDone("D190")
        Exit Sub
      Case "D24"
        grdSettings.ActiveSheet.SetText(6, 2, e.Values(0))
        RaiseEvent ReadDone("D24")
        Exit Sub
      Case "D1"
        grdSettings.ActiveSheet.SetText(7, 2, e.Values(0))
        RaiseEvent ReadDone("D1")
        Exit Sub
      Case "D10021"
        grdSettings.ActiveSheet.SetText(8, 2, e.Values(0))
        RaiseEvent ReadDone("D10021")
        Exit Sub
      Case "D10024"
        grdSettings.ActiveSheet.SetText(9, 2, e.Values(0))
        RaiseEvent ReadDone("D10024")
        Exit Sub
      Case "D10023"
        grdSettings.ActiveSheet.SetText(10, 2, e.Values(0))
        RaiseEvent ReadDone("D10023")
        Exit Sub
      Case "D10022"
        grdSettings.ActiveSheet.SetText(11, 2, e.Values(0))
        RaiseEvent ReadDone("D10022")
        Exit Sub
    End Select
  End Sub


  ''' <summary>
  ''' Maps each finished address to the next one in row order, D39 through D10022. The last address
  ''' shows "Read Done" instead of reading again.
  ''' </summary>
  Private Sub SystemSettings_ReadDone(Address As String) Handles Me.ReadDone

    Select Case Address
      Case "D39"
        mOmron.ReadAny("D38")
        Exit Sub
      Case "D38"
        mOmron.ReadAny("D40")
        Exit Sub
      Case "D40"
        mOmron.ReadAny("D718")
        Exit Sub
      Case "D718"
        mOmron.ReadAny("D23652")
        Exit Sub
      Case "D23652"
        mOmron.ReadAny("D190")
        Exit Sub
      Case "D190"
        mOmron.ReadAny("D24")
        Exit Sub
      Case "D24"
        mOmron.ReadAny("D1")
        Exit Sub
      Case "D1"
        mOmron.ReadAny("D10021")
        Exit Sub
      Case "D10021"
        mOmron.ReadAny("D10024")
        Exit Sub
      Case "D10024"
        mOmron.ReadAny("D10023")
        Exit Sub
      Case "D10023"
        mOmron.ReadAny("D10022")
      Case "D10022"
        Common.doBalloon("Read Done", 5)
        Exit Sub
    End Select
  End Sub


  ''' <summary>
  ''' Shows the clicked row's name and value, then sets the range the step buttons enforce. For
  ''' example, row 3 allows 60 to 760.
  ''' </summary>
  Private Sub grdSettings_CellClick(sender As Object, e As CellClickEventArgs) Handles grdSettings.CellClick
    r = e.Row
    lblSelected.Text = grdSettings.ActiveSheet.GetText(r, 0) & "  =  " & grdSettings.ActiveSheet.GetText(r, 2)
    Select Case r

      Case 0
        MinVal = 20
        MaxVal = 57
      Case 1
        MinVal = 0
        MaxVal = 70
      Case 2
        MinVal = 12
        MaxVal = 96
      Case 3
        MinVal = 60
        MaxVal = 760
      Case 4
        MinVal = 1
        MaxVal = 3
      Case 5
        MinVal = 9
        MaxVal = 20
      Case 6
        MinVal = 1
        MaxVal = 99
      Case 7
        MinVal = 0
        MaxVal = 1
      Case 8
        MinVal = 1
        MaxVal = 300
      Case 9
        MinVal = 1
        MaxVal = 300
      Case 10
        MinVal = 1
        MaxVal = 300
      Case 11
        MinVal = 1
        MaxVal = 300
    End Select
  End Sub

  ''' <summary>
  ''' The cell text is converted to Integer without a check, so it must hold a whole number. A step
  ''' that would leave the range is dropped entirely rather than clamped. For example, row 0 at 20
  ''' cannot go down at all.
  ''' </summary>
  Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
    Dim x As Integer = grdSettings.ActiveSheet.GetText(r, 2)
    x -= 1
    If x > MaxVal OrElse x < MinVal Then Exit Sub
    grdSettings.ActiveSheet.SetText(r, 2, x)
    lblSelected.Text = grdSettings.ActiveSheet.GetText(r, 0) & "  =  " & grdSettings.ActiveSheet.GetText(r, 2)
  End Sub

  ''' <summary>
  ''' With row 0 at 50, -10 gives 40, which is within 20 to 57, so it is applied. At 25 it gives 15,
  ''' which is below 20, so the value stays 25.
  ''' </summary>
  Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
    Dim x As Integer = grdSettings.ActiveSheet.GetText(r, 2)
    x -= 10
    If x > MaxVal OrElse x < MinVal Then Exit Sub
    grdSettings.ActiveSheet.SetText(r, 2, x)
    lblSelected.Text = grdSettings.ActiveSheet.GetText(r, 0) & "  =  " & grdSettings.ActiveSheet.GetText(r, 2)
  End Sub

  Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
    Dim x As Integer = grdSettings.ActiveSheet.GetText(r, 2)
    x += 1
    If x > MaxVal OrElse x < MinVal Then Exit Sub
    grdSettings.ActiveSheet.SetText(r, 2, x)
    lblSelected.Text = grdSettings.ActiveSheet.GetText(r, 0) & "  =  " & grdSettings.ActiveSheet.GetText(r, 2)
  End Sub

  ''' <summary>
  ''' With row 0 at 50, +10 gives 60, which is above 57, so it is ignored. Only +1 steps can then
  ''' bring the value up to 57.
  ''' </summary>
  Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
    Dim x As Integer = grdSettings.ActiveSheet.GetText(r, 2)
    x += 10
    If x > MaxVal OrElse x < MinVal Then Exit Sub
    grdSettings.ActiveSheet.SetText(r, 2, x)
    lblSelected.Text = grdSettings.ActiveSheet.GetText(r, 0) & "  =  " & grdSettings.ActiveSheet.GetText(r, 2)
  End Sub

End Class
