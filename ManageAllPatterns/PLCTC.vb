' Drives a controller over a MultiPort serial link with ASCII command frames, one request at a
' time. Read, ReadPortSetting, Write and WriteStringInHex build a frame from a fixed header chosen
' by MemoryType, a start address padded to four characters, a hex length padded to six and any
' data; the two port-setting writers send fixed frames. CheckSum then appends an XOR check value
' plus "*" and CR before the frame is written. Each sender sets mAction, and the other senders
' refuse while it is set, until the receive handler has collected a full reply ending in "*" CR
' and passed it to ProcessReading or ProcessWriting. Those raise ReadDone or WriteDone, reset
' mAction to None, and then raise AfterReadDone or AfterWriteDone.
Imports System.Threading
Imports EnhancedSerialPort1

Public Class PLCTC
    ''' <summary>
    ''' Held WithEvents so SerialPort_DataReceived receives its DataReceived events; it is created
    ''' and opened in the constructor.
    ''' </summary>
    Private WithEvents SerialPort As MultiPort
#Region "Constructor And  Destructor"

    ''' <summary>
    ''' Overload constructor to create an instance of SerialPort
    ''' and use port 1 as our default port.
    ''' </summary>
    ''' 

    Public Sub New()
        ' The integer 1 is converted to the string "1" for the portName parameter.
        Me.New(1)
    End Sub

    ''' <summary>
    ''' The method for the actual constructor to initialize the port.
    ''' </summary>
    ''' <remarks>We can have more constructors that use increasing numbers 
    ''' of parameters that can call this one constructor if necessary.</remarks>
    Public Sub New(ByVal portName As String)

        If Not SerialPort Is Nothing Then
            ClosePort()
        End If

        SerialPort = Nothing

        SerialPort = New MultiPort(portName)

        mDisposed = False
        ' Starts idle so the first request is accepted.
        mAction = CurrentAction.None
        mTimeOut.Interval = 10000 '10 seconds
        ' A port that reports itself open is closed first, so Open is called on a closed port.
        If (SerialPort.IsOpen()) Then SerialPort.Close()
        SerialPort.Open()
    End Sub

#End Region

''' <summary>
''' Closes only a port that reports itself open, so repeated calls do nothing further.
''' </summary>
Public Sub ClosePort()
        If SerialPort.IsOpen Then
        SerialPort.Close()
        End If
End Sub

    Private mCommPort As Integer
#Region "Member Variables"

    'Message returned
    Private mMessage As String
    ''' <summary>
    ''' mCType and mType both receive the request's type; ReadDone reports mCType while
    ''' AfterReadDone and AfterWriteDone report mType.
    ''' </summary>
    Private mCType As MemoryType

    'Current action to test what to do.
    Private mAction As CurrentAction

    ''' <summary>
    ''' Start address of the current request in the padded form placed in the frame, not the
    ''' caller's Initial, so the done events report e.g. "0064" for a Read with Initial "100".
    ''' </summary>
    Private mInitial As String
    Private mType As MemoryType

    ''' <summary>
    ''' Enabled with a 10-second interval whenever a request is sent; ProcessReading disables it.
    ''' </summary>
    Private WithEvents mTimeOut As New System.Timers.Timer
    Private mDisposed As Boolean


    Private Response As String
    Public Delegate Sub DoProcessReadings(ByVal msg As String)
    ''' <summary>
    ''' The receive handler calls ProcessReading through this delegate, synchronously on the thread
    ''' that raised DataReceived.
    ''' </summary>
    Private ProcessReadingsNow As New DoProcessReadings(AddressOf ProcessReading)
    ''' <summary>
    ''' Seconds since midnight (DateAndTime.Timer) at the moment the latest Read or ReadPortSetting
    ''' frame was written.
    ''' </summary>
    Private StartTime As Double

#End Region
#Region "PLCTC functionality"

    Private ResponseTime As Double
    ''' <summary>
    ''' Selects the command header in the request methods; ClockRead matches no header case there,
    ''' so its frame starts directly with the address.
    ''' </summary>
    Public Enum MemoryType
        DM
        AR
        IR
        HR
        ClockRead
    End Enum
    Private mMemory(32766) As String
    ''' <summary>
    ''' Four characters taken from position 32 of the last write reply; any value other than "0000"
    ''' is written to the console.
    ''' </summary>
    Private mEndCode As String = ""


#End Region

#Region "Member Properties"
    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel
    Private mReadingIxdaren As Boolean = False
#End Region

