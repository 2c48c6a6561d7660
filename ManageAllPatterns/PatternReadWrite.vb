' Reads lane-machine patterns from numbered slots in a PLC's DM memory, writes them back, and also
' loads pattern files and builds a slot-by-slot DataSet. Both directions are event-driven chains:
' a public method works out the slot's DM addresses and issues the first request, then the PLCTC
' completion handlers look at which address just finished and issue the next one. A read fills
' mPattern one screen at a time (start/stop, loads, speed, end footage). At the end it copies the
' pattern into the ItemName and PatternVals arrays and one column of the Data table, then raises
' GotPattern or GotPatternDataset. A write first flattens mPattern into the CommonData arrays,
' then sends the name, the three initial settings and four blocks in a fixed order, and ends with
' PatternSent. The address fields and mPattern are instance state shared by the handlers, so
' starting a second transfer before the first finishes overwrites them.
Imports System.Xml

Public Class PatternReadWrite
#Region "Private Members"
    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below receive its ReadDone, AfterReadDone
    ''' and AfterWriteDone events; those events drive every step after the first request.
    ''' </summary>
    Private WithEvents mPLCTC As PLCTC
    ''' <summary>
    ''' Decides which base address the name block uses, in both OmronReadPattern and
    ''' OmronWritePattern.
    ''' </summary>
    Dim mModel As MachineFunctions.MachineAndModel
    ''' <summary>
    ''' Shared by OpenPattern, InstantiateTable, MakeTable and GetPatternAsDataset; OpenPattern and
    ''' InstantiateTable both replace it, so a loaded file and the slot table are never held at the
    ''' same time.
    ''' </summary>
    Private ds As DataSet

    Private Enum CurrentAction
        Reading
        Writing
        None
    End Enum
    Private mAction As CurrentAction
    ''' <summary>
    ''' The pattern being filled by the read chain or sent by the write chain; the completion
    ''' handlers read it and change it between requests.
    ''' </summary>
    Private mPattern As Pattern
    ''' <summary>
    ''' The DM address offsets and the SlotN column name used by GetPatternAsDataset both derive
    ''' from this value, and slot 15 ends a read with GotPatternDataset instead of GotPattern.
    ''' </summary>
    Private mSlot As Integer
    ''' <summary>
    ''' Read cursors: each starts at the slot's first word of its block, and mPLCTC_ReadDone steps
    ''' it forward as screens arrive, so it names the next word to request.
    ''' </summary>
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

    ''' <summary>
    ''' Holds the DM address of the slot's name block, not the name text itself.
    ''' </summary>
    Private mPatternName As Integer
    Private mInitialSettingsGrid As Integer
    ''' <summary>
    ''' DM address of the slot's three-word block holding StartBrush, Travel and DropBrushInReverse;
    ''' slot n starts at 731 + 3*(n-1), so slot 2 uses 734 to 736.
    ''' </summary>
    Private mInitialSettingsToReadWrite As Integer


    Private mPumpVolume As Integer
    Private mForwardDistance As Integer
    Private mLowerBufferBrsuhInReverse As Integer

    ''' <summary>
    ''' Fixed block start addresses for the slot that are never advanced; the handlers use them as
    ''' the lower bound of every range test and as the target of every block write.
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
    Dim MonthInt As Integer = Now.Month
    Dim DayInt As Integer = Now.Day
    Dim YearStr As String = CStr(Now.Year).Substring(2, 2)
    Dim DateVals(2) As Integer
    Dim mForwardCount As Integer = 0
    Dim mReverseCount As Integer = 0
    Dim mWriteIndex As Integer
    ''' <summary>
    ''' Stays False until the one-off RTravel read has been answered, so that the first reply from
    ''' the reverse footage address is taken as RTravel rather than as a screen's end footage.
    ''' </summary>
    Dim mCheckRTravel As Boolean

    ''' <summary>
    ''' Stored as FVPB on every pattern read from the machine, because the read chain never requests
    ''' that value.
    ''' </summary>
    Dim mDefaultMics As String
    Dim mMT As String

    Public Property Connected As Boolean = False


#End Region
#Region "Events"

     
    ''' <summary>
    ''' fired when this class has encountered an error
    ''' it will return its message
    ''' </summary>
    ''' <remarks></remarks>
    Public Event GotError(ByVal msg As String)
    ''' <summary>
    ''' Raised with the slot number once a read of any slot other than 15 has finished and that
    ''' slot's column in the Data table has been filled.
    ''' </summary>
    Public Event GotPattern(ByVal slot As Integer)
    ''' <summary>
    ''' fired when there is an error in sending a pattern
    ''' </summary>
    ''' <remarks></remarks>
    Public Event GotPatternName(ByVal pattern As Pattern, ByVal slot As Integer)
    ''' <summary>
    ''' pass a dtatable to program for when 30 read buttons are clicked
    ''' </summary>
    ''' <remarks></remarks>
    Public Event GotPatternDataset(ByVal ds As DataSet)

    ''' <summary>
    ''' pattern was sent succesfully
    ''' </summary>
    ''' <param name="PatternNumber">pattern number sent</param>
    ''' <remarks></remarks>
    Public Event PatternSent(ByVal PatternNumber As Integer)
    Public Event PatternTimedOut()

    Private Event ReadDone(ByVal Initial As String)
    Private Event AfterReadDone(ByVal Initial As String)
    Private Event AfterWriteDone(ByVal Initial As String)
    Public Event GotOperationMode(ByVal mode As Integer)
    Public Event GotSystemSetting(ByVal val As Integer, Initial As String)
    ''' <summary>
    ''' remote program will generate this event as method of passing back RTravel after pattern is loaded.
    ''' </summary>
    ''' <param name="Val"></param>
    ''' <remarks></remarks>
    Public Event GotRTravel(ByVal Val As Integer)
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Opens the PLC link on the given comm port and sets no transfer as active; mModel comes from
    ''' MT and later selects the name block base.
    ''' </summary>
    Public Sub New(ByVal commPort As String, ByVal DefaultMicroliters As String, ByVal MT As String)
        mMT = MT
        mPLCTC = New PLCTC(commPort)
        mAction = CurrentAction.None
        mDefaultMics = DefaultMicroliters
        mModel = MT
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' mPLCTC is WithEvents, so assigning a new instance here moves the ReadDone, AfterReadDone and
    ''' AfterWriteDone handlers onto the new object.
    ''' </summary>
    Public Property PLCTC() As PLCTC
        Get
            Return mPLCTC
        End Get
        Set(ByVal value As PLCTC)
            mPLCTC = value
        End Set
    End Property
