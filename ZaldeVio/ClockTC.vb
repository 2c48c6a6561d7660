''' <summary>
''' Reads and sets a controller's clock over a serial link through a PLCTC connection, showing PC
''' time beside machine time in a borderless form the user drags by its title. Load opens the
''' connection on the configured port. Read asks for the clock, and ReadDone parses the reply into
''' the two-digit fields and text boxes. AfterReadDone then builds the machine date and sets a flag
''' so the next timer tick shows it once. Write sends the PC time as a fourteen-digit string, and a
''' successful write triggers a fresh read.
''' </summary>
Public Class ClockTC
    Private Delegate Sub MyDelegate()
    Private WithEvents mPLC As PLCTC
    Private mCurrentMemory As Integer
    Private mMachineDate As Date
    ''' <summary>
    ''' Set by AfterReadDone and cleared by the timer tick, so the machine labels refresh once per
    ''' completed read.
    ''' </summary>
    Private mRead As Boolean
    Private mYear, mMonth, mDay, mHour, mMinute, mSecond, mDOW As Integer
    Private PortNumber As String
    Private msg As String = ""
    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner at mouse down, keeping that grip point
    ''' fixed while dragging.
    ''' </summary>
    Private posX, posY As Integer
    Private drag As Boolean

#Region "Form Properties"

    Private Sub Header_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove
        If drag Then
            ' Example: with Left 100 and the cursor at 130 on mouse down, posX is 30, so moving
            ' the cursor to 200 puts Left at 170.
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top
    End Sub


#End Region

#Region "Open/Close"

    Private Sub Clock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PortNumber = My.Settings.Com
        mRead = False
        Me.Opacity = 100
        If IsNothing(mPLC) Then
            mPLC = New PLCTC(PortNumber)
            Threading.Thread.Sleep(200)
            mPLC.Open()
        End If
    End Sub

    Private Sub CloseClock()
        Try
            mPLC.Close()
            mPLC = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Clock_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The timer is stopped before the connection is closed and released.
        Timer1.Enabled = False
        CloseClock()
        Threading.Thread.Sleep(250)
    End Sub

#End Region

#Region "Set Button States"

    Private Sub SetButtonStates(C As Control, Enable As Boolean)
        ' Runs Common.SetButtonState through the form's Invoke, so PLC event handlers can change
        ' controls on the form's thread.
        Invoke(Common.SetButtonState, New Object() {C, Enable})
    End Sub

#End Region