#Region "Memeber Methods"

    'Reading or Writing Event array message
    Public Event ReadDone(ByVal type As MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, ByVal stringValue() As String)
    Public Event WriteDone(ByVal message As String, ByVal responseCode As String)
    Public Event AfterReadDone(ByVal type As MemoryType, ByVal Initial As String)
    Public Event AfterWriteDone(ByVal type As MemoryType, ByVal Initial As String)
    Public Event WriteError(ByVal type As MemoryType, ByVal Initial As String)
    Public Event ReadError(ByVal type As MemoryType, ByVal Initial As String)
    Public Event IxdarenReadDone(ByVal type As MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, ByVal stringValue() As String)

#Region "Conversions"
    ''' <summary>
    ''' Skips the first 35 characters of the reply and the last four (two check digits, "*" and CR),
    ''' then turns each remaining 4-character group into one element with CInt, so "0123" gives 123
    ''' and a group CInt cannot parse gives 0. A reply under 39 characters makes Mid throw and
    ''' yields the single element 0, as does exactly 39; a trailing partial group is dropped.
    ''' </summary>
    Private Function HexToValues(ByVal response As String) As Integer()
        Dim values(0) As Integer
        Try
            Dim length As Integer = 0
            Dim value As String = ""
            Dim temp As String
            Dim currentValue As Integer = -1
            length = Len(response)
            ' Example: a 47-character reply gives Mid(response, 36, 8), characters 36 to 43, which
            ' is two groups.
            value = Mid(response, 36, length - 39)
            For i As Integer = 0 To Len(value) - 1 Step 4
                temp = value.Substring(i, 4)
                currentValue += 1
                ReDim Preserve values(currentValue)
                Try
                    values(currentValue) = CInt(temp)
                Catch ex As Exception
                    values(currentValue) = 0
                End Try

            Next
            Return values
        Catch ex As Exception
            Return values
        End Try

    End Function

    ''' <summary>
    ''' Same slicing as HexToValues, but HexToString decodes each 4-character group into two
    ''' characters, e.g. "4142" becomes "AB". On a reply too short for Mid the result is one Nothing
    ''' element; a trailing partial group blanks the last complete element.
    ''' </summary>
    Private Function HextoChar(ByVal response As String) As String()
        Dim values(0) As String
        Dim length As Integer = 0
        Dim value As String = ""
        Dim temp As String
        Dim currentValue As Integer = -1
        Try

            length = Len(response)
            value = Mid(response, 36, length - 39)
            For i As Integer = 0 To Len(value) - 1 Step 4
                temp = value.Substring(i, 4)
                currentValue += 1
                ReDim Preserve values(currentValue)
                Try
                    values(currentValue) = HexToString(temp)
                Catch ex As Exception
                    values(currentValue) = ""
                End Try

            Next
            Return values
        Catch ex As Exception
            If currentValue >= 0 Then values(currentValue) = ""
            Return values
        End Try

    End Function

    ''' <summary>
    ''' Consumes the input two hex digits at a time, each becoming the character with that code; an
    ''' empty input gives an empty string, and an odd length or a non-hex pair makes the whole
    ''' result "00".
    ''' </summary>
    Public Function HexToString(ByVal Data As String) As String
        Try
            Dim substr As String = ""
            Dim returnvalue As String = ""

            Do While Data.Length > 0
                substr = Convert.ToChar(Convert.ToUInt32(Data.Substring(0, 2), 16)).ToString()
                returnvalue &= substr
                Data = Data.Substring(2, Data.Length - 2)
            Loop
            Return returnvalue
        Catch ex As Exception
            Return "00"
        End Try

    End Function

    Private Function CheckSum(ByVal Data As String) As String
        Dim DataString As String = ""
        Dim Transfer As Integer
        Dim i As Integer
        Transfer = 0
        Try
            For i = 1 To Len(Data)
                Transfer = Transfer Xor Asc(Mid(Data, i, 1))
            Next i
            Dim ChecksumHex As String = Hex(Transfer)
            Select Case Len(ChecksumHex)
                Case 1
                    DataString = Data & ("0" & ChecksumHex) & "*" & vbCr
                Case 2
                    DataString = Data & ChecksumHex & "*" & vbCr
            End Select
            Return DataString
        Catch
            Return ""
        End Try
    End Function

