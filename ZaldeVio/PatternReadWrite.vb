' Reads and writes one pattern slot in a lane machine's PLC data memory through an Omron FINS
' host-link driver. Reading and writing both begin by reading three words at D11050, whose decoded
' text must equal the model string from settings. After that, a chain of private events walks the
' slot: each response or write raises AfterReadDone or AfterWriteDone with the address number just
' handled, and the handler picks the next address from it. Reading fills a Kegel.Pattern screen by
' screen and ends with GotPattern, while writing sends the name, the initial settings and four
' CommonData blocks and ends with PatternSent. Slot, addresses, read cursors, action and pattern
' live in fields, so starting another operation before one finishes overwrites that state.
Imports OmronDriver131

Public Class PatternReadWrite
    Private MT As Integer
    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel
    Public Event GotError(ByVal msg As String)
    ''' <summary>
    ''' GotPatternName is raised when the slot's name has been read, and GotPattern only when the
    ''' whole read chain has finished and Loading has been set to False.
    ''' </summary>
    Public Event GotPattern(ByVal pattern As Kegel.Pattern, ByVal slot As Integer)


    Public Event GotPatternName(ByVal pattern As Kegel.Pattern, ByVal slot As Integer)
    Public Event PatternSent()
    Public Event PatternTimedOut()

    Private Enum CurrentAction
        Reading
        Writing
        None
    End Enum
    ''' <summary>
    ''' Checked once the D11050 response has been accepted, to decide whether the chain goes on by
    ''' reading the name or by writing it.
    ''' </summary>
    Private mAction As CurrentAction

#Region "Read and Write Events"
    Private Event ReadDone(ByVal Initial As String)
    ''' <summary>
    ''' The string argument is the numeric part of the address just read or written, such as "9840",
    ''' and it is compared with the address fields to choose the next step.
    ''' </summary>
    Private Event AfterReadDone(ByVal Initial As String)
    Private Event AfterWriteDone(ByVal Initial As String)
#End Region
    Public Event GotOperationMode(ByVal mode As Integer)
    Public Event GotSystemSetting(ByVal val As Integer, ByVal Initial As String)
    Public Event GotRTravel(ByVal Val As Integer)

    Private WithEvents mOmron As Omron.FINSHostLinkCom






    Private mPattern As Kegel.Pattern
    Private mSlot As Integer

    Private mSFLeft As Integer
    Private mSFRight As Integer
    Private mSFLoads As Integer
    Private mSFSpeed As Integer
    Private mSFFootage As Integer

    Private mSRLeft As Integer
    Private mSRRight As Integer
    Private mSRLoads As Integer
    Private mSRSpeed As Integer
    Private mSRFootage As Integer


    Private mPatternName As Integer

    Private mInitialSettingsGrid As Integer
    Private mInitialSettingsToReadWrite As Integer

    Private mPumpVolume As Integer
    Private mForwardDistance As Integer
    Private mLowerBufferBrsuhInReverse As Integer

    ''' <summary>
    ''' The DM fields hold each block's fixed start address for the slot and never move, so they
    ''' serve as the range bases that recognise responses and as the write targets.
    ''' </summary>
    Private mSFLeftDM As Integer
    Private mSFRightDM As Integer
    Private mSFLoadsDM As Integer
    Private mSRLoadsDM As Integer
    Private mSFSpeedDM As Integer
    Private mSRSpeedDM As Integer
    Private mSRLeftDM As Integer
    Private mSRRightDM As Integer
    Private mSRFootageDM As Integer
    Private mSFFootageDM As Integer

    Private MonthInt As Integer = Now.Month
    Private DayInt As Integer = Now.Day
    Private YearStr As String = CStr(Now.Year).Substring(2, 2)
    Private DateVals(2) As Integer

    Private mForwardCount As Integer = 0
    Private mReverseCount As Integer = 0
    Private mWriteIndex As Integer

    ''' <summary>
    ''' Stays False until the one-word read at the reverse-footage base has been taken as RTravel,
    ''' which tells that first read apart from later reverse-footage reads in the same range.
    ''' </summary>
    Private mCheckRTravel As Boolean
    Private PLC_Thoughtware As String
