' A borderless dialog that reads and changes a four-digit PIN on a serial-connected Bluetooth
' module, after showing the user the setup steps. Load builds the port from the saved COM setting;
' Read opens it and sends a query, and Write needs the port that Read opened, then sends the new
' PIN followed by a query. Replies arrive on the port's DataReceived thread and are buffered until
' a carriage return, and mAction decides whether each reply is dropped or has its digits shown.
' Dragging the Title label moves the window.
Imports System.IO.Ports

Public Class ChangePin
    ''' <summary>
    ''' Shared between the button handlers on the UI thread and DataReceived on the port's thread;
    ''' Writing means the next complete reply is discarded.
    ''' </summary>
    Private mAction As CurrentAction
    ''' <summary>
    ''' Holds partial reply text across DataReceived events until a carriage return completes it.
    ''' </summary>
    Private mReceived As String = ""
    ''' <summary>
    ''' posX and posY are the cursor's offset from the form's top-left corner, captured on mouse
    ''' down so the form keeps the same grip point while dragged.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    Dim drag As Boolean
    Private WithEvents SerialPort As SerialPort

    Private Enum CurrentAction
        Reading = 0
        Writing = 1
        None = 2
        ReadingThoughtware = 3
    End Enum

    Private Sub Header_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - posY
            ' For example, with the cursor at X 500 and posX 40, the form's Left becomes 460.
            Me.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True
        posX = Windows.Forms.Cursor.Position.X - Me.Left
        posY = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles CloseBox.Click
        ' SerialPort is only created in Load, so this check covers a close before Load has run.
        If Not IsNothing(SerialPort) Then
            SerialPort.Close()
        End If
        Close()
    End Sub

    Private Sub ChangePin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim InstructionsText As String
        SerialPort = New SerialPort()
        SerialPort.PortName = My.Settings.Com
        SerialPort.BaudRate = 115200
        SerialPort.Parity = Parity.None
        SerialPort.DataBits = 8
        SerialPort.StopBits = StopBits.One
        ' A threshold of 1 fires DataReceived for every byte, so one reply may come in over
        ' several events and is collected until its carriage return arrives.
        SerialPort.ReceivedBytesThreshold = 1

        InstructionsText = "1. Remove the Bluetooth module from the lane machine and plug in the power cable included with your module." & vbCr &
            "2. Set power switch on side of module from DB9-Pin9 to USB/Battery" & vbCr &
            "3. Plug the Bluetooth adapter to a standard serial cable or USB to serial cable, connected to your computer" & vbCr &
            "4. Change the com port setting in KOSI to reflect the hard port of your computer or USB to serial cable." & vbCr &
            "5. Set switch on side of module to DCE" & vbCr &
            "6. Read Current PIN" & vbCr &
            "7. Enter NEW PIN number,4 Digit Number, write it down in a secure place" & vbCr &
            "8. Write NEW PIN, 4 Digit Number" & vbCr &
            "9. Set switch on side of module to DTE" & vbCr &
            "10. Re-attach to lane machine" & vbCr &
            "11. Return power switch back to DB9-Pin9" & vbCr &
            "12. Set KOSI com port to Bluetooth com port." & vbCr &
            vbCr &
            "NOTE: YOU MAY HAVE TO REMOVE THE MODULE FROM YOUR COMPUTER AND RE-ADD, AND RE-CHECK WHAT COM PORT IT IS. "
        Instructions.Text = InstructionsText
    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        ' Closing and reopening gives each read a freshly opened port, and DoEvents lets pending
        ' window messages run before the open.
        If SerialPort.IsOpen Then
            SerialPort.Close()
        End If
        Application.DoEvents()
        Try
            SerialPort.Open()
        Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is System.IO.IOException
            Common.doBalloon(ex.Message, 4)
            Exit Sub
        End Try
        ' Clearing the buffer keeps leftover fragments of earlier replies from merging with the
        ' new one.
        mReceived = ""
        mAction = CurrentAction.Reading
        SerialPort.Write("PIN=?" + vbCr)
    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click
        If Common.DoQuestionBalloon("Change PIN in Bluetooth Adapter", "OK") = DialogResult.No Then Exit Sub
        Dim Ibox As InputBox = New InputBox("Enter 4 Digit PIN")
        Ibox.ShowDialog()
        If Ibox.InputResult = "" Then Exit Sub
        ' The anchored pattern accepts exactly four digits 0-9, so "1234" passes while "12a4" or
        ' "12345" shows the balloon.
        If Ibox.InputResult.Length <> 4 OrElse Not System.Text.RegularExpressions.Regex.IsMatch(Ibox.InputResult, "\A[0-9]{4}\z") Then
            Common.doBalloon("Must Enter a 4 Digit Number", 4)
            Exit Sub
        End If
        ' Only btnRead opens the port, so a PIN can be written only after a read.
        If Not SerialPort.IsOpen Then
            Common.doBalloon("Read Current PIN first", 4)
            Exit Sub
        End If
        mAction = CurrentAction.Writing
        ' In Writing mode, DataReceived drops the module's first reply, so the query that follows
        ' reads back the stored PIN.
        SerialPort.Write("PIN=" + Ibox.InputResult + vbCr)

        Application.DoEvents()
        ' DataReceived switches to Reading once the reply to the write has come in.
        SerialPort.Write("PIN=?" + vbCr)
    End Sub

    Private Sub SerialPort_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort.DataReceived

        Dim indata As String = ""
        Dim bytes As Integer
        bytes = SerialPort.BytesToRead
        mReceived = mReceived + SerialPort.ReadExisting
        ' A reply is handled once its carriage return has arrived.
        Dim EndOfReply As Integer = mReceived.IndexOf(ControlChars.Cr)
        Do While EndOfReply >= 0
            ' For example, "1234" & vbCr & "OK" yields a reply of "1234" plus the carriage return,
            ' and "OK" stays buffered for a later event.
            indata = mReceived.Substring(0, EndOfReply + 1)
            mReceived = mReceived.Substring(EndOfReply + 1)
            EndOfReply = mReceived.IndexOf(ControlChars.Cr)
            ' The first reply after a write belongs to the write and is not shown.
            If mAction = CurrentAction.Writing Then
                mAction = CurrentAction.Reading
                Continue Do
            End If
            Dim CheckIndata As String = CheckForNumber(indata)
            If mAction = CurrentAction.Reading AndAlso CheckIndata <> "" Then
                For I As Integer = 0 To CheckIndata.Length - 1
                    If Char.IsLetter(CheckIndata(I)) = True Then Exit Sub
                Next
                ' Invoke runs the label update on the UI thread and blocks until it finishes.
                Invoke(Sub() ReadResult.Text = CheckIndata)
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Keeps every character for which Char.IsNumber is true, in order, so "PIN=1234" gives "1234";
    ''' input with no such characters gives "", which the caller treats as nothing to show.
    ''' </summary>
    Public Function CheckForNumber(StringToCheck As String) As String
        Dim TurnedOver As String = ""
        For I As Integer = 0 To StringToCheck.Length - 1
            If Char.IsNumber(StringToCheck(I)) Then
                TurnedOver = TurnedOver + StringToCheck(I)
            End If
        Next
        Return TurnedOver

    End Function
End Class