#End Region


    ''' <summary>
    ''' Stops the timeout, keeps the reply in mMessage and raises ReadDone with the raw reply and
    ''' both decodings. mAction is reset only after ReadDone, so a request started from a ReadDone
    ''' handler gets ReadError, while one started from AfterReadDone is accepted.
    ''' </summary>
    Private Sub ProcessReading(ByVal message As String)
        Try
            mTimeOut.Enabled = False
            mMessage = message
        Catch ex As Exception
        End Try
        RaiseEvent ReadDone(mCType, mInitial, mMessage, HexToValues(mMessage), HextoChar(mMessage))

        mAction = CurrentAction.None
        RaiseEvent AfterReadDone(mType, mInitial)

    End Sub
    ''' <summary>
    ''' Appends the reply to mMessage (cleared by the sender), reports characters 6 and 7 as the
    ''' response code and takes the end code from characters 32 to 35. As with reads, a new request
    ''' is refused from a WriteDone handler but accepted from AfterWriteDone. The timeout is left
    ''' enabled afterwards.
    ''' </summary>
    Private Sub ProcessWriting(ByVal message As String)
        mEndCode = ""
        Try
            mTimeOut.Enabled = True
            mMessage &= message
        Catch ex As Exception
            Throw ex
        End Try

        RaiseEvent WriteDone(mMessage, mMessage.Substring(5, 2))
        mEndCode = Mid(mMessage, 32, 4)
        If mEndCode <> "0000" Then
            Console.WriteLine("EndCode:  " & mEndCode)
        End If
        mAction = CurrentAction.None
        RaiseEvent AfterWriteDone(mType, mInitial)
        mTimeOut.Enabled = True

    End Sub
    ''' <summary>
    ''' Refuses with ReadError while another request is pending; otherwise Initial is read as a
    ''' decimal number and placed in the frame as hex.
    ''' </summary>
    Public Sub Read(ByVal type As MemoryType, ByVal Initial As String, ByVal length As Integer)

        Try
            Dim hexInitial As String = Hex(Initial)
            Dim hexLength As String = Hex(length)
            'For example, AR, initial "000" => "@00RJR002RG*"
            Dim sendData As String = ""
            If mAction <> CurrentAction.None Then
                RaiseEvent ReadError(type, Initial)
                Exit Sub
            End If
            Select Case type
                Case MemoryType.DM
                    sendData &= "@00FA080000200000000000000010182"
                Case MemoryType.AR
                    sendData &= "@00RJ"
                Case MemoryType.HR
                    sendData &= "@00RH"
                Case MemoryType.IR
                    sendData &= "@00RR"
            End Select
            mType = type
            mInitial = hexInitial
            Dim lengthStr As String = hexLength
            ' Left-pads the hex address to four characters; a longer address is kept whole and
            ' widens the frame.
            Select Case Len(mInitial)
                Case 0
                    mInitial = "0000"
                Case 1
                    mInitial = "000" & mInitial
                Case 2
                    mInitial = "00" & mInitial
                Case 3
                    mInitial = "0" & mInitial
                Case Else
                    mInitial = mInitial
            End Select
            ' The length field is always six characters, e.g. 10 becomes "00000A".
            Do While lengthStr.Length < 6
                lengthStr = lengthStr.Insert(0, "0")
            Loop
            mCType = type
            sendData = CheckSum(sendData & mInitial & lengthStr)
            mMessage = ""
            ' Set just before sending so the receive handler routes the reply to ProcessReading.
            mAction = CurrentAction.Reading

            mTimeOut.Enabled = True
            StartTime = DateAndTime.Timer
            SerialPort.Write(sendData)

        Catch ex As Exception

            ' Any failure while building or sending shows a message box and raises ReadError
            ' reporting DM, whatever type was requested.
            MsgBox("Connection Failed, Check Settings and Try Again")
            RaiseEvent ReadError(PLCTC.MemoryType.DM, Initial)
            Exit Sub

        End Try


    End Sub
    ''' <summary>
    ''' Same sequence as Read with its own DM header, except Initial is placed in the frame as given
    ''' and only left-padded, so "30" becomes "0030" rather than its hex form.
    ''' </summary>
    Public Sub ReadPortSetting(ByVal type As MemoryType, ByVal Initial As String, ByVal length As Integer)

        Try
            Dim hexInitial As String = Initial
            Dim hexLength As String = Hex(length)
            'For example, AR, initial "000" => "@00RJR002RG*"
            Dim sendData As String = ""
            If mAction <> CurrentAction.None Then
                RaiseEvent ReadError(type, Initial)
                Exit Sub
            End If
            Select Case type
                Case MemoryType.DM
                    sendData &= "@00FA08000030000000000000202018010"
                Case MemoryType.AR
                    sendData &= "@00RJ"
                Case MemoryType.HR
                    sendData &= "@00RH"
                Case MemoryType.IR
                    sendData &= "@00RR"
            End Select
            mType = type
            mInitial = hexInitial
            Dim lengthStr As String = hexLength
            Select Case Len(mInitial)
                Case 0
                    mInitial = "0000"
                Case 1
                    mInitial = "000" & mInitial
                Case 2
                    mInitial = "00" & mInitial
                Case 3
                    mInitial = "0" & mInitial
                Case Else
                    mInitial = mInitial
            End Select
            Do While lengthStr.Length < 6
                lengthStr = lengthStr.Insert(0, "0")
            Loop
            mCType = type
            sendData = CheckSum(sendData & mInitial & lengthStr)
            mMessage = ""
            mAction = CurrentAction.Reading

            mTimeOut.Enabled = True
            StartTime = DateAndTime.Timer
            SerialPort.Write(sendData)

        Catch ex As Exception

            MsgBox("Connection Failed, Check Settings and Try Again")
            RaiseEvent ReadError(PLCTC.MemoryType.DM, Initial)
            Exit Sub

        End Try


    End Sub

    ''' <summary>
    ''' Sends one fixed frame with only the check value added; type and Initial are used only for
    ''' WriteError, and Length and Values are ignored. mType and mInitial are not updated, so the
    ''' done events report the previous request's values. It differs from WritePortSettingStandard
    ''' in a single data character.
    ''' </summary>
    Public Sub WritePortSettingBlue(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As Integer)

        Dim sendData As String = Nothing
        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Exit Sub
        End If

        sendData &= "@00FA0800003000000000000020202801000A00002800E000A"
        sendData = CheckSum(sendData)
        mMessage = ""
        mAction = CurrentAction.Writing
        mTimeOut.Enabled = True
        System.Threading.Thread.Sleep(10)
        SerialPort.Write(sendData)

    End Sub

    ''' <summary>
    ''' Counterpart of WritePortSettingBlue with the same use of its parameters.
    ''' </summary>
    Public Sub WritePortSettingStandard(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As Integer)

        Dim sendData As String = Nothing
        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Exit Sub
        End If

        sendData &= "@00FA0800003000000000000020202801000A000028000000A"
        sendData = CheckSum(sendData)
        mMessage = ""
        mAction = CurrentAction.Writing

        mTimeOut.Enabled = True
        System.Threading.Thread.Sleep(10)
        SerialPort.Write(sendData)

    End Sub

    ''' <summary>
    ''' Builds the frame like Read (hex address, six-digit hex length) followed by four decimal
    ''' digits per value; Length is sent as given and is not derived from the size of Values.
    ''' </summary>
    Public Sub Write(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As Integer)

        Dim hexInitial As String = Hex(Initial)
        Dim hexLength As String = Hex(Length)
        Dim sendData As String = Nothing
        Dim lengthStr As String = Nothing

        Dim mValues() As String
        Dim mValueStrings As String = Nothing

        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Exit Sub
        End If
        Select Case type
            Case MemoryType.DM
                sendData &= "@00FA080000200000000000000010282"
            Case MemoryType.AR
                sendData &= "@00WJ"
            Case MemoryType.HR
                sendData &= "@00WH"
            Case MemoryType.IR
                sendData &= "@00WR"
        End Select
        mType = type
        mInitial = hexInitial
        lengthStr = hexLength
        Select Case Len(mInitial)
            Case 0
                mInitial = "0000"
            Case 1
                mInitial = "000" & mInitial
            Case 2
                mInitial = "00" & mInitial
            Case 3
                mInitial = "0" & mInitial
            Case Else
                mInitial = mInitial
        End Select
        Do While lengthStr.Length < 6
            lengthStr = lengthStr.Insert(0, "0")
        Loop
        ReDim mValues(Values.GetUpperBound(0))
        For i As Integer = 0 To Values.GetUpperBound(0)
            ' Each value is clamped to 0..9999 in the caller's own array, then zero-padded: {12,
            ' 10000, -5} is sent as "001299990000" and the caller's array afterwards holds {12,
            ' 9999, 0}.
            If Values(i) > 9999 Then Values(i) = 9999
            If Values(i) < 0 Then Values(i) = 0
            mValues(i) = Values(i).ToString
            Do While mValues(i).Length < 4
                mValues(i) = mValues(i).Insert(0, "0")
            Loop
            mValueStrings &= mValues(i)
        Next

        sendData = CheckSum(sendData & mInitial & lengthStr & mValueStrings)
        mCType = type
        mMessage = ""
        mAction = CurrentAction.Writing

        mTimeOut.Enabled = True
        System.Threading.Thread.Sleep(10)
        SerialPort.Write(sendData)

    End Sub
    ''' <summary>
    ''' Same as Write except the values are strings placed unchanged after left-padding with zeros
    ''' to four characters, e.g. "A" becomes "000A"; longer strings are sent whole and nothing is
    ''' clamped.
    ''' </summary>
    Public Sub WriteStringInHex(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As String)

        Dim hexInitial As String = Hex(Initial)
        Dim hexLength As String = Hex(Length)
        Dim sendData As String = Nothing
        Dim lengthStr As String = Nothing

        Dim mValues() As String
        Dim mValueStrings As String = Nothing

        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Exit Sub
        End If
        Select Case type
            Case MemoryType.DM
                sendData &= "@00FA080000200000000000000010282"
            Case MemoryType.AR
                sendData &= "@00WJ"
            Case MemoryType.HR
                sendData &= "@00WH"
            Case MemoryType.IR
                sendData &= "@00WR"
        End Select
        mType = type
        mInitial = hexInitial
        lengthStr = hexLength
        Select Case Len(mInitial)
            Case 0
                mInitial = "0000"
            Case 1
                mInitial = "000" & mInitial
            Case 2
                mInitial = "00" & mInitial
            Case 3
                mInitial = "0" & mInitial
            Case Else
                mInitial = mInitial
        End Select
        Do While lengthStr.Length < 6
            lengthStr = lengthStr.Insert(0, "0")
        Loop
        ReDim mValues(Values.GetUpperBound(0))
        For i As Integer = 0 To Values.GetUpperBound(0)

            mValues(i) = Values(i)
            Do While mValues(i).Length < 4
                mValues(i) = mValues(i).Insert(0, "0")
            Loop
            mValueStrings &= mValues(i)
        Next

        sendData = CheckSum(sendData & mInitial & lengthStr & mValueStrings)
        mCType = type
        mMessage = ""
        mAction = CurrentAction.Writing

        mTimeOut.Enabled = True
        System.Threading.Thread.Sleep(10)
        SerialPort.Write(sendData)

    End Sub
#End Region


    ' The start of a reply whose "*" CR has not arrived yet.
    Private mPartial As String = ""
    ''' <summary>
    ''' Rebuilds a reply across DataReceived events: it starts from mPartial, reads one byte at a
    ''' time until "*" CR appears, and leaves early with the text saved in mPartial if the buffer
    ''' empties first. Once complete, the reply is routed by mAction. Any bytes after the
    ''' terminator, and any bytes arriving while no request is pending, are discarded at the end.
    ''' </summary>
    Private Sub SerialPort_DataReceived() Handles SerialPort.DataReceived
        ' While mReadingIxdaren is True, incoming bytes are left unread in the buffer.
        If mReadingIxdaren Then Exit Sub
        Dim response As String = mPartial

        Try
            Dim ByteCount = SerialPort.BytesToRead
            If mAction <> CurrentAction.None Then
                If SerialPort.BytesToRead() > 0 Then
                    Do Until InStr(response, "*" & vbCr) <> 0
                        response = response & Chr(SerialPort.ReadByte())
                        ' A reply split over two arrivals (TCP does not wait for bytes): the rest comes
                        ' with a later event.
                        mPartial = response
                        If InStr(response, "*" & vbCr) = 0 AndAlso SerialPort.BytesToRead() = 0 Then Exit Sub
                    Loop
                    mPartial = ""
                End If
            End If
        Catch ex As Exception
            ' A failure while reading is reported as a DM ReadError with Initial "Error", even
            ' during a write.
            RaiseEvent ReadError(MemoryType.DM, "Error")
            Exit Sub
        End Try
        Select Case mAction
            Case CurrentAction.Reading
                ProcessReadingsNow(response)
            Case CurrentAction.Writing
                ProcessWriting(response)
        End Select
        Try
            If SerialPort.BytesToRead() > 0 Then
                SerialPort.DiscardInBuffer()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PLCTC_AfterWriteDone(ByVal type As MemoryType, ByVal Initial As String) Handles Me.AfterWriteDone

    End Sub
#Region "Current Action Enumeration"

    ''' <summary>
    ''' mAction holds one of these; any value other than None makes each request method refuse with
    ''' an error event, and the receive handler dispatches only on Reading and Writing.
    ''' </summary>
    Private Enum CurrentAction
        Reading
        Writing
        None
        ReadingIxdaren
    End Enum

#End Region


End Class 'PLCTC