#Region "Thought Ware"
    ''' <summary>
    ''' Returns the model string for the machine index stored in settings, read again at each call,
    ''' unlike mModel, which is fixed when the object is built.
    ''' </summary>
    Private Function KosiThoughtware() As String
        Dim MachineIndex As Integer
        MachineIndex = My.Settings.MachineIndex
        Dim Machine As MachineFunctions.Machine
        Machine = MachineFunctions.GetMachine(MachineIndex)
        Return MachineFunctions.EnumToMachineAndModelString(MachineIndex)


    End Function
    Private mCheckMachine As Boolean

#End Region
    Public Property Connected As Boolean = False
#Region "New"
    ''' <summary>
    ''' The machine index is read once here, and mModel is that integer converted to the enum, so a
    ''' later change to the setting does not affect an existing instance.
    ''' </summary>
    Sub New(ByVal Omron As Omron.FINSHostLinkCom)

        mOmron = Omron

        MT = My.Settings.MachineIndex

        mMachine = MachineFunctions.GetMachine(MT)
        mModel = MT
    End Sub
    Private Sub InitializeOmron()


    End Sub

    Private Sub SetDriverSettings()


    End Sub


#End Region

    ''' <summary>
    ''' Returns the three words at D11050 exactly as the driver gives them, without decoding them.
    ''' </summary>
    Public Function GetThoughtware() As String()
        Dim CurrentThoughtware() As String = mOmron.ReadAny("D11050", 3)
        Return CurrentThoughtware
    End Function
    ''' <summary>
    ''' For the IKON models listed, returns True only when the first word equals the fixed value
    ''' "4957"; every other model returns True.
    ''' </summary>
    Private Function ThoughtwareMatched() As Boolean
        Dim CurrentThoughtware() As String = GetThoughtware()
        Select Case mModel
            Case MachineFunctions.MachineAndModel.IKON70,
                 MachineFunctions.MachineAndModel.IKON70A,
                 MachineFunctions.MachineAndModel.IKON70B,
                 MachineFunctions.MachineAndModel.IKON70C,
                 MachineFunctions.MachineAndModel.IKON71,
                 MachineFunctions.MachineAndModel.IKON71A,
                 MachineFunctions.MachineAndModel.IKON71B,
                 MachineFunctions.MachineAndModel.IKON72
                If CurrentThoughtware(0) = "4957" Then
                    Return True
                Else
                    Return False
                End If
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Sets up every address for the slot and then starts the read chain; the D11050 response
    ''' reaches mOmron_ReadDone through the driver's DataReceived event.
    ''' </summary>
    Public Sub OmronReadPattern(ByVal slot As Integer)

        mAction = CurrentAction.Reading
        mCheckRTravel = False
        mSlot = slot
        mPattern = New Kegel.Pattern
        mPattern.Loading = True
        ' Start/stop words take 60 per slot, forward at +0 and reverse at +30, while loads, speeds
        ' and footages take 30 per slot with forward at +0 and reverse at +15. For slot 3: forward
        ' start 1370, reverse start 1400, forward loads 2770 and reverse loads 2785.
        mSFLeft = 1250 + ((mSlot - 1) * 60)
        mSFRight = 1251 + ((mSlot - 1) * 60)
        mSFLoads = 2710 + ((mSlot - 1) * 30)
        mSFSpeed = 3230 + ((mSlot - 1) * 30)
        mSFFootage = 2210 + ((mSlot - 1) * 30)
        mSRLeft = 1280 + ((mSlot - 1) * 60)
        mSRRight = 1281 + ((mSlot - 1) * 60)
        mSRLoads = 2725 + ((mSlot - 1) * 30)
        mSRSpeed = 3245 + ((mSlot - 1) * 30)
        mSRFootage = 2225 + ((mSlot - 1) * 30)
        ' The initial settings take three words per slot, so slot 3 starts at 737.
        mInitialSettingsToReadWrite = 731 + ((mSlot - 1) * 3)
        ' The name block is 10 words per slot, and its base depends on the model: slot 3 is at
        ' 9860 for the IKON models listed and at 12060 + 20 = 12080 for the others.
        Select Case mModel
            Case MachineFunctions.MachineAndModel.IKON70,
             MachineFunctions.MachineAndModel.IKON70A,
             MachineFunctions.MachineAndModel.IKON70B,
             MachineFunctions.MachineAndModel.IKON70C,
             MachineFunctions.MachineAndModel.IKON70D,
             MachineFunctions.MachineAndModel.IKON71,
             MachineFunctions.MachineAndModel.IKON71A,
             MachineFunctions.MachineAndModel.IKON71B,
             MachineFunctions.MachineAndModel.IKON72
                mPatternName = 9840 + ((mSlot - 1) * 10)
            Case Else
                mPatternName = 12060 + ((mSlot - 1) * 10)
        End Select

        mSFLeftDM = 1250 + ((mSlot - 1) * 60)
        mSFRightDM = 1251 + ((mSlot - 1) * 60)
        mSFLoadsDM = 2710 + ((mSlot - 1) * 30)
        mSFSpeedDM = 3230 + ((mSlot - 1) * 30)
        mSFFootageDM = 2210 + ((mSlot - 1) * 30)
        mSRLeftDM = 1280 + ((mSlot - 1) * 60)
        mSRRightDM = 1281 + ((mSlot - 1) * 60)
        mSRLoadsDM = 2725 + ((mSlot - 1) * 30)
        mSRSpeedDM = 3245 + ((mSlot - 1) * 30)
        mSRFootageDM = 2225 + ((mSlot - 1) * 30)
        ' If the request throws, only GotError is raised, and no chain starts.
        Try
            mOmron.ReadAny("D11050", 3)

        Catch ex As Exception
            RaiseEvent GotError("No Connection To Lane Machine.")
        End Try

    End Sub
    ''' <summary>
    ''' Uses the same slot addressing as OmronReadPattern, so a slot number gives the same addresses
    ''' in both directions.
    ''' </summary>
    Public Sub OmronWritePattern(slot As Integer, pattern As Kegel.Pattern)
        mSlot = slot
        mAction = CurrentAction.Writing
        mCheckRTravel = False
        mPattern = pattern
        mWriteIndex = 0
        mSFLeft = 1250 + ((mSlot - 1) * 60)
        mSFRight = 1251 + ((mSlot - 1) * 60)
        mSFLoads = 2710 + ((mSlot - 1) * 30)
        mSFSpeed = 3230 + ((mSlot - 1) * 30)
        mSFFootage = 2210 + ((mSlot - 1) * 30)
        mSRLeft = 1280 + ((mSlot - 1) * 60)
        mSRRight = 1281 + ((mSlot - 1) * 60)
        mSRLoads = 2725 + ((mSlot - 1) * 30)
        mSRSpeed = 3245 + ((mSlot - 1) * 30)
        mSRFootage = 2225 + ((mSlot - 1) * 30)
        mInitialSettingsToReadWrite = 731 + ((mSlot - 1) * 3)
        Select Case mModel
            Case MachineFunctions.MachineAndModel.IKON70,
             MachineFunctions.MachineAndModel.IKON70A,
             MachineFunctions.MachineAndModel.IKON70B,
             MachineFunctions.MachineAndModel.IKON70C,
             MachineFunctions.MachineAndModel.IKON70D,
             MachineFunctions.MachineAndModel.IKON71,
             MachineFunctions.MachineAndModel.IKON71A,
             MachineFunctions.MachineAndModel.IKON71B,
             MachineFunctions.MachineAndModel.IKON72
                mPatternName = 9840 + ((mSlot - 1) * 10)
                mPatternName = 9840 + ((mSlot - 1) * 10)
            Case Else
                mPatternName = 12060 + ((mSlot - 1) * 10)
        End Select

        mSFLeftDM = 1250 + ((mSlot - 1) * 60)
        mSFRightDM = 1251 + ((mSlot - 1) * 60)
        mSFLoadsDM = 2710 + ((mSlot - 1) * 30)
        mSFSpeedDM = 3230 + ((mSlot - 1) * 30)
        mSFFootageDM = 2210 + ((mSlot - 1) * 30)
        mSRLeftDM = 1280 + ((mSlot - 1) * 60)
        mSRRightDM = 1281 + ((mSlot - 1) * 60)
        mSRLoadsDM = 2725 + ((mSlot - 1) * 30)
        mSRSpeedDM = 3245 + ((mSlot - 1) * 30)
        mSRFootageDM = 2225 + ((mSlot - 1) * 30)


        ' Dots in the pattern's name become spaces before anything is sent.
        Dim Name As String = mPattern.Pattern
        Name = Name.Replace(".", " ")
        mPattern.Pattern = Name


        Try
            ' The D11050 response goes through mOmron_ReadDone, and AfterReadDone then calls
            ' WrtitePatternName because mAction is Writing.
            mOmron.ReadAny("D11050", 3)
        Catch ex As Exception
            RaiseEvent GotError("No Connection To Lane Machine.")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Write chain in order: name, then initial settings, start/stop, loads, speeds and footages,
    ''' then PatternSent. Each step raises the event with the address it just wrote, so each branch
    ''' runs only after the previous write call has returned.
    ''' </summary>
    Private Sub PatternReadWrite_AfterWriteDone(ByVal Initial As String) Handles Me.AfterWriteDone

        Dim Val(0) As String

        If Initial = mPatternName.ToString Then

            ' Three words go to the initial settings: StartBrush, Travel and AdvanceBufferDrop, in
            ' the same order in which a read takes them back.
            ReDim Val(2)
            Val(0) = mPattern.StartBrush.ToString
            Val(1) = mPattern.Travel.ToString
            Val(2) = mPattern.AdvanceBufferDrop.ToString
            Dim WriteAddress As New Omron.OmronPlcAddress("D" & mInitialSettingsToReadWrite.ToString, Val.Length)
            mOmron.WriteData(WriteAddress, Val)
            RaiseEvent AfterWriteDone(mInitialSettingsToReadWrite.ToString)
        ElseIf Initial = mInitialSettingsToReadWrite.ToString Then

            System.Threading.Thread.Sleep(5)
            ' The 60-word block at the forward start covers the forward pairs (+0 to +29) and the
            ' reverse pairs (+30 to +59) in one write. Its values come from CommonData.StartStop,
            ' not from mPattern.
            Dim WriteAddress As New Omron.OmronPlcAddress("D" & mSFLeftDM, 60)
            ReDim Val(CommonData.StartStop.Length - 1)
            For i As Integer = 0 To Val.Length - 1
                Val(i) = CommonData.StartStop(i).ToString
            Next

            mOmron.WriteData(WriteAddress, Val)
            RaiseEvent AfterWriteDone(mSFLeftDM)
        ElseIf Initial = mSFLeftDM.ToString Then



            ' As with start/stop, one 30-word write at the forward base fills the 15 forward words
            ' and the 15 reverse words together.
            Dim WriteAddress As New Omron.OmronPlcAddress("D" & mSFLoadsDM, 30)
            ReDim Val(CommonData.Loads.Length - 1)
            For i As Integer = 0 To Val.Length - 1
                Val(i) = CommonData.Loads(i).ToString
            Next
            mOmron.WriteData(WriteAddress, Val)
            RaiseEvent AfterWriteDone(mSFLoadsDM)

        ElseIf Initial = mSFLoadsDM.ToString Then


            Dim WriteAddress As New Omron.OmronPlcAddress("D" & mSFSpeedDM, 30)
            ReDim Val(CommonData.Speeds.Length - 1)
            For i As Integer = 0 To Val.Length - 1
                Val(i) = CommonData.Speeds(i).ToString
            Next
            mOmron.WriteData(WriteAddress, Val)
            RaiseEvent AfterWriteDone(mSFSpeedDM)

        ElseIf Initial = mSFSpeedDM.ToString Then

            Dim WriteAddress As New Omron.OmronPlcAddress("D" & mSFFootageDM, 30)
            ReDim Val(CommonData.EndFootage.Length - 1)
            For i As Integer = 0 To Val.Length - 1
                Val(i) = CommonData.EndFootage(i).ToString
            Next
            mOmron.WriteData(WriteAddress, Val)
            RaiseEvent AfterWriteDone(mSFFootageDM)

        ElseIf Initial = mSFFootageDM.ToString Then

            RaiseEvent PatternSent()


        End If

    End Sub


