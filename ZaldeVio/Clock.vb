' Shows the PC clock beside a PLC's clock on a small draggable form and can copy the PC time into
' the PLC. A read asks for four words starting at D11014. The reply handler splits each word into
' two-digit fields and raises AfterReadDone, which builds mMachineDate and sets mRead so the next
' timer tick displays it. A write sets D22 and bit 22.09 and sends the packed time to the same
' four words; AfterWriteDone then writes the release values and reads back to refresh the display.
Imports OmronDriver131
Imports OmronDriver131.Common
Public Class Clock

    '20180314 added three event handlers as this COM has to talk back to the machine


#Region " Declares Globals "

    Dim mCurrentMemory As Integer

    ''' <summary>
    ''' Assigned only in Clock_AfterReadDone from the m* fields, and shown by Timer_Tick.
    ''' </summary>
    Dim mMachineDate As Date

    'format if YYMMDDHHMMSS 
    Dim mRead As Boolean
    ''' <summary>
    ''' Holds just the two-digit year as read; the century is added when mMachineDate is built.
    ''' </summary>
    Dim mYear As Integer
    Dim mMonth As Integer
    Dim mDay As Integer
    Dim mHour As Integer
    Dim mMinute As Integer
    Dim mSecond As Integer
    Dim mDayOfWeek As Integer 'format DOW 

    Dim PortNumber As Integer

    Dim msg As String = ""
    ''' <summary>
    ''' These events are raised and handled inside this class, chaining the follow-up work after a
    ''' read or a write.
    ''' </summary>
    Private Delegate Sub AfterReadDoneEventHandler(Initial As String)
    Private Event AfterReadDone As AfterReadDoneEventHandler
    Private Delegate Sub AfterWriteDoneEventHandler(Initial As String)
    Private Event AfterWriteDone As AfterWriteDoneEventHandler

#End Region

    'HEADER PROPERTIES
    Dim posX, posY As Integer
    ''' <summary>
    ''' Set on mouse down over Title and cleared on mouse up; posX and posY keep the cursor's offset
    ''' from the form's corner so the form does not jump.
    ''' </summary>
    Dim drag As Boolean

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Title.MouseMove
        If (drag) Then
            ' Example: pressing 30 px right of the left edge gives posX 30, so a cursor at X 530
            ' puts Left at 500.
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Title.MouseDown
        drag = True
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top
    End Sub