#End Region

#Region "Functions and Subs"
    ''' <summary>
    ''' Lets the user pick a .pat file and loads its XML into a fresh DataSet, which also replaces
    ''' the slot table in ds; if the dialog is cancelled the function returns Nothing.
    ''' </summary>
    Public Function OpenPattern() As DataSet
        Dim ofd As New OpenFileDialog
        ofd.DefaultExt = "pat"
        ofd.Filter = "Pattern Files (*.pat)|*.pat"
        ofd.RestoreDirectory = True
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ds = Nothing
            ds = New DataSet
            Dim settings As New XmlReaderSettings
            ' With DTD processing prohibited, a file that carries a document type declaration
            ' raises an XmlException; with no resolver, no external resources are fetched.
            settings.DtdProcessing = DtdProcessing.Prohibit
            settings.XmlResolver = Nothing
            Using reader As XmlReader = XmlReader.Create(ofd.FileName, settings)
                ds.ReadXml(reader)
            End Using
            Return ds
        End If

    End Function

    ''' <summary>
    ''' Both branches end the same way, with a new empty DataSet whose Data table has been rebuilt;
    ''' the Else branch first empties the old DataSet.
    ''' </summary>
    Private Sub InstantiateTable()
        If IsNothing(ds) Then
            ds = New DataSet
            MakeTable()
        Else
            ds.Clear()
            ds.Tables.Clear()
            ds = Nothing
            ds = New DataSet
            MakeTable()
        End If
    End Sub
    ''' <summary>
    ''' Used when reading to make the dataset one time
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub MakeTable()
        ' Builds the Data table with an ItemName column and Slot1 to Slot15, one column per slot;
        ' ds must already exist, and a second call on the same DataSet fails because a table named
        ' Data is already present.
        Dim mCol As Integer = 1
        Dim DT As DataTable = ds.Tables.Add("Data")
        DT.Columns.Add("ItemName")
        For i As Integer = 0 To 14
            DT.Columns.Add("Slot" & mCol.ToString)
            mCol += 1
        Next
        DT = Nothing
    End Sub
    ''' <summary>
    ''' Resets the slot table and then starts the read chain for the given slot; the table gets its
    ''' rows only when slot 1 is loaded (see GetPatternAsDataset).
    ''' </summary>
    Public Sub Read15(ByVal Slot As Integer)
        InstantiateTable()
        OmronReadPattern(Slot)
    End Sub
    Public Sub Send15(ByVal Slot As Integer)

    End Sub