#Region "Write Pattern"
    ''' <summary>
    ''' The name is padded with underscores or cut to exactly 40 characters, and the underscores are
    ''' then turned into spaces, so any underscores in the original name also become spaces. For
    ''' example, "House.Shot" becomes "House Shot" followed by 30 spaces.
    ''' </summary>
    Private Sub WrtitePatternName(ByVal DM As String, ByVal PatternName As String)

        PatternName = PatternName.Replace(".", " ")

        If PatternName.Length > 40 Then
            Do While PatternName.Length > 40
                PatternName = PatternName.Remove(PatternName.Length - 1, 1)
            Loop
        Else
            Do While PatternName.Length < 40
                PatternName = PatternName.Insert(PatternName.Length, "_")
            Loop
        End If
        PatternName = PatternName.Replace("_", " ")
        PatternName = PatternName.Replace(".", " ")

        ' The hex text is cut to 40 characters and split into 4-character chunks, one per PLC
        ' word, so at most 10 words are written, the same size as the 10-word name read.
        Dim pn As String = Common.StringToHex(PatternName)
        Do While pn.Length > 40
            pn = pn.Remove(pn.Length - 1, 1)
        Loop

        Dim vals(CInt(pn.Length / 4) - 1) As String
        Dim idx As Integer = 0
        For i As Integer = 0 To pn.Length - 1 Step 4
            vals(idx) = pn.Substring(i, 4)
            idx = idx + 1
        Next

        Dim addr As New Omron.OmronPlcAddress(DM, vals.Length)
        mOmron.WriteData(addr, vals)
        ' "D9840" becomes "9840", which matches mPatternName.ToString and moves the write chain on
        ' to the initial settings.
        RaiseEvent AfterWriteDone(DM.Remove(0, 1))

    End Sub

#End Region
    ''' <summary>
    ''' Every driver communication error reaches callers as the same connection message.
    ''' </summary>
    Private Sub mOmron_ComError(sender As Object, e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        RaiseEvent GotError("No Connection To Lane Machine.")
    End Sub
    ''' <summary>
    ''' The first character of the PLC address (the "D") is removed, and the number that remains
    ''' decides which block the values belong to. Only one branch below applies, then AfterReadDone
    ''' is raised with the same number so the next request can be chosen.
    ''' </summary>
    Private Sub mOmron_ReadDone(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Dim ini As String = e.PlcAddress.Remove(0, 1)
        Console.WriteLine("Initial at ReadDone ---------------------------------" & ini)
        Dim n1 As Double = CDbl(ini)
        Dim Vals(1) As String
        Dim NewStart As Integer
        Dim NewStop As Integer
        Dim Counter As Integer


        ' Three words from D11050 are joined, decoded to text, stripped of nulls and compared with
        ' the configured model string. On a mismatch GotError is raised, and the chain stops
        ' because AfterReadDone is not raised.
        If n1 = 11050 Then

            Dim CheckOS As String = e.Values(0) & e.Values(1) & e.Values(2)
            PLC_Thoughtware = Trim(Common.HexToString(CheckOS))
            PLC_Thoughtware = PLC_Thoughtware.Replace(vbNullChar, "")
            If KosiThoughtware() = PLC_Thoughtware Then
                mCheckMachine = True
            Else
                mCheckMachine = False
                RaiseEvent GotError("Kosi Thoughtware is : " & KosiThoughtware() & "   /   PLC Thoughtware is : " & PLC_Thoughtware & " They Must Match")

                Exit Sub
            End If
        End If


        ' The 10 name words are decoded by Common.GetPatternName and then trimmed.
        If n1 = mPatternName Then
            Dim x As System.Collections.ObjectModel.Collection(Of String) = e.Values
            mPattern.Pattern = Trim(Common.GetPatternName(x))
            ' A blank name also stops the chain, with GotError raised.
            If Trim(mPattern.Pattern) = "" Then
                RaiseEvent GotError("Pattern Name is Blank, Match Kosi Thoughtware to Thoughtware in PLC")
                Exit Sub
            End If
            RaiseEvent GotPatternName(mPattern, mSlot)

        ElseIf n1 = mInitialSettingsToReadWrite Then
            ' Word 2 sets both DropBrushInReverse and AdvanceBufferDrop. The oil volume is not
            ' read from the PLC: FVPB takes the default from Common.
            mPattern.StartBrush = e.Values(0)
            mPattern.Travel = e.Values(1)
            mPattern.DropBrushInReverse = e.Values(2)
            mPattern.AdvanceBufferDrop = e.Values(2)
            mPattern.FVPB = Common.DefaultMics
            mPattern.Notes = "This Pattern Up Loaded From Slot # " & mSlot & " In Lane Machine On " & Now.ToShortDateString & " " & Now.ToShortTimeString
        ElseIf n1 = mSRFootage And mCheckRTravel = False Then
            mPattern.RTravel = e.Values(0) / 10
        ElseIf n1 >= mSFLeftDM And n1 <= mSFLeftDM + 28 Then
            mPattern.Forwards.Add()
            If mPattern.Forwards.Count > 1 Then
                mPattern.Forwards(mPattern.Forwards.Count - 1).PreviousLoadScreen = mPattern.Forwards(mPattern.Forwards.Count - 2)
            End If
            mPattern.Forwards(mPattern.Forwards.Count - 1).Start = CInt(e.Values(0)) + 2
            mPattern.Forwards(mPattern.Forwards.Count - 1).Stop = e.Values(1)
            mSFLeft += 2


        ElseIf n1 >= mSRLeftDM And n1 <= mSRLeftDM + 28 Then
            mPattern.Reverses.Add()

            If mPattern.Reverses.Count > 1 Then
                mPattern.Reverses(mPattern.Reverses.Count - 1).PreviousLoadScreen = mPattern.Reverses(mPattern.Reverses.Count - 2)
            End If
            mPattern.Reverses(mPattern.Reverses.Count - 1).Start = CInt(e.Values(0)) + 2
            mPattern.Reverses(mPattern.Reverses.Count - 1).Stop = e.Values(1)
            mSRLeft += 2

        ElseIf n1 >= mSFLoadsDM And n1 <= mSFLoadsDM + 14 Then
            mPattern.Forwards(mPattern.Forwards.Count - 1).Loads = e.Values(0)
            ' A screen with zero loads has its Start and Stop reset to 2 and 38, whatever the PLC
            ' held.
            If mPattern.Forwards(mPattern.Forwards.Count - 1).Loads = 0 Then
                mPattern.Forwards(mPattern.Forwards.Count - 1).Start = 2
                mPattern.Forwards(mPattern.Forwards.Count - 1).Stop = 38

            End If
            mSFLoads += 1

        ElseIf n1 >= mSRLoadsDM And n1 <= mSRLoadsDM + 14 Then
            mPattern.Reverses(mPattern.Reverses.Count - 1).Loads = e.Values(0)
            If mPattern.Reverses(mPattern.Reverses.Count - 1).Loads = 0 Then
                mPattern.Reverses(mPattern.Reverses.Count - 1).Start = 2
                mPattern.Reverses(mPattern.Reverses.Count - 1).Stop = 38


            End If
            mSRLoads += 1
        ElseIf n1 >= mSFSpeedDM And n1 <= mSFSpeedDM + 14 Then
            mPattern.Forwards(mPattern.Forwards.Count - 1).Speed = e.Values(0)
            mSFSpeed += 1
        ElseIf n1 >= mSRSpeedDM And n1 <= mSRSpeedDM + 14 Then
            mPattern.Reverses(mPattern.Reverses.Count - 1).Speed = e.Values(0)
            mSRSpeed += 1
        ElseIf n1 >= mSFFootageDM And n1 <= mSFFootageDM + 14 Then
            ' Footage words are tenths, so a word of 400 gives an EndFootage of 40.
            mPattern.Forwards(mPattern.Forwards.Count - 1).EndFootage = e.Values(0) / 10
            mSFFootage += 1
        ElseIf n1 >= mSRFootageDM And n1 <= mSRFootageDM + 14 Then
            mPattern.Reverses(mPattern.Reverses.Count - 1).EndFootage = e.Values(0) / 10
            Console.WriteLine("Reverse---------- " & (mPattern.Reverses.Count - 1))
            mSRFootage += 1
        End If


        ' Raised for every response that got this far. If AfterReadDone recognises none of its
        ' ranges for the address, it issues no further request and raises no event.
        RaiseEvent AfterReadDone(ini)


    End Sub

    ''' <summary>
    ''' Read chain: name, initial settings, RTravel, then for each forward screen start/stop, loads,
    ''' speed and footage, then the same for reverse screens. Each step waits 100 ms before sending
    ''' its request.
    ''' </summary>
    Private Sub PatternReadWrite_AfterReadDone(ByVal Initial As String) Handles Me.AfterReadDone


        System.Threading.Thread.Sleep(100)

        Dim intVal As Integer
        intVal = CInt(Initial)
        Console.WriteLine("Inside after read Done --------------" & Initial)
        ' mCheckMachine is only True here when the decoded text matched, because a mismatch
        ' returns from mOmron_ReadDone before this event is raised.
        If intVal = 11050 Then


            If mCheckMachine = False Then
                RaiseEvent GotError("No Connection To Lane Machine.")
                Exit Sub
            End If


            If mAction = CurrentAction.Reading Then
                mOmron.ReadAny("D" & mPatternName.ToString, 10)
            Else
                WrtitePatternName("D" & mPatternName.ToString, mPattern.Pattern)
            End If

        ElseIf intVal = mPatternName Then

            Console.WriteLine("Read initial settings")
            mOmron.ReadAny("D" & mInitialSettingsToReadWrite.ToString, 3)


        ElseIf intVal = mInitialSettingsToReadWrite Then

            Console.WriteLine("Read mSRFootage " & mSRFootage.ToString)
            mOmron.ReadAny("D" & mSRFootage.ToString, 1)


        ElseIf intVal >= mSRFootageDM And intVal <= mSRFootageDM + 14 And mCheckRTravel = False Then
            Console.WriteLine("Read mSFLeft, 2)")
            mOmron.ReadAny("D" & mSFLeft, 2)
            mCheckRTravel = True


        ElseIf intVal >= mSFLeftDM And intVal <= mSFLeftDM + 28 Then

            Console.WriteLine("Read mSFLoads")
            mOmron.ReadAny("D" & mSFLoads, 1)


        ElseIf intVal >= mSRLeftDM And intVal <= mSRLeftDM + 28 Then
            Console.WriteLine("Read mSRLoads")

            mOmron.ReadAny("D" & mSRLoads, 1)

        ElseIf intVal >= mSFLoadsDM And intVal <= mSFLoadsDM + 14 Then

            Console.WriteLine("Read mSFSpeed")
            mOmron.ReadAny("D" & mSFSpeed, 1)


        ElseIf intVal >= mSRLoadsDM And intVal <= mSRLoadsDM + 14 Then

            Console.WriteLine("Read mSRSpeed")
            mOmron.ReadAny("D" & mSRSpeed, 1)

        ElseIf intVal >= mSFSpeedDM And intVal <= mSFSpeedDM + 14 Then

            Console.WriteLine("Read mSFFootage")

            mOmron.ReadAny("D" & mSFFootage, 1)


        ElseIf intVal >= mSRSpeedDM And intVal <= mSRSpeedDM + 14 Then

            Console.WriteLine("Read mSRFootage")
            mOmron.ReadAny("D" & mSRFootage, 1)

        ElseIf intVal >= mSFFootageDM And intVal <= mSFFootageDM + 14 Then

            ' Forward screens go on until a screen's end footage equals Travel. With Travel 40 and
            ' footages 10, 25 and 40, three forward screens are read and then reading moves to the
            ' reverse pairs.
            If mPattern.Forwards(mPattern.Forwards.Count - 1).EndFootage <> mPattern.Travel Then
                Console.WriteLine("Read mSFLeft")
                mOmron.ReadAny("D" & mSFLeft, 2)
            Else
                mOmron.ReadAny("D" & mSRLeft, 2)
            End If

        ElseIf intVal >= mSRFootageDM And intVal <= mSRFootageDM + 14 Then
            Console.WriteLine("Read mSRLeft")
            ' Reverse screens go on until one has an end footage of 0; that screen is kept,
            ' Loading is cleared and GotPattern is raised.
            If mPattern.Reverses(mPattern.Reverses.Count - 1).EndFootage <> 0 Then
                mOmron.ReadAny("D" & mSRLeft, 2)
            Else
                mPattern.Loading = False
                RaiseEvent GotPattern(mPattern, mSlot)
            End If


        End If


    End Sub
    ''' <summary>
    ''' Builds a four-row Setting/Value table from the current pattern. mPattern is Nothing until
    ''' OmronReadPattern or OmronWritePattern has run. "Drop Brush" shows AdvanceBufferDrop, which
    ''' after a read holds the same word as DropBrushInReverse.
    ''' </summary>
    Public Function GetPatternSystemSettingsOnRead() As DataTable
        Dim dt As New DataTable("GridData")
        Dim dtc As DataColumnCollection
        Dim newRow As DataRow

        dtc = dt.Columns
        dtc.Add("Setting", GetType(String))
        dtc.Add("Value", GetType(Integer))

        newRow = dt.NewRow()
        newRow.Item("Setting") = "Oil Volume"
        newRow.Item("Value") = mPattern.FVPB

        dt.Rows.Add(newRow)
        newRow = dt.NewRow()
        newRow.Item("Setting") = "Forward Distance"
        newRow.Item("Value") = mPattern.Travel


        dt.Rows.Add(newRow)
        newRow = dt.NewRow()
        newRow.Item("Setting") = "Start Brush"
        newRow.Item("Value") = mPattern.StartBrush
        dt.Rows.Add(newRow)
        newRow = dt.NewRow()
        newRow.Item("Setting") = "Drop Brush"
        newRow.Item("Value") = mPattern.AdvanceBufferDrop
        dt.Rows.Add(newRow)
        Return dt

    End Function

End Class