#Region " KILL FORM "

    ''' <summary>
    ''' Setting mOmron to Nothing after Dispose makes a second call skip the Dispose.
    ''' </summary>
    Private Sub KillOmron()
        If IsNothing(mOmron) = False Then
            mOmron.Dispose()
        End If
        mOmron = Nothing
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles CloseBox.Click
        KillOmron()
        Me.Close()
    End Sub
#End Region

#Region " TIMER "
    ''' <summary>
    ''' The machine labels change once per completed read, because mRead is cleared after they are
    ''' shown.
    ''' </summary>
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

#Region " CLICKS "


    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        ' The reply is parsed in mOmron_DataReceived, matched on the address D11014.
        mOmron.ReadAny("D11014", 4) '11p.TV3 D11014 to D11017 is the clock registers in memory
    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click
        mOmron.WriteData("D22", "27") 'armor bit
        mOmron.WriteData("22.09", "1") 'second clock arm AND inhibit

        Dim tmpString As String = ""
        Dim Year As String = ""
        Dim Month As String = ""
        Dim Day As String = ""
        Dim Hour As String = ""
        Dim Minutes As String = ""
        Dim Seconds As String = ""
        Dim WeekDay As String = ""
        ' Four elements, one per register from D11014 to D11017.
        Dim ClockArray(3) As String
        Dim Moment As Date = Date.Now

        ' Keeps the last two digits, so 2024 gives "24".
        Year = Moment.Year.ToString.Substring(2, 2)
        ' Each field is padded to two digits, so 3 becomes "03".
        If Moment.Month.ToString.Length() = 2 Then Month = Moment.Month.ToString Else Month = "0" & Moment.Month.ToString
        Minutes = Moment.Minute.ToString
        If Moment.Minute.ToString.Length() = 2 Then Minutes = Moment.Minute.ToString Else Minutes = "0" & Moment.Minute.ToString
        Seconds = Moment.Second.ToString
        If Moment.Second.ToString.Length() = 2 Then Seconds = Moment.Second.ToString Else Seconds = "0" & Moment.Second.ToString
        If Moment.Day.ToString.Length() = 2 Then Day = Moment.Day.ToString Else Day = "0" & Moment.Day.ToString
        Hour = Moment.Hour.ToString
        If Moment.Hour.ToString.Length() = 2 Then Hour = Moment.Hour.ToString Else Hour = "0" & Moment.Hour.ToString
        tmpString = Moment.DayOfWeek.ToString
        ' Converts the day name into a two-digit number from 00 for Sunday to 06 for Saturday.
        Select Case tmpString
            Case "Sunday" : WeekDay = "00"
            Case "Monday" : WeekDay = "01"
            Case "Tuesday" : WeekDay = "02"
            Case "Wednesday" : WeekDay = "03"
            Case "Thursday" : WeekDay = "04"
            Case "Friday" : WeekDay = "05"
            Case "Saturday" : WeekDay = "06"
        End Select

        ' Example: Thursday 7 March 2024 at 14:05:09 packs to "0509", "0714", "2403" and "04".
        ClockArray(0) = Minutes & Seconds
        ClockArray(1) = Day & Hour
        ClockArray(2) = Year & Month
        ClockArray(3) = WeekDay

        Dim TestplcAddress As OmronDriver131.Omron.OmronPlcAddress = New OmronDriver131.Omron.OmronPlcAddress("D11014", ClockArray.Length)

        mOmron.WriteData(TestplcAddress, ClockArray)

        ' Starts the release writes and the read-back in Clock_AfterWriteDone.
        RaiseEvent AfterWriteDone("D11014")

    End Sub

#End Region

#Region " PLC SECTION "

    Private Sub Clock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Takes the port from application settings before any read or write is issued.
        mOmron.PortName = My.Settings.Com
        mRead = False
    End Sub

    Private Sub mOmron_DataReceived(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived

        If e.PlcAddress = "D11014" Then


            ' Each word holds two two-digit fields, so "0509" gives minute 5 and second 9. CInt
            ' throws if the text is not numeric.
            mMinute = CInt(e.Values(0).Substring(0, 2))
            mSecond = CInt(e.Values(0).Substring(2, 2))
            mDay = CInt(e.Values(1).Substring(0, 2))
            mHour = CInt(e.Values(1).Substring(2, 2))
            mYear = CInt(e.Values(2).Substring(0, 2))
            mMonth = CInt(e.Values(2).Substring(2, 2))
            mDayOfWeek = CInt(e.Values(3)) 'just a digit



            txtMinSec.Text = mMinute.ToString("00") & mSecond.ToString("00")
            txtDayHour.Text = mDay.ToString("00") & mHour.ToString("00")
            txtYearMonth.Text = mYear.ToString("00") & mMonth.ToString("00")

            txtDayOfWeek.Text = CStr(mDayOfWeek)

        End If

        ' Raised after every reply, whatever its address, so AfterReadDone uses the fields as they
        ' were last set.
        RaiseEvent AfterReadDone("D11014")
    End Sub

    Private Sub SetButtonStates(ByVal C As Control, ByVal Enable As Boolean)
        ' Invoke runs the delegate on the thread that owns the form's window.
        Invoke(Common.SetButtonState, C, Enable)
    End Sub

    Private Sub Clock_AfterReadDone(Initial As String) Handles Me.AfterReadDone

        'figure out year as the machine stores only the last two digits
        mMachineDate = New Date(2000 + mYear, mMonth, mDay, mHour, mMinute, mSecond)
        ' mRead is set only after mMachineDate is built, so Timer_Tick never shows a half-built
        ' value.
        mRead = True
        SetButtonStates(btnWrite, True)
    End Sub

    Private Sub Clock_AfterWriteDone(Initial As String) Handles Me.AfterWriteDone
        ' The order is: clear bit 22.09, show the balloon, set D22 to 10, then read back.
        mOmron.WriteData("22.09", "0") 'second clock arm AND inhibit releases
        Common.doBalloon("Clock Set Successful", 3)

        mOmron.WriteData("D22", "10") 'armor bit

        ' The read-back goes through DataReceived and AfterReadDone, so the machine labels show
        ' the time just written.
        mOmron.ReadAny("D11014", 4) '11p.TV3 D11014 to D11017 is the clock registers in memory

    End Sub

    Private Sub mOmron_ComError(sender As Object, e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        ' Every communication error reported by the driver produces the same balloon.
        Common.doBalloon("No Connection", 3)
    End Sub

    Private Sub ToggleClockBit()
        mOmron.WriteData("22.09", "1") 'second clock arm AND inhibit
        mOmron.WriteData("22.09", "0") 'second clock arm AND inhibit releases
    End Sub

#End Region

End Class