#Region "PLC Events"
    Private Sub mPLC_AfterWriteDone(type As PLCTC.MemoryType, Initial As String) Handles mPLC.AfterWriteDone
        Common.doBalloon("Clock Set Successful", 3)
        ' Reading back after a successful write makes the machine-time labels show the newly set
        ' clock.
        mPLC.ReadWriteClock(0, "")
    End Sub

    Private Sub mPLC_AfterReadDone(type As PLCTC.MemoryType, Initial As String) Handles mPLC.AfterReadDone
        ' Two-digit years map to 2000–2099, e.g. 24 becomes 2024; an out-of-range month, day or
        ' time makes the Date constructor throw.
        mMachineDate = New Date(2000 + mYear, mMonth, mDay, mHour, mMinute, mSecond)
        mRead = True
        SetButtonStates(btnWrite, True)
    End Sub


    Private Sub mPLC_ReadDone(type As PLCTC.MemoryType, Initial As String, message As String, values() As Integer, stringValue() As String) Handles mPLC.ReadDone
        Dim msg As String = message
        Dim LEN_MSG As Integer = Len(msg)
        Dim DataString As String = ""

        ' Mid is 1-based: this drops the first 35 and last 4 characters, e.g. a 51-character reply
        ' leaves 12 digits in YYMMDDHHMMSS order.
        DataString = Mid(msg, 36, LEN_MSG - 39)
        ' Each two-character slice converts implicitly from String to Integer, so a non-numeric
        ' slice throws.
        mYear = DataString.Substring(0, 2)
        mMonth = DataString.Substring(2, 2)
        mDay = DataString.Substring(4, 2)
        mHour = DataString.Substring(6, 2)
        mMinute = DataString.Substring(8, 2)
        mSecond = DataString.Substring(10, 2)

        Me.Invoke(New MyDelegate(Sub() txtMinSec.Text = mMinute.ToString("00") & mSecond.ToString("00")))
        Me.Invoke(New MyDelegate(Sub() txtDayHour.Text = mDay.ToString("00") & mHour.ToString("00")))
        Me.Invoke(New MyDelegate(Sub() txtYearMonth.Text = mYear.ToString("00") & mMonth.ToString("00")))
        ' The weekday is computed from the parsed date with the invariant culture, using the same
        ' 0–6 numbering as the write path.
        Me.Invoke(New MyDelegate(Sub() txtDayOfWeek.Text = GetDayOfWeekNumber(Date.ParseExact(mMonth.ToString & "/" & mDay.ToString & "/" & mYear.ToString("00"), "M/d/yy", Globalization.CultureInfo.InvariantCulture))))

    End Sub


    ''' <summary>
    ''' Returns 0 for Sunday through 6 for Saturday, matching the codes btnWrite sends.
    ''' </summary>
    Private Function GetDayOfWeekNumber(dateVal As Date) As Integer
        Dim shortName As String = dateVal.ToString("ddd", Globalization.CultureInfo.InvariantCulture)
        Select Case shortName
            Case "Sun"
                Return 0
            Case "Mon"
                Return 1
            Case "Tue"
                Return 2
            Case "Wed"
                Return 3
            Case "Thu"
                Return 4
            Case "Fri"
                Return 5
            Case "Sat"
                Return 6
        End Select
    End Function

    Private Sub mPLC_ReadError(type As PLCTC.MemoryType, Initial As String) Handles mPLC.ReadError
        Common.doBalloon("Read Timed Out", 3)
        ' Re-enables Read so the user can retry after a timeout.
        SetButtonStates(btnRead, True)
    End Sub

    Private Sub mPLC_WriteError(type As PLCTC.MemoryType, Initial As String) Handles mPLC.WriteError
        Common.doBalloon("Write Timed Out", 3)
    End Sub
#End Region

#Region "Clock Events"
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        lblDate.Text = Date.Now.ToLongDateString
        lblTime.Text = Date.Now.ToLongTimeString
        If mRead = True Then
            lblMDate.Text = mMachineDate.ToLongDateString
            lblMTime.Text = mMachineDate.ToLongTimeString
            mRead = False
        End If
    End Sub
#End Region

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        ' Read stays disabled until ReadError re-enables it, preventing overlapping requests.
        btnRead.Enabled = False
        mPLC.ReadWriteClock(0, "")
    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click
        Dim datastring As String = ""
        Dim tmpmonth, tmpmday, tmphour, tmpmin, tmpsec As String
        Dim day_num As String
        tmpmonth = "" : tmpmday = "" : tmphour = "" : tmpmin = "" : tmpsec = "" : day_num = ""
        Dim Moment As Date = DateTime.Now
        ' Keeps the last two digits of the year, e.g. 2024 gives "24".
        datastring = Moment.Year.ToString.Substring(2, 2)


        ' Single-digit values get a leading zero, so each field is exactly two characters, e.g.
        ' month 3 gives "03".
        If Moment.Month.ToString.Length = 2 Then
            tmpmonth = Moment.Month.ToString
        Else
            tmpmonth = "0" + Moment.Month.ToString
        End If
        datastring += tmpmonth

        If Moment.Day.ToString.Length = 2 Then
            tmpmday = Moment.Day.ToString
        Else
            tmpmday = "0" + Moment.Day.ToString
        End If
        datastring += tmpmday


        tmphour = Moment.Hour.ToString

        If Moment.Hour.ToString.Length = 2 Then
            tmphour = Moment.Hour.ToString
        Else
            tmphour = "0" + Moment.Hour.ToString
        End If
        datastring += tmphour

        tmpmin = Moment.Minute.ToString

        If Moment.Minute.ToString.Length = 2 Then
            tmpmin = Moment.Minute.ToString
        Else
            tmpmin = "0" + Moment.Minute.ToString
        End If
        datastring += tmpmin


        tmpsec = Moment.Second.ToString
        If Moment.Second.ToString.Length = 2 Then
            tmpsec = Moment.Second.ToString
        Else
            tmpsec = "0" + Moment.Second.ToString
        End If

        datastring += tmpsec

        ' Appends the weekday as two digits, "00" for Sunday to "06" for Saturday.
        Select Case Moment.DayOfWeek.ToString
            Case "Sunday"
                day_num = "00"
            Case "Monday"
                day_num = "01"
            Case "Tuesday"
                day_num = "02"
            Case "Wednesday"
                day_num = "03"
            Case "Thursday"
                day_num = "04"
            Case "Friday"
                day_num = "05"
            Case "Saturday"
                day_num = "06"
        End Select

        datastring += day_num

        ' Mode 1 writes the clock; e.g. Tuesday 2024-03-05 14:07:09 is sent as "24030514070902".
        mPLC.ReadWriteClock(1, datastring)

    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles CloseBox.Click
        Me.Close()
    End Sub

End Class
