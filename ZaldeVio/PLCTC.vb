' Exchanges ASCII command frames with a PLC over a serial port to read and write memory areas and
' the clock. Read, Write, WriteStringInHex and ReadWriteClock each build a frame, seal it with an
' XOR checksum, "*" and a carriage return through CheckSum, set mAction, start the 10-second
' mTimeOut, and then send it. SerialPort_DataReceived collects the reply up to "*"+CR and passes
' it to ProcessReading or ProcessWriting according to mAction. Those raise the completion events
' and set mAction back to None. If no reply arrives first, mTimeOut_Tick clears mAction and raises
' ReadError or WriteError. Read, Write and WriteStringInHex raise their error event instead of
' sending while another request is pending.
Imports System.Threading

Public Class PLCTC
    Implements IDisposable

    ''' <summary>
    ''' Declared WithEvents so that SerialPort_DataReceived is bound to it. Dispose sets it to
    ''' Nothing.
    ''' </summary>
    Private WithEvents SerialPort As MultiPort
    Private mCommPort As Integer  'Holds the current Comm port number

    'Holds the message that must be written to process. Retains any incomplete 
    'messages or fragments appearing in the buffer 
    Private mMessage As String

    'Holds the type of action
    Private mCType As MemoryType

    'Determines the kind of action
    Private mAction As CurrentAction

    'Holds the intial address (dec un-converted)
    Private mInitial As String

    ''' <summary>
    ''' Memory area of the current request, reported by AfterReadDone and AfterWriteDone. mCType
    ''' holds the same value and is reported by ReadDone and the error events.
    ''' </summary>
    Private mType As MemoryType

    ''' <summary>
    ''' Windows Forms timer, set to 10000 ms in the constructor. It is enabled when a frame is sent
    ''' and disabled when a reply is processed, so a Tick means no reply came within 10 s.
    ''' </summary>
    Private WithEvents mTimeOut As New System.Windows.Forms.Timer

    ''' <summary>
    ''' Lets Dispose run its cleanup only once.
    ''' </summary>
    Private mDisposed As Boolean

    Private Response As String

    'Delegate of method that processes the messages from PLC
    Private ProcessReadingsNow As New DoProcessReadings(AddressOf ProcessReading)

    Public Enum MemoryType
        DM  '0
        AR  '1
        IR  '2
        HR  '3
        'Following are not available on PLC
        ClockRead '4
    End Enum


    ''' <summary>
    ''' Seconds since midnight from Microsoft.VisualBasic.Timer, taken just before Read or
    ''' ReadWriteClock sends a frame.
    ''' </summary>
    Private StartTime As Double
    Private ResponseTime As Double   'Created to monitor response time. 

    ''' <summary>
    ''' 32767 slots (0 to 32766), filled by LoadMemories with one non-empty file line per slot.
    ''' </summary>
    Private mMemory(32766) As String
    Private mEndCode As String = ""

    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel

    ''' <summary>
    ''' While True, SerialPort_DataReceived returns at once and leaves incoming bytes unread.
    ''' </summary>
    Private mReadingThoughtware As Boolean = False


    ''' <summary>
    ''' values holds each four-character data group parsed as a decimal number, and stringValue
    ''' holds the same groups converted through Common.HexToString.
    ''' </summary>
    Public Event ReadDone(ByVal type As MemoryType, Initial As String, ByVal message As String, ByVal values() As Integer, stringValue() As String)
    ''' <summary>
    ''' responseCode is the two characters at zero-based index 5 and 6 of the reply.
    ''' </summary>
    Public Event WriteDone(ByVal message As String, responseCode As String)
    Public Event AfterReadDone(ByVal type As MemoryType, Initial As String)
    Public Event AfterWriteDone(ByVal type As MemoryType, Initial As String)
    Public Event WriteError(ByVal type As MemoryType, Initial As String)
    Public Event ReadError(ByVal type As MemoryType, Initial As String)
    Public Event ThoughtwareReadDone(ByVal type As MemoryType, Initial As String, ByVal message As String, ByVal values() As Integer, stringValue() As String)

    Public Delegate Sub DoProcessReadings(ByVal msg As String)


    ''' <summary>
    ''' None means idle. IsBusy and the busy checks in Read and the write methods test for it.
    ''' </summary>
    Private Enum CurrentAction
        Reading
        Writing
        None
        ReadingThoughtware
    End Enum

    Public Sub New(ByVal portName As String)

        SerialPort = New MultiPort(portName)
        mDisposed = False

        mAction = CurrentAction.None

        ' 10000 ms gives each request a 10-second window for a reply.
        mTimeOut.Interval = 10000
    End Sub
    Public ReadOnly Property IsPortOpen() As Boolean
        Get
            Return SerialPort.IsOpen
        End Get
    End Property
    Public ReadOnly Property IsBusy() As Boolean
        Get
            Return mAction <> CurrentAction.None
        End Get
    End Property
    ''' <summary>
    ''' Closes the port if it is already open and then opens it again. Any exception from either
    ''' step gives False instead of being thrown.
    ''' </summary>
    Public Function Open() As Boolean

        Try
            If SerialPort.IsOpen Then SerialPort.Close() 'Close the old port
            'Open the new port
            SerialPort.Open()
        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function
    Public Function Close() As Boolean

        Try
            SerialPort.Close()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    Public Sub Clear()
    End Sub
    ''' <summary>
    ''' Blanks every slot and then stores the non-empty lines one after another. For example, the
    ''' lines "A", "", "B" give mMemory(0)="A" and mMemory(1)="B". The file must hold at most 32767
    ''' non-empty lines.
    ''' </summary>
    Public Function LoadMemories(ByVal filePath As String) As Boolean

        Dim reader As New System.IO.StreamReader(filePath)

        Dim iCtr As Integer
        Dim line As String


        'Clear the memory array before loading
        For iCtr = 0 To 32766
            mMemory(iCtr) = ""
        Next

        iCtr = 0

        Do While reader.Peek <> -1
            line = reader.ReadLine
            If line <> "" Then
                mMemory(iCtr) = line
                iCtr = iCtr + 1
            End If
        Loop
        reader.Close()

        Return True
    End Function

    Public Sub WriteBCD(ByVal type As MemoryType, ByVal Initial As String, ByVal BCDValues() As Integer)

    End Sub


    'Writes to regular memory load 
    Public Sub Write(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As Integer)
        'Converting dec address to hex
        Dim hInitial As String = Hex(Initial)
        ' Length goes into the header as hex. For example, 10 becomes "A", which is padded to
        ' "00000A" below.
        Dim hLength As String = Hex(Length)
        Dim msgFirstSeg As String = Nothing 'Holds the first segment of the message
        Dim msgSecondSeg As String = Nothing
        'Array to hold the data values
        Dim str_value() As String
        'Final message to be transmitted
        Dim TotalMsg As String = Nothing
        Dim tempcounter As Integer

        ' Only one request may be pending. A busy link raises WriteError and nothing is sent.
        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Exit Sub
        Else
            ' Picks a fixed command header for the memory area. ClockRead matches no Case and adds
            ' no header.
            Select Case type
                Case MemoryType.DM
                    msgFirstSeg &= "@00FA080000200000000000000010282"
                Case MemoryType.AR
                    msgFirstSeg &= "@00WJ"
                Case MemoryType.HR
                    msgFirstSeg &= "@00WH"
                Case MemoryType.IR
                    msgFirstSeg &= "@00FA00000000001023100"
            End Select

            mType = type
            mInitial = hInitial
            msgSecondSeg = hLength

            ' Left-pads the hex address to four digits. For example, Initial "100" gives Hex "64"
            ' and then "0064". Addresses of five or more digits are kept unchanged.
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

            ' Pads the hex length to six digits.
            While msgSecondSeg.Length < 6
                msgSecondSeg = msgSecondSeg.Insert(0, "0")
            End While

            ' The number of data words comes from the Values array, not from Length, so the caller
            ' keeps the two consistent. Values must hold at least one element.
            ReDim str_value(Values.GetUpperBound(0))

            For tempcounter = 0 To Values.GetUpperBound(0)


                ' Clamps each value to 0..9999 inside the caller's own array. For example, 12345
                ' becomes 9999 and -3 becomes 0. Each value is then sent as four decimal digits,
                ' so 42 is sent as "0042".
                If Values(tempcounter) > 9999 Then Values(tempcounter) = 9999
                If Values(tempcounter) < 0 Then Values(tempcounter) = 0

                str_value(tempcounter) = Values(tempcounter).ToString

                While str_value(tempcounter).Length < 4
                    str_value(tempcounter) = str_value(tempcounter).Insert(0, "0")
                End While

                msgSecondSeg = msgSecondSeg & str_value(tempcounter)
            Next tempcounter

            ' For example, a body of "AB" gets 0x41 Xor 0x42 = "03" appended, giving "AB03*"
            ' followed by CR.
            TotalMsg = CheckSum(msgFirstSeg & mInitial & msgSecondSeg)


            ' The state is set before the frame goes out, so that the reply is routed to
            ' ProcessWriting and the timeout window starts.
            mCType = type
            mMessage = ""
            mAction = CurrentAction.Writing
            mTimeOut.Enabled = True

            Thread.Sleep(10)
            SerialPort.Write(TotalMsg)

        End If
    End Sub

    Public Sub WriteStringInHex(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As String)
        'Converting dec address to hex
        Dim hInitial As String = Hex(Initial)
        Dim hLength As String = Hex(Length)
        Dim msgFirstSeg As String = Nothing 'Holds the first segment of the message
        Dim msgSecondSeg As String = Nothing
        'Array to hold the data values
        Dim str_value() As String
        'Final message to be transmitted
        Dim TotalMsg As String = Nothing
        Dim tempcounter As Integer

        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Exit Sub
        Else
            Select Case type
                Case MemoryType.DM
                    msgFirstSeg &= "@00FA080000200000000000000010282"
                Case MemoryType.AR
                    msgFirstSeg &= "@00WJ"
                Case MemoryType.HR
                    msgFirstSeg &= "@00WH"
                Case MemoryType.IR
                    msgFirstSeg &= "@00WR"
            End Select

            mType = type
            mInitial = hInitial
            msgSecondSeg = hLength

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

            While msgSecondSeg.Length < 6
                msgSecondSeg = msgSecondSeg.Insert(0, "0")
            End While

            ReDim str_value(Values.GetUpperBound(0))

            For tempcounter = 0 To Values.GetUpperBound(0)

                str_value(tempcounter) = Values(tempcounter)

                While str_value(tempcounter).Length < 4
                    str_value(tempcounter) = str_value(tempcounter).Insert(0, "0")
                End While

                msgSecondSeg = msgSecondSeg & str_value(tempcounter)
            Next tempcounter

            TotalMsg = CheckSum(msgFirstSeg & mInitial & msgSecondSeg)

            mCType = type
            mMessage = ""
            mAction = CurrentAction.Writing
            mTimeOut.Enabled = True

            Thread.Sleep(10)
            SerialPort.Write(TotalMsg)

        End If
    End Sub


    ''' <summary>
    ''' Fits the name to exactly 40 characters, converts it to hex, and writes it as four-character
    ''' groups starting at the given DM address through WriteStringInHex.
    ''' </summary>
    Public Sub WrtiteCenterName(ByVal DM As String, ByVal CenterName As String)

        Dim myCahrArrary() As String
        Dim c As Integer = 0

        ' Dots become spaces. The name is then cut or padded with "_" to 40 characters.
        CenterName = CenterName.Replace(".", " ")

        If CenterName.Length > 40 Then
            Do While CenterName.Length > 40
                CenterName = CenterName.Remove(CenterName.Length - 1, 1)
            Loop
        Else
            Do While CenterName.Length < 40
                CenterName = CenterName.Insert(CenterName.Length, "_")
            Loop
        End If

        ' Turns the padding back into spaces. Underscores that were in the name itself also become
        ' spaces.
        CenterName = CenterName.Replace("_", " ")

        Dim hValue As String = Common.StringToHex(CenterName)


        ' Keeps at most 40 hex characters, which is ten four-character groups.
        Do While hValue.Length > 40
            hValue = hValue.Remove(hValue.Length - 1, 1)
        Loop

        ' With a 40-character hex string, c is 10, so ten groups are sent and 10 is the length in
        ' the header.
        c = hValue.Length / 4

        ReDim myCahrArrary(c - 1)

        Dim cnt2 As Integer = 0
        'Break the HexValue String into groups of four for better readability
        For cnt1 As Integer = 0 To hValue.Length - 1 Step 4
            myCahrArrary.SetValue(hValue.Substring(cnt1, 4), cnt2)
            cnt2 += 1
        Next cnt1
        WriteStringInHex(MemoryType.DM, DM, c, myCahrArrary)

    End Sub

    Public Sub Read(ByVal type As MemoryType, ByVal Initial As String, ByVal length As Integer)

        Try

            'Converting dec address to hex
            Dim hInitial As String = Hex(Initial)
            Dim hLength As String = Hex(length)
            Dim msgFirstSeg As String = ""
            Dim msgSecondSeg As String

            ' A busy link raises ReadError without sending.
            If mAction <> CurrentAction.None Then
                RaiseEvent ReadError(type, Initial)
                Exit Sub
            End If

            Select Case type
                Case MemoryType.DM
                    msgFirstSeg &= "@00FA080000200000000000000010182"
                Case MemoryType.AR
                    msgFirstSeg &= "@00RJ"
                Case MemoryType.HR
                    msgFirstSeg &= "@00RH"
                Case MemoryType.IR
                    msgFirstSeg &= "@00RR"

            End Select

            mType = type
            mInitial = hInitial
            msgSecondSeg = hLength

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

            While msgSecondSeg.Length < 6
                msgSecondSeg = msgSecondSeg.Insert(0, "0")
            End While

            mCType = type
            ' msgFirstSeg is reused to hold the finished frame, with checksum and terminator.
            msgFirstSeg = CheckSum(msgFirstSeg & mInitial & msgSecondSeg)
            mMessage = ""
            'Set currrent action to reading
            mAction = CurrentAction.Reading
            ' The timer starts before Write. If the send throws, the Catch below raises ReadError
            ' and mAction stays Reading until the Tick clears it and raises ReadError again.
            mTimeOut.Enabled = True

            StartTime = Microsoft.VisualBasic.Timer

            SerialPort.Write(msgFirstSeg)

        Catch ex As Exception
            ' Any failure, such as a non-numeric Initial in Hex or a failed port write, shows a
            ' balloon and reports the error with MemoryType.DM whatever type was asked for.
            Common.doBalloon("Connection Failed, Check Settings and Try Again", -1)
            RaiseEvent ReadError(MemoryType.DM, Initial)
        End Try

    End Sub


    ''' <summary>
    ''' 0 sends a clock-read frame and 1 sends a clock-write frame with DateString appended as
    ''' given. Any other value sends only "00*" and CR, because CheckSum of an empty string is "00",
    ''' and leaves mAction unchanged. No busy check is made here.
    ''' </summary>
    Public Sub ReadWriteClock(ByVal ClockReadOrWrite As Integer, ByVal DateString As String)
        Dim Msg As String = ""

        Select Case ClockReadOrWrite
            Case 0
                Msg &= "@00FA0800002000000000000000701"
                ' Setting Reading routes the clock reply through ProcessReading, so ReadDone
                ' reports it with mCType and mInitial left from the previous request.
                mAction = CurrentAction.Reading
            Case 1
                Msg &= "@00FA0800002000000000000000702" & DateString
                mAction = CurrentAction.Writing
        End Select

        Msg = CheckSum(Msg)
        Console.WriteLine(Msg)
        mMessage = ""
        mTimeOut.Enabled = True
        StartTime = Microsoft.VisualBasic.Timer
        SerialPort.Write(Msg)

    End Sub

    ''' <summary>
    ''' Builds the LRC by XORing the character code of every character in Data. It then appends the
    ''' result as two hex digits, followed by "*" and CR. For example, Hex(5) is "5", which is
    ''' padded to "05". Empty Data gives "00". A Hex result of any other length leaves the return
    ''' value empty.
    ''' </summary>
    Private Function CheckSum(ByVal Data As String) As String
        'This function calculates Longitudinal Redundancy Check (LRC)
        'Appends the result to recieved Data and returns the resulting string
        'Data is terminated by ACK as well as Checksum
        Dim tempcheckSum As String = ""
        Dim iCtr As Integer
        Dim checkSumValue As Integer = 0
        Dim byteValue As Integer

        Try
            For iCtr = 1 To Len(Data)
                byteValue = Asc(Mid(Data, iCtr, 1))
                checkSumValue = checkSumValue Xor byteValue
            Next iCtr

            Dim myString As String = Hex(checkSumValue)

            Select Case Len(myString)
                Case 1
                    tempcheckSum = Data & "0" & myString & "*" & Chr(13)
                Case 2
                    tempcheckSum = Data & myString & "*" & Chr(13)
            End Select

            Return tempcheckSum
        Catch ex As Exception
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Stops the timeout, stores the reply and raises ReadDone with both parsed forms. mAction is
    ''' cleared only after ReadDone, so ReadDone handlers still see the link as busy, while
    ''' AfterReadDone handlers can start the next request.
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
    ''' mMessage was reset to "" when the write was sent, so it holds just this reply. The reply
    ''' must be at least seven characters long, or Substring(5, 2) throws.
    ''' </summary>
    Private Sub ProcessWriting(ByVal message As String)
        mEndCode = ""
        Try
            mTimeOut.Enabled = False
            mMessage &= message
        Catch ex As Exception
            Throw ex
        End Try

        RaiseEvent WriteDone(mMessage, mMessage.Substring(5, 2))

        ' Takes the four characters at one-based positions 32 to 35 as the end code and logs any
        ' value other than "0000".
        mEndCode = Mid(mMessage, 32, 4)
        If mEndCode <> "0000" Then
            Console.WriteLine("EndCode:  " & mEndCode)
        End If

        ' Cleared before AfterWriteDone so that its handlers can send the next request.
        mAction = CurrentAction.None

        RaiseEvent AfterWriteDone(mType, mInitial)
        ' The timer is re-enabled while mAction is None. If no new request is sent, its next Tick
        ' matches no Case and only disables it.
        mTimeOut.Enabled = True

    End Sub


    'Converts the HEX values of a response into numbers
    Public Function HexToBCD(ByVal response As String) As Integer()


        ' Parses a reply whose fourth character is "R". It strips the 7-character header and the
        ' 4-character trailer (two checksum digits, "*", CR), then reads each four-character group
        ' as base 16.
        Dim i As Integer

        Dim iNumber As Single
        Dim dblSum As Single
        Dim iCharCount As Integer
        Dim myChar As String
        Dim sngConverted As Single
        Dim values() As Integer = New Integer(0) {}
        Dim myString As String
        Dim intCounter As Integer = -1

        'Make sure responce is valid
        If response.Substring(0, 1) <> "@" Or response.Substring(3, 1) <> "R" Then
            ReDim values(0)
            Return values
        End If

        response = response.Substring(7)
        response = response.Remove(response.Length - 4, 4)


        For i = 0 To response.Length - 1 Step 4

            myString = response.Substring(i, 4)
            iNumber = 4096
            dblSum = 0
            For iCharCount = 1 To 4
                myChar = Mid(myString, iCharCount, 1)

                Select Case myChar
                    Case "A"
                        myChar = 10
                    Case "B"
                        myChar = 11
                    Case "C"
                        myChar = 12
                    Case "D"
                        myChar = 13
                    Case "E"
                        myChar = 14
                    Case "F"
                        myChar = 15
                End Select

                ' Each digit is weighted 4096, 256, 16, 1. For example, "0123" gives 1*256 + 2*16
                ' + 3 = 291. The letters A-F are mapped to 10-15 above.
                dblSum = dblSum + myChar * iNumber
                iNumber = iNumber / 16
                sngConverted = dblSum

            Next iCharCount

            intCounter += 1
            ' The array grows by one per group. If there are no groups, the initial single 0 is
            ' returned.
            ReDim Preserve values(intCounter)
            values(intCounter) = sngConverted

        Next i

        Return values

    End Function

    ''' <summary>
    ''' Parses replies whose fourth character is "F". Data starts at one-based character 36, and the
    ''' 35-character header and 4-character trailer are dropped. For example, a 47-character reply
    ''' leaves 8 data characters, which make two values.
    ''' </summary>
    Private Function HexToValues(ByVal response As String) As Integer()
        Dim iPls As Integer
        Dim valueLen As Integer
        Dim Value As String
        Dim tempValue As String = ""
        Dim temp(0) As Integer
        Dim intCounter As Integer = -1

        Try

            'Make sure responce is valid
            If response.Substring(0, 1) <> "@" Or response.Substring(3, 1) <> "F" Then
                ReDim temp(0)
                Return temp
            End If

            valueLen = Len(response)
            tempValue = Mid(response, 36, valueLen - 39)
            For iPls = 0 To Len(tempValue) - 1 Step 4
                Value = tempValue.Substring(iPls, 4)
                intCounter += 1
                ReDim Preserve temp(intCounter)
                Try
                    ' CInt reads the group as decimal text, so "0042" gives 42. A group with hex
                    ' letters, such as "00A1", throws and is stored as 0.
                    temp(intCounter) = CInt(Value)
                Catch ex As Exception
                    temp(intCounter) = 0
                End Try
            Next iPls

            Return temp

        Catch ex As Exception
            ' A reply shorter than 39 characters makes the Mid length negative and lands here. It
            ' returns the single 0 or the values parsed so far.
            Return temp
        End Try

    End Function

    ''' <summary>
    ''' Produces four hex digits, dividing by 4096, 256, 16 and 1 in turn. For example, 300 gives
    ''' "0", then "1" with 44 left, then "2" with 12 left, then "C", which is "012C". Values above
    ''' 65535 give "".
    ''' </summary>
    Public Function BCDtoHex(ByVal value As Integer) As String
        'This function convers decimal number to BCD
        'Returns BCD number of 4 digits
        Dim iNumber As Single
        Dim dblSum As Single
        Dim iCharCount As Integer
        Dim myChar As String
        Dim hNumber As String
        'Check to make sure range does not  exceed 65536
        If value > 65535 Then
            BCDtoHex = ""
            Exit Function
        End If

        iNumber = 4096 'Highest place - 4096
        hNumber = ""
        'Loop through the 4 digits
        For iCharCount = 1 To 4
            'Use Int function to obtain quotient
            myChar = Int(value / iNumber).ToString
            'Subtract to obtain remainder
            value = value - iNumber * CInt(myChar)
            Select Case myChar
                'Convert hec. digits A-F

                Case "15"
                    myChar = "F"
                Case "14"
                    myChar = "E"
                Case "13"
                    myChar = "D"
                Case "12"
                    myChar = "C"
                Case "11"
                    myChar = "B"
                Case "10"
                    myChar = "A"

            End Select
            hNumber = hNumber & myChar
            iNumber = iNumber / 16
        Next iCharCount

        Return hNumber

    End Function
    ''' <summary>
    ''' Slices the data exactly as HexToValues does. Each four-character group goes through
    ''' Common.HexToString, and a group that fails becomes "".
    ''' </summary>
    Private Function HextoChar(ByVal response As String) As String()
        'This Function converts the Hex data recieved from PLC into alphabets
        Dim temp(0) As String
        Dim intCounter As Integer = -1
        Dim iPls As Integer
        Dim valueLen As Integer
        Dim Value As String
        Dim tempValue As String = ""


        Try
            If response.Substring(0, 1) <> "@" Or response.Substring(3, 1) <> "F" Then
                ReDim temp(0)
                Return temp
            End If

            valueLen = Len(response)
            tempValue = Mid(response, 36, valueLen - 39)

            'For each value recieved convert it from Hex to integer
            For iPls = 0 To Len(tempValue) - 1 Step 4
                Value = tempValue.Substring(iPls, 4)
                intCounter += 1
                ReDim Preserve temp(intCounter)
                Try
                    temp(intCounter) = Common.HexToString(Value)
                Catch ex As Exception
                    temp(intCounter) = ""
                End Try
            Next iPls

        Catch ex As Exception
            ' If the outer step fails after some groups, the last group is blanked and the rest
            ' are kept.
            If intCounter >= 0 Then temp(intCounter) = ""
        End Try

        Return temp

    End Function


    ''' <summary>
    ''' Reads one byte at a time until "*"+CR appears, then routes the text by mAction. With mAction
    ''' None, the reply is dropped.
    ''' </summary>
    Private Sub SerialPort_DataReceived() Handles SerialPort.DataReceived
        If mReadingThoughtware = True Then
            Exit Sub
        End If
        Dim msg As String = ""
        Try
            ' If no bytes are waiting, msg stays "" but is still routed below.
            If SerialPort.BytesToRead > 0 Then
                While InStr(msg, "*" & vbCr) = 0
                    msg &= Chr(SerialPort.ReadByte)
                End While

            End If

        Catch ex As Exception
            ' A read failure reports DM and "Error" and leaves mAction set, so the pending request
            ' still ends through the timeout.
            RaiseEvent ReadError(MemoryType.DM, "Error")
            Exit Sub
        End Try

        Select Case mAction
            Case CurrentAction.Reading
                ' The delegate calls ProcessReading directly, on this same handler thread.
                ProcessReadingsNow.Invoke(msg)
            Case CurrentAction.Writing
                ProcessWriting(msg)
        End Select

        Try
            ' Any bytes already buffered after the terminator are discarded, so each event yields
            ' at most one reply.
            If SerialPort.BytesToRead > 0 Then
                SerialPort.DiscardInBuffer()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Acts as a one-shot timer: it disables itself and clears whichever request was pending. With
    ''' mAction None, it does nothing more.
    ''' </summary>
    Private Sub mTimeOut_Tick(sender As System.Object, e As System.EventArgs) Handles mTimeOut.Tick
        mTimeOut.Enabled = False
        Select Case mAction
            Case CurrentAction.Reading

                mAction = CurrentAction.None
                mMessage = ""
                RaiseEvent ReadError(mCType, mInitial)

            Case CurrentAction.Writing

                mAction = CurrentAction.None
                mMessage = ""
                RaiseEvent WriteError(mCType, mInitial)

        End Select
    End Sub

    ''' <summary>
    ''' Later calls return at once. Closes an open port, stops and releases the timer, and drops the
    ''' port reference.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose

        If mDisposed Then Return
        mDisposed = True
        If SerialPort.IsOpen Then
            SerialPort.Close()
        End If
        mTimeOut.Enabled = False
        mTimeOut.Dispose()
        SerialPort = Nothing

    End Sub
End Class