#Region "OmronWork"

    ''' <summary>
    ''' Starts a read: it resets mPattern and mCheckRTravel, computes every address for the slot,
    ''' and requests the 10-word name block; each later step is issued from mPLCTC_AfterReadDone.
    ''' </summary>
    Public Sub OmronReadPattern(ByVal slot As Integer)
        mAction = CurrentAction.Reading
        mCheckRTravel = False
        mSlot = slot
        mPattern = New Pattern
        mPattern.Loading = True
        ' Each slot owns 60 start/stop words and 30 words in each of the other blocks, forward
        ' first and reverse second; for slot 3, mSFLeft = 1250 + 2*60 = 1370, mSRLeft = 1400,
        ' mSFLoads = 2710 + 2*30 = 2770 and mSRLoads = 2785.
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
        ' The listed models keep names at 9840 + 10*(slot-1), for example 9860 for slot 3; every
        ' other model uses 12060 + 10*(slot-1), so 12080 for slot 3.
        Select Case mModel
            Case MachineFunctions.MachineAndModel.Ikon70, MachineFunctions.MachineAndModel.Ikon70A, MachineFunctions.MachineAndModel.Ikon70B, MachineFunctions.MachineAndModel.Ikon70C, MachineFunctions.MachineAndModel.IKON70D, MachineFunctions.MachineAndModel.IKON71, MachineFunctions.MachineAndModel.IKON71A, MachineFunctions.MachineAndModel.IKON71B, MachineFunctions.MachineAndModel.IKON72
                mPatternName = 9840 + ((mSlot - 1) * 10)
            Case Else
                mPatternName = 12060 + ((mSlot - 1) * 10)
        End Select

        ' These copies stay fixed while the matching cursors above advance, so replies can still
        ' be matched to their block.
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
        ' If the first request throws, the error is dropped: no handler runs, and no event is
        ' raised for this read.
        Try
            mPLCTC.Read(PLCTC.MemoryType.DM, mPatternName.ToString, 10)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sends the pattern name as hex text to the name block at DM; its completion starts the rest
    ''' of the write chain in mPLCTC_AfterWriteDone.
    ''' </summary>
    Private Sub WrtitePatternName(ByVal DM As String, ByVal PatternName As String)
        PatternName = PatternName.Replace(".", " ")

        ' Names longer than 40 characters are cut to 40; shorter ones are padded with underscores
        ' up to 40.
        If PatternName.Length > 40 Then
            Do Until PatternName.Length <= 40
                PatternName = PatternName.Remove(PatternName.Length - 1, 1)
            Loop
            Do Until PatternName.Length >= 40
                PatternName = PatternName.Insert(PatternName.Length, "_")
            Loop
        Else
            Do Until PatternName.Length >= 40
                PatternName = PatternName.Insert(PatternName.Length, "_")
            Loop
        End If
        ' Underscores, both the padding and any the name already had, become spaces, so the name
        ' goes out as exactly 40 characters.
        PatternName = PatternName.Replace("_", " ")
        PatternName = PatternName.Replace(".", " ")



        ' The hex text is cut to at most 40 characters because it is sent as whole 4-character
        ' words into a block read back as 10 words.
        Dim tempHexString As String = Common.StringToHex(PatternName)
        Do Until tempHexString.Length <= 40
            tempHexString = tempHexString.Remove(tempHexString.Length - 1, 1)
        Loop

        ' A 40-character hex string gives 40 / 4 = 10 words, split into Values as characters 0-3,
        ' 4-7 and so on.
        Dim DMLength As Integer = tempHexString.Length / 4
        Dim Values(DMLength - 1) As String
        Dim iIndex As Integer = 0
        For i As Integer = 0 To tempHexString.Length - 1 Step 4
            Values(iIndex) = tempHexString.Substring(i, 4)
            iIndex += 1
        Next
        ' When this write completes, AfterWriteDone fires with the name address, which triggers
        ' the initial-settings write.
        mPLCTC.WriteStringInHex(PLCTC.MemoryType.DM, DM, DMLength, Values)
    End Sub

    ''' <summary>
    ''' Starts a write: it flattens the pattern into the CommonData arrays, computes the slot's
    ''' addresses, cleans the name and sends it; each later block is written from
    ''' mPLCTC_AfterWriteDone.
    ''' </summary>
    Public Sub OmronWritePattern(ByVal slot As Integer, ByVal pattern As Pattern)
        mSlot = slot
        mAction = CurrentAction.Writing
        mCheckRTravel = False
        mPattern = pattern

        ' Must run before the name write, because the completion handlers send
        ' CommonData.StartStop, Loads, Speeds and EndFootage as they stand when each step fires.
        PopulatePatternArrays()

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
            Case MachineFunctions.MachineAndModel.Ikon70, MachineFunctions.MachineAndModel.Ikon70A, MachineFunctions.MachineAndModel.Ikon70B, MachineFunctions.MachineAndModel.Ikon70C, MachineFunctions.MachineAndModel.IKON70D, MachineFunctions.MachineAndModel.IKON71, MachineFunctions.MachineAndModel.IKON71A, MachineFunctions.MachineAndModel.IKON71B, MachineFunctions.MachineAndModel.IKON72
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

        Dim tempName As String = mPattern.Pattern
        tempName = tempName.Replace(".", " ")
        mPattern.Pattern = tempName
        ' Dots in the name are turned into spaces both in mPattern and in the text sent, so what
        ' is sent matches the pattern held here.
        WrtitePatternName(mPatternName.ToString, mPattern.Pattern)

    End Sub

    ''' <summary>
    ''' Fills CommonData.FStartStop with one Start/Stop pair per forward screen (indexes 2k and
    ''' 2k+1) and fills every unused word with 2; the return value is the last word and is discarded
    ''' by PopulatePatternArrays.
    ''' </summary>
    Private Function ForwardStartStopDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim iCount As Integer = 0
        Array.Clear(CommonData.FStartStop, 0, 30)
        Try
            ' Start is stored 2 lower than in the pattern, and mPLCTC_ReadDone adds the 2 back on
            ' read; for Start 10 and Stop 20 with one screen the array becomes 8, 20, then 2 in
            ' the remaining 28 words.
            CommonData.FStartStop(0) = mPattern.Forwards(0).Start - 2
            CommonData.FStartStop(1) = mPattern.Forwards(0).Stop
            iCount += 1
            ' iCount is raised before the test, so ScreensUsed = 0 never matches here; in that
            ' case, as with more than 15 screens, the run ends in the Catch or at Return 0, and
            ' the words filled so far are kept.
            If iCount = ScreensUsed Then
                For i = 2 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(2) = mPattern.Forwards(1).Start - 2
            CommonData.FStartStop(3) = mPattern.Forwards(1).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 4 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(4) = mPattern.Forwards(2).Start - 2
            CommonData.FStartStop(5) = mPattern.Forwards(2).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 6 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(6) = mPattern.Forwards(3).Start - 2
            CommonData.FStartStop(7) = mPattern.Forwards(3).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 8 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(8) = mPattern.Forwards(4).Start - 2
            CommonData.FStartStop(9) = mPattern.Forwards(4).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 10 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(10) = mPattern.Forwards(5).Start - 2
            CommonData.FStartStop(11) = mPattern.Forwards(5).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 12 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(12) = mPattern.Forwards(6).Start - 2
            CommonData.FStartStop(13) = mPattern.Forwards(6).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 14 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(14) = mPattern.Forwards(7).Start - 2
            CommonData.FStartStop(15) = mPattern.Forwards(7).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 16 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(16) = mPattern.Forwards(8).Start - 2
            CommonData.FStartStop(17) = mPattern.Forwards(8).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 18 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(18) = mPattern.Forwards(9).Start - 2
            CommonData.FStartStop(19) = mPattern.Forwards(9).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 20 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(20) = mPattern.Forwards(10).Start - 2
            CommonData.FStartStop(21) = mPattern.Forwards(10).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 22 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(22) = mPattern.Forwards(11).Start - 2
            CommonData.FStartStop(23) = mPattern.Forwards(11).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 24 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(24) = mPattern.Forwards(12).Start - 2
            CommonData.FStartStop(25) = mPattern.Forwards(12).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 26 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(26) = mPattern.Forwards(13).Start - 2
            CommonData.FStartStop(27) = mPattern.Forwards(13).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 28 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(28) = mPattern.Forwards(14).Start - 2
            CommonData.FStartStop(29) = mPattern.Forwards(14).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                Return CommonData.FStartStop(29)
            End If
        Catch ex As Exception

        End Try
        ' Reached only after an exception or when ScreensUsed was never matched.
        Return 0
    End Function
    ''' <summary>
    ''' Same layout and rules as the forward version, but filling CommonData.RStartStop from the
    ''' reverse screens.
    ''' </summary>
    Private Function ReverseStartStopDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim iCount As Integer = 0
        Array.Clear(CommonData.RStartStop, 0, 30)
        Try
            CommonData.RStartStop(0) = mPattern.Reverses(0).Start - 2
            CommonData.RStartStop(1) = mPattern.Reverses(0).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 2 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(2) = mPattern.Reverses(1).Start - 2
            CommonData.RStartStop(3) = mPattern.Reverses(1).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 4 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(4) = mPattern.Reverses(2).Start - 2
            CommonData.RStartStop(5) = mPattern.Reverses(2).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 6 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(6) = mPattern.Reverses(3).Start - 2
            CommonData.RStartStop(7) = mPattern.Reverses(3).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 8 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(8) = mPattern.Reverses(4).Start - 2
            CommonData.RStartStop(9) = mPattern.Reverses(4).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 10 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(10) = mPattern.Reverses(5).Start - 2
            CommonData.RStartStop(11) = mPattern.Reverses(5).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 12 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(12) = mPattern.Reverses(6).Start - 2
            CommonData.RStartStop(13) = mPattern.Reverses(6).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 14 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(14) = mPattern.Reverses(7).Start - 2
            CommonData.RStartStop(15) = mPattern.Reverses(7).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 16 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(16) = mPattern.Reverses(8).Start - 2
            CommonData.RStartStop(17) = mPattern.Reverses(8).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 18 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(18) = mPattern.Reverses(9).Start - 2
            CommonData.RStartStop(19) = mPattern.Reverses(9).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 20 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(20) = mPattern.Reverses(10).Start - 2
            CommonData.RStartStop(21) = mPattern.Reverses(10).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 22 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(22) = mPattern.Reverses(11).Start - 2
            CommonData.RStartStop(23) = mPattern.Reverses(11).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 24 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(24) = mPattern.Reverses(12).Start - 2
            CommonData.RStartStop(25) = mPattern.Reverses(12).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 26 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(26) = mPattern.Reverses(13).Start - 2
            CommonData.RStartStop(27) = mPattern.Reverses(13).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                For i = 28 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(28) = mPattern.Reverses(14).Start - 2
            CommonData.RStartStop(29) = mPattern.Reverses(14).Stop
            iCount += 1
            If iCount = ScreensUsed Then
                Return CommonData.RStartStop(29)
            End If
        Catch ex As Exception

        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Copies each forward screen's Loads into CommonData.FLoads, indexes 0 to ScreensUsed-1, and
    ''' sets indexes ScreensUsed to 14 to 0; any failure returns 0 and leaves the array partly
    ''' filled.
    ''' </summary>
    Private Function ForwardLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim Index As Integer = 0
        ' Only indexes 0 to 13 are cleared here, but the fill loop below always rewrites index 14
        ' when it completes.
        Array.Clear(CommonData.FLoads, 0, 14)
        Try
            Do Until Index = ScreensUsed
                CommonData.FLoads(Index) = mPattern.Forwards(Index).Loads
                Index += 1
            Loop
            For i = Index To 14
                CommonData.FLoads(i) = 0
            Next
            Return CommonData.FLoads(14)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reverse counterpart of ForwardLoadDMValueArray, filling CommonData.RLoads.
    ''' </summary>
    Private Function ReverseLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim Index As Integer = 0
        Array.Clear(CommonData.RLoads, 0, 14)
        Try
            Do Until Index = ScreensUsed
                CommonData.RLoads(Index) = mPattern.Reverses(Index).Loads
                Index += 1
            Loop
            For i = Index To 14
                CommonData.RLoads(i) = 0
            Next
            Return CommonData.RLoads(14)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Unused forward speed words are set to 10 rather than 0; for example, with 3 screens, indexes
    ''' 3 to 14 hold 10.
    ''' </summary>
    Private Function ForwardSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim Index As Integer = 0
        Array.Clear(CommonData.FSpeeds, 0, 14)
        Try
            Do Until Index = ScreensUsed
                CommonData.FSpeeds(Index) = mPattern.Forwards(Index).Speed
                Index += 1
            Loop
            For i = Index To 14
                CommonData.FSpeeds(i) = 10
            Next
            Return CommonData.FSpeeds(14)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Reverse counterpart of ForwardSpeedDMValueArray, with the same fill of 10 for unused
    ''' screens.
    ''' </summary>
    Private Function ReverseSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim Index As Integer = 0
        Array.Clear(CommonData.RSpeeds, 0, 14)
        Try
            Do Until Index = ScreensUsed
                CommonData.RSpeeds(Index) = mPattern.Reverses(Index).Speed
                Index += 1
            Loop
            For i = Index To 14
                CommonData.RSpeeds(i) = 10
            Next
            Return CommonData.RSpeeds(14)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' End footage is stored in tenths, so 37.5 becomes 375; mPLCTC_ReadDone divides by 10 when
    ''' reading it back.
    ''' </summary>
    Private Function ForwardEndFootageDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim Index As Integer = 0
        Array.Clear(CommonData.FEndFootage, 0, 14)
        Try
            Do Until Index = ScreensUsed
                CommonData.FEndFootage(Index) = mPattern.Forwards(Index).EndFootage * 10.0F
                Index += 1
            Loop
            For i = Index To 14
                ' Unused forward screens take Travel*10. The read chain stops the forward run at
                ' the first screen whose end footage equals Travel, and keeps that screen.
                CommonData.FEndFootage(i) = mPattern.Travel * 10
            Next

            Return CommonData.FEndFootage(14)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Unused reverse screens are set to 0, which is the value that ends the reverse run in
    ''' mPLCTC_AfterReadDone; the screen holding 0 is still added to Reverses.
    ''' </summary>
    Private Function ReverseEndFootageDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim Index As Integer = 0
        Array.Clear(CommonData.REndFootage, 0, 14)
        Try
            Do Until Index = ScreensUsed
                CommonData.REndFootage(Index) = mPattern.Reverses(Index).EndFootage * 10.0F
                Index += 1
            Loop
            For i = Index To 14
                CommonData.REndFootage(i) = 0
            Next
            Return CommonData.REndFootage(14)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Joins the two 15-word halves into CommonData.Loads, with forward at 0 to 14 and reverse at
    ''' 15 to 29, matching the DM layout where reverse loads start 15 words after forward (2725 vs
    ''' 2710 for slot 1).
    ''' </summary>
    Private Sub AddLoadArrays()
        For i = 0 To 29
            If i <= 14 Then
                CommonData.Loads(i) = CommonData.FLoads(i)
            Else
                CommonData.Loads(i) = CommonData.RLoads(i - 15)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Joins forward and reverse speeds into one 30-word array in the same 15/15 split, written as
    ''' a single block starting at mSFSpeedDM.
    ''' </summary>
    Private Sub AddSpeedArrays()
        For i = 0 To 29
            If i <= 14 Then
                CommonData.Speeds(i) = CommonData.FSpeeds(i)
            Else
                CommonData.Speeds(i) = CommonData.RSpeeds(i - 15)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Joins forward and reverse end footage in the same 15/15 split, so one 30-word write at
    ''' mSFFootageDM covers both directions.
    ''' </summary>
    Private Sub AddEndFootageArrays()
        For i = 0 To 29
            If i <= 14 Then
                CommonData.EndFootage(i) = CommonData.FEndFootage(i)
            Else
                CommonData.EndFootage(i) = CommonData.REndFootage(i - 15)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Joins the 30-word forward and reverse start/stop arrays into 60 words; for slot 1 they land
    ''' at 1250 to 1279 and 1280 to 1309, matching mSFLeftDM and mSRLeftDM.
    ''' </summary>
    Private Sub AddStartStopArrays()
        For i = 0 To 59
            If i <= 29 Then
                CommonData.StartStop(i) = CommonData.FStartStop(i)
            Else
                CommonData.StartStop(i) = CommonData.RStartStop(i - 30)
            End If
        Next
    End Sub
    ''' <summary>
    ''' The per-direction arrays are built first and merged afterwards, because the Add methods copy
    ''' whatever the individual arrays hold at that moment.
    ''' </summary>
    Private Sub PopulatePatternArrays()
        Dim ThisForwardCount As Integer = mPattern.Forwards.Count
        Dim ThisReverseCount As Integer = mPattern.Reverses.Count

        ForwardStartStopDMValueArray(ThisForwardCount)
        ReverseStartStopDMValueArray(ThisReverseCount)

        ForwardLoadDMValueArray(ThisForwardCount)
        ReverseLoadDMValueArray(ThisReverseCount)

        ForwardSpeedDMValueArray(ThisForwardCount)
        ReverseSpeedDMValueArray(ThisReverseCount)

        ForwardEndFootageDMValueArray(ThisForwardCount)
        ReverseEndFootageDMValueArray(ThisReverseCount)

        AddStartStopArrays()
        AddLoadArrays()
        AddSpeedArrays()
        AddEndFootageArrays()

    End Sub

    ''' <summary>
    ''' Builds a two-column table of four settings from mPattern; mPattern must already be set by a
    ''' read or write, and after a read Oil Volume is the default microliter value rather than a
    ''' value read from the machine.
    ''' </summary>
    Public Function GetPatternSystemSettingsOnRead() As DataTable
        Dim T As New DataTable("GridData")
        With T.Columns
            .Add("Setting", GetType(String))
            .Add("Value", GetType(Integer))
        End With

        Dim R As DataRow
        R = T.NewRow

        R("Setting") = "Oil Volume"
        R("Value") = mPattern.FVPB
        T.Rows.Add(R)

        R = T.NewRow
        R("Setting") = "Forward Distance"
        R("Value") = mPattern.Travel
        T.Rows.Add(R)

        R = T.NewRow
        R("Setting") = "Start Brush"
        R("Value") = mPattern.StartBrush
        T.Rows.Add(R)


        R = T.NewRow
        R("Setting") = "Drop Brush"
        R("Value") = mPattern.DropBrushInReverse
        T.Rows.Add(R)

        Return T

    End Function
    ''' <summary>
    ''' Row cursor into the Data table, reset at the start of every GetPatternAsDataset call.
    ''' </summary>
    Dim mRow As Integer = 0
    ''' <summary>
    ''' Row labels and values for the Data table, 386 entries each; an index in PatternVals must
    ''' match the label at the same index in ItemName.
    ''' </summary>
    Dim ItemName(385) As String
    Dim PatternVals(385) As String
    ''' <summary>
    ''' Writes PatternVals into the SlotN column named from mSlot. Rows are created, labelled from
    ''' ItemName, only when Slot is 1, so slot 1 must be loaded into a fresh table before any other
    ''' slot; on an exception the message is shown and Nothing is returned.
    ''' </summary>
    Private Function GetPatternAsDataset(ByVal ThisPattern As Pattern, ByVal Slot As Integer) As DataSet
        mRow = 0
        Try
            ' For slot 1, 386 rows are added and then filled in row order; for later slots, the
            ' same rows are reused by index.
            If Slot = 1 Then
                For i As Integer = 0 To 385
                    Dim M = ds.Tables("Data").NewRow
                    M("ItemName") = ItemName(i)
                    ds.Tables("Data").Rows.Add(M)
                Next
                For i As Integer = 0 To 385
                    ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString) = PatternVals(i)
                    mRow += 1
                Next
            Else
                For i As Integer = 0 To 385
                    ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString) = PatternVals(i)
                    mRow += 1
                Next
            End If
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Lays the pattern out by fixed index: 0 to 13 for header values, then blocks of 15 per field
    ''' (forward Start 14, Stop 29, Loads 44, Speed 59; reverse Start 75, Stop 90, Loads 105, Speed
    ''' 120; footage and text from 136 to 225), and 238 to 255 for lane settings.
    ''' </summary>
    Private Sub LoadPatternVals()
        Dim Val As Integer
        Dim FVal As Single
        ' Cleared so a slot with fewer screens does not keep the previous slot's extra rows.
        ReDim PatternVals(385)
        PatternVals(0) = mPattern.ID.ToString
        PatternVals(1) = mPattern.Pattern
        PatternVals(2) = mPattern.Notes
        Val = mPattern.CleanOilBoth
        PatternVals(3) = Val.ToString
        Val = mPattern.SimultaneousSeparate
        PatternVals(4) = Val.ToString
        Val = mPattern.StartBrush
        PatternVals(5) = Val.ToString
        Val = mPattern.EndCleaning
        PatternVals(6) = Val.ToString
        Val = mPattern.OilOnlyDust
        PatternVals(7) = Val.ToString
        Val = mPattern.BuffMed
        PatternVals(8) = Val.ToString
        Val = mPattern.BuffSlow
        PatternVals(9) = Val.ToString
        Val = mPattern.FVPB
        PatternVals(10) = Val.ToString
        Val = mPattern.RVPB
        PatternVals(11) = Val.ToString
        Val = mPattern.Travel
        PatternVals(12) = Val.ToString
        Val = mPattern.RTravel
        PatternVals(13) = Val.ToString

        ' Each block holds 15 entries, so a direction with more than 15 screens would write into
        ' the next block; indexes past the last screen stay Nothing.
        For i As Integer = 0 To mPattern.Forwards.Count - 1
            Val = mPattern.Forwards(i).Start
            PatternVals(14 + i) = Val.ToString
            Val = mPattern.Forwards(i).Stop
            PatternVals(29 + i) = Val.ToString
            Val = mPattern.Forwards(i).Loads
            PatternVals(44 + i) = Val.ToString
            Val = mPattern.Forwards(i).Speed
            PatternVals(59 + i) = Val.ToString
            FVal = mPattern.Forwards(i).EndFootage
            PatternVals(136 + i) = FVal.ToString
            PatternVals(151 + i) = mPattern.Forwards(i).StartText.ToString
            PatternVals(166 + i) = mPattern.Forwards(i).StopText.ToString
        Next
        ' Reverse blocks sit at different offsets from the forward ones; the forward Speed block
        ' ends at 73, and reverse Start begins at 75.
        For i As Integer = 0 To mPattern.Reverses.Count - 1
            Val = mPattern.Reverses(i).Start
            PatternVals(75 + i) = Val.ToString
            Val = mPattern.Reverses(i).Stop
            PatternVals(90 + i) = Val.ToString
            Val = mPattern.Reverses(i).Loads
            PatternVals(105 + i) = Val.ToString
            Val = mPattern.Reverses(i).Speed
            PatternVals(120 + i) = Val.ToString
            FVal = mPattern.Reverses(i).EndFootage
            PatternVals(211 + i) = FVal.ToString
            PatternVals(181 + i) = mPattern.Reverses(i).StartText.ToString
            PatternVals(196 + i) = mPattern.Reverses(i).StopText.ToString
        Next
        ' Indexes 227 to 237 are set to empty strings, matching the empty labels in
        ' LoadItenNameArray; indexes 256 and up get no value here.
        For i As Integer = 227 To 237
            PatternVals(i) = ""
        Next
        Val = mPattern.DistanceToEndOfLane
        PatternVals(238) = Val.ToString
        Val = mPattern.NoOilNearFouline
        PatternVals(239) = Val.ToString
        Val = mPattern.StartOil
        PatternVals(240) = Val.ToString
        Val = mPattern.StartCleaner
        PatternVals(241) = Val.ToString
        Val = mPattern.DropSqueegee
        PatternVals(242) = Val.ToString
        Val = mPattern.DropDuster
        PatternVals(243) = Val.ToString
        Val = mPattern.Open1
        PatternVals(244) = Val.ToString
        Val = mPattern.LastCleanerSquirt
        PatternVals(245) = Val.ToString
        Val = mPattern.LiftDuster
        PatternVals(246) = Val.ToString
        Val = mPattern.StopDuster
        PatternVals(247) = Val.ToString
        Val = mPattern.CleaningDistance
        PatternVals(248) = Val.ToString
        Val = mPattern.BufferUpStopDelay
        PatternVals(249) = Val.ToString
        Val = mPattern.AdvanceBufferDrop
        PatternVals(250) = Val.ToString
        Val = mPattern.VacuumOnLocation
        PatternVals(251) = Val.ToString
        Val = mPattern.BackEndStripSpeedAdjustment
        PatternVals(252) = Val.ToString
        Val = mPattern.Open4
        PatternVals(253) = Val.ToString
        Val = mPattern.Open5
        PatternVals(254) = Val.ToString
        Val = mPattern.DropBrushInReverse
        PatternVals(255) = Val.ToString
    End Sub
    ''' <summary>
    ''' Fills ItemName with the row label for every PatternVals index; labels 256 to 315
    ''' (MicsPerLoad and BufferSpeed) have no matching values, and indexes 316 to 385 stay
    ''' unlabelled.
    ''' </summary>
    Private Sub LoadItenNameArray(ByVal Pattern As Pattern)
        ItemName(0) = "ID"
        ItemName(1) = "PatternName"
        ItemName(2) = "Notes"
        ItemName(3) = "CleanOilBoth/Operating Mode"
        ItemName(4) = "SimultaneousSeparate"
        ItemName(5) = "StartBrush"
        ItemName(6) = "EndCleaning"
        ItemName(7) = "OilOnlyDust"
        ItemName(8) = "BuffMed"
        ItemName(9) = "BuffSlow"
        ItemName(10) = "FVPB"
        ItemName(11) = "RVPB"
        ItemName(12) = "Travel"
        ItemName(13) = "RTravel"
        Dim I As Integer
        For i = 0 To 14
            ItemName(14 + i) = "Forward(" & (i + 1).ToString & ").Start"
            ItemName(29 + i) = "Forward(" & (i + 1).ToString & " ).Stop"
            ItemName(44 + i) = "Forward(" & (i + 1).ToString & " ).Loads"
            ItemName(59 + i) = "Forward(" & (i + 1).ToString & " ).Speed"
            ItemName(136 + i) = "Forward(" & (i + 1).ToString & " ).EndFootage"
            ItemName(151 + i) = "Forward(" & (i + 1).ToString & " ).StartText"
            ItemName(166 + i) = "Forward(" & (i + 1).ToString & " ).StopText"

            ' MicsPerLoad and BufferSpeed each get 15 labels per direction: forward at 256 and
            ' 286, reverse at 271 and 301.
            ItemName(256 + i) = "Forward(" & (i + 1).ToString & " ).MicsPerLoad"
            ItemName(286 + i) = "Forward(" & (i + 1).ToString & " ).BufferSpeed"
        Next
        For i = 0 To 14
            ItemName(75 + i) = "Reverse(" & (i + 1).ToString & " ).Start"
            ItemName(90 + i) = "Reverse(" & (i + 1).ToString & " ).Stop"
            ItemName(105 + i) = "Reverse(" & (i + 1).ToString & " ).Loads"
            ItemName(120 + i) = "Reverse(" & (i + 1).ToString & " ).Speed"
            ItemName(211 + i) = "Reverse(" & (i + 1).ToString & " ).EndFootage"
            ItemName(181 + i) = "Reverse(" & (i + 1).ToString & " ).StartText"
            ItemName(196 + i) = "Reverse(" & (i + 1).ToString & " ).StopText"


            ItemName(271 + i) = "Reverse(" & (i + 1).ToString & " ).MicsPerLoad"
            ItemName(301 + i) = "Reverse(" & (i + 1).ToString & " ).BufferSpeed"
        Next
        For i = 227 To 237
            ItemName(i) = ""
        Next
        ItemName(238) = "DistanceToEndOfLane"
        ItemName(239) = "Distance From Foul Line When Brush Turns On In Inches"
        ItemName(240) = "Start Applying Oil"
        ItemName(241) = "Start Cleaner Pump"
        ItemName(242) = "Lower Squeegee As Machine Moves Onto Lane"
        ItemName(243) = "Unwind Duster Cloth As Machine Moves Onto Lane"
        ItemName(244) = "Open1"
        ItemName(245) = "Cleaner Last Squirt"
        ItemName(246) = "Lift Duster At End Of Lane In Inches"
        ItemName(247) = "Duster Stops Machine At End Of Lane"
        ItemName(248) = "LDS Stops Machine At End Of Lane In Inches"
        ItemName(249) = "BufferUpStopDelay"
        ItemName(250) = "Drop Brush In Reverse Location"
        ItemName(251) = "VacuumOnLocation"
        ItemName(252) = "Back End Strip Speed Adjustment"
        ItemName(253) = "Open4"
        ItemName(254) = "Open5"
        ItemName(255) = "DropBrushInReverse"
    End Sub

    ''' <summary>
    ''' Handles each read reply. Initial is converted to a number and matched against the name
    ''' address, the initial-settings address, the one-off RTravel address and then the block
    ''' ranges, in that order; each range branch updates the last screen and advances that block's
    ''' cursor.
    ''' </summary>
    Private Sub mPLCTC_ReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, ByVal stringValue() As String) Handles mPLCTC.ReadDone
        Initial = Common.HexToInteger(Initial).ToString
        Console.WriteLine("Initial at ReadDone ---------------------------------" & Initial)
        Dim Address As Double = CDbl(Initial)
        If Address = mPatternName Then
            Dim PatName As String = ""
            ' Walks back from the last word and sets trailing zero words to two spaces until it
            ' reaches a nonzero one. For example, if values 8 and 9 are 0 and value 7 is not, only
            ' stringValue(8) and (9) become blanks; fewer than 10 values ends the scan through the
            ' Catch.
            For i As Integer = 9 To 0 Step -1
                Try
                    If values(i) > 0 Then
                        Exit For
                    ElseIf values(i) = 0 Then
                        stringValue(i) = "  "
                    End If
                Catch ex As Exception
                    Exit For
                End Try
            Next
            ' Any word containing a double quote is replaced by two spaces before the ten words
            ' are joined, so the name is padded to at least 40 characters and then passed through
            ' Common.CheckForLettersNumberSpaces.
            For i As Integer = 0 To 9
                If stringValue(i).Contains(Chr(34)) Then
                    stringValue(i) = "  "
                End If
                PatName = PatName & stringValue(i)
            Next
            Dim PatLen As Integer = PatName.Length
            PatName = PatName.Replace(".", " ")
            Dim PatNameLen As Integer = PatName.Length
            Do Until PatNameLen >= 40
                PatName = PatName & " "
                PatNameLen = PatName.Length
            Loop
            Dim NewPatName As String = Common.CheckForLettersNumberSpaces(PatName)
            mPattern.Pattern = NewPatName
        ElseIf Address = mInitialSettingsToReadWrite Then
            mPattern.StartBrush = values(0)
            mPattern.Travel = values(1)
            mPattern.DropBrushInReverse = values(2)
            mPattern.FVPB = mDefaultMics
            mPattern.Notes = "This Pattern Up Loaded From Slot # " & mSlot & " In Lane Machine On " & Now.ToShortDateString & " " & Now.ToShortTimeString

        ElseIf Address = mSRFootage And Not mCheckRTravel Then
            ' The first reply from the reverse footage address is read as RTravel, in tenths, so
            ' 375 gives 37.5; mSRFootage is not advanced here, so the first reverse screen later
            ' reads the same address.
            mPattern.RTravel = values(0) / 10

        ElseIf Address >= mSFLeftDM And Address <= mSFLeftDM + 28 Then
            ' Each start/stop reply creates a new forward screen, links it to the previous one,
            ' and moves mSFLeft on 2 words to the next pair; later replies for loads, speed and
            ' footage fill this newest screen.
            mPattern.Forwards.Add()
            If mPattern.Forwards.Count > 1 Then
                mPattern.Forwards(mPattern.Forwards.Count - 1).PreviousLoadScreen = mPattern.Forwards(mPattern.Forwards.Count - 2)
            End If

            ' Adds back the 2 that the write side subtracts, so stored 8 becomes Start 10.
            mPattern.Forwards(mPattern.Forwards.Count - 1).Start = values(0) + 2
            mPattern.Forwards(mPattern.Forwards.Count - 1).Stop = values(1)
            mSFLeft += 2
        ElseIf Address >= mSRLeftDM And Address <= mSRLeftDM + 28 Then
            mPattern.Reverses.Add()
            If mPattern.Reverses.Count > 1 Then
                mPattern.Reverses(mPattern.Reverses.Count - 1).PreviousLoadScreen = mPattern.Reverses(mPattern.Reverses.Count - 2)
            End If

            mPattern.Reverses(mPattern.Reverses.Count - 1).Start = values(0) + 2
            mPattern.Reverses(mPattern.Reverses.Count - 1).Stop = values(1)
            mSRLeft += 2
        ElseIf Address >= mSFLoadsDM And Address <= mSFLoadsDM + 14 Then
            mPattern.Forwards(mPattern.Forwards.Count - 1).Loads = values(0)
            ' A screen with 0 loads gets Start 2 and Stop 38 in place of the values it was read
            ' with.
            If mPattern.Forwards(mPattern.Forwards.Count - 1).Loads = 0 Then
                mPattern.Forwards(mPattern.Forwards.Count - 1).Start = 2
                mPattern.Forwards(mPattern.Forwards.Count - 1).Stop = 38
            End If
            mSFLoads += 1
        ElseIf Address >= mSRLoadsDM And Address <= mSRLoadsDM + 14 Then
            mPattern.Reverses(mPattern.Reverses.Count - 1).Loads = values(0)
            If mPattern.Reverses(mPattern.Reverses.Count - 1).Loads = 0 Then
                mPattern.Reverses(mPattern.Reverses.Count - 1).Start = 2
                mPattern.Reverses(mPattern.Reverses.Count - 1).Stop = 38
            End If
            mSRLoads += 1
        ElseIf Address >= mSFSpeedDM And Address <= mSFSpeedDM + 14 Then
            mPattern.Forwards(mPattern.Forwards.Count - 1).Speed = values(0)
            mSFSpeed += 1
        ElseIf Address >= mSRSpeedDM And Address <= mSRSpeedDM + 14 Then
            mPattern.Reverses(mPattern.Reverses.Count - 1).Speed = values(0)
            mSRSpeed += 1
        ElseIf Address >= mSFFootageDM And Address <= mSFFootageDM + 14 Then
            ' Footage is held in tenths, so 375 becomes 37.5; the forward run in AfterReadDone
            ' compares this value with Travel.
            mPattern.Forwards(mPattern.Forwards.Count - 1).EndFootage = values(0) / 10
            mSFFootage += 1
        ElseIf Address >= mSRFootageDM And Address <= mSRFootageDM + 14 Then
            mPattern.Reverses(mPattern.Reverses.Count - 1).EndFootage = values(0) / 10
            Console.WriteLine("Reverse---------- " & mPattern.Reverses.Count - 1)
            mSRFootage += 1

        End If
    End Sub
    ''' <summary>
    ''' Chooses the next request from the address just read. Per screen the order is start/stop,
    ''' loads, speed, then end footage; for slot 1 that is name, 731, 2225 (RTravel), 1250, 2710,
    ''' 3230, 2210, then 1252 and so on.
    ''' </summary>
    Private Sub mPLCTC_AfterReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLCTC.AfterReadDone
        Threading.Thread.Sleep(50)
        Initial = Common.HexToInteger(Initial).ToString
        Dim Address As Integer = CInt(Initial)
        Console.WriteLine("Inside after read Done --------------" & Initial)

        If Address = mPatternName Then
            ' The name is done, so the three initial-settings words are read next.
            mPLCTC.Read(PLCTC.MemoryType.DM, mInitialSettingsToReadWrite.ToString, 3)
        ElseIf Address = mInitialSettingsToReadWrite Then
            Console.WriteLine("Read mSRFootage " & mSRFootage.ToString)
            ' mSRFootage still holds the slot's first reverse footage address here, and its reply
            ' is taken as RTravel.
            mPLCTC.Read(PLCTC.MemoryType.DM, mSRFootage.ToString, 1)
        ElseIf Address >= mSRFootageDM And Address <= mSRFootageDM + 14 And Not mCheckRTravel Then
            Console.WriteLine("Read mSFLeft, 2)")
            ' The RTravel reply matches the reverse footage range, so mCheckRTravel is set at this
            ' point to send later reverse footage replies to the branch further down.
            mPLCTC.Read(PLCTC.MemoryType.DM, mSFLeft, 2)
            mCheckRTravel = True
        ElseIf Address >= mSFLeftDM And Address <= mSFLeftDM + 28 Then
            Console.WriteLine("Read mSFLoads")
            mPLCTC.Read(PLCTC.MemoryType.DM, mSFLoads, 1)
        ElseIf Address >= mSRLeftDM And Address <= mSRLeftDM + 28 Then
            Console.WriteLine("Read mSRLoads")
            mPLCTC.Read(PLCTC.MemoryType.DM, mSRLoads, 1)
        ElseIf Address >= mSFLoadsDM And Address <= mSFLoadsDM + 14 Then
            Console.WriteLine("Read mSFSpeed")
            mPLCTC.Read(PLCTC.MemoryType.DM, mSFSpeed, 1)
        ElseIf Address >= mSRLoadsDM And Address <= mSRLoadsDM + 14 Then
            Console.WriteLine("Read mSRSpeed")
            mPLCTC.Read(PLCTC.MemoryType.DM, mSRSpeed, 1)
        ElseIf Address >= mSFSpeedDM And Address <= mSFSpeedDM + 14 Then
            Console.WriteLine("Read mSFFootage")
            mPLCTC.Read(PLCTC.MemoryType.DM, mSFFootage, 1)
        ElseIf Address >= mSRSpeedDM And Address <= mSRSpeedDM + 14 Then
            Console.WriteLine("Read mSRFootage")
            mPLCTC.Read(PLCTC.MemoryType.DM, mSRFootage, 1)
        ElseIf Address >= mSFFootageDM And Address <= mSFFootageDM + 14 Then
            ' Forward screens continue until one has end footage equal to Travel, then the reverse
            ' run starts at mSRLeft; the run ends only on that match.
            If mPattern.Forwards(mPattern.Forwards.Count - 1).EndFootage <> mPattern.Travel Then
                Console.WriteLine("Read mSFLeft")

                mPLCTC.Read(PLCTC.MemoryType.DM, mSFLeft, 2)
            Else
                mPLCTC.Read(PLCTC.MemoryType.DM, mSRLeft, 2)
            End If

        ElseIf Address >= mSRFootageDM And Address <= mSRFootageDM + 14 Then
            Console.WriteLine("Read mSRLeft")
            ' Reverse screens continue until one has end footage 0; that screen ends the read.
            If mPattern.Reverses(mPattern.Reverses.Count - 1).EndFootage <> 0.0F Then
                mPLCTC.Read(PLCTC.MemoryType.DM, mSRLeft, 2)
            Else
                ' Both branches build the row labels, values and Data column the same way; slot 15
                ' passes the whole DataSet, and every other slot passes only its number.
                If mSlot = 15 Then
                    LoadItenNameArray(mPattern)
                    LoadPatternVals()
                    GetPatternAsDataset(mPattern, mSlot)
                    RaiseEvent GotPatternDataset(ds)
                Else
                    LoadItenNameArray(mPattern)
                    LoadPatternVals()
                    GetPatternAsDataset(mPattern, mSlot)
                    RaiseEvent GotPattern(mSlot)
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Matches PLCTC.Write so AfterWriteDone can call it through a delegate; Invoke runs the call
    ''' on the current thread.
    ''' </summary>
    Delegate Sub delWriteDMBlock(ByVal type As PLCTC.MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As Integer)
#End Region

    ''' <summary>
    ''' Drives the write chain from the address just written: name, then initial settings, then 60
    ''' start/stop words, then 30 words each of loads, speeds and footage, then PatternSent. For
    ''' slot 1 the blocks are 1250-1309, 2710-2739, 3230-3259 and 2210-2239.
    ''' </summary>
    Private Sub mPLCTC_AfterWriteDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLCTC.AfterWriteDone
        Dim dWriteMultiPy As New delWriteDMBlock(AddressOf mPLCTC.Write)
        Initial = Common.HexToInteger(Initial).ToString
        Dim currentscheduledAction As Integer = CInt(Initial)
        Dim Vals(0) As Integer
        ' Cases are matched as decimal strings, which is why Initial is converted from hex before
        ' the Select.
        Select Case Initial
            Case mPatternName.ToString
                ReDim Vals(2)
                Vals(0) = CInt(mPattern.StartBrush.ToString)
                Vals(1) = CInt(mPattern.Travel.ToString)
                Vals(2) = CInt(mPattern.DropBrushInReverse.ToString)
                dWriteMultiPy.Invoke(PLCTC.MemoryType.DM, mInitialSettingsToReadWrite, 3, Vals)
            Case mInitialSettingsToReadWrite.ToString

                System.Threading.Thread.Sleep(5)
                ' A single 60-word write covers both the forward and the reverse start/stop
                ' blocks, so there is no separate reverse step.
                dWriteMultiPy.Invoke(PLCTC.MemoryType.DM, mSFLeftDM, 60, CommonData.StartStop)
            Case mSFLeftDM.ToString
                dWriteMultiPy.Invoke(PLCTC.MemoryType.DM, mSFLoadsDM, 30, CommonData.Loads)
            Case mSFLoadsDM.ToString
                dWriteMultiPy.Invoke(PLCTC.MemoryType.DM, mSFSpeedDM, 30, CommonData.Speeds)
            Case mSFSpeedDM.ToString
                dWriteMultiPy.Invoke(PLCTC.MemoryType.DM, mSFFootageDM, 30, CommonData.EndFootage)
            Case mSFFootageDM.ToString
                ' Raised only after the footage block write completes; an exception in an earlier
                ' step stops the chain, and PatternSent is not raised.
                RaiseEvent PatternSent(mSlot)
        End Select

    End Sub

#End Region

End Class
