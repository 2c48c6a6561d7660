' Holds one lane pattern in memory: scalar settings, an eleven-entry point array, and two
' PatternLoadScreens collections for the forward and reverse lines. OpenPattern reads a
' line-per-value text file by fixed slot index, and OpenPatternFromFile copies values from a
' PatternValsFromFile object. Both rebuild the two collections, default or clamp out-of-range
' values, and then raise PatternSettings followed by one PatternOpenLines per line, forward lines
' first. SaveAs writes 238 lines and SaveAsTC 256 lines in that same slot layout. While mOpening
' is set, the collections' FieldChanged and ItemRemoved events are not re-raised. Setting Travel
' trims lines that no longer fit, and the ratio, area and graph functions derive per-board oil
' totals and footage spans from the lines.
Imports System.Reflection
Imports System.Xml.Serialization
Imports System.IO
Imports KegelPatterns

Namespace Jalmeria
Public Class Pattern
    ''' <summary>
    ''' Set to -1 by the constructor. It is written as slot 0 of a saved file and read back with
    ''' CInt.
    ''' </summary>
    Private mId As Long
    Private mIsBase As Boolean
    Private mBase As String
    Private mPattern As String
    Private mNotes As String
    ''' <summary>
    ''' The initializer value is overwritten with 3 by the constructor, so a new object never
    ''' exposes 0 here.
    ''' </summary>
    Private mCleanOilBoth As Integer = 0
    Private mSimultaneousSeparate As Integer
    Private mStartCleaning As Integer
    Private mStartBrush As Integer
    Private mDropBrushInReverse As Integer
    Private mEndCleaning As Integer
    Private mOilOnlyDust As Integer
    Private mBuffMed As Integer
    Private mBuffSlow As Integer
    Private mSprayOn As Integer
    Private mSprayOff As Integer
    Private mLastSpray As Integer
    ''' <summary>
    ''' Used as the per-board multiplier for every line, forward and reverse, in GetPatternRatios
    ''' and GetRatio. AllowForward requires it to be above zero, and the constructor starts it at
    ''' -1.
    ''' </summary>
    Private mFVPB As Integer
    Private mRVPB As Integer
    ''' <summary>
    ''' When set through Travel, forward and reverse lines are trimmed. The DropBrushInReverse
    ''' getter is capped at this value, and Validate requires the last forward line to end exactly
    ''' here.
    ''' </summary>
    Private mTravel As Integer
    Private mRTravel As Integer
    ''' <summary>
    ''' Both machine fields come from My.Settings.MachineIndex in the constructor. OpenPattern uses
    ''' them to decide whether slot 5 is read, and OpenPatternFromFile passes them to
    ''' PatternValsFromFile.
    ''' </summary>
    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel
    ''' <summary>
    ''' Declared WithEvents so the handlers at the end of the class can re-raise the collection's
    ''' events with a direction added. Replacing the reference rewires those handlers to the new
    ''' collection.
    ''' </summary>
    Private WithEvents mReverse As PatternLoadScreens
    Private WithEvents mForward As PatternLoadScreens
    ''' <summary>
    ''' When this equals Old_Math, a fractional end footage read during a load is rounded to a whole
    ''' number instead of to one decimal.
    ''' </summary>
    Private mMathType As MachineFunctions.MathType
    ''' <summary>
    ''' Set by SaveAs, SaveAsTC and both open methods, and exposed read-only through Path.
    ''' </summary>
    Private mFilePath As String
    Private mLoading As Boolean
    Private mLaneMachine As MachineFunctions.MachineAndModel
    Private mFLastIndex As Integer
    Private mRLastIndex As Integer
    ''' <summary>
    ''' These five parts are concatenated into the pattern name by SaveAs when IsBase is True.
    ''' Validate requires all five to be non-empty for a base pattern.
    ''' </summary>
    Private mCRatio As String
    Private mCSurface As String
    Private mCMachine As String
    Private mCConditioner As String
    Private mCDistance As String
    ''' <summary>
    ''' True while OpenPattern, OpenPatternFromFile or Reload is running, so that lines added during
    ''' a load do not re-raise FieldChanged or ItemRemoved. LoadError is still forwarded while this
    ''' is set.
    ''' </summary>
    Private mOpening As Boolean
    ''' <summary>
    ''' The constructor overwrites both initial dates with Date.Now.
    ''' </summary>
    Private mCreated As Date = New Date
    Private mUpdated As Date = New Date
    Private mCustomerId As Long

    Private mPatternNotes As PatternNotes = New PatternNotes

    Private mIsDesign As Boolean
    ''' <summary>
    ''' These initializers are the values for a new object. OpenPattern applies its own fallbacks
    ''' for empty or zero file values, and several differ from these: 716 for DistanceToEndOfLane,
    ''' 30 for NoOilNearFouline, 50 for VacuumOnLocation and 0 for BufferUpStopDelay.
    ''' </summary>
    Private mDistanceToEndOfLane As Integer = 727
    Private mNoOilNearFouline As Integer = 20
    Private mStartOil As Integer = 135
    Private mStartCleaner As Integer = 200
    Private mDropSqueegee As Integer = 195
    Private mDropDuster As Integer = 190
    Private mLastCleanerSquirt As Integer = 50
    Private mLiftDuster As Integer = 0
    Private mStopDuster As Integer = 12
    ''' <summary>
    ''' No initializer, so this is 0 until a pattern is loaded. OpenPattern falls back to 716 here.
    ''' </summary>
    Private mCleaningDistance As Integer
    Private mBufferUpStopDelay As Integer = 6
    Private mAdvanceBufferDrop As Integer = 11
    Private mVacuumOnLocation As Integer = 550
    ''' <summary>
    ''' Also 0 until a load. OpenPattern falls back to 4552 when the file slot is empty or zero.
    ''' </summary>
    Private mBackEndStripSpeedAdjustment As Integer
    Private mOpen1 As Integer
    Private mOpen4 As Integer
    Private mOpen5 As Integer


    ''' <summary>
    ''' Eleven entries, indices 0 through 10, stored in file slots 227 through 237.
    ''' </summary>
    Private mPoints(10) As Decimal

    ''' <summary>
    ''' Raised only from mForward_LoadError, which passes the forward collection's arguments through
    ''' unchanged.
    ''' </summary>
    Public Event LoadError(description As String, index As Integer, code As Integer)
    ''' <summary>
    ''' Re-raised from either collection's FieldChanged with the direction prepended. It is
    ''' suppressed while mOpening is True.
    ''' </summary>
    Public Event FieldChanged(direction As MachineFunctions.Direction, index As Integer, errors As String, lockStop As Boolean, lockLoads As Boolean, lockSpeeds As Boolean, lockFootage As Boolean, NextLine As Boolean)
    Public Event ItemRemoved(direction As MachineFunctions.Direction, index As Integer)
    ''' <summary>
    ''' Raised after a load or Reload, before any PatternOpenLines event, so a listener sees the
    ''' scalar settings before the line events arrive.
    ''' </summary>
    Public Event PatternSettings()
    ''' <summary>
    ''' Raised once per line, all forward indices first and then all reverse indices. It carries the
    ''' start and stop text rather than the numeric boards.
    ''' </summary>
    Public Event PatternOpenLines(direction As MachineFunctions.Direction, index As Integer, startBoard As String, stopBoard As String, loads As String, speed As String)
    ''' <summary>
    ''' Carries myPattern, which is Nothing until OpenPatternFromFile has run at least once.
    ''' </summary>
    Public Event PatternOpened(Pattern As PatternValsFromFile)

    ''' <summary>
    ''' Source object from the last OpenPatternFromFile call. GetPatternSystemSettings reads from
    ''' it, so that call must have happened first.
    ''' </summary>
    Private myPattern As PatternValsFromFile

    Public Property Open1 As Integer
        Get
            Return mOpen1
        End Get
        Set(value As Integer)
            mOpen1 = value
        End Set
    End Property

    Public Property CleaningDistance As Integer
        Get
            Return mCleaningDistance
        End Get
        Set(value As Integer)
            mCleaningDistance = value
        End Set
    End Property

    Public Property BackEndStripSpeedAdjustment As Integer
        Get
            Return mBackEndStripSpeedAdjustment
        End Get
        Set(value As Integer)
            mBackEndStripSpeedAdjustment = value
        End Set
    End Property

    Public Property Open4 As Integer
        Get
            Return mOpen4
        End Get
        Set(value As Integer)
            mOpen4 = value
        End Set
    End Property

    Public Property Open5 As Integer
        Get
            Return mOpen5
        End Get
        Set(value As Integer)
            mOpen5 = value
        End Set
    End Property

    Public Property DistanceToEndOfLane As Integer
        Get
            Return mDistanceToEndOfLane
        End Get
        Set(value As Integer)
            mDistanceToEndOfLane = value
        End Set
    End Property

    Public Property NoOilNearFouline As Integer
        Get
            Return mNoOilNearFouline
        End Get
        Set(value As Integer)
            mNoOilNearFouline = value
        End Set
    End Property

    Public Property StartOil As Integer
        Get
            Return mStartOil
        End Get
        Set(value As Integer)
            mStartOil = value
        End Set
    End Property

    Public Property StartCleaner As Integer
        Get
            Return mStartCleaner
        End Get
        Set(value As Integer)
            mStartCleaner = value
        End Set
    End Property

    Public Property DropSqueegee As Integer
        Get
            Return mDropSqueegee
        End Get
        Set(value As Integer)
            mDropSqueegee = value
        End Set
    End Property

    Public Property DropDuster As Integer
        Get
            Return mDropDuster
        End Get
        Set(value As Integer)
            mDropDuster = value
        End Set
    End Property

    Public Property LastCleanerSquirt As Integer
        Get
            Return mLastCleanerSquirt
        End Get
        Set(value As Integer)
            mLastCleanerSquirt = value
        End Set
    End Property

    Public Property LiftDuster As Integer
        Get
            Return mLiftDuster
        End Get
        Set(value As Integer)
            mLiftDuster = value
        End Set
    End Property

    Public Property StopDuster As Integer
        Get
            Return mStopDuster
        End Get
        Set(value As Integer)
            mStopDuster = value
        End Set
    End Property

    Public Property BufferUpStopDelay As Integer
        Get
            Return mBufferUpStopDelay
        End Get
        Set(value As Integer)
            mBufferUpStopDelay = value
        End Set
    End Property

    Public Property AdvanceBufferDrop As Integer
        Get
            Return mAdvanceBufferDrop
        End Get
        Set(value As Integer)
            mAdvanceBufferDrop = value
        End Set
    End Property

    Public Property VacuumOnLocation As Integer
        Get
            Return mVacuumOnLocation
        End Get
        Set(value As Integer)
            mVacuumOnLocation = value
        End Set
    End Property

    ''' <summary>
    ''' Default indexer over mPoints. Valid indices are 0 through 10; any other index throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Default Public Property Points(ByVal index As Integer) As Decimal
        Get
            Return mPoints(index)
        End Get
        Set(ByVal value As Decimal)
            mPoints(index) = value
        End Set
    End Property

    Public Property CustomerId As Long
        Get
            Return mCustomerId
        End Get
        Set(value As Long)
            mCustomerId = value
        End Set
    End Property

    Public Property CRatio As String
        Get
            Return mCRatio
        End Get
        Set(value As String)
            mCRatio = value
        End Set
    End Property

    ''' <summary>
    ''' Set only by the constructor; no shown code updates it afterwards.
    ''' </summary>
    Public ReadOnly Property Created As Date
        Get
            Return mCreated
        End Get
    End Property

    Public ReadOnly Property Updated As Date
        Get
            Return mUpdated
        End Get
    End Property

    Public Property CSurface As String
        Get
            Return mCSurface
        End Get
        Set(value As String)
            mCSurface = value
        End Set
    End Property

    Public Property CMachine As String
        Get
            Return mCMachine
        End Get
        Set(value As String)
            mCMachine = value
        End Set
    End Property

    Public Property CConditioner As String
        Get
            Return mCConditioner
        End Get
        Set(value As String)
            mCConditioner = value
        End Set
    End Property

    Public Property CDistance As String
        Get
            Return mCDistance
        End Get
        Set(value As String)
            mCDistance = value
        End Set
    End Property

    ''' <summary>
    ''' Holds either a path or a math type. Each non-empty constructor sets just one of the two
    ''' fields and leaves the other at its default.
    ''' </summary>
    <Serializable>
    Private Class Criteria
        Public Path As String
        Public MathType As MachineFunctions.MathType
        Public Sub New()
        End Sub
        Public Sub New(mathType As MachineFunctions.MathType)
            Me.MathType = mathType
        End Sub
        Public Sub New(path As String)
            Me.Path = path
        End Sub
    End Class

    Public Property IsBase As Boolean
        Get
            Return mIsBase
        End Get
        Set(ByVal value As Boolean)
            mIsBase = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, so the Old_Math rounding used during loads depends on whatever value mMathType
    ''' already holds.
    ''' </summary>
    Public ReadOnly Property MathType As MachineFunctions.MathType
        Get
            Return mMathType
        End Get
    End Property
    Public Property LaneMachine As MachineFunctions.MachineAndModel
        Get
            Return mLaneMachine
        End Get
        Set(ByVal value As MachineFunctions.MachineAndModel)
            mLaneMachine = value
        End Set
    End Property
    Public Property Loading As Boolean
        Get
            Return mLoading
        End Get
        Set(ByVal value As Boolean)
            mLoading = value
        End Set
    End Property

    Public Property ID As Long
        Get
            Return mId
        End Get
        Set(ByVal value As Long)
            mId = value
        End Set
    End Property
    Public Property Pattern As String
        Get
            Return mPattern
        End Get
        Set(ByVal value As String)
            mPattern = value
        End Set
    End Property

    Public Property Notes As String
        Get
            Return mNotes
        End Get
        Set(ByVal value As String)
            mNotes = value
        End Set
    End Property

    Public Property CleanOilBoth As Integer
        Get
            Return mCleanOilBoth
        End Get
        Set(ByVal value As Integer)
            mCleanOilBoth = value
        End Set
    End Property

    Public Property SimultaneousSeparate As Integer
        Get
            Return mSimultaneousSeparate
        End Get
        Set(ByVal value As Integer)
            mSimultaneousSeparate = value
        End Set
    End Property

    Public Property StartBrush As Integer
        Get
            Return mStartBrush
        End Get
        Set(ByVal value As Integer)
            mStartBrush = value
        End Set
    End Property

    ''' <summary>
    ''' The getter caps the stored value at Travel without changing it. With a stored 600 and Travel
    ''' 40 it returns 40, and raising Travel to 700 later makes it return 600 again.
    ''' </summary>
    Public Property DropBrushInReverse As Integer
        Get
            If mDropBrushInReverse > mTravel Then
                Return mTravel
            Else
                Return mDropBrushInReverse
            End If
        End Get
        Set(ByVal value As Integer)
            mDropBrushInReverse = value
        End Set
    End Property

    Public Property StartCleaning As Integer
        Get
            Return mStartCleaning
        End Get
        Set(ByVal value As Integer)
            mStartCleaning = value
        End Set
    End Property

    Public Property EndCleaning As Integer
        Get
            Return mEndCleaning
        End Get
        Set(ByVal value As Integer)
            mEndCleaning = value
        End Set
    End Property

    Public Property OilOnlyDust As Integer
        Get
            Return mOilOnlyDust
        End Get
        Set(ByVal value As Integer)
            mOilOnlyDust = value
        End Set
    End Property

    Public Property BuffMed As Integer
        Get
            Return mBuffMed
        End Get
        Set(ByVal value As Integer)
            mBuffMed = value
        End Set
    End Property

    Public Property BuffSlow As Integer
        Get
            Return mBuffSlow
        End Get
        Set(ByVal value As Integer)
            mBuffSlow = value
        End Set
    End Property

    Public Property SprayOn As Integer
        Get
            Return mSprayOn
        End Get
        Set(ByVal value As Integer)
            mSprayOn = value
        End Set
    End Property

    Public Property SprayOff As Integer
        Get
            Return mSprayOff
        End Get
        Set(ByVal value As Integer)
            mSprayOff = value
        End Set
    End Property

    Public Property LastSpray As Integer
        Get
            Return mLastSpray
        End Get
        Set(ByVal value As Integer)
            mLastSpray = value
        End Set
    End Property

    Public Property FVPB As Integer
        Get
            Return mFVPB
        End Get
        Set(ByVal value As Integer)
            mFVPB = value
        End Set
    End Property

    Public Property RVPB As Integer
        Get
            Return mRVPB
        End Get
        Set(ByVal value As Integer)
            mRVPB = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the new travel first, then trims lines, so CheckForwardsAndReverse compares footages
    ''' against the new value.
    ''' </summary>
    Public Property Travel As Integer
        Get
            Return mTravel
        End Get
        Set(ByVal value As Integer)
            mTravel = value
            CheckForwardsAndReverse()
        End Set
    End Property

    Public Property RTravel As Integer
        Get
            Return mRTravel
        End Get
        Set(ByVal value As Integer)
            mRTravel = value
        End Set
    End Property

    ''' <summary>
    ''' The setter swaps in another collection, and WithEvents moves the FieldChanged, ItemRemoved
    ''' and LoadError handlers to it. Reverses has no setter, so only OpenPattern,
    ''' OpenPatternFromFile and the constructor replace the reverse collection.
    ''' </summary>
    Public Property Forwards As PatternLoadScreens
        Get
            Return mForward
        End Get
        Set(ByVal value As PatternLoadScreens)
            mForward = value
        End Set
    End Property

    Public ReadOnly Property Reverses As PatternLoadScreens
        Get
            Return mReverse
        End Get
    End Property

    ''' <summary>
    ''' Picks the forward collection for Direction.Forward and the reverse one for anything else,
    ''' sums each line's TotalOil, and divides by 1000. For example, lines of 1200, 800 and 500 give
    ''' 2500 / 1000 = 2.5, and an empty collection gives 0.
    ''' </summary>
    Public ReadOnly Property TotalOil(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim screens As PatternLoadScreens
            Dim total As Single = 0
            If direction = MachineFunctions.Direction.Forward Then
                screens = mForward
            Else
                screens = mReverse
            End If
            For index As Integer = 0 To screens.Count - 1
                total += screens(index).TotalOil
            Next
            Return total / 1000
        End Get
    End Property

    ''' <summary>
    ''' Same collection choice as TotalOil, but sums Crossed with no scaling.
    ''' </summary>
    Public ReadOnly Property TotalCrossed(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim screens As PatternLoadScreens
            Dim total As Single = 0
            If direction = MachineFunctions.Direction.Forward Then
                screens = mForward
            Else
                screens = mReverse
            End If
            For index As Integer = 0 To screens.Count - 1
                total += screens(index).Crossed
            Next
            Return total
        End Get
    End Property

    Public ReadOnly Property PatterNotes As PatternNotes
        Get
            Return mPatternNotes
        End Get
    End Property

    ''' <summary>
    ''' True only when both Travel and FVPB are above zero. A new object has both at -1, so it
    ''' starts out False.
    ''' </summary>
    Public ReadOnly Property AllowForward As Boolean
        Get
            Return (mTravel > 0 And FVPB > 0)
        End Get
    End Property
    Public ReadOnly Property Path As String
        Get
            Return mFilePath
        End Get
    End Property

    ''' <summary>
    ''' Sets the starting state, then builds both line collections with an empty options string and
    ''' a reference to this object.
    ''' </summary>
    Public Sub New()
        Dim pattern_options As String = ""
        mId = -1
        mCreated = Date.Now
        mUpdated = Date.Now
        Me.Pattern = ""
        mNotes = ""
        ' Set through properties or fields interchangeably. mTravel is assigned directly, so
        ' CheckForwardsAndReverse does not run here, and it would return at once anyway because
        ' mForward is still Nothing.
        CleanOilBoth = 3
        mSimultaneousSeparate = 1
        StartCleaning = 0
        mEndCleaning = 720
        OilOnlyDust = 1
        mBuffMed = 56
        mBuffSlow = 57
        mLastSpray = 45
        mSprayOn = 4
        mSprayOff = 30
        FVPB = -1
        mRVPB = -1
        mTravel = -1
        mRTravel = -1
        mCRatio = ""
        mCSurface = ""
        mCMachine = ""
        mCConditioner = ""
        mCDistance = ""

        ' Both collections are created after the scalar fields, so anything they read from this
        ' object during construction already has its starting values.
        mForward = New PatternLoadScreens(MachineFunctions.Direction.Forward, Me, pattern_options)
        mReverse = New PatternLoadScreens(MachineFunctions.Direction.Reverse, Me, pattern_options)

        mMachine = Machines.GetMachine(My.Settings.MachineIndex)
        ' The integer setting is assigned straight to the MachineAndModel enum field by implicit
        ' conversion.
        mModel = My.Settings.MachineIndex

    End Sub

    Public Sub SaveAs(ByVal path As String, ByVal Machine As String)
        ' Slots 0 through 237 are all blanked first, so every slot not filled below is written as
        ' an empty line and the file has exactly 238 lines.
        Dim variables(237) As String
        Dim writer As StreamWriter
        Try
            For i = 0 To 237
                variables(i) = ""
            Next
            ' For a base pattern the name is rebuilt from the five description parts and stored
            ' back into mPattern. Parts "A", "B", "C", "D" and "E" give the name "ABCDE".
            If mIsBase = True Then
                mPattern = mCRatio + mCSurface + mCMachine + mCConditioner + mCDistance
            End If
            variables(0) = mId.ToString
            variables(1) = mPattern
            variables(2) = mNotes
            variables(3) = mCleanOilBoth.ToString
            variables(4) = mSimultaneousSeparate.ToString
            variables(5) = mStartBrush.ToString
            variables(6) = mEndCleaning.ToString
            ' Slots 7 to 9 hold either the spray triple or the oil/buff triple. OpenPattern tells
            ' them apart by whether slot 7 is below 2, so an OilOnlyDust of 0 or 1 reads back
            ' through the buff branch and a LastSpray of 45 reads back through the spray branch.
            If Machine = "PhoenixSModelB" Then
                variables(7) = mLastSpray.ToString
                variables(8) = mSprayOn.ToString
                variables(9) = mSprayOff.ToString
            Else
                variables(7) = mOilOnlyDust.ToString
                variables(8) = mBuffMed.ToString
                variables(9) = mBuffSlow.ToString
            End If

            variables(10) = mFVPB.ToString
            variables(11) = mRVPB.ToString
            variables(12) = mTravel.ToString
            variables(13) = mRTravel.ToString

            ' Forward blocks are Start 14–28, Stop 29–43, Loads 44–58, Speed 59–73, EndFootage
            ' 136–150, StartText 151–165 and StopText 166–180. Each block holds 15 entries, so the
            ' layout assumes at most 15 lines per direction.
            For i As Integer = 0 To mForward.Count - 1
                variables(14 + i) = mForward(i).Start.ToString
                variables(29 + i) = mForward(i).Stop.ToString
                variables(44 + i) = mForward(i).Loads.ToString
                variables(59 + i) = mForward(i).Speed.ToString
                variables(136 + i) = mForward(i).EndFootage.ToString
                variables(151 + i) = mForward(i).StartText.ToString
                variables(166 + i) = mForward(i).StopText.ToString
            Next
            ' Reverse blocks are Start 75–89, Stop 90–104, Loads 105–119, Speed 120–134, StartText
            ' 181–195, StopText 196–210 and EndFootage 211–225. Slots 74, 135 and 226 stay blank.
            For i As Integer = 0 To mReverse.Count - 1
                variables(75 + i) = mReverse(i).Start.ToString
                variables(90 + i) = mReverse(i).Stop.ToString
                variables(105 + i) = mReverse(i).Loads.ToString
                variables(120 + i) = mReverse(i).Speed.ToString
                variables(211 + i) = mReverse(i).EndFootage.ToString
                variables(181 + i) = mReverse(i).StartText.ToString
                variables(196 + i) = mReverse(i).StopText.ToString
            Next
            ' Each Decimal point is converted to text by implicit conversion as it is stored.
            For i As Integer = 227 To 237
                variables(i) = mPoints(i - 227)
            Next
            ' The path is recorded before the writer is created, so Path changes even if opening
            ' or writing the file then fails.
            mFilePath = path
            ' False truncates any existing file instead of appending to it.
            writer = New StreamWriter(mFilePath, False)
            For i = 0 To 237
                writer.WriteLine(variables(i))
            Next
            writer.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Forward trimming walks from the last line backwards, removing each line whose start or end
    ''' footage exceeds mTravel, and stops at the first line that fits. With travel 40 and lines
    ''' ending at 10, 30 and 45, only the third line is removed. If mForward is Nothing, the reverse
    ''' collection is left untouched.
    ''' </summary>
    Public Sub CheckForwardsAndReverse()
        If Not IsNothing(mForward) Then
            For i As Integer = mForward.Count - 1 To 0 Step -1
                If mForward(i).EndFootage > mTravel Or mForward(i).StartFootage > mTravel Then
                    mForward.RemoveAt(i)
                Else
                    Exit For
                End If
            Next
        Else
            Return
        End If
        If Not IsNothing(mReverse) Then
            ' Finds the first reverse line that starts at footage 0, then removes it and every
            ' line after it, walking backwards. With five lines where index 2 starts at 0, indices
            ' 4, 3 and 2 are removed.
            Dim begin As Integer = -1
            For i = 0 To mReverse.Count - 1
                If mReverse(i).StartFootage = 0 Then
                    begin = i
                    Exit For
                End If
            Next
            If begin <> -1 Then
                For i = mReverse.Count - 1 To begin Step -1
                    mReverse.RemoveAt(i)
                Next
            End If
            ' After that cut, a final reverse line that ends at 0 but still has loads is removed
            ' as well. Each removal raises ItemRemoved unless mOpening is set.
            If mReverse.Count > 0 Then
                If mReverse.Item(mReverse.Count - 1).EndFootage = 0 And mReverse.Item(mReverse.Count - 1).Loads <> 0 Then
                    mReverse.RemoveAt(mReverse.Count - 1)
                End If
            End If
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Uses the same slot layout as SaveAs for slots 0 through 237, except that slots 7 to 9 always
    ''' hold the oil/buff triple. Slots 238 through 255 add the extra machine settings, giving a
    ''' 256-line file.
    ''' </summary>
    Public Sub SaveAsTC(ByVal path As String)
        Dim variables(255) As String
        Dim writer As StreamWriter
        Try
            For i = 0 To 255
                variables(i) = ""
            Next
            variables(0) = mId.ToString
            variables(1) = mPattern
            variables(2) = mNotes
            variables(3) = mCleanOilBoth.ToString
            variables(4) = mSimultaneousSeparate.ToString
            variables(5) = mStartBrush.ToString
            variables(6) = mEndCleaning.ToString
            variables(7) = mOilOnlyDust.ToString
            variables(8) = mBuffMed.ToString
            variables(9) = mBuffSlow.ToString
            variables(10) = mFVPB.ToString
            variables(11) = mRVPB.ToString
            variables(12) = mTravel.ToString
            variables(13) = mRTravel.ToString

            For i As Integer = 0 To mForward.Count - 1
                variables(14 + i) = mForward(i).Start.ToString
                variables(29 + i) = mForward(i).Stop.ToString
                variables(44 + i) = mForward(i).Loads.ToString
                variables(59 + i) = mForward(i).Speed.ToString
                variables(136 + i) = mForward(i).EndFootage.ToString
                variables(151 + i) = mForward(i).StartText.ToString
                variables(166 + i) = mForward(i).StopText.ToString
            Next
            For i As Integer = 0 To mReverse.Count - 1
                variables(75 + i) = mReverse(i).Start.ToString
                variables(90 + i) = mReverse(i).Stop.ToString
                variables(105 + i) = mReverse(i).Loads.ToString
                variables(120 + i) = mReverse(i).Speed.ToString
                variables(211 + i) = mReverse(i).EndFootage.ToString
                variables(181 + i) = mReverse(i).StartText.ToString
                variables(196 + i) = mReverse(i).StopText.ToString
            Next
            For i As Integer = 227 To 237
                variables(i) = mPoints(i - 227)
            Next
            ' Slots 238 through 254 are read back by OpenPattern with the fallbacks listed there.
            variables(238) = mDistanceToEndOfLane.ToString
            variables(239) = mNoOilNearFouline.ToString
            variables(240) = mStartOil.ToString
            variables(241) = mStartCleaner.ToString
            variables(242) = mDropSqueegee.ToString
            variables(243) = mDropDuster.ToString
            variables(244) = mOpen1.ToString
            variables(245) = mLastCleanerSquirt.ToString
            variables(246) = mLiftDuster.ToString
            variables(247) = mStopDuster.ToString
            variables(248) = mCleaningDistance.ToString
            variables(249) = mBufferUpStopDelay.ToString
            variables(250) = mAdvanceBufferDrop.ToString
            variables(251) = mVacuumOnLocation.ToString
            variables(252) = mBackEndStripSpeedAdjustment.ToString
            variables(253) = mOpen4.ToString
            variables(254) = mOpen5.ToString
            ' Slot 255 receives mAdvanceBufferDrop. OpenPattern loads slot 255 into
            ' mDropBrushInReverse.
            variables(255) = mAdvanceBufferDrop

            mFilePath = path
            writer = New StreamWriter(mFilePath, False)
            For i = 0 To 255
                writer.WriteLine(variables(i))
            Next
            writer.Close()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Dir returns the file name of the running assembly, and Left cuts that many characters off
    ''' the full location, leaving the folder with its trailing separator. For example,
    ''' folder\app.exe becomes folder\, which GetFullPath then normalizes.
    ''' </summary>
    Private Function AppPath() As String
        Dim test As String
        Dim s As String

        test = Assembly.GetExecutingAssembly.Location
        s = Dir(test)
        test = Left(test, Len(test) - Len(s))
        Return System.IO.Path.GetFullPath(test)

    End Function

    ''' <summary>
    ''' Reads up to 256 lines by slot index into a fresh pair of line collections. It applies
    ''' defaults and range checks, then replays the result through PatternSettings and
    ''' PatternOpenLines.
    ''' </summary>
    Public Sub OpenPattern(ByVal path As String)
        Dim variables(255) As String
        Dim reader As StreamReader
        Dim i As Integer
        Dim pattern_options As String = ""

        ' Set before the new collections receive lines, so the Add calls below do not re-raise
        ' FieldChanged.
        mOpening = True
        mForward = New PatternLoadScreens(MachineFunctions.Direction.Forward, Me, pattern_options)
        mReverse = New PatternLoadScreens(MachineFunctions.Direction.Reverse, Me, pattern_options)

        For i = 0 To 255
            variables(i) = ""
        Next
        ' The reader is created outside the Try, so a missing or locked file throws straight to
        ' the caller with no message box.
        reader = New StreamReader(path)

        If Not reader Is Nothing Then
            For i = 0 To 255
                variables(i) = reader.ReadLine
                ' And binds tighter than Or here. A blank line at slots 3 through 13 becomes "0",
                ' and a line past the end of the file (Nothing) becomes "0" at any slot. A blank
                ' line at any other slot stays "". For example, a 238-line SaveAs file yields "0"
                ' for slots 238 through 255.
                If variables(i) = "" And i < 14 And i > 2 Or IsNothing(variables(i)) Then variables(i) = "0"
                ' The loop can only end at slot 255, which is where the reader is closed.
                If i = 255 Then
                    reader.Close()
                    Exit For
                End If
            Next
        End If
        Try

            ' The values below are converted implicitly from text, so non-numeric text in a
            ' numeric slot throws and lands in the Catch.
            mId = CInt(variables(0))
            mPattern = variables(1)
            mNotes = variables(2)
            mCleanOilBoth = variables(3)
            mSimultaneousSeparate = variables(4)
            ' For machine value 0, slot 5 is read only for the listed models; any other model on
            ' that machine keeps its current mStartBrush. Every other machine value reads slot 5.
            Select Case mMachine
                Case 0
                    Select Case mModel
                        Case MachineFunctions.MachineAndModel.IKON30, _
                        MachineFunctions.MachineAndModel.IKON30A, _
                        MachineFunctions.MachineAndModel.IKON30B, _
                        MachineFunctions.MachineAndModel.IKON31, _
                        MachineFunctions.MachineAndModel.IKON32, _
                        MachineFunctions.MachineAndModel.IKON33, _
                        MachineFunctions.MachineAndModel.IKON70, _
                        MachineFunctions.MachineAndModel.IKON33A, _
                        MachineFunctions.MachineAndModel.IKON70A, _
                        MachineFunctions.MachineAndModel.IKON70B, _
                        MachineFunctions.MachineAndModel.IKON33B, _
                        MachineFunctions.MachineAndModel.IKON70C, _
                        MachineFunctions.MachineAndModel.IKON71, _
                        MachineFunctions.MachineAndModel.IKON71A, _
                        MachineFunctions.MachineAndModel.IKON71B, _
                        MachineFunctions.MachineAndModel.IKON72
                            mStartBrush = variables(5)
                    End Select
                Case Else
                    mStartBrush = variables(5)
            End Select
            ' Text compared with a number is compared numerically. "100" or "800" becomes 720,
            ' while "700" is kept.
            If variables(6) < 118 Or variables(6) > 750 Then
                mEndCleaning = 720
            Else
                mEndCleaning = variables(6)
            End If

            ' Slot 7 below 2 means the file holds the oil/buff triple, matching how SaveAs writes
            ' it, and the spray triple gets fixed values. Otherwise slots 7 to 9 are the spray
            ' triple and the oil/buff triple gets fixed values.
            If CInt(variables(7)) < 2 Then
                mOilOnlyDust = variables(7)
                mBuffMed = variables(8)
                mBuffSlow = variables(9)
                ' A BuffMed below 1 falls back to 56, and a BuffSlow below 2 falls back to 57.
                If mBuffMed < 1 Then mBuffMed = 56
                If mBuffSlow < 2 Then mBuffSlow = 57
                mLastSpray = 45
                mSprayOn = 4
                mSprayOff = 30
            Else
                mLastSpray = variables(7)
                mSprayOn = variables(8)
                mSprayOff = variables(9)
                mOilOnlyDust = 1
                mBuffMed = 56
                mBuffSlow = 57
            End If
            ' Applies to both branches. LastSpray outside 20–57 becomes 45, SprayOn outside 3–15
            ' becomes 7, and SprayOff outside 20–45 becomes 25. The buff branch's fixed 45, 4 and
            ' 30 all pass unchanged, while a file SprayOn of 2 becomes 7.
            If mLastSpray < 20 Or mLastSpray > 57 Then mLastSpray = 45
            If mSprayOn < 3 Or mSprayOn > 15 Then mSprayOn = 7
            If mSprayOff < 20 Or mSprayOff > 45 Then mSprayOff = 25

            mFVPB = variables(10)
            mRVPB = variables(11)
            ' mTravel must be read before slot 250 and slot 255 below, because both fall back to
            ' it.
            mTravel = variables(12)
            mRTravel = variables(13)
            ' Forward slots i = 14..28 map to Stop at i+15, Loads at i+30, Speed at i+45 and
            ' EndFootage at i+122. An empty speed slot ends the list. A speed of "0" produced for
            ' a line past the end of the file does not end it.
            For i = 14 To 28
                If variables(i + 45) = "" Then Exit For
                Dim start, stop1, loads, speed As Integer
                Dim endFoot As Single
                ' An empty start gives board 2. The stop is chosen by the same empty-start test,
                ' so an empty start gives stop 38 whatever the stop slot holds.
                If variables(i) = "" Then
                    start = 2
                Else
                    start = variables(i)
                End If
                If variables(i) = "" Then
                    stop1 = 38
                Else
                    stop1 = variables(i + 15)
                End If
                If variables(i + 30) = "" Then
                    loads = 0
                Else
                    loads = variables(i + 30)
                End If
                speed = variables(i + 45)
                ' End footage is rounded to one decimal, or to a whole number when it has a
                ' fraction and mMathType is Old_Math. "12.37" becomes 12.4, or 12 under Old_Math.
                ' An empty footage slot makes CDec throw.
                endFoot = Math.Round(CDec(variables(i + 122)), 1)
                If CDec(variables(i + 122)) - Math.Truncate(CDec(variables(i + 122))) > 0 And Me.mMathType = MachineFunctions.MathType.Old_Math Then
                    endFoot = Math.Round(CDec(variables(i + 122)), 0)
                End If
                mForward.Add(start, stop1, loads, speed, endFoot)
            Next
            ' Reverse slots i = 75..89 use the same offsets for Stop, Loads and Speed, but
            ' EndFootage is at i+136, which is 211–225.
            For i = 75 To 89
                If variables(i + 45) = "" Then Exit For
                Dim start, stop1, loads, speed As Integer
                Dim endFoot As Single
                If variables(i) = "" Then
                    start = 2
                Else
                    start = variables(i)
                End If
                If variables(i) = "" Then
                    stop1 = 38
                Else
                    stop1 = variables(i + 15)
                End If
                If variables(i + 30) = "" Then
                    loads = 0
                Else
                    loads = variables(i + 30)
                End If
                speed = variables(i + 45)
                endFoot = Math.Round(CDec(variables(i + 136)), 1)
                If CDec(variables(i + 136)) - Math.Truncate(CDec(variables(i + 136))) > 0 And Me.mMathType = MachineFunctions.MathType.Old_Math Then
                    endFoot = Math.Round(CDec(variables(i + 136)), 0)
                End If
                mReverse.Add(start, stop1, loads, speed, endFoot)
            Next
            ' A non-numeric point slot, including an empty one, becomes 0.
            For i = 227 To 237
                If IsNumeric(variables(i)) Then
                    mPoints(i - 227) = variables(i)
                Else
                    mPoints(i - 227) = 0
                End If
            Next

            ' Each extra setting treats an empty slot and a zero value alike and takes the
            ' fallback. Both "" and "0" in slot 238 give 716. Slots 244, 253 and 254 have no
            ' fallback, so an empty slot there throws on conversion.
            If variables(238) = "" Then variables(238) = 716
            If CInt(variables(238)) = 0 Then mDistanceToEndOfLane = 716 Else mDistanceToEndOfLane = variables(238)
            If variables(239) = "" Then variables(239) = 30
            If CInt(variables(239)) = 0 Then mNoOilNearFouline = 30 Else mNoOilNearFouline = variables(239)
            If variables(240) = "" Then variables(240) = 135
            If CInt(variables(240)) = 0 Then mStartOil = 135 Else mStartOil = variables(240)
            If variables(241) = "" Then variables(241) = 200
            If CInt(variables(241)) = 0 Then mStartCleaner = 200 Else mStartCleaner = variables(241)
            If variables(242) = "" Then variables(242) = 190
            If CInt(variables(242)) = 0 Then mDropSqueegee = 190 Else mDropSqueegee = variables(242)
            If variables(243) = "" Then variables(243) = 190
            If CInt(variables(243)) = 0 Then mDropDuster = 190 Else mDropDuster = variables(243)
            mOpen1 = variables(244)
            If variables(245) = "" Then variables(245) = 50
            If CInt(variables(245)) = 0 Then mLastCleanerSquirt = 50 Else mLastCleanerSquirt = variables(245)
            If variables(246) = "" Then variables(246) = 0
            If CInt(variables(246)) = 0 Then mLiftDuster = 0 Else mLiftDuster = variables(246)
            If variables(247) = "" Then variables(247) = 12
            If CInt(variables(247)) = 0 Then mStopDuster = 12 Else mStopDuster = variables(247)
            If variables(248) = "" Then variables(248) = 716
            If CInt(variables(248)) = 0 Then mCleaningDistance = 716 Else mCleaningDistance = variables(248)
            If variables(249) = "" Then variables(249) = 0
            If CInt(variables(249)) = 0 Then mBufferUpStopDelay = 0 Else mBufferUpStopDelay = variables(249)
            ' The fallback is the travel read from slot 12. A file with travel 40 and slot 250
            ' empty gives AdvanceBufferDrop 40.
            If variables(250) = "" Then variables(250) = mTravel
            If CInt(variables(250)) = 0 Then mAdvanceBufferDrop = mTravel Else mAdvanceBufferDrop = variables(250)
            If variables(251) = "" Then variables(251) = 50
            If CInt(variables(251)) = 0 Then mVacuumOnLocation = 50 Else mVacuumOnLocation = variables(251)
            If variables(252) = "" Then variables(252) = 4552
            If CInt(variables(252)) = 0 Then mBackEndStripSpeedAdjustment = 4552 Else mBackEndStripSpeedAdjustment = variables(252)
            mOpen4 = variables(253)
            mOpen5 = variables(254)
            ' An empty or zero slot 255 makes the drop-brush position equal the travel. A 238-line
            ' SaveAs file therefore loads with DropBrushInReverse equal to Travel.
            If variables(255) = "" Or variables(255) = "0" Then
                variables(255) = mTravel
            End If
            mDropBrushInReverse = variables(255)
        Catch ex As Exception
            MsgBox(ex.Message)
            mOpening = False
            Throw New Exception("Error Loading Pattern")
        End Try
        ' Path changes only after a successful load.
        mFilePath = path
        mOpening = False

        ' The events are raised after mOpening is cleared, so listeners rebuild their view from
        ' the finished state.
        RaiseEvent PatternSettings()

        For index As Integer = 0 To mForward.Count - 1
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Forward, index, mForward(index).StartText, mForward(index).StopText, mForward(index).Loads, mForward(index).Speed)
        Next

        For index As Integer = 0 To mReverse.Count - 1
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Reverse, index, mReverse(index).StartText, mReverse(index).StopText, mReverse(index).Loads, mReverse(index).Speed)
        Next

    End Sub

    ''' <summary>
    ''' Same flow as OpenPattern, but values come from a PatternValsFromFile built for the current
    ''' machine and model. Afterwards a PatternUtils pass over the same file supplies the feature
    ''' flags used in the summary text.
    ''' </summary>
    Public Sub OpenPatternFromFile(ByVal Path As String, Optional showFeatures As Boolean = False)
        ' Parsing happens before mOpening is set and outside the Try, so its exceptions reach the
        ' caller directly and the previous collections stay in place.
        myPattern = New PatternValsFromFile(Path, mMachine, mModel)

        Dim pattern_options As String = ""

        mOpening = True

        mForward = New PatternLoadScreens(MachineFunctions.Direction.Forward, Me, pattern_options)
        mReverse = New PatternLoadScreens(MachineFunctions.Direction.Reverse, Me, pattern_options)

        Try

            mId = myPattern.ID
            mPattern = myPattern.Pattern
            mNotes = myPattern.Notes
            mCleanOilBoth = myPattern.CleanOilBoth
            mSimultaneousSeparate = myPattern.SimultaneousSeparate
            ' Unlike OpenPattern, StartBrush is taken for every machine and model.
            mStartBrush = myPattern.StartBrush

            ' Uses the same EndCleaning range check and spray/buff branching as OpenPattern. The
            ' branch is chosen by the OilOnlyDust value being below 2 rather than by a raw slot.
            If myPattern.EndCleaning < 118 Or myPattern.EndCleaning > 750 Then
                mEndCleaning = 720
            Else
                mEndCleaning = myPattern.EndCleaning
            End If

            If myPattern.OilOnlyDust < 2 Then
                mOilOnlyDust = myPattern.OilOnlyDust
                mBuffMed = myPattern.BuffMed
                mBuffSlow = myPattern.BuffSlow
                If mBuffMed < 1 Then mBuffMed = 56
                If mBuffSlow < 2 Then mBuffSlow = 57
                mLastSpray = 45
                mSprayOn = 4
                mSprayOff = 30
            Else
                mLastSpray = myPattern.LastSpray
                mSprayOn = myPattern.SprayOn
                mSprayOff = myPattern.SprayOff
                mOilOnlyDust = 1
                mBuffMed = 56
                mBuffSlow = 57
            End If
            If mLastSpray < 20 Or mLastSpray > 57 Then mLastSpray = 45
            If mSprayOn < 3 Or mSprayOn > 15 Then mSprayOn = 7
            If mSprayOff < 20 Or mSprayOff > 45 Then mSprayOff = 25

            mFVPB = myPattern.FVPB
            mRVPB = myPattern.RVPB
            mTravel = myPattern.Travel
            mRTravel = myPattern.RTravel
            ' Up to 15 lines per direction, ending at the first empty speed. The defaults match
            ' OpenPattern: start 2, and stop 38 when the start is empty.
            For i = 0 To 14
                If myPattern.ForwardSpeed(i) = "" Then Exit For
                Dim start, stop1, loads, speed As Integer
                Dim endFoot As Single
                If myPattern.ForwardStartBoard(i) = "" Then
                    start = 2
                Else
                    start = myPattern.ForwardStartBoard(i)
                End If
                If myPattern.ForwardStartBoard(i) = "" Then
                    stop1 = 38
                Else
                    stop1 = myPattern.ForwardStopBoard(i)
                End If
                If myPattern.ForwardLoads(i) = "" Then
                    loads = 0
                Else
                    loads = myPattern.ForwardLoads(i)
                End If
                speed = myPattern.ForwardSpeed(i)
                endFoot = Math.Round(CDec(myPattern.ForwardEndfootage(i)), 1)
                If CDec(myPattern.ForwardEndfootage(i)) - Math.Truncate(CDec(myPattern.ForwardEndfootage(i))) > 0 And Me.mMathType = MachineFunctions.MathType.Old_Math Then
                    endFoot = Math.Round(CDec(myPattern.ForwardEndfootage(i)), 0)
                End If
                mForward.Add(start, stop1, loads, speed, endFoot)
            Next
            For i = 0 To 14
                If myPattern.ReverseSpeed(i) = "" Then Exit For
                Dim start, stop1, loads, speed As Integer
                Dim endFoot As Single
                If myPattern.ReverseStartBoard(i) = "" Then
                    start = 2
                Else
                    start = myPattern.ReverseStartBoard(i)
                End If
                If myPattern.ReverseStartBoard(i) = "" Then
                    stop1 = 38
                Else
                    stop1 = myPattern.ReverseStopBoard(i)
                End If
                If myPattern.ReverseLoads(i) = "" Then
                    loads = 0
                Else
                    loads = myPattern.ReverseLoads(i)
                End If
                speed = myPattern.ReverseSpeed(i)

                endFoot = Math.Round(CDec(myPattern.ReverseEndfootage(i)), 1)
                If CDec(myPattern.ReverseEndfootage(i)) - Math.Truncate(CDec(myPattern.ReverseEndfootage(i))) > 0 And Me.mMathType = MachineFunctions.MathType.Old_Math Then
                    endFoot = Math.Round(CDec(myPattern.ReverseEndfootage(i)), 0)
                End If
                mReverse.Add(start, stop1, loads, speed, endFoot)
            Next
            ' Writes each forward start board to the console.
            For i = 0 To mForward.Count - 1
                Console.WriteLine(mForward(i).Start)
            Next
            ' Copies the eleven points through the source object's default indexer, indices 0
            ' through 10.
            For i = 0 To 10
                mPoints(i) = myPattern(i)
            Next
            ' The extra settings are copied as given, with none of the empty-or-zero fallbacks
            ' that OpenPattern applies.
            mDistanceToEndOfLane = myPattern.DistanceToEndOfLane
            mNoOilNearFouline = myPattern.NoOilNearFouline
            mStartOil = myPattern.StartOil
            mStartCleaner = myPattern.StartCleaner
            mDropSqueegee = myPattern.DropSqueegee
            mDropDuster = myPattern.DropDuster
            mOpen1 = myPattern.Open1
            mLastCleanerSquirt = myPattern.LastCleanerSquirt
            mLiftDuster = myPattern.LiftDuster
            mStopDuster = myPattern.StopDuster
            mCleaningDistance = myPattern.CleaningDistance
            mBufferUpStopDelay = myPattern.BufferUpStopDelay
            mAdvanceBufferDrop = myPattern.AdvanceBufferDrop
            mVacuumOnLocation = myPattern.VacuumOnLocation
            mBackEndStripSpeedAdjustment = myPattern.BackEndStripSpeedAdjustment
            mOpen4 = myPattern.Open4
            mOpen5 = myPattern.Open5
            ' Drop-brush position is taken from AdvanceBufferDrop, the same value SaveAsTC writes
            ' to slot 255.
            mDropBrushInReverse = myPattern.AdvanceBufferDrop
        Catch ex As Exception
            MsgBox(ex.Message)
            mOpening = False
            Throw New Exception("Error Loading Pattern")
        End Try
        mFilePath = Path
        mOpening = False

        RaiseEvent PatternSettings()

        For index As Integer = 0 To mForward.Count - 1
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Forward, index, mForward(index).StartText, mForward(index).StopText, mForward(index).Loads, mForward(index).Speed)
        Next

        For index As Integer = 0 To mReverse.Count - 1
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Reverse, index, mReverse(index).StartText, mReverse(index).StopText, mReverse(index).Loads, mReverse(index).Speed)
        Next

        ' PatternUtils loads the same path a second time to read the pattern name and four feature
        ' flags.
        Dim patternUtils As PatternUtils = New PatternUtils

        patternUtils.LoadPattern(Path)

        Dim message As String

        ' Text is built only when showFeatures is True and at least one flag is set. With only
        ' IsDualTank set, it reads the name, " utilizes:", two line breaks, "-Dual conditioning
        ' tanks.", a blank line, and then the adjustment note.
        If (patternUtils.IsDualTank Or patternUtils.IsMultiMics Or patternUtils.IsReverseDropBrush Or patternUtils.IsVariableBuff) And showFeatures Then
            message = message + patternUtils.PatternName + " utilizes:" + vbNewLine + vbNewLine
            If patternUtils.IsMultiMics Then message = message + "-Variable microliter streams." + vbNewLine
            If patternUtils.IsVariableBuff Then message = message + "-Variable buffer speeds." + vbNewLine
            If patternUtils.IsDualTank Then message = message + "-Dual conditioning tanks." + vbNewLine
            If patternUtils.IsReverseDropBrush Then message = message + "-Reverse drop brush." + vbNewLine
            message = message + vbNewLine
            message = message + "Pattern adjustments may be required."
        End If

        ' Raised last, after all line events and after the feature check.
        RaiseEvent PatternOpened(myPattern)

    End Sub

    ''' <summary>
    ''' Replays the current settings and lines to listeners without reading any file. mOpening is
    ''' held True only while the events are raised, and PatternOpened passes myPattern as it stands.
    ''' </summary>
    Public Sub Reload()
        Dim index As Integer

        mOpening = True

        RaiseEvent PatternSettings()

        For index = 0 To mForward.Count - 1
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Forward, index, mForward(index).StartText, mForward(index).StopText, mForward(index).Loads, mForward(index).Speed)
        Next

        For index = 0 To mReverse.Count - 1
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Reverse, index, mReverse(index).StartText, mReverse(index).StopText, mReverse(index).Loads, mReverse(index).Speed)
        Next

        mOpening = False

        RaiseEvent PatternOpened(myPattern)

    End Sub

    ''' <summary>
    ''' Gives the same four setting names in the same order as GetPatternSystemSettings, with
    ''' constant values, so a grid can bind to either table.
    ''' </summary>
    Public Function GetPatternDefaultSystemSettings() As DataTable
        'Declare a table to store the values within this dataset
        Dim pattern_system_settings As DataTable = New DataTable("GridData")

        'Replicate the schema for the pattern settings
        With pattern_system_settings.Columns
            .Add("Setting", GetType(String))
            .Add("Value", GetType(Integer))
        End With

        'Create a temporary row to store the current cell
        Dim row As DataRow

        'Add a new cell to the pattern_setting table
        row = pattern_system_settings.NewRow

        'Populate the cell values
        row("Setting") = "Oil Volume"
        row("Value") = 50

        'Add the cell to the table
        pattern_system_settings.Rows.Add(row)

        'Add a new cell to the pattern_setting table
        row = pattern_system_settings.NewRow

        'Populate the cell values
        row("Setting") = "Forward Distance"
        row("Value") = 40

        'Add the cell to the table
        pattern_system_settings.Rows.Add(row)

        'Add a new cell to the pattern_setting table
        row = pattern_system_settings.NewRow

        'Populate the cell values
        row("Setting") = "Start Brush"
        row("Value") = 9

        'Add the cell to the table
        pattern_system_settings.Rows.Add(row)

        'Add a new cell to the pattern_setting table
        row = pattern_system_settings.NewRow

        'Populate the cell values
        row("Setting") = "Drop Brush"
        row("Value") = 40

        'Add the cell to the table
        pattern_system_settings.Rows.Add(row)

        'Return the table
        Return pattern_system_settings

    End Function

    ''' <summary>
    ''' Values come from myPattern, the last object loaded by OpenPatternFromFile, not from this
    ''' object's fields, so later edits are not reflected. If myPattern is Nothing, reading its
    ''' members throws NullReferenceException.
    ''' </summary>
    Public Function GetPatternSystemSettings() As DataTable
        'Declare a table to store the values within this dataset
        Dim pattern_system_settings As DataTable = New DataTable("GridData")

        'Replicate the schema for the pattern settings
        With pattern_system_settings.Columns
            .Add("Setting", GetType(String))
            .Add("Value", GetType(Integer))
        End With

        'Create a temporary row to store the current cell
        Dim row As DataRow

        'Add a new cell to the pattern_setting table
        row = pattern_system_settings.NewRow

        'Populate the cell values
        row("Setting") = "Oil Volume"
        ' Oil Volume is taken from FVPB and Forward Distance from Travel. The Value column is
        ' Integer, so each value is converted on assignment.
        row("Value") = myPattern.FVPB

        'Add the cell to the table
        pattern_system_settings.Rows.Add(row)

        'Add a new cell to the pattern_setting table
        row = pattern_system_settings.NewRow

        'Populate the cell values
        row("Setting") = "Forward Distance"
        row("Value") = myPattern.Travel

        'Add the cell to the table
        pattern_system_settings.Rows.Add(row)

        'Add a new cell to the pattern_setting table
        row = pattern_system_settings.NewRow

        'Populate the cell values
        row("Setting") = "Start Brush"
        row("Value") = myPattern.StartBrush

        'Add the cell to the table
        pattern_system_settings.Rows.Add(row)

        'Add a new cell to the pattern_setting table
        row = pattern_system_settings.NewRow

        'Populate the cell values
        row("Setting") = "Drop Brush"
        row("Value") = myPattern.DropBrushInReverse

        'Add the cell to the table
        pattern_system_settings.Rows.Add(row)

        'Return the table
        Return pattern_system_settings

    End Function

    ''' <summary>
    ''' Builds one row per line for the requested direction. Any direction other than Forward or
    ''' Reverse returns the empty table with only the schema.
    ''' </summary>
    Public Function GetLoadScreen(ByVal direction As MachineFunctions.Direction) As DataTable
        Dim load_screen As DataTable = New DataTable("GridData")

        'Configure the table schema to reflect the load screen columns
        With load_screen.Columns
            .Add("Start", GetType(String))
            .Add("Stop", GetType(String))
            .Add("Loads", GetType(Integer))
            .Add("Speed", GetType(Integer))
            .Add("Crossed", GetType(Integer))
            .Add("StartF", GetType(Single))
            .Add("EndF", GetType(Single))
            .Add("Feet", GetType(Single))
            .Add("T_Oil", GetType(Integer))
        End With

        'Populate the loads screen

        Select Case (direction)
            Case MachineFunctions.Direction.Forward

                For i = 0 To mForward.Count - 1

                    Dim row As DataRow = load_screen.NewRow

                    ' Start and Stop hold the text forms of the boards, not the numeric Start and
                    ' Stop used by the ratio functions.
                    row("Start") = mForward(i).StartText
                    row("Stop") = mForward(i).StopText
                    row("Loads") = mForward(i).Loads
                    row("Speed") = mForward(i).Speed
                    row("Crossed") = mForward(i).Crossed
                    ' FormatNumber returns text rounded to two decimals, which the Single column
                    ' converts back. A footage of 12.345 is stored as 12.35. Forwards(i) is the
                    ' same object as mForward(i).
                    row("StartF") = FormatNumber(Forwards(i).StartFootage, 2)
                    row("EndF") = FormatNumber(Forwards(i).EndFootage, 2)
                    row("Feet") = mForward(i).FeetTravel
                    row("T_Oil") = mForward(i).TotalOil

                    load_screen.Rows.Add(row)

                Next i

            Case MachineFunctions.Direction.Reverse

                For i = 0 To mReverse.Count - 1

                    Dim row As DataRow = load_screen.NewRow

                    row("Start") = mReverse(i).StartText
                    row("Stop") = mReverse(i).StopText
                    row("Loads") = mReverse(i).Loads
                    row("Speed") = mReverse(i).Speed
                    row("Crossed") = mReverse(i).Crossed
                    row("StartF") = FormatNumber(mReverse(i).StartFootage, 2)
                    row("EndF") = FormatNumber(mReverse(i).EndFootage, 2)
                    row("Feet") = mReverse(i).FeetTravel
                    row("T_Oil") = mReverse(i).TotalOil

                    load_screen.Rows.Add(row)

                Next i

        End Select

        'Return the load screen
        Return load_screen

    End Function

    ''' <summary>
    ''' Builds per-board oil totals for boards 0 to 39 from both directions. It averages them into
    ''' eight arrow zones and six five-board track groups, then returns ratios of the centre values
    ''' to the others as two tables. A line whose board range goes past 39 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Function GetPatternRatios() As DataSet

        'Declare arrays to retain accumulative loads
        Dim combined_total_oil(39) As Single
        Dim reverse_loads(39) As Single

        ' Every board from Start to Stop gets FVPB times Loads; a zero-load line adds nothing. For
        ' example, boards 10–15 with Loads 3 and FVPB 50 add 150 to each of boards 10 through 15.
        For Each screen As LoadScreen In Forwards

            Dim speed = FVPB

            For line = screen.Start To screen.Stop

                combined_total_oil(line) += speed * screen.Loads

            Next

        Next

        ' Zero-load reverse lines are skipped, and the rest are weighted by FVPB as well.
        For Each screen As LoadScreen In Reverses

            If screen.Loads <> 0 Then

                Dim speed = FVPB

                For line = screen.Start To screen.Stop

                    reverse_loads(line) += speed * screen.Loads

                Next
            End If

        Next

        ' Zone averages divide by the number of boards in each zone: 2–5 by 4, 6–10 by 5, and
        ' 11–15 by 5. Board 20 is split in half between the two centre zones (16–19 and 21–24), so
        ' each of those divides by 4.5. Then 25–29 and 30–34 divide by 5, and 35–38 by 4. With 100
        ' on every board, every zone averages 100.
        Dim fourxtwo As Double = (combined_total_oil(2) + combined_total_oil(3) + combined_total_oil(4) + combined_total_oil(5) + _
                        reverse_loads(2) + reverse_loads(3) + reverse_loads(4) + reverse_loads(5)) / 4
        Dim fivextwo As Double = (combined_total_oil(6) + combined_total_oil(7) + combined_total_oil(8) + combined_total_oil(9) + _
                        combined_total_oil(10) + reverse_loads(6) + reverse_loads(7) + reverse_loads(8) + reverse_loads(9) + _
                        reverse_loads(10)) / 5
        Dim sixxtwo As Double = (combined_total_oil(11) + combined_total_oil(12) + combined_total_oil(13) + combined_total_oil(14) + _
                        combined_total_oil(15) + reverse_loads(11) + reverse_loads(12) + reverse_loads(13) + reverse_loads(14) + _
                        reverse_loads(15)) / 5
        Dim sevenxtwo As Double = (combined_total_oil(16) + combined_total_oil(17) + combined_total_oil(18) + combined_total_oil(19) + _
                        combined_total_oil(20) / 2 + reverse_loads(16) + reverse_loads(17) + reverse_loads(18) + _
                        reverse_loads(19) + reverse_loads(20) / 2) / 4.5
        Dim threexsix As Double = (combined_total_oil(21) + combined_total_oil(22) + combined_total_oil(23) + combined_total_oil(24) + _
                        combined_total_oil(20) / 2 + reverse_loads(21) + reverse_loads(22) + reverse_loads(23) + _
                        reverse_loads(24) + reverse_loads(20) / 2) / 4.5
        Dim threextw As Double = (combined_total_oil(25) + combined_total_oil(26) + combined_total_oil(27) + combined_total_oil(28) + _
                        combined_total_oil(29) + reverse_loads(25) + reverse_loads(26) + reverse_loads(27) + reverse_loads(28) + _
                        reverse_loads(29)) / 5
        Dim sixxthree As Double = (combined_total_oil(30) + combined_total_oil(31) + combined_total_oil(32) + combined_total_oil(33) + _
                        combined_total_oil(34) + reverse_loads(30) + reverse_loads(31) + reverse_loads(32) + reverse_loads(33) + _
                        reverse_loads(34)) / 5
        Dim twoxsix As Double = (combined_total_oil(35) + combined_total_oil(36) + combined_total_oil(37) + combined_total_oil(38) + _
                        reverse_loads(35) + reverse_loads(36) + reverse_loads(37) + reverse_loads(38)) / 4

        ' The centre group is the sum of boards 18–22. The six comparison groups are boards 3–7,
        ' 8–12, 13–17, 23–27, 28–32 and 33–37, summed rather than averaged.
        Dim hundred_twenty As Double = combined_total_oil(18) + combined_total_oil(19) + combined_total_oil(20) + _
                            combined_total_oil(21) + combined_total_oil(22) + reverse_loads(18) + reverse_loads(19) + _
                            reverse_loads(20) + reverse_loads(21) + reverse_loads(22)

        Dim ninety_six As Double = combined_total_oil(3) + combined_total_oil(4) + combined_total_oil(5) + combined_total_oil(6) + _
                        combined_total_oil(7) + reverse_loads(3) + reverse_loads(4) + reverse_loads(5) + reverse_loads(6) + _
                        reverse_loads(7)

        Dim two_HundredFive As Double = combined_total_oil(8) + combined_total_oil(9) + combined_total_oil(10) + combined_total_oil(11) + _
                        combined_total_oil(12) + reverse_loads(8) + reverse_loads(9) + reverse_loads(10) + reverse_loads(11) + _
                        reverse_loads(12)

        Dim two_HundredSeventTwo As Double = combined_total_oil(13) + combined_total_oil(14) + combined_total_oil(15) + _
                            combined_total_oil(16) + combined_total_oil(17) + reverse_loads(13) + reverse_loads(14) + _
                            reverse_loads(15) + reverse_loads(16) + reverse_loads(17)

        Dim two_HundredFourty As Double = combined_total_oil(23) + combined_total_oil(24) + combined_total_oil(25) + _
                        combined_total_oil(26) + combined_total_oil(27) + reverse_loads(23) + reverse_loads(24) + _
                        reverse_loads(25) + reverse_loads(26) + reverse_loads(27)
        Dim two_HundredEighty As Double = combined_total_oil(28) + combined_total_oil(29) + combined_total_oil(30) + _
                        combined_total_oil(31) + combined_total_oil(32) + reverse_loads(28) + reverse_loads(29) + _
                        reverse_loads(30) + reverse_loads(31) + reverse_loads(32)
        Dim two_HundredSeventy_Four As Double = combined_total_oil(33) + combined_total_oil(34) + combined_total_oil(35) + _
                        combined_total_oil(36) + combined_total_oil(37) + reverse_loads(33) + reverse_loads(34) + _
                        reverse_loads(35) + reverse_loads(36) + reverse_loads(37)

        ' Each ratio is the centre sum over one group. Double division by zero does not throw; it
        ' yields Infinity or NaN, which then flows into the tables.
        Dim two_HundredHundredThree As Double = hundred_twenty / ninety_six
        Dim two_HundredHundredFour As Double = hundred_twenty / two_HundredFive
        Dim two_HundredHundredFive As Double = hundred_twenty / two_HundredSeventTwo
        Dim two_HundredHundredSix As Double = hundred_twenty / two_HundredFourty
        Dim two_HundredHundredSeven As Double = hundred_twenty / two_HundredEighty
        Dim two_HundredHundredEight As Double = hundred_twenty / two_HundredSeventy_Four

        ' The left-centre zone is compared with the three left zones and with the right-centre
        ' zone. The right-centre zone is compared with the left-centre zone and the three right
        ' zones. With uniform boards every ratio is 1.
        Dim sevenxtwoa = sevenxtwo / fourxtwo
        Dim sevenxtwob = sevenxtwo / fivextwo
        Dim sevenxtwoc = sevenxtwo / sixxtwo
        Dim sevenxtwod = sevenxtwo / threexsix
        Dim threexsevenA = threexsix / sevenxtwo
        Dim threexseveb = threexsix / threextw
        Dim threexsevec = threexsix / sixxthree
        Dim threexsev = threexsix / twoxsix

        Dim DataSet As DataSet = New DataSet()
        DataSet.Tables.Add("ArrowZone")
        DataSet.Tables.Add("TrackZone")

        Dim ArrowZone As DataTable = DataSet.Tables("ArrowZone")
        ArrowZone.Columns.Add("Description", GetType(String))
        ArrowZone.Columns.Add("2-5L:16L-20", GetType(String))
        ArrowZone.Columns.Add("6-10L:16:-20", GetType(String))
        ArrowZone.Columns.Add("11-15L:16L-20", GetType(String))
        ArrowZone.Columns.Add("16L-20:20-16R", GetType(String))
        ArrowZone.Columns.Add("20-16R:16L-20", GetType(String))
        ArrowZone.Columns.Add("20-16R:15-11R", GetType(String))
        ArrowZone.Columns.Add("20-16R:10-6R", GetType(String))
        ArrowZone.Columns.Add("20-16R:5-2R", GetType(String))

        Dim TrackZone As DataTable = DataSet.Tables("TrackZone")
        TrackZone.Columns.Add("Description", GetType(String))
        TrackZone.Columns.Add("3L-7L:18L-18R", GetType(String))
        TrackZone.Columns.Add("8L-12L:18L-18R", GetType(String))
        TrackZone.Columns.Add("13L-17L:18L-18R", GetType(String))
        TrackZone.Columns.Add("18L-18R:17R-13R", GetType(String))
        TrackZone.Columns.Add("18L-18R:12R-8R", GetType(String))
        TrackZone.Columns.Add("18L-18R:7R-3R", GetType(String))

        ' The first ArrowZone row holds the raw zone averages as unformatted text. The second
        ' holds the ratios to two decimals, under the same column names.
        Dim ArrowZoneRow As DataRow = DataSet.Tables("ArrowZone").NewRow
        ArrowZoneRow("Description") = ""
        ArrowZoneRow("2-5L:16L-20") = fourxtwo.ToString
        ArrowZoneRow("6-10L:16:-20") = fivextwo.ToString
        ArrowZoneRow("11-15L:16L-20") = sixxtwo.ToString
        ArrowZoneRow("16L-20:20-16R") = sevenxtwo.ToString
        ArrowZoneRow("20-16R:16L-20") = threexsix.ToString
        ArrowZoneRow("20-16R:15-11R") = threextw.ToString
        ArrowZoneRow("20-16R:10-6R") = sixxthree.ToString
        ArrowZoneRow("20-16R:5-2R") = twoxsix.ToString
        DataSet.Tables("ArrowZone").Rows.Add(ArrowZoneRow)

        ArrowZoneRow = DataSet.Tables("ArrowZone").NewRow
        ArrowZoneRow("Description") = "Zone Ratio"
        ArrowZoneRow("2-5L:16L-20") = FormatNumber(sevenxtwoa.ToString, 2)
        ArrowZoneRow("6-10L:16:-20") = FormatNumber(sevenxtwob.ToString, 2)
        ArrowZoneRow("11-15L:16L-20") = FormatNumber(sevenxtwoc.ToString, 2)
        ArrowZoneRow("16L-20:20-16R") = FormatNumber(sevenxtwod.ToString, 2)
        ArrowZoneRow("20-16R:16L-20") = FormatNumber(threexsevenA.ToString, 2)
        ArrowZoneRow("20-16R:15-11R") = FormatNumber(threexseveb.ToString, 2)
        ArrowZoneRow("20-16R:10-6R") = FormatNumber(threexsevec.ToString, 2)
        ArrowZoneRow("20-16R:5-2R") = FormatNumber(threexsev.ToString, 2)
        DataSet.Tables("ArrowZone").Rows.Add(ArrowZoneRow)

        ' The first TrackZone row holds text labels only. The second holds the track ratios to two
        ' decimals.
        Dim TrackZoneRow As DataRow = DataSet.Tables("TrackZone").NewRow
        TrackZoneRow("Description") = ""
        TrackZoneRow("3L-7L:18L-18R") = "Outside Track: Middle"
        TrackZoneRow("8L-12L:18L-18R") = "Middle Track: Middle"
        TrackZoneRow("13L-17L:18L-18R") = "Inside Track: Middle"
        TrackZoneRow("18L-18R:17R-13R") = "Middle: Inside Track"
        TrackZoneRow("18L-18R:12R-8R") = "Middle: Middle Track"
        TrackZoneRow("18L-18R:7R-3R") = "Middle: Outside Track"
        DataSet.Tables("TrackZone").Rows.Add(TrackZoneRow)

        TrackZoneRow = DataSet.Tables("TrackZone").NewRow
        TrackZoneRow("Description") = "Track Zone Ratio"
        TrackZoneRow("3L-7L:18L-18R") = FormatNumber(two_HundredHundredThree, 2)
        TrackZoneRow("8L-12L:18L-18R") = FormatNumber(two_HundredHundredFour, 2)
        TrackZoneRow("13L-17L:18L-18R") = FormatNumber(two_HundredHundredFive, 2)
        TrackZoneRow("18L-18R:17R-13R") = FormatNumber(two_HundredHundredSix, 2)
        TrackZoneRow("18L-18R:12R-8R") = FormatNumber(two_HundredHundredSeven, 2)
        TrackZoneRow("18L-18R:7R-3R") = FormatNumber(two_HundredHundredEight, 2)
        DataSet.Tables("TrackZone").Rows.Add(TrackZoneRow)

        Return DataSet
    End Function

    ''' <summary>
    ''' Builds the same per-board totals as GetPatternRatios, skipping zero-load lines in both
    ''' directions. It divides board 20's total by board 2's and by board 38's and returns the
    ''' larger, rounded to two decimals. Board 20 = 300, board 2 = 100 and board 38 = 150 give 3.00
    ''' versus 2.00, so it returns 3.
    ''' </summary>
    Public Function GetRatio() As Single
        Dim combined_total_oil(39) As Single
        Dim reverse_loads(39) As Single
        Dim fontColor(39) As Single
        Dim lineColor(39) As String
        For index = 1 To 39
            fontColor(index) = index
        Next
        For Each screen As LoadScreen In Forwards
            If screen.Loads <> 0 Then
                Dim speed = FVPB
                For index = screen.Start To screen.Stop
                    combined_total_oil(index) += speed * screen.Loads
                Next
            End If
        Next
        For Each screen As LoadScreen In Reverses
            If screen.Loads <> 0 Then
                Dim speed = FVPB
                For index = screen.Start To screen.Stop
                    reverse_loads(index) += speed * screen.Loads
                Next
            End If
        Next
        Dim sixxtwo = combined_total_oil(20) + reverse_loads(20)
        Dim tempRatio As Single
        tempRatio = FormatNumber(sixxtwo / (combined_total_oil(2) + reverse_loads(2)), 2)
        If FormatNumber(sixxtwo / (combined_total_oil(38) + reverse_loads(38)), 2) > tempRatio Then
            tempRatio = FormatNumber(sixxtwo / (combined_total_oil(38) + reverse_loads(38)), 2)
        End If
        Return tempRatio
    End Function

    ''' <summary>
    ''' Returns a 2-by-n array with one column per loaded forward line whose board range includes
    ''' board. Row 0 holds the rounded start footage and row 1 the rounded end footage. With no
    ''' match it still returns one column holding 0 and 0.
    ''' </summary>
    Public Function GetForwardArea(ByVal board As Integer) As Single(,)
        Dim result(1, 0) As Single
        Dim FootageCount As Integer
        For index As Integer = 0 To mForward.Count - 1
            If Forwards(index).Loads <> 0 And board >= Forwards(index).Start And board <= Forwards(index).Stop Then
                ' ReDim Preserve can only grow the last dimension, which is why the footage pairs
                ' are stored column-wise.
                ReDim Preserve result(1, FootageCount)
                result(0, FootageCount) = Math.Round(Forwards(index).StartFootage)
                result(1, FootageCount) = Math.Round(Forwards(index).EndFootage)
                FootageCount += 1
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Same shape as GetForwardArea for reverse lines, with the end footage taken as an absolute
    ''' value before rounding.
    ''' </summary>
    Public Function GetReverseArea(ByVal board As Integer) As Single(,)
        Dim result(1, 0) As Single
        Dim FootageCount As Integer
        For index As Integer = 0 To mReverse.Count - 1
            If Reverses(index).Loads <> 0 And board >= Reverses(index).Start And board <= Reverses(index).Stop Then
                ReDim Preserve result(1, FootageCount)
                result(0, FootageCount) = Math.Round(Reverses(index).StartFootage)
                result(1, FootageCount) = Math.Round(Math.Abs(Reverses(index).EndFootage))
                FootageCount += 1
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' For every pair of a forward entry and a reverse entry, row 1 is turned into the difference
    ''' start minus end. A pair is kept unless both of one side's values exceed the other side's
    ''' start. Forward 30–40 with reverse 30–20 gives fStart 30, fEnd -10, rStart 30 and rEnd 10.
    ''' That pair is kept and produces the entry (30, 30 - 10 = 20).
    ''' </summary>
    Public Function GetCombinedArea(ByVal board As Integer) As Single(,)
        Dim forwards(,) As Single = GetForwardArea(board)
        Dim fStart, fEnd As Single
        Dim reverses(,) As Single = GetReverseArea(board)
        Dim rStart, rEnd As Single
        Dim result(1, 0) As Single
        Dim FootageCount As Integer


        For index As Integer = 0 To forwards.GetUpperBound(1)
            fStart = forwards(0, index)
            fEnd = forwards(0, index) - forwards(1, index)
            For index2 As Integer = 0 To reverses.GetUpperBound(1)
                rStart = reverses(0, index2)
                rEnd = reverses(0, index2) - reverses(1, index2)

                ' When fStart is at least rStart, the entry starts at rStart and row 1 is rStart
                ' minus the larger of fEnd and rEnd. Otherwise it starts at fStart and row 1 is
                ' the larger of fEnd and rEnd itself.
                If Not ((fStart > rStart And fEnd > rStart) Or (rStart > fStart And rEnd > fStart)) Then
                    If fStart >= rStart Then
                        ReDim Preserve result(1, FootageCount)
                        result(0, FootageCount) = rStart
                        If fEnd <= rEnd Then
                            result(1, FootageCount) = rStart - rEnd
                        Else
                            result(1, FootageCount) = rStart - fEnd
                        End If
                        FootageCount += 1
                    Else
                        ReDim Preserve result(1, FootageCount)
                        result(0, FootageCount) = fStart
                        If fEnd <= rEnd Then
                            result(1, FootageCount) = rEnd
                        Else
                            result(1, FootageCount) = fEnd
                        End If
                        FootageCount += 1
                    End If
                End If
            Next

        Next

        Return result
    End Function

    ''' <summary>
    ''' Adds 0.05 so that a line ending at 12.0 still covers a feet value of 12 in GetGraph, since
    ''' 12.05 is greater than 12.
    ''' </summary>
    Public Function RoundUp(ByVal num As Single) As Single
        Return CSng(num + 0.05)
    End Function

    ''' <summary>
    ''' Returns 0 when no line covers the board at this footage, 1 for a forward line, 2 for a
    ''' reverse line and 3 for both. For example, forward 0–10.0 over boards 5–15 gives 1 at feet 10
    ''' and board 7, and reverse 40–20 over boards 1–39 adds 2, for 3.
    ''' </summary>
    Public Function GetGraph(ByVal board As Integer, ByVal feet As Integer) As Integer
        Dim ArrowStatus As Integer
        For index As Integer = 0 To mForward.Count - 1
            ' A forward line covers feet when it is loaded, starts at or before feet, and ends,
            ' plus 0.05, after feet. The first forward line that starts beyond feet ends the
            ' forward search.
            If Forwards(index).Loads <> 0 And Forwards(index).StartFootage <= feet And RoundUp(Forwards(index).EndFootage) > feet Then
                If board >= Forwards(index).Start And board <= Forwards(index).Stop Then
                    ArrowStatus += 1
                    Exit For
                End If
                Continue For
            ElseIf Forwards(index).StartFootage > feet Then
                Exit For
            Else
                Continue For
            End If
        Next
        For index As Integer = 0 To mReverse.Count - 1
            ' A reverse line covers feet when its rounded start is at or above feet and its end is
            ' at or below it. The search stops at the first line whose rounded end is below feet.
            If Reverses(index).Loads <> 0 And Math.Round(Reverses(index).StartFootage) >= feet And Reverses(index).EndFootage <= feet Then
                If board >= Reverses(index).Start And board <= Reverses(index).Stop Then
                    ArrowStatus += 2
                    Exit For
                End If
                Continue For
            ElseIf Math.Round(Reverses(index).EndFootage) < feet Then
                Exit For
            Else
                Continue For
            End If
        Next
        Return ArrowStatus
    End Function

    ''' <summary>
    ''' Forwards the change with Direction.Forward added, unless a load or Reload is in progress.
    ''' </summary>
    Private Sub mForward_FieldChanged(ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean) Handles mForward.FieldChanged

        If mOpening = True Then Return
        RaiseEvent FieldChanged(MachineFunctions.Direction.Forward, index, errors, lockStop, lockLoads, lockSpeeds, lockFootage, NextLine)

    End Sub

    Private Sub mForward_ItemRemoved(ByVal index As Integer) Handles mForward.ItemRemoved

        If mOpening = True Then Return
        RaiseEvent ItemRemoved(MachineFunctions.Direction.Forward, index)

    End Sub

    Private Sub mReverse_FieldChanged(ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean) Handles mReverse.FieldChanged

        If mOpening = True Then Return
        RaiseEvent FieldChanged(MachineFunctions.Direction.Reverse, index, errors, lockStop, lockLoads, lockSpeeds, lockFootage, NextLine)

    End Sub

    ''' <summary>
    ''' ItemRemoved from the reverse collection is also raised by the trimming in
    ''' CheckForwardsAndReverse when Travel changes.
    ''' </summary>
    Private Sub mReverse_ItemRemoved(ByVal index As Integer) Handles mReverse.ItemRemoved

        If mOpening = True Then Return
        RaiseEvent ItemRemoved(MachineFunctions.Direction.Reverse, index)

    End Sub

    ''' <summary>
    ''' Returns "" when nothing is wrong; otherwise messages are joined by vbLf. An empty name plus
    ''' a forward list ending at 38 with travel 40 returns "Pattern must have a name", vbLf,
    ''' "Forward loads are incomplete".
    ''' </summary>
    Public Function Validate() As String
        Dim return_value As String = ""

        If mPattern = "" Then return_value = return_value & "Pattern must have a name"
        ' If either collection is empty, a single combined message is added and the end-footage
        ' checks are skipped. Otherwise the last forward line must end exactly at mTravel and the
        ' last reverse line exactly at 0.
        If mForward.Count = 0 Or mReverse.Count = 0 Then
            If return_value <> "" Then return_value = return_value & vbLf
            return_value = return_value & "Loads are incomplete"
        Else
            If mForward.Item(mForward.Count - 1).EndFootage <> mTravel Then
                If return_value <> "" Then return_value = return_value & vbLf
                return_value = return_value & "Forward loads are incomplete"
            End If
            If mReverse.Item(mReverse.Count - 1).EndFootage <> 0 Then
                If return_value <> "" Then return_value = return_value & vbLf
                return_value = return_value & "Reverse loads are incomplete"
            End If
        End If

        If mIsBase = True And (mCRatio = "" Or mCSurface = "" Or mCMachine = "" Or mCConditioner = "" Or mCDistance = "") Then
            If return_value <> "" Then return_value = return_value & vbLf
            return_value = return_value & "Base pattern description incomplete"
        End If
        Return return_value
    End Function

    ''' <summary>
    ''' Not gated by mOpening, so errors reported while lines are added during a load still reach
    ''' listeners.
    ''' </summary>
    Private Sub mForward_LoadError(ByVal description As String, ByVal index As Integer, ByVal code As Integer) Handles mForward.LoadError
        RaiseEvent LoadError(description, index, code)
    End Sub

End Class
End Namespace
