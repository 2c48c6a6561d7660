' Holds one lane-machine oil pattern: scalar machine settings, a forward and a reverse list of
' load rows, and eleven point values. It moves them to and from text files with one value per
' line. SaveAs and SaveAsTC write a fixed slot layout of 238 or 256 lines, and OpenPattern reads
' it back, applying defaults and range clamps; OpenPatternFromFile copies the same values from an
' already parsed PatternValsFromFile instead. Both loaders set mOpening so row changes from the
' rebuilt collections are not relayed, then raise PatternSettings followed by one PatternOpenLines
' per row. Setting Travel trims rows that no longer fit, and the remaining functions derive
' totals, zone ratios, per-board footage areas and graph codes from the two row lists.
Option Explicit On
Imports System.IO
Imports MachineFunctions
Imports MachineFunctions.Machine
Imports MachineFunctions.MachineAndModel

'4/20/13 added a function to get the area of a full sweep
Public Class Pattern
  ''' <summary>
  ''' Machine and model are consulted by OpenPattern when deciding whether slot 5 is read, and are
  ''' handed to PatternValsFromFile by OpenPatternFromFile.
  ''' </summary>
  Private mMachine As Machine 'Current Machine loaded into program
  Private mModel As MachineAndModel 'Current model loaded
  ''' <summary>
  ''' Both row lists are declared WithEvents, so the relay handlers at the end of the class follow
  ''' whichever collection the field currently holds, including the new ones each loader assigns.
  ''' </summary>
  Private WithEvents mReverse As Jalmeria.PatternLoadScreens
  Private WithEvents mForward As Jalmeria.PatternLoadScreens
  Private mId As Long
  Private mIsBase As Boolean
  Private mBase As String
  Private mPattern As String
  Private mNotes As String
  ''' <summary>
  ''' These initializers last only until a file is loaded. OpenPattern swaps a missing or zero entry
  ''' for its own default, which for some fields differs from the initializer: end of lane 716
  ''' instead of 727, no-oil 30 instead of 20, drop squeegee 190 instead of 195, vacuum 50 instead
  ''' of 550, and advance buffer drop becomes the travel.
  ''' </summary>
  Private mCleanOilBoth As Integer = 0
  Private mDistanceToEndOfLane As Integer = 727
  Private mNoOilNearFouline As Integer = 20
  Private mStartOil As Integer = 135
  Private mStartCleaner As Integer = 200
  Private mDropSqueegee As Integer = 195
  Private mDropDuster As Integer = 190
  Private mLastCleanerSquirt As Integer = 50
  Private mLiftDuster As Integer = 0
  Private mStopDuster As Integer = 12
  Private mBufferUpStopDelay As Integer = 6
  Private mAdvanceBufferDrop As Integer = 11
  Private mVacuumOnLocation As Integer = 550

  ''' <summary>
  ''' Open1, Open4 and Open5 are stored in slots 244, 253 and 254 of a SaveAsTC file and get no
  ''' default substitution when loaded.
  ''' </summary>
  Private mOpen1 As Integer

  ''' <summary>
  ''' Slot 248; OpenPattern uses 716 when the entry is empty or zero.
  ''' </summary>
  Private mCleaningDistance As Integer

  ''' <summary>
  ''' Slot 252; OpenPattern uses 4552 when the entry is empty or zero.
  ''' </summary>
  Private mBackEndStripSpeedAdjustment As Integer

  Private mOpen4 As Integer

  Private mOpen5 As Integer


  Private mSimultaneousSeparate As Integer
  Private mStartCleaning As Integer 'cleaning section (Not just brush)
  Private mStartBrush As Integer
  Private mDropBrushInReverse As Integer
  Private mEndCleaning As Integer  'both sections
  Private mOilOnlyDust As Integer
  Private mBuffMed As Integer
  Private mBuffSlow As Integer
  Private mSprayOff As Integer
  Private mSprayOn As Integer
  Private mLastSpray As Integer
  ''' <summary>
  ''' FVPB, RVPB, Travel and RTravel start at -1 in the constructor, and AllowForward needs Travel
  ''' and FVPB above zero.
  ''' </summary>
  Private mFVPB As Integer
  Private mRVPB As Integer
  Private mTravel As Integer
  Private mRTravel As Integer

  ''' <summary>
  ''' When this is Old_Math, both loaders round any fractional end footage to whole feet.
  ''' </summary>
  Private mMathType As MathType
  ''' <summary>
  ''' Set by SaveAs, SaveAsTC and a successful OpenPattern, and read back through Path.
  ''' </summary>
  Private mFilePath As String
  Private mLoading As Boolean
  Private mLaneMachine As MachineFunctions.MachineAndModel
  Private mFLastIndex As Integer
  Private mRLastIndex As Integer
  ''' <summary>
  ''' Values parsed by the last OpenPatternFromFile call. GetPatternSystemSettings and Reload read
  ''' them, and OpenPattern leaves them unchanged.
  ''' </summary>
  Private myPattern As PatternValsFromFile

#Region "Events"
  ''' <summary>
  ''' Relayed from the forward collection's LoadError, even while a load is running.
  ''' </summary>
  Public Event LoadError(ByVal description As String, ByVal index As Integer, ByVal code As Integer)
  ''' <summary>
  ''' FieldChanged and ItemRemoved carry the direction of the collection that raised them and are
  ''' passed on only while mOpening is False.
  ''' </summary>
  Public Event FieldChanged(ByVal direction As MachineFunctions.Direction, ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean)
  Public Event ItemRemoved(ByVal direction As MachineFunctions.Direction, ByVal index As Integer)
  ''' <summary>
  ''' After a load or Reload, PatternSettings comes first, then PatternOpenLines once per row, with
  ''' all forward rows before any reverse row.
  ''' </summary>
  Public Event PatternSettings()
  Public Event PatternOpenLines(ByVal direction As MachineFunctions.Direction, ByVal index As Integer, ByVal startBoard As String, ByVal stopBoard As String, ByVal loads As String, ByVal speed As String)
  ''' <summary>
  ''' Raised by OpenPatternFromFile and Reload with the current myPattern.
  ''' </summary>
  Public Event PatternOpened(ByVal Pattern As PatternValsFromFile)
#End Region

  Private mCRatio As String
  Private mCSurface As String
  Private mCMachine As String
  Private mCConditioner As String
  Private mCDistance As String
  ''' <summary>
  ''' True while a loader or Reload rebuilds or replays rows. The four relay handlers check it so
  ''' that rows added by the loaders are not reported as user edits.
  ''' </summary>
  Private mOpening As Boolean
  ''' <summary>
  ''' Both dates are reset to Now by the constructor, and no setter exists for either.
  ''' </summary>
  Private mCreated As Date = New Date()
  Private mUpdated As Date = New Date()

  Private mCustomerId As Long
  Private mPatternNotes As New Jalmeria.PatternNotes

  Private mIsDesign As Boolean

  ''' <summary>
  ''' Start Point for all steps
  ''' </summary>
  Public Sub New()
    Dim cTempMachine As String = ""
    ' Defaults match what the loaders fall back to: EndCleaning 720, OilOnlyDust 1, BuffMed 56 and
    ' BuffSlow 57. LastSpray 45, SprayOn 4 and SprayOff 30 are the values the loaders set when a
    ' file carries dust and buff settings.
    mId = -1
    mCreated = Date.Now
    mUpdated = Date.Now
    Me.Pattern = ""
    mNotes = ""
    Me.CleanOilBoth = 3
    mSimultaneousSeparate = 1
    Me.StartCleaning = 0
    mEndCleaning = 720
    Me.OilOnlyDust = 1
    mBuffMed = 56
    mBuffSlow = 57
    mLastSpray = 45
    mSprayOn = 4
    mSprayOff = 30
    ' Travel is set through its field rather than the property, so CheckForwardsAndReverse does
    ' not run before the two collections exist.
    Me.FVPB = -1

    mRVPB = -1
    mTravel = -1
    mRTravel = -1

    mCRatio = ""
    mCSurface = ""
    mCMachine = ""
    mCConditioner = ""
    mCDistance = ""
    ' Both row lists start empty and receive this pattern as owner; each loader replaces them with
    ' fresh collections.
    mForward = New Jalmeria.PatternLoadScreens(Direction.Forward, Me, cTempMachine)
    mReverse = New Jalmeria.PatternLoadScreens(Direction.Reverse, Me, cTempMachine)

  End Sub
  <Serializable()>
  Private Class Criteria
    Public Path As String
    Public MathType As MathType
    Public Sub New()
    End Sub
    Public Sub New(ByVal mathType As MathType)
      Me.MathType = mathType
    End Sub
    Public Sub New(ByVal path As String)
      Me.Path = path
    End Sub
  End Class


  Property Open1() As Integer
    Get
      Return mOpen1
    End Get
    Set(ByVal value As Integer)
      mOpen1 = value
    End Set
  End Property

  Property CleaningDistance() As Integer
    Get
      Return mCleaningDistance
    End Get
    Set(ByVal value As Integer)
      mCleaningDistance = value
    End Set
  End Property

  Property BackEndStripSpeedAdjustment() As Integer
    Get
      Return mBackEndStripSpeedAdjustment
    End Get
    Set(ByVal value As Integer)
      mBackEndStripSpeedAdjustment = value
    End Set
  End Property

  Property Open4() As Integer
    Get
      Return mOpen4
    End Get
    Set(ByVal value As Integer)
      mOpen4 = value
    End Set
  End Property

  Property Open5() As Integer
    Get
      Return mOpen5
    End Get
    Set(ByVal value As Integer)
      mOpen5 = value
    End Set
  End Property

  Property DistanceToEndOfLane() As Integer
    Get
      Return mDistanceToEndOfLane
    End Get
    Set(ByVal value As Integer)
      mDistanceToEndOfLane = value
    End Set
  End Property
  Property NoOilNearFouline() As Integer
    Get
      Return mNoOilNearFouline
    End Get
    Set(ByVal value As Integer)
      mNoOilNearFouline = value
    End Set
  End Property

  Property StartOil() As Integer
    Get
      Return mStartOil
    End Get
    Set(ByVal value As Integer)
      mStartOil = value
    End Set
  End Property
  Property StartCleaner() As Integer
    Get
      Return mStartCleaner
    End Get
    Set(ByVal value As Integer)
      mStartCleaner = value
    End Set
  End Property
  Property DropSqueegee() As Integer
    Get
      Return mDropSqueegee
    End Get
    Set(ByVal value As Integer)
      mDropSqueegee = value
    End Set
  End Property
  Property DropDuster() As Integer
    Get
      Return mDropDuster
    End Get

    Set(ByVal value As Integer)
      mDropDuster = value
    End Set
  End Property

  Property LastCleanerSquirt() As Integer
    Get
      Return mLastCleanerSquirt
    End Get

    Set(ByVal value As Integer)
      mLastCleanerSquirt = value
    End Set
  End Property

  Property LiftDuster() As Integer
    Get
      Return mLiftDuster
    End Get

    Set(ByVal value As Integer)
      mLiftDuster = value
    End Set
  End Property

  Property StopDuster() As Integer
    Get
      Return mStopDuster
    End Get

    Set(ByVal value As Integer)
      mStopDuster = value
    End Set
  End Property

  Property BufferUpStopDelay() As Integer
    Get
      Return mBufferUpStopDelay
    End Get

    Set(ByVal value As Integer)
      mBufferUpStopDelay = value
    End Set
  End Property

  Property AdvanceBufferDrop() As Integer
    Get
      Return mAdvanceBufferDrop
    End Get

    Set(ByVal value As Integer)
      mAdvanceBufferDrop = value
    End Set
  End Property

  Property VacuumOnLocation() As Integer
    Get
      Return mVacuumOnLocation
    End Get

    Set(ByVal value As Integer)
      mVacuumOnLocation = value
    End Set
  End Property


  ''' <summary>
  ''' Eleven values, indexes 0 to 10, which the save routines write as slots 227 to 237 and the
  ''' loaders read back; an index outside 0 to 10 throws.
  ''' </summary>
  Private mPoints(10) As Decimal
  ''' <summary>
  ''' As the default property, pattern(3) reads or writes mPoints(3) directly.
  ''' </summary>
  Default Property Points(ByVal index As Integer) As Decimal
    Get
      Return mPoints(index)
    End Get
    Set(ByVal value As Decimal)
      mPoints(index) = value
    End Set
  End Property

  Property CustomerId() As Long
    Get
      Return mCustomerId
    End Get
    Set(ByVal value As Long)
      Me.mCustomerId = value
    End Set
  End Property

  Property CRatio() As String
    Get
      Return mCRatio
    End Get
    Set(ByVal value As String)
      mCRatio = value
    End Set
  End Property
  ReadOnly Property Created() As Date
    Get
      Return Me.mCreated
    End Get
  End Property
  ReadOnly Property Updated() As Date
    Get
      Return Me.mUpdated
    End Get
  End Property
  Property CSurface() As String
    Get
      Return mCSurface
    End Get
    Set(ByVal value As String)
      mCSurface = value
    End Set
  End Property

  Property CMachine() As String
    Get
      Return mCMachine
    End Get
    Set(ByVal value As String)
      mCMachine = value
    End Set
  End Property

  Property CConditioner() As String
    Get
      Return mCConditioner
    End Get
    Set(ByVal value As String)
      mCConditioner = value
    End Set
  End Property

  Property CDistance() As String
    Get
      Return mCDistance
    End Get
    Set(ByVal value As String)
      mCDistance = value
    End Set
  End Property

  Property IsBase() As Boolean
    Get
      Return mIsBase
    End Get
    Set(ByVal value As Boolean)
      mIsBase = value
    End Set
  End Property


  ''' <summary>
  ''' Read-only here; the loaders compare it with Old_Math when rounding footages.
  ''' </summary>
  ReadOnly Property MathType() As MathType
    Get
      Return mMathType
    End Get
  End Property
  Property LaneMachine As MachineAndModel
    Get
      Return mLaneMachine
    End Get
    Set(ByVal value As MachineAndModel)
      mLaneMachine = value
    End Set
  End Property


  Property Loading As Boolean
    Get
      Return mLoading
    End Get
    Set(ByVal value As Boolean)
      mLoading = value
    End Set
  End Property


  Property ID() As Long
    Get
      Return mId
    End Get
    Set(ByVal value As Long)
      mId = value
    End Set

  End Property
  ''' <summary>
  ''' SaveAs overwrites this name with the five description parts when IsBase is True.
  ''' </summary>
  Property Pattern() As String
    Get
      Return mPattern 'Return the Pattern
    End Get
    Set(ByVal value As String)
      Me.mPattern = value 'Update Name
    End Set
  End Property
  Property Notes() As String
    Get
      Return mNotes
    End Get
    Set(ByVal value As String)
      mNotes = value
    End Set
  End Property
  Property CleanOilBoth() As Integer
    Get
      Return mCleanOilBoth
    End Get
    Set(ByVal value As Integer)
      mCleanOilBoth = value
    End Set
  End Property
  Property SimultaneousSeparate() As Integer
    Get
      Return mSimultaneousSeparate
    End Get
    Set(ByVal value As Integer)
      mSimultaneousSeparate = value
    End Set
  End Property
  Property StartBrush() As Integer
    Get
      Return mStartBrush
    End Get
    Set(ByVal value As Integer)
      mStartBrush = value
    End Set
  End Property

  ''' <summary>
  ''' Reads are capped at the current travel. A stored 50 with Travel 40 reads as 40, while the
  ''' field keeps 50, and SaveAsTC writes the uncapped 50. On a fresh pattern, a stored 0 with
  ''' Travel -1 reads as -1.
  ''' </summary>
  Property DropBrushInReverse() As Integer
    Get
      If mDropBrushInReverse > mTravel Then
        ' Assigning to the property name sets the Get's return value; it does not call the setter.
        DropBrushInReverse = mTravel
      Else
        DropBrushInReverse = mDropBrushInReverse


      End If

    End Get


    Set(ByVal value As Integer)
      mDropBrushInReverse = value
    End Set

  End Property


  Property StartCleaning() As Integer
    Get
      Return mStartCleaning
    End Get
    Set(ByVal value As Integer)
      mStartCleaning = value
    End Set
  End Property
  Property EndCleaning() As Integer
    Get
      Return mEndCleaning
    End Get
    Set(ByVal value As Integer)
      mEndCleaning = value
    End Set
  End Property
  Property OilOnlyDust() As Integer
    Get
      Return mOilOnlyDust
    End Get
    Set(ByVal value As Integer)
      mOilOnlyDust = value
    End Set
  End Property
  Property BuffMed() As Integer
    Get
      Return mBuffMed
    End Get
    Set(ByVal value As Integer)
      mBuffMed = value
    End Set
  End Property
  Property BuffSlow() As Integer
    Get
      Return mBuffSlow
    End Get
    Set(ByVal value As Integer)
      mBuffSlow = value
    End Set
  End Property
  Property SprayOn() As Integer
    Get
      Return mSprayOn
    End Get
    Set(ByVal value As Integer)
      mSprayOn = value
    End Set
  End Property
  Property SprayOff() As Integer
    Get
      Return mSprayOff
    End Get
    Set(ByVal value As Integer)
      mSprayOff = value
    End Set
  End Property

  Property LastSpray() As Integer
    Get
      Return mLastSpray
    End Get
    Set(ByVal value As Integer)
      mLastSpray = value
    End Set
  End Property

  Property FVPB() As Integer
    Get
      Return mFVPB
    End Get
    Set(ByVal value As Integer)
      mFVPB = value
    End Set
  End Property
  Property RVPB() As Integer
    Get
      Return mRVPB
    End Get
    Set(ByVal value As Integer)
      mRVPB = value
    End Set
  End Property
  Property Travel() As Integer
    Get
      Return mTravel
    End Get
    Set(ByVal value As Integer)
      ' Every assignment, even of the same value, trims rows through CheckForwardsAndReverse. The
      ' loaders write mTravel directly, so loaded rows are never trimmed on the way in.
      mTravel = value
      CheckForwardsAndReverse()
    End Set
  End Property
  Property RTravel() As Integer
    Get
      Return mRTravel
    End Get
    Set(ByVal value As Integer)
      mRTravel = value
    End Set
  End Property
  ''' <summary>
  ''' Replacing the collection here moves the WithEvents handlers onto the new one.
  ''' </summary>
  Property Forwards() As Jalmeria.PatternLoadScreens
    Get
      Return mForward
    End Get
    Set(ByVal value As Jalmeria.PatternLoadScreens)
      mForward = value
    End Set
  End Property
  ReadOnly Property Reverses() As Jalmeria.PatternLoadScreens
    Get
      Return mReverse

    End Get
  End Property
  ''' <summary>
  ''' Sums each row's TotalOil for the chosen direction and divides by 1000; any direction other
  ''' than Forward uses the reverse list. For example, rows of 1200 and 800 give 2.0, and an empty
  ''' list gives 0.
  ''' </summary>
  ReadOnly Property TotalOil(ByVal direction As Direction) As Single
    Get
      Dim index As Integer
      Dim mTotalOil As Single
      Dim loadScreen As Jalmeria.PatternLoadScreens
      If direction = Direction.Forward Then
        loadScreen = mForward
      Else
        loadScreen = mReverse
      End If
      For index = 0 To loadScreen.Count - 1
        mTotalOil += loadScreen(index).TotalOil
      Next
      Return mTotalOil / 1000
    End Get
  End Property
  ''' <summary>
  ''' Plain sum of each row's Crossed for the chosen direction, with no scaling; any direction other
  ''' than Forward uses the reverse list.
  ''' </summary>
  ReadOnly Property TotalCrossed(ByVal direction As Direction) As Single
    Get
      Dim index As Integer
      Dim mTotalCrossed As Single
      Dim loadScreen As Jalmeria.PatternLoadScreens
      If direction = Direction.Forward Then
        loadScreen = mForward
      Else
        loadScreen = mReverse
      End If
      For index = 0 To loadScreen.Count - 1
        mTotalCrossed += loadScreen(index).Crossed
      Next
      Return mTotalCrossed
    End Get
  End Property

  ReadOnly Property PatterNotes As Jalmeria.PatternNotes
    Get
      Return Me.mPatternNotes

    End Get
  End Property
  ''' <summary>
  ''' Both comparisons are evaluated. The result is True only when Travel and FVPB are both above
  ''' zero, so a freshly constructed pattern, where both are -1, gives False.
  ''' </summary>
  ReadOnly Property AllowForward As Boolean
    Get
      Return mTravel > 0 And FVPB > 0
    End Get
  End Property
  ''' <summary>
  ''' The last path given to SaveAs, SaveAsTC or a successful OpenPattern; OpenPatternFromFile does
  ''' not change it.
  ''' </summary>
  ReadOnly Property Path() As String
    Get
      Return mFilePath
    End Get
  End Property

  'This function saves the pattern
  Public Sub SaveAs(ByVal path As String, ByVal Machine As String)
    ' Writes 238 lines, slots 0 to 237, one value per line. Slots 0 to 13 hold the header
    ' settings, row blocks of 15 slots follow for each field, and slots 227 to 237 hold the
    ' points. Slots with no row stay empty strings, which the loaders treat as the end of the
    ' rows. The Machine argument decides what goes into slots 7 to 9.
    Dim index As Integer
    Dim mPatternValues(237) As String 'String to save in file
    Dim temp As Integer
    Dim FWriter As StreamWriter 'Declare Pattern Files

    Try
      'Build the String

      For index = 0 To 237
        mPatternValues(index) = ""
      Next index


      'If save as is saving as a base pattern, rebuild the pattern desc string

      If mIsBase = True Then
        ' The name becomes the five description parts joined with no separator, and it replaces
        ' whatever name was set before.
        mPattern = mCRatio + mCSurface + mCMachine + mCConditioner + mCDistance

      End If

      mPatternValues(0) = mId.ToString
      mPatternValues(1) = mPattern
      mPatternValues(2) = mNotes
      mPatternValues(3) = mCleanOilBoth.ToString
      mPatternValues(4) = mSimultaneousSeparate.ToString

      mPatternValues(5) = mStartBrush.ToString
      mPatternValues(6) = mEndCleaning.ToString

      ' For the one machine string compared here, slots 7 to 9 carry LastSpray, SprayOn and
      ' SprayOff instead of the dust and buff values. OpenPattern tells the two apart by whether
      ' slot 7 is below 2; LastSpray is clamped to at least 20 on load, while OilOnlyDust is 0 or
      ' 1.
      If Machine = "PhoenixSModelB" Then
        mPatternValues(7) = mLastSpray.ToString
        mPatternValues(8) = mSprayOn.ToString
        mPatternValues(9) = mSprayOff.ToString
      Else
        mPatternValues(7) = mOilOnlyDust.ToString
        mPatternValues(8) = mBuffMed.ToString
        mPatternValues(9) = mBuffSlow.ToString

      End If

      mPatternValues(10) = mFVPB.ToString
      mPatternValues(11) = mRVPB.ToString
      mPatternValues(12) = mTravel.ToString
      mPatternValues(13) = mRTravel.ToString

      'Now to build the Foward output
      For index = 0 To mForward.Count - 1
        mPatternValues(14 + index) = (mForward(index).Start).ToString
        mPatternValues(29 + index) = (mForward(index).Stop).ToString
        mPatternValues(44 + index) = (mForward(index).Loads).ToString
        mPatternValues(59 + index) = (mForward(index).Speed).ToString
        mPatternValues(136 + index) = (mForward(index).EndFootage).ToString
        mPatternValues(151 + index) = (mForward(index).StartText).ToString
        mPatternValues(166 + index) = (mForward(index).StopText).ToString
      Next index
      'Now to build the reverse output
      For index = 0 To mReverse.Count - 1
        mPatternValues(75 + index) = (mReverse(index).Start).ToString
        mPatternValues(90 + index) = (mReverse(index).Stop).ToString
        mPatternValues(105 + index) = (mReverse(index).Loads).ToString
        mPatternValues(120 + index) = (mReverse(index).Speed).ToString
        mPatternValues(211 + index) = (mReverse(index).EndFootage).ToString
        mPatternValues(181 + index) = (mReverse(index).StartText).ToString
        mPatternValues(196 + index) = (mReverse(index).StopText).ToString
      Next index
      ' Point k is written to slot 227+k, so the eleven points fill slots 227 to 237.
      For index = 227 To 237
        mPatternValues(index) = CStr(mPoints(index - 227))
      Next index
      ' Append to the file if it refreshes.  False makes file.
      mFilePath = path

      FWriter = New StreamWriter(mFilePath, False)


      For index = 0 To 237
        FWriter.WriteLine(mPatternValues(index))

      Next index
      FWriter.Close() 'Close the Files

    Catch ex As Exception
      ' Shows the message to the user and rethrows, so callers still see the failure.
      MsgBox(ex.Message.ToString)
      Throw ex
    End Try

  End Sub
  ''' <summary>
  ''' Trims rows that no longer fit after a travel change. Forward rows are dropped from the end
  ''' while their start or end footage exceeds travel. Reverse rows are dropped from the first one
  ''' with start footage 0 onward. Finally, a trailing reverse row with end footage 0 but nonzero
  ''' loads is dropped.
  ''' </summary>
  Public Sub CheckForwardsAndReverse()

    If Not IsNothing(mForward) Then

      ' The scan stops at the first row from the end that fits. For example, with travel cut from
      ' 40 to 35 and forward rows ending at 20, 35 and 40, only the row ending at 40 is removed.
      For index As Integer = mForward.Count - 1 To 0 Step -1

        If mForward(index).EndFootage > mTravel Or mForward(index).StartFootage > mTravel Then
          mForward.RemoveAt(index)
        Else
          Exit For
        End If
      Next
      ' The reverse check is nested inside the forward check, so it is skipped whenever the
      ' forward collection is Nothing.
      If Not IsNothing(mReverse) Then
        Dim section As Integer = -1
        ' Finds the first reverse row whose start footage is exactly 0; section stays -1 when
        ' there is none, and then nothing is removed.
        For index As Integer = 0 To mReverse.Count - 1
          If mReverse(index).StartFootage = 0 Then
            section = index
            Exit For
          End If

        Next
        If section <> -1 Then
          ' Removes from the end back to the found row inclusive, so the indexes still to be
          ' removed do not shift.
          For index As Integer = mReverse.Count - 1 To section Step -1
            mReverse.RemoveAt(index)

          Next
        End If
        ' AndAlso keeps the last-row lookup from running on an empty list.
        If mReverse.Count > 0 AndAlso (mReverse(mReverse.Count - 1).EndFootage = 0 And Not mReverse(mReverse.Count - 1).Loads = 0) Then
          mReverse.RemoveAt(mReverse.Count - 1)
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Writes 256 lines. Slots 0 to 237 use the SaveAs layout, except that slots 7 to 9 always hold
  ''' OilOnlyDust, BuffMed and BuffSlow and the name is never rebuilt. Slots 238 to 255 carry the
  ''' extra machine settings that OpenPattern reads back.
  ''' </summary>
  Public Sub SaveAsTC(ByVal path As String)

    Dim index As Integer
    Dim mPatternValues(255) As String 'String to save in file
    Dim temp As Integer
    Dim FWriter As StreamWriter 'Declare Pattern Files

    Try
      'Build the String

      For index = 0 To 255
        mPatternValues(index) = ""
      Next index

      mPatternValues(0) = mId.ToString
      mPatternValues(1) = mPattern
      mPatternValues(2) = mNotes
      mPatternValues(3) = mCleanOilBoth.ToString
      mPatternValues(4) = mSimultaneousSeparate.ToString
      mPatternValues(5) = mStartBrush.ToString
      mPatternValues(6) = mEndCleaning.ToString
      mPatternValues(7) = mOilOnlyDust.ToString
      mPatternValues(8) = mBuffMed.ToString
      mPatternValues(9) = mBuffSlow.ToString
      mPatternValues(10) = mFVPB.ToString
      mPatternValues(11) = mRVPB.ToString
      mPatternValues(12) = mTravel.ToString
      mPatternValues(13) = mRTravel.ToString

      'Now to build the Foward output
      For index = 0 To mForward.Count - 1
        mPatternValues(14 + index) = (mForward(index).Start).ToString
        mPatternValues(29 + index) = (mForward(index).Stop).ToString
        mPatternValues(44 + index) = (mForward(index).Loads).ToString
        mPatternValues(59 + index) = (mForward(index).Speed).ToString
        mPatternValues(136 + index) = (mForward(index).EndFootage).ToString
        mPatternValues(151 + index) = (mForward(index).StartText).ToString
        mPatternValues(166 + index) = (mForward(index).StopText).ToString
      Next index
      'Now to build the reverse output
      For index = 0 To mReverse.Count - 1
        mPatternValues(75 + index) = (mReverse(index).Start).ToString
        mPatternValues(90 + index) = (mReverse(index).Stop).ToString
        mPatternValues(105 + index) = (mReverse(index).Loads).ToString
        mPatternValues(120 + index) = (mReverse(index).Speed).ToString
        mPatternValues(211 + index) = (mReverse(index).EndFootage).ToString
        mPatternValues(181 + index) = (mReverse(index).StartText).ToString
        mPatternValues(196 + index) = (mReverse(index).StopText).ToString
      Next index
      For index = 227 To 237
        mPatternValues(index) = CStr(mPoints(index - 227))
      Next index

      ' Slots 238 to 255, in order: end of lane, no-oil near foul line, start oil, start cleaner,
      ' drop squeegee, drop duster, Open1, last cleaner squirt, lift duster, stop duster, cleaning
      ' distance, buffer-up stop delay, advance buffer drop, vacuum on, back-end strip speed,
      ' Open4, Open5 and drop brush in reverse.
      mPatternValues(238) = mDistanceToEndOfLane.ToString
      mPatternValues(239) = mNoOilNearFouline.ToString
      mPatternValues(240) = mStartOil.ToString
      mPatternValues(241) = mStartCleaner.ToString
      mPatternValues(242) = mDropSqueegee.ToString
      mPatternValues(243) = mDropDuster.ToString
      mPatternValues(244) = mOpen1.ToString
      mPatternValues(245) = mLastCleanerSquirt.ToString
      mPatternValues(246) = mLiftDuster.ToString
      mPatternValues(247) = mStopDuster.ToString
      mPatternValues(248) = mCleaningDistance.ToString
      mPatternValues(249) = mBufferUpStopDelay.ToString
      mPatternValues(250) = mAdvanceBufferDrop.ToString
      mPatternValues(251) = mVacuumOnLocation.ToString
      mPatternValues(252) = mBackEndStripSpeedAdjustment.ToString
      mPatternValues(253) = mOpen4.ToString
      mPatternValues(254) = mOpen5.ToString

      ' The field is written rather than the property, so the value is not capped at travel.
      mPatternValues(255) = mDropBrushInReverse.ToString

      ' Append to the file if it refreshes.  False makes file.
      mFilePath = path

      FWriter = New StreamWriter(mFilePath, False)


      For index = 0 To 255
        FWriter.WriteLine(mPatternValues(index))

      Next index
      FWriter.Close() 'Close the Files

    Catch ex As Exception
      MsgBox(ex.Message.ToString)
      Throw ex
    End Try

  End Sub

  ''' <summary>
  ''' Removes the file-name part, found with Dir, from the end of the executing assembly's location,
  ''' leaving its folder with a trailing separator.
  ''' </summary>
  Private Function AppPath() As String
    Dim strTmp As String
    strTmp = System.Reflection.Assembly.GetExecutingAssembly.Location

    Dim str As String = Dir(strTmp)
    strTmp = System.IO.Path.GetFullPath(Left(strTmp, Len(strTmp) - Len(str)))
    Return (strTmp)
  End Function
  Public Sub OpenPattern(ByVal path As String)

    ' Loads a file written by SaveAs or SaveAsTC into fresh row collections. It clamps or defaults
    ' out-of-range settings, then replays the result to listeners through events. Any conversion
    ' failure inside the Try surfaces as a generic "Error Loading Pattern" exception after the
    ' message box.
    Dim mPatternValues(255) As String

    Dim index As Integer
    Dim iSpeed As Integer
    Dim iBase As String = ""
    ' Set before the collections are replaced, so the rows added below are not relayed as edits.
    mOpening = True
    mForward = New Jalmeria.PatternLoadScreens(Direction.Forward, Me, iBase)
    mReverse = New Jalmeria.PatternLoadScreens(Direction.Reverse, Me, iBase)

    index = 0
    Do While index <= 255
      mPatternValues(index) = ""
      index = index + 1
    Loop

    Dim FPattern As StreamReader

    ' The file is opened before the Try. A missing or unreadable file therefore throws straight to
    ' the caller with mOpening still True.
    FPattern = New StreamReader(path)

    If Not FPattern Is Nothing Then
      'Iterate through file for loads

      index = 0

      ' Reads exactly 256 lines. Past the end of the file, ReadLine returns Nothing, which becomes
      ' "0", as do empty lines in slots 3 to 13. A 238-line SaveAs file therefore yields "0" for
      ' slots 238 to 255.
      Do
        mPatternValues(index) = FPattern.ReadLine()

        If (mPatternValues(index) = "" And index < 14 And index > 2) Or IsNothing(mPatternValues(index)) Then
          mPatternValues(index) = "0"
        End If


        index = index + 1
      Loop Until index = 256

      FPattern.Close()

    End If

    Try
      ' An empty or non-numeric slot 0 makes CInt throw, which ends the load in the Catch below.
      mId = CInt(mPatternValues(0))
      mPattern = mPatternValues(1)
      mNotes = mPatternValues(2)
      ' Slots 3 and 4 are strings converted implicitly into the Integer fields.
      Me.mCleanOilBoth = mPatternValues(3)
      Me.mSimultaneousSeparate = mPatternValues(4)

      ' For one machine value, StartBrush is read only for one model and otherwise keeps its
      ' earlier value; every other machine always reads slot 5.
      Select Case mMachine

        Case Machine.Ikon
          If mModel = MachineAndModel.IKON30 Then
            Me.mStartBrush = mPatternValues(5)

          End If
        Case Else
          Me.mStartBrush = mPatternValues(5)

      End Select

      ' The string is compared as a number. Anything below 118 or above 750 becomes 720, so "100"
      ' gives 720 and "730" stays 730.
      If mPatternValues(6) < 118 Or mPatternValues(6) > 750 Then
        mEndCleaning = 720
      Else
        mEndCleaning = CInt(mPatternValues(6))

      End If

      ' A slot 7 value below 2 is read as OilOnlyDust with BuffMed and BuffSlow, and the spray
      ' values reset. A value of 2 or more means slots 7 to 9 hold spray settings, and the dust
      ' and buff values reset to 1, 56 and 57.
      If CInt(mPatternValues(7)) < 2 Then
        mOilOnlyDust = CInt(mPatternValues(7))
        mBuffMed = CInt(mPatternValues(8))
        mBuffSlow = CInt(mPatternValues(9))

        ' A BuffMed below 1 becomes 56, and a BuffSlow below 2 becomes 57.
        If mBuffMed < 1 Then
          mBuffMed = 56
        End If

        If mBuffSlow < 2 Then
          mBuffSlow = 57
        End If
        mLastSpray = 45
        mSprayOn = 4
        mSprayOff = 30
      Else
        mLastSpray = CInt(mPatternValues(7))
        mSprayOn = CInt(mPatternValues(8))
        mSprayOff = CInt(mPatternValues(9))
        mOilOnlyDust = 1
        mBuffMed = 56
        mBuffSlow = 57
      End If

      ' Out-of-range spray values are clamped back. LastSpray must be 20 to 57 (else 45), SprayOn
      ' 3 to 15 (else 7) and SprayOff 20 to 45 (else 25). For example, a file with SprayOn 2 loads
      ' as 7.
      If mLastSpray < 20 Or mLastSpray > 57 Then
        mLastSpray = 45
      End If
      If mSprayOn < 3 Or mSprayOn > 15 Then
        mSprayOn = 7
      End If
      If mSprayOff < 20 Or mSprayOff > 45 Then
        mSprayOff = 25
      End If

      ' Assigned to the field, not the Travel property, so CheckForwardsAndReverse does not trim
      ' rows during the load.
      mFVPB = CInt(mPatternValues(10))
      mRVPB = CInt(mPatternValues(11))
      mTravel = CInt(mPatternValues(12))
      mRTravel = CInt(mPatternValues(13))

      Dim iOil As Integer
      Dim iBoards As Integer
      Dim iLoads As Integer
      Dim iStart As Integer
      Dim iEnd As Integer
      Dim iLoadSpeed As Integer
      Dim iFeet As Single
      'Now to build the Foward output
      index = 14
      ' Forward rows come from slots 14 to 28; the stop, loads, speed and end footage of each row
      ' sit 15, 30, 45 and 122 slots after its start.
      Do
        ' An empty speed slot ends the rows, which is why SaveAs leaves unused slots as empty
        ' strings.
        If mPatternValues(index + 45) = "" Then Exit Do
        ' Both defaults test the start slot. An empty start gives start 2 and end 38 even if a
        ' stop value is present.
        If mPatternValues(index) = "" Then
          iStart = 2
        Else
          iStart = CInt(mPatternValues(index))
        End If

        If mPatternValues(index) = "" Then
          iEnd = 38
        Else

          iEnd = CInt(mPatternValues(index + 15))
        End If

        If mPatternValues(index + 30) = "" Then
          iLoads = 0
        Else

          iLoads = CInt(mPatternValues(index + 30))
        End If
        iSpeed = CInt(mPatternValues(index + 45))

        ' End footage is rounded to one decimal, or to a whole number under Old_Math when there is
        ' any fraction. For example, "12.46" gives 12.5, or 12 under Old_Math. Decimal rounding
        ' sends halves to even, so "12.5" gives 12.
        iFeet = Convert.ToSingle(Math.Round(CType(mPatternValues(index + 122), Decimal), 1))
        'Cut off at .9
        If ((CType(mPatternValues(index + 122), Decimal) - Math.Truncate(CType(mPatternValues(index + 122), Decimal))) > 0 And mMathType = MathType.Old_Math) Then
          iFeet = Convert.ToSingle(Math.Round(CType(mPatternValues(index + 122), Decimal), 0))
        End If
        ' Rows are added while mOpening is True, so their change events are not relayed.
        mForward.Add(iStart, iEnd, iLoads, iSpeed, iFeet)
        index = index + 1
      Loop Until index = 28 + 1

      'Now to build the reverse output
      index = 75

      ' Reverse rows come from slots 75 to 89 and use the same offsets, except that end footage
      ' sits 136 slots after the start, in slots 211 to 225.
      Do
        If mPatternValues(index + 45) = "" Then Exit Do
        If mPatternValues(index) = "" Then
          iStart = 2
        Else
          iStart = CInt(mPatternValues(index))
        End If

        If mPatternValues(index) = "" Then
          iEnd = 38
        Else

          iEnd = CInt(mPatternValues(index + 15))
        End If

        If mPatternValues(index + 30) = "" Then
          iLoads = 0
        Else

          iLoads = CInt(mPatternValues(index + 30))
        End If
        iSpeed = CInt(mPatternValues(index + 45))

        iFeet = Convert.ToSingle(Math.Round(CType(mPatternValues(index + 136), Decimal), 1))
        'Cut off at .9
        If ((CType(mPatternValues(index + 136), Decimal) - Math.Truncate(CType(mPatternValues(index + 136), Decimal))) > 0 And mMathType = MathType.Old_Math) Then
          iFeet = Convert.ToSingle(Math.Round(CType(mPatternValues(index + 136), Decimal), 0))
        End If
        mReverse.Add(iStart, iEnd, iLoads, iSpeed, iFeet)
        index = index + 1
      Loop Until index = 75 + 15

      ' Non-numeric point entries, including the "0"-filled missing lines, become 0 rather than
      ' failing the load.
      For index = 227 To 237
        If IsNumeric(mPatternValues(index)) Then

          mPoints(index - 227) = CType(mPatternValues(index), Decimal)
        Else

          mPoints(index - 227) = 0

        End If

      Next index

      ' Every trailing setting follows the same rule: an empty line or a value of 0 falls back to
      ' a fixed default, here 716. Any other text must parse with CInt, or the load fails.
      If mPatternValues(238) = "" Then
        mPatternValues(238) = 716

      End If

      If CInt((mPatternValues(238))) = 0 Then
        mDistanceToEndOfLane = 716
      Else
        mDistanceToEndOfLane = CInt(mPatternValues(238))

      End If

      If mPatternValues(239) = "" Then
        mPatternValues(239) = 30

      End If

      If CInt(mPatternValues(239)) = 0 Then
        mNoOilNearFouline = 30
      Else
        mNoOilNearFouline = CInt(mPatternValues(239))

      End If

      If mPatternValues(240) = "" Then
        mPatternValues(240) = 135

      End If

      If CInt(mPatternValues(240)) = 0 Then
        mStartOil = 135
      Else
        mStartOil = CInt(mPatternValues(240))

      End If

      If mPatternValues(241) = "" Then
        mPatternValues(241) = 200

      End If
      If CInt(mPatternValues(241)) = 0 Then
        mStartCleaner = 200
      Else
        mStartCleaner = CInt(mPatternValues(241))

      End If

      If mPatternValues(242) = "" Then
        mPatternValues(242) = 190
      End If

      If CInt(mPatternValues(242)) = 0 Then
        mDropSqueegee = 190
      Else
        mDropSqueegee = CInt(mPatternValues(242))

      End If

      If mPatternValues(243) = "" Then
        mPatternValues(243) = 190
      End If

      If CInt(mPatternValues(243)) = 0 Then
        mDropDuster = 190
      Else
        mDropDuster = CInt(mPatternValues(243))

      End If

      ' Open1, Open4 and Open5 have no empty-string fallback, so an empty line makes CInt throw
      ' and the load fails; a missing line is already "0".
      mOpen1 = CInt(mPatternValues(244))

      If mPatternValues(245) = "" Then
        mPatternValues(245) = 50
      End If

      If CInt(mPatternValues(245)) = 0 Then
        mLastCleanerSquirt = 50
      Else
        mLastCleanerSquirt = CInt(mPatternValues(245))

      End If

      ' With default 0, LiftDuster simply takes the value in the file.
      If mPatternValues(246) = "" Then
        mPatternValues(246) = 0
      End If

      If CInt(mPatternValues(246)) = 0 Then
        mLiftDuster = 0
      Else
        mLiftDuster = CInt(mPatternValues(246))

      End If


      If mPatternValues(247) = "" Then
        mPatternValues(247) = 12
      End If

      If CInt(mPatternValues(247)) = 0 Then
        mStopDuster = 12
      Else
        mStopDuster = CInt(mPatternValues(247))

      End If

      If mPatternValues(248) = "" Then
        mPatternValues(248) = 716
      End If


      If CInt(mPatternValues(248)) = 0 Then
        mCleaningDistance = 716
      Else
        mCleaningDistance = CInt(mPatternValues(248))

      End If

      If mPatternValues(249) = "" Then
        mPatternValues(249) = 0
      End If


      If CInt(mPatternValues(249)) = 0 Then
        mBufferUpStopDelay = 0
      Else
        mBufferUpStopDelay = CInt(mPatternValues(249))

      End If

      ' The default is the travel read from slot 12 above, so that assignment must come first.
      If mPatternValues(250) = "" Then
        mPatternValues(250) = mTravel
      End If
      If CInt(mPatternValues(250)) = 0 Then
        mAdvanceBufferDrop = mTravel
      Else
        mAdvanceBufferDrop = CInt(mPatternValues(250))

      End If

      If mPatternValues(251) = "" Then
        mPatternValues(251) = 50
      End If

      If CInt(mPatternValues(251)) = 0 Then
        mVacuumOnLocation = 50
      Else
        mVacuumOnLocation = CInt(mPatternValues(251))

      End If

      If mPatternValues(252) = "" Then
        mPatternValues(252) = 4552
      End If

      If CInt(mPatternValues(252)) = 0 Then
        mBackEndStripSpeedAdjustment = 4552
      Else
        mBackEndStripSpeedAdjustment = CInt(mPatternValues(252))

      End If

      mOpen4 = CInt(mPatternValues(253))
      mOpen5 = CInt(mPatternValues(254))

      ' An empty or zero drop-brush value becomes the travel, so a 238-line file loads with
      ' DropBrushInReverse equal to Travel.
      If mPatternValues(255) = "" Or mPatternValues(255) = "0" Then

        mPatternValues(255) = mTravel.ToString

      End If

      mDropBrushInReverse = CInt(mPatternValues(255))

    Catch ex As Exception
      ' mOpening is cleared before the generic exception is thrown, so later row edits are relayed
      ' again. The rows added so far stay in the new collections, and mFilePath keeps its earlier
      ' value.
      MsgBox(ex.Message)
      mOpening = False
      Throw New Exception("Error Loading Pattern")
    End Try

    'Set Path name
    mFilePath = path

    mOpening = False


    ' Listeners receive the settings first, then one PatternOpenLines per row with its start text,
    ' stop text, loads and speed.
    RaiseEvent PatternSettings()

    For index = 0 To mForward.Count - 1
      RaiseEvent PatternOpenLines(Direction.Forward, index, mForward(index).StartText, mForward(index).StopText, mForward(index).Loads, mForward(index).Speed)

    Next
    For index = 0 To mReverse.Count - 1
      RaiseEvent PatternOpenLines(Direction.Reverse, index, mReverse(index).StartText, mReverse(index).StopText, mReverse(index).Loads, mReverse(index).Speed)

    Next

  End Sub
  Public Sub OpenPatternFromFile(ByVal path As String())
    ' Parsing is delegated to PatternValsFromFile using the current machine and model. The result
    ' is kept in myPattern for GetPatternSystemSettings, Reload and the PatternOpened event.
    myPattern = New PatternValsFromFile(path, mMachine, mModel)

    Dim mPatternValues(255) As String

    Dim index As Integer
    Dim iSpeed As Integer
    Dim iBase As String = ""
    ' As in OpenPattern, mOpening is set before the collections are replaced, so the rows added
    ' below are not relayed.
    mOpening = True
    mForward = New Jalmeria.PatternLoadScreens(Direction.Forward, Me, iBase)
    mReverse = New Jalmeria.PatternLoadScreens(Direction.Reverse, Me, iBase)

    Dim iOil As Integer
    Dim iBoards As Integer
    Dim iLoads As Integer
    Dim iStart As Integer
    Dim iEnd As Integer
    Dim iLoadSpeed As Integer
    Dim iFeet As Single

    Try
      mId = myPattern.ID
      mPattern = myPattern.Pattern
      mNotes = myPattern.Notes

      mCleanOilBoth = myPattern.CleanOilBoth
      mSimultaneousSeparate = myPattern.SimultaneousSeparate
      mStartBrush = myPattern.StartBrush

      ' Applies the same EndCleaning range and the same dust-or-spray split as OpenPattern, based
      ' on OilOnlyDust being below 2.
      If myPattern.EndCleaning < 118 Or myPattern.EndCleaning > 750 Then
        mEndCleaning = 720
      Else
        mEndCleaning = myPattern.EndCleaning
      End If

      If myPattern.OilOnlyDust < 2 Then
        mOilOnlyDust = myPattern.OilOnlyDust
        mBuffMed = myPattern.BuffMed
        mBuffSlow = myPattern.BuffSlow
        If mBuffMed < 1 Then
          mBuffMed = 56
        End If
        If mBuffSlow < 2 Then
          mBuffSlow = 57
        End If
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

      ' Applies the same spray clamps as OpenPattern: LastSpray 20 to 57, SprayOn 3 to 15 and
      ' SprayOff 20 to 45.
      If mLastSpray < 20 Or mLastSpray > 57 Then
        mLastSpray = 45
      End If
      If mSprayOn < 3 Or mSprayOn > 15 Then
        mSprayOn = 7
      End If
      If mSprayOff < 20 Or mSprayOff > 45 Then
        mSprayOff = 25
      End If

      mFVPB = myPattern.FVPB
      mRVPB = myPattern.RVPB
      mTravel = myPattern.Travel
      mRTravel = myPattern.RTravel

      index = 0
      ' Reads row indexes 0 to 14 and stops early at the first empty speed. An empty start board
      ' gives start 2 and end 38, as in OpenPattern.
      Do
        If myPattern.ForwardSpeed(index) = "" Then Exit Do
        If myPattern.ForwardStartBoard(index) = "" Then
          iStart = 2
        Else
          iStart = CInt(myPattern.ForwardStartBoard(index))
        End If

        If myPattern.ForwardStartBoard(index) = "" Then
          iEnd = 38
        Else

          iEnd = CInt(myPattern.ForwardStopBoard(index))
        End If

        If myPattern.ForwardLoads(index) = "" Then
          iLoads = 0
        Else

          iLoads = CInt(myPattern.ForwardLoads(index))
        End If
        iSpeed = CInt(myPattern.ForwardSpeed(index))

        ' The same end-footage rounding as OpenPattern applies, with whole feet under Old_Math.
        iFeet = Convert.ToSingle(Math.Round(CType(myPattern.ForwardEndfootage(index), Decimal), 1))
        'Cut off at .9
        If ((CType(myPattern.ForwardEndfootage(index), Decimal) - Math.Truncate(CType(myPattern.ForwardEndfootage(index), Decimal))) > 0 And mMathType = MathType.Old_Math) Then
          iFeet = Convert.ToSingle(Math.Round(CType(myPattern.ForwardEndfootage(index), Decimal), 0))
        End If
        mForward.Add(iStart, iEnd, iLoads, iSpeed, iFeet)
        index = index + 1
      Loop Until index = 14 + 1

      index = 0
      Do
        If myPattern.ReverseSpeed(index) = "" Then Exit Do
        If myPattern.ReverseStartBoard(index) = "" Then
          iStart = 2
        Else
          iStart = CInt(myPattern.ReverseStartBoard(index))
        End If

        If myPattern.ReverseStartBoard(index) = "" Then
          iEnd = 38
        Else

          iEnd = CInt(myPattern.ReverseStopBoard(index))
        End If

        If myPattern.ReverseLoads(index) = "" Then
          iLoads = 0
        Else

          iLoads = CInt(myPattern.ReverseLoads(index))
        End If
        iSpeed = CInt(myPattern.ReverseSpeed(index))

        iFeet = Convert.ToSingle(Math.Round(CType(myPattern.ReverseEndfootage(index), Decimal), 1))
        'Cut off at .9
        If ((CType(myPattern.ReverseEndfootage(index), Decimal) - Math.Truncate(CType(myPattern.ReverseEndfootage(index), Decimal))) > 0 And mMathType = MathType.Old_Math) Then
          iFeet = Convert.ToSingle(Math.Round(CType(myPattern.ReverseEndfootage(index), Decimal), 0))
        End If
        mReverse.Add(iStart, iEnd, iLoads, iSpeed, iFeet)
        index = index + 1
      Loop Until index = 14 + 1

      For index = 0 To mForward.Count - 1
        Console.WriteLine(mForward(index).Start)

      Next
      ' Copies the eleven points by index, 0 to 10.
      For index = 0 To 10
        mPoints(index) = myPattern.Points(index)
      Next

      ' The trailing settings are copied as parsed, with none of the empty-or-zero defaults that
      ' OpenPattern applies.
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
      mDropBrushInReverse = myPattern.DropBrushInReverse
    Catch ex As Exception
      MsgBox(ex.Message)
      mOpening = False
      ' mOpening is cleared before the generic exception, but myPattern keeps the newly parsed
      ' values.
      Throw New Exception("Error Loading Pattern")
    End Try

    mOpening = False


    RaiseEvent PatternSettings()
    For index = 0 To mForward.Count - 1
      RaiseEvent PatternOpenLines(Direction.Forward, index, mForward(index).StartText, mForward(index).StopText, mForward(index).Loads, mForward(index).Speed)
    Next
    For index = 0 To mReverse.Count - 1
      RaiseEvent PatternOpenLines(Direction.Reverse, index, mReverse(index).StartText, mReverse(index).StopText, mReverse(index).Loads, mReverse(index).Speed)
    Next
    ' Only this loader and Reload raise PatternOpened.
    RaiseEvent PatternOpened(myPattern)
  End Sub
  'Reloads the screens
  Public Sub Reload()
    ' mOpening stays True during the replay, so any row changes triggered by listeners are not
    ' relayed back as edits.
    mOpening = True
    Dim index As Integer
    RaiseEvent PatternSettings()
    For index = 0 To mForward.Count - 1
      RaiseEvent PatternOpenLines(Direction.Forward, index, mForward(index).StartText, mForward(index).StopText, mForward(index).Loads, mForward(index).Speed)
    Next

    For index = 0 To mReverse.Count - 1
      RaiseEvent PatternOpenLines(Direction.Reverse, index, mReverse(index).StartText, mReverse(index).StopText, mReverse(index).Loads, mReverse(index).Speed)
    Next


    mOpening = False

    ' Passes myPattern as last set by OpenPatternFromFile; OpenPattern does not update it.
    RaiseEvent PatternOpened(myPattern)

  End Sub
  'This function reports the default parameters for all settings
  Public Function GetPatternDefaultSystemSettings() As DataTable
    ' Returns a fixed two-column table of four settings and fixed values, independent of the
    ' loaded pattern.
    Dim _table As DataTable = New DataTable("GridData")
    With _table.Columns
      .Add("Setting", GetType(String))
      .Add("Value", GetType(Integer))
    End With
    Dim _Row As DataRow
    _Row = _table.NewRow
    _Row("Setting") = "Oil Volume"
    _Row("Value") = 50
    _table.Rows.Add(_Row)

    _Row = _table.NewRow
    _Row("Setting") = "Forward Distance"
    _Row("Value") = 40
    _table.Rows.Add(_Row)


    _Row = _table.NewRow
    _Row("Setting") = "Start Brush"
    _Row("Value") = 0
    _table.Rows.Add(_Row)


    _Row = _table.NewRow
    _Row("Setting") = "Drop Brush"
    _Row("Value") = 40
    _table.Rows.Add(_Row)


    Return _table
  End Function
  Public Function GetPatternSystemSettings() As DataTable
    Dim _table As DataTable = New DataTable("GridData")
    With _table.Columns
      .Add("Setting", GetType(String))
      .Add("Value", GetType(Integer))
    End With
    Dim _Row As DataRow
    _Row = _table.NewRow
    _Row("Setting") = "Oil Volume"
    ' These rows come from myPattern, the values parsed by the last OpenPatternFromFile, not from
    ' the fields that may have been edited since.
    _Row("Value") = myPattern.FVPB
    _table.Rows.Add(_Row)

    _Row = _table.NewRow
    _Row("Setting") = "Forward Distance"
    _Row("Value") = myPattern.Travel
    _table.Rows.Add(_Row)

    _Row = _table.NewRow
    _Row("Setting") = "Start Brush"
    _Row("Value") = myPattern.StartBrush
    _table.Rows.Add(_Row)

    _Row = _table.NewRow
    _Row("Setting") = "Drop Brush"
    _Row("Value") = myPattern.DropBrushInReverse
    _table.Rows.Add(_Row)

    Return _table
  End Function


  ''' <summary>
  ''' Builds one table row per load row for the chosen direction, with footage formatted to two
  ''' decimals. Any direction other than Forward or Reverse returns the empty table with its
  ''' columns.
  ''' </summary>
  Public Function GetLoadScreen(ByVal direction As MachineFunctions.Direction) As DataTable
    Dim _table As DataTable = New DataTable("GridData")
    With _table.Columns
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


    Select Case direction
      Case direction.Forward
        For index As Integer = 0 To mForward.Count - 1
          Dim _Row As DataRow
          _Row = _table.NewRow
          _Row("Start") = mForward(index).StartText
          _Row("Stop") = mForward(index).StopText
          _Row("Loads") = mForward(index).Loads
          _Row("Speed") = mForward(index).Speed
          _Row("Crossed") = mForward(index).Crossed
          _Row("StartF") = FormatNumber(Forwards(index).StartFootage, 2)
          _Row("EndF") = FormatNumber(Forwards(index).EndFootage, 2)
          _Row("Feet") = mForward(index).FeetTravel
          _Row("T_Oil") = mForward(index).TotalOil

          _table.Rows.Add(_Row)
        Next index
      Case direction.Reverse
        For index As Integer = 0 To mReverse.Count - 1
          Dim _Row As DataRow
          _Row = _table.NewRow
          _Row("Start") = mReverse(index).StartText
          _Row("Stop") = mReverse(index).StopText
          _Row("Loads") = mReverse(index).Loads
          _Row("Speed") = mReverse(index).Speed
          _Row("Crossed") = mReverse(index).Crossed
          _Row("StartF") = FormatNumber(mReverse(index).StartFootage, 2)
          _Row("EndF") = FormatNumber(mReverse(index).EndFootage, 2)
          _Row("Feet") = mReverse(index).FeetTravel
          _Row("T_Oil") = mReverse(index).TotalOil
          _table.Rows.Add(_Row)
        Next index
    End Select

    Return _table

  End Function
  Public Function GetPatternRatios() As DataSet
    ' Per-board totals for boards 0 to 39. Every row's Start and Stop must lie in that range, or
    ' indexing throws.
    Dim LoadSectionF(39) As Single
    Dim LoadSectionR(39) As Single
    Dim loadscreen As Jalmeria.LoadScreen
    Dim FVPB As Integer

    ' Each forward row adds FVPB times its loads to every board from Start to Stop inclusive. For
    ' example, FVPB 50, loads 3 and boards 10 to 12 add 150 to each of boards 10, 11 and 12.
    For Each loadscreen In Me.Forwards
      FVPB = Me.FVPB
      For inc As Integer = loadscreen.Start To loadscreen.Stop
        LoadSectionF(inc) += FVPB * loadscreen.Loads
      Next
    Next
    ' Reverse rows with zero loads are skipped, and the rest are also weighted by FVPB.
    For Each loadscreen In Me.Reverses
      If loadscreen.Loads <> 0 Then
        FVPB = Me.FVPB
        For inc As Integer = loadscreen.Start To loadscreen.Stop
          LoadSectionR(inc) += FVPB * loadscreen.Loads
        Next
      End If
    Next

    Dim TwoFiveL As Double
    Dim SixTenL As Double
    Dim ElevenFifteenL As Double
    Dim SixTenLBack As Double
    Dim TwoFiveLBack As Double
    Dim SixTenLBackandEleven15R As Double
    Dim SixTenLBackandSix10R As Double
    Dim SixTenLBackandTwo5R As Double
    Dim TwentySixteenR As Double
    Dim OneSixL20L As Double
    Dim FifteenEleven As Double
    Dim TenSix As Double
    Dim FiveTwo As Double
    Dim EighteenLSixTeenR As Double
    Dim EighteenRSixTeenL As Double
    Dim _3l_7l_18l_18r As Double
    Dim _8l_12l_18l_18r As Double
    Dim _13l_17l_18l_18r As Double
    Dim _18l_18r_17r_13r As Double
    Dim _18l_18r_12r_8r As Double
    Dim _18l_18r_7r_3r As Double
    Dim TwoFiveLRatio As Double
    Dim SixTenLRatio As Double
    Dim ElevenFifteenlRatio As Double
    Dim OneSixL20lRatio As Double
    Dim TwentySixteenrRatio As Double
    Dim FifteenElevenRatio As Double
    Dim TenSixRtatio As Double
    Dim FiveTwoRatio As Double


    ' Arrow zones are per-board averages of forward plus reverse totals: boards 2 to 5 are divided
    ' by 4, boards 6 to 10 by 5, and so on, up to boards 35 to 38 divided by 4.
    TwoFiveL = (LoadSectionF(2) + LoadSectionF(3) + LoadSectionF(4) + LoadSectionF(5) + LoadSectionR(2) + LoadSectionR(3) + LoadSectionR(4) + LoadSectionR(5)) / 4
    SixTenL = (LoadSectionF(6) + LoadSectionF(7) + LoadSectionF(8) + LoadSectionF(9) + LoadSectionF(10) + LoadSectionR(6) + LoadSectionR(7) + LoadSectionR(8) + LoadSectionR(9) + LoadSectionR(10)) / 5
    ElevenFifteenL = (LoadSectionF(11) + LoadSectionF(12) + LoadSectionF(13) + LoadSectionF(14) + LoadSectionF(15) + LoadSectionR(11) + LoadSectionR(12) + LoadSectionR(13) + LoadSectionR(14) + LoadSectionR(15)) / 5
    ' Board 20 is split in half between the two centre zones, which is why each is divided by 4.5.
    ' If every board held 100, both would be (400+50)/4.5 = 100.
    OneSixL20L = (LoadSectionF(16) + LoadSectionF(17) + LoadSectionF(18) + LoadSectionF(19) + LoadSectionF(20) / 2 + LoadSectionR(16) + LoadSectionR(17) + LoadSectionR(18) + LoadSectionR(19) + LoadSectionR(20) / 2) / 4.5
    TwentySixteenR = (LoadSectionF(21) + LoadSectionF(22) + LoadSectionF(23) + LoadSectionF(24) + LoadSectionF(20) / 2 + LoadSectionR(21) + LoadSectionR(22) + LoadSectionR(23) + LoadSectionR(24) + LoadSectionR(20) / 2) / 4.5
    FifteenEleven = (LoadSectionF(25) + LoadSectionF(26) + LoadSectionF(27) + LoadSectionF(28) + LoadSectionF(29) + LoadSectionR(25) + LoadSectionR(26) + LoadSectionR(27) + LoadSectionR(28) + LoadSectionR(29)) / 5
    TenSix = (LoadSectionF(30) + LoadSectionF(31) + LoadSectionF(32) + LoadSectionF(33) + LoadSectionF(34) + LoadSectionR(30) + LoadSectionR(31) + LoadSectionR(32) + LoadSectionR(33) + LoadSectionR(34)) / 5
    FiveTwo = (LoadSectionF(35) + LoadSectionF(36) + LoadSectionF(37) + LoadSectionF(38) + LoadSectionR(35) + LoadSectionR(36) + LoadSectionR(37) + LoadSectionR(38)) / 4


    ' Track sums are plain totals over five-board bands. Boards 18 to 22 form the middle band, and
    ' the others are 3 to 7, 8 to 12, 13 to 17, 23 to 27, 28 to 32 and 33 to 37.
    SixTenLBack = LoadSectionF(18) + LoadSectionF(19) + LoadSectionF(20) + LoadSectionF(21) + LoadSectionF(22) + LoadSectionR(18) + LoadSectionR(19) + LoadSectionR(20) + LoadSectionR(21) + LoadSectionR(22)
    TwoFiveLBack = LoadSectionF(3) + LoadSectionF(4) + LoadSectionF(5) + LoadSectionF(6) + LoadSectionF(7) + LoadSectionR(3) + LoadSectionR(4) + LoadSectionR(5) + LoadSectionR(6) + LoadSectionR(7)
    SixTenLBackandEleven15R = LoadSectionF(8) + LoadSectionF(9) + LoadSectionF(10) + LoadSectionF(11) + LoadSectionF(12) + LoadSectionR(8) + LoadSectionR(9) + LoadSectionR(10) + LoadSectionR(11) + LoadSectionR(12)
    SixTenLBackandSix10R = LoadSectionF(13) + LoadSectionF(14) + LoadSectionF(15) + LoadSectionF(16) + LoadSectionF(17) + LoadSectionR(13) + LoadSectionR(14) + LoadSectionR(15) + LoadSectionR(16) + LoadSectionR(17)
    SixTenLBackandTwo5R = LoadSectionF(23) + LoadSectionF(24) + LoadSectionF(25) + LoadSectionF(26) + LoadSectionF(27) + LoadSectionR(23) + LoadSectionR(24) + LoadSectionR(25) + LoadSectionR(26) + LoadSectionR(27)
    EighteenLSixTeenR = LoadSectionF(28) + LoadSectionF(29) + LoadSectionF(30) + LoadSectionF(31) + LoadSectionF(32) + LoadSectionR(28) + LoadSectionR(29) + LoadSectionR(30) + LoadSectionR(31) + LoadSectionR(32)
    EighteenRSixTeenL = LoadSectionF(33) + LoadSectionF(34) + LoadSectionF(35) + LoadSectionF(36) + LoadSectionF(37) + LoadSectionR(33) + LoadSectionR(34) + LoadSectionR(35) + LoadSectionR(36) + LoadSectionR(37)

    ' Each track ratio divides the middle band total by one other band. A zero band total gives
    ' Infinity or NaN from Double division rather than an exception.
    _3l_7l_18l_18r = SixTenLBack / TwoFiveLBack
    _8l_12l_18l_18r = SixTenLBack / SixTenLBackandEleven15R
    _13l_17l_18l_18r = SixTenLBack / SixTenLBackandSix10R
    _18l_18r_17r_13r = SixTenLBack / SixTenLBackandTwo5R
    _18l_18r_12r_8r = SixTenLBack / EighteenLSixTeenR
    _18l_18r_7r_3r = SixTenLBack / EighteenRSixTeenL

    ' The left zones are compared with the left centre zone and the right zones with the right
    ' centre zone. With an even 100 everywhere, every ratio is 1.
    TwoFiveLRatio = OneSixL20L / TwoFiveL
    SixTenLRatio = OneSixL20L / SixTenL
    ElevenFifteenlRatio = OneSixL20L / ElevenFifteenL
    OneSixL20lRatio = OneSixL20L / TwentySixteenR
    TwentySixteenrRatio = TwentySixteenR / OneSixL20L
    FifteenElevenRatio = TwentySixteenR / FifteenEleven
    TenSixRtatio = TwentySixteenR / TenSix
    FiveTwoRatio = TwentySixteenR / FiveTwo

    ' ArrowZone gets a row of zone averages with a blank description and then a "Zone Ratio" row.
    ' TrackZone gets a row of text labels and then a "Track Zone Ratio" row.
    Dim dataset As New DataSet
    dataset.Tables.Add("ArrowZone")
    dataset.Tables.Add("TrackZone")

    Dim arrowZoneTable As DataTable = dataset.Tables("ArrowZone")
    With arrowZoneTable.Columns
      .Add("Description", GetType(String))
      .Add("2-5L:16L-20", GetType(String))
      .Add("6-10L:16:-20", GetType(String))
      .Add("11-15L:16L-20", GetType(String))
      .Add("16L-20:20-16R", GetType(String))
      .Add("20-16R:16L-20", GetType(String))
      .Add("20-16R:15-11R", GetType(String))
      .Add("20-16R:10-6R", GetType(String))
      .Add("20-16R:5-2R", GetType(String))

    End With

    Dim TrackZoneTable As DataTable = dataset.Tables("TrackZone")
    With TrackZoneTable.Columns
      .Add("Description", GetType(String))
      .Add("3L-7L:18L-18R", GetType(String))
      .Add("8L-12L:18L-18R", GetType(String))
      .Add("13L-17L:18L-18R", GetType(String))
      .Add("18L-18R:17R-13R", GetType(String))
      .Add("18L-18R:12R-8R", GetType(String))
      .Add("18L-18R:7R-3R", GetType(String))

    End With

    Dim _Row As DataRow
    _Row = dataset.Tables("ArrowZone").NewRow
    _Row("Description") = ""
    _Row("2-5L:16L-20") = TwoFiveL.ToString
    _Row("6-10L:16:-20") = SixTenL.ToString
    _Row("11-15L:16L-20") = ElevenFifteenL.ToString
    _Row("16L-20:20-16R") = OneSixL20L.ToString
    _Row("20-16R:16L-20") = TwentySixteenR.ToString
    _Row("20-16R:15-11R") = FifteenEleven.ToString
    _Row("20-16R:10-6R") = TenSix.ToString
    _Row("20-16R:5-2R") = FiveTwo.ToString
    dataset.Tables("ArrowZone").Rows.Add(_Row)

    _Row = dataset.Tables("ArrowZone").NewRow
    _Row("Description") = "Zone Ratio"


    _Row("2-5L:16L-20") = FormatNumber(TwoFiveLRatio.ToString, 2)
    _Row("6-10L:16:-20") = FormatNumber(SixTenLRatio.ToString, 2)
    _Row("11-15L:16L-20") = FormatNumber(ElevenFifteenlRatio.ToString, 2)
    _Row("16L-20:20-16R") = FormatNumber(OneSixL20lRatio.ToString, 2)
    _Row("20-16R:16L-20") = FormatNumber(TwentySixteenrRatio.ToString, 2)

    _Row("20-16R:15-11R") = FormatNumber(FifteenElevenRatio.ToString, 2)
    _Row("20-16R:10-6R") = FormatNumber(TenSixRtatio.ToString, 2)
    _Row("20-16R:5-2R") = FormatNumber(FiveTwoRatio.ToString, 2)


    dataset.Tables("ArrowZone").Rows.Add(_Row)


    _Row = dataset.Tables("TrackZone").NewRow
    _Row("Description") = ""
    _Row("3L-7L:18L-18R") = "Outside Track: Middle"
    _Row("8L-12L:18L-18R") = "Middle Track: Middle"
    _Row("13L-17L:18L-18R") = "Inside Track: Middle"
    _Row("18L-18R:17R-13R") = "Middle: Inside Track"
    _Row("18L-18R:12R-8R") = "Middle: Middle Track"
    _Row("18L-18R:7R-3R") = "Middle: Outside Track"


    dataset.Tables("TrackZone").Rows.Add(_Row)
    _Row = dataset.Tables("TrackZone").NewRow
    _Row("Description") = "Track Zone Ratio"
    _Row("3L-7L:18L-18R") = FormatNumber(_3l_7l_18l_18r, 2)
    _Row("8L-12L:18L-18R") = FormatNumber(_8l_12l_18l_18r, 2)
    _Row("13L-17L:18L-18R") = FormatNumber(_13l_17l_18l_18r, 2)

    _Row("18L-18R:17R-13R") = FormatNumber(_18l_18r_17r_13r, 2)
    _Row("18L-18R:12R-8R") = FormatNumber(_18l_18r_12r_8r, 2)
    _Row("18L-18R:7R-3R") = FormatNumber(_18l_18r_7r_3r, 2)


    dataset.Tables("TrackZone").Rows.Add(_Row)

    Return dataset

  End Function

  ''' <summary>
  ''' Returns the larger of board 20's total over board 2's total and over board 38's total, each
  ''' rounded to two decimals. For example, totals of 300, 100 and 150 give 3.00 against 2.00, so
  ''' 3.00.
  ''' </summary>
  Public Function GetRatio() As Single

    Dim LoadSectionF(39) As Single
    Dim LoadSectionR(39) As Single
    Dim Hashes(39) As Single
    Dim index As Integer
    Dim loadscreen As Jalmeria.LoadScreen
    Dim FVPB As Integer
    Dim iCenter As Single

    For index = 1 To 39
      Hashes(index) = index
    Next


    ' Only rows with nonzero loads count, each adding FVPB times loads to the boards from Start to
    ' Stop, for both directions.
    For Each loadscreen In Me.Forwards

      If loadscreen.Loads <> 0 Then
        FVPB = Me.FVPB
        For inc As Integer = loadscreen.Start To loadscreen.Stop
          LoadSectionF(inc) += FVPB * loadscreen.Loads
        Next
      End If

    Next
    For Each loadscreen In Me.Reverses

      If loadscreen.Loads <> 0 Then
        FVPB = Me.FVPB
        For inc As Integer = loadscreen.Start To loadscreen.Stop
          LoadSectionR(inc) += FVPB * loadscreen.Loads
        Next
      End If

    Next

    iCenter = LoadSectionF(20) + LoadSectionR(20)

    Dim iRatio As Single
    ' FormatNumber returns text, which is converted back to Single, so the ratio carries only two
    ' decimals.
    iRatio = FormatNumber(iCenter / (LoadSectionF(2) + LoadSectionR(2)), 2)
    If FormatNumber(iCenter / (LoadSectionF(38) + LoadSectionR(38)), 2) > iRatio Then
      iRatio = FormatNumber(iCenter / (LoadSectionF(38) + LoadSectionR(38)), 2)
    End If

    GetRatio = iRatio

  End Function

  ''' <summary>
  ''' Returns a 2-by-n array with one column per loaded forward row covering the board: row 0 holds
  ''' the rounded start footage and row 1 the rounded end footage. When no row matches, the initial
  ''' 2-by-1 array of zeros is returned.
  ''' </summary>
  Public Function GetForwardArea(ByVal board As Integer) As Single(,)
    Dim loadscreen As Jalmeria.LoadScreen
    Dim area(1, 0) As Single
    Dim index As Integer
    Dim inc As Integer
    For index = 0 To mForward.Count - 1
      If Forwards(index).Loads <> 0 And board >= Forwards(index).Start And board <= Forwards(index).Stop Then
        ' ReDim Preserve can grow only the last dimension, which is why the columns, not the rows,
        ' index the matches.
        ReDim Preserve area(1, inc)
        area(0, inc) = Math.Round(Forwards(index).StartFootage)
        area(1, inc) = Math.Round(Forwards(index).EndFootage)
        inc = inc + 1

      End If
    Next index

    Return area


  End Function

  ''' <summary>
  ''' Same shape as GetForwardArea, but for reverse rows.
  ''' </summary>
  Public Function GetReverseArea(ByVal board As Integer) As Single(,)
    Dim area(1, 0) As Single
    Dim index As Integer
    Dim inc As Integer
    For index = 0 To mReverse.Count - 1
      If Reverses(index).Loads <> 0 And board >= Reverses(index).Start And board <= Reverses(index).Stop Then
        ReDim Preserve area(1, inc)
        area(0, inc) = Math.Round(Reverses(index).StartFootage)
        ' The end footage is stored as an absolute value, so a negative end footage appears as
        ' positive.
        area(1, inc) = Math.Round(Math.Abs(Reverses(index).EndFootage))
        inc = inc + 1

      End If
    Next index

    Return area


  End Function

  ''' <summary>
  ''' Pairs every forward column with every reverse column for the board and keeps pairs that pass
  ''' the overlap test. Each element's second value is computed as start minus stored end. A 2-by-1
  ''' zero array is returned when nothing is kept.
  ''' </summary>
  Public Function GetCombinedArea(ByVal board As Integer) As Single(,)
    Dim forwardarea As Single(,) = GetForwardArea(board)
    Dim forwstartfootage As Single
    Dim forwendfootage As Single

    Dim Reversearea As Single(,) = GetReverseArea(board)
    Dim revstartfootage As Single
    Dim revendfootage As Single

    Dim combinedarea(1, 0) As Single
    Dim forwindex As Integer
    Dim revindex As Integer

    Dim incindex As Integer
    For forwindex = 0 To forwardarea.GetUpperBound(1)
      forwstartfootage = forwardarea(0, forwindex)
      forwendfootage = forwardarea(0, forwindex) - forwardarea(1, forwindex)
      For revindex = 0 To Reversearea.GetUpperBound(1)
        revstartfootage = Reversearea(0, revindex)
        revendfootage = Reversearea(0, revindex) - Reversearea(1, revindex)
        ' A pair is dropped when both forward values exceed the reverse start, or both reverse
        ' values exceed the forward start. For example, forward 10 to 40 gives 10 and -30, reverse
        ' 10 to 0 gives 10 and 10, and the pair is kept.
        If Not ((forwstartfootage > revstartfootage And forwendfootage > revstartfootage) Or (revstartfootage > forwstartfootage And revendfootage > forwstartfootage)) Then

          ' In that example, the forward start of 10 is not below the reverse start of 10, so the
          ' entry is 10 with width 10-10 = 0.
          If forwstartfootage >= revstartfootage Then
            ReDim Preserve combinedarea(1, incindex)
            combinedarea(0, incindex) = revstartfootage
            If forwendfootage <= revendfootage Then
              combinedarea(1, incindex) = revstartfootage - revendfootage
            Else
              combinedarea(1, incindex) = revstartfootage - forwendfootage

            End If

            incindex = incindex + 1


          Else

            ReDim Preserve combinedarea(1, incindex)
            combinedarea(0, incindex) = forwstartfootage
            If forwendfootage <= revendfootage Then
              combinedarea(1, incindex) = revendfootage
            Else
              combinedarea(1, incindex) = forwendfootage
            End If

            incindex = incindex + 1

          End If
        End If

      Next
    Next

    Return combinedarea


  End Function


  ''' <summary>
  ''' Adds 0.05 without any rounding, so 12.96 becomes 13.01.
  ''' </summary>
  Public Function RoundUp(ByVal num As Single) As Single
    Return num + 0.05

  End Function

  ''' <summary>
  ''' Returns 0 to 3 for one board at one footage: plus 1 when a loaded forward row covers both,
  ''' plus 2 when a loaded reverse row does, so 3 means both passes oil that spot.
  ''' </summary>
  Public Function GetGraph(ByVal board As Integer, ByVal feet As Integer) As Integer
    Dim index As Integer
    Dim forward As Boolean
    Dim reverse As Boolean
    For index = 0 To mForward.Count - 1

      ' A forward row covers feet when its start footage is at most feet and its end footage plus
      ' 0.05 is above feet, so a row ending at 10.0 still counts at feet 10. The scan stops at the
      ' first row starting beyond feet.
      If Forwards(index).Loads <> 0 And Forwards(index).StartFootage <= feet And RoundUp(Forwards(index).EndFootage) > feet Then

        ' A covering row that misses the board does not stop the scan; a later row may still
        ' match.
        If board >= Forwards(index).Start And board <= Forwards(index).Stop Then
          GetGraph += 1
          Exit For

        End If
      ElseIf Forwards(index).StartFootage > feet Then


        Exit For

      End If


    Next index

    For index = 0 To mReverse.Count - 1

      ' For reverse rows, a loaded row counts when its rounded start footage is at least feet and
      ' the board is in range. The scan stops at a row whose rounded end footage is below feet.
      If Reverses(index).Loads <> 0 And Math.Round(Reverses(index).StartFootage) >= feet Then

        If board >= Reverses(index).Start And board <= Reverses(index).Stop Then


          GetGraph += 2
          Exit For


        End If
      ElseIf Math.Round(Reverses(index).EndFootage) < feet Then

        Exit For

      End If


    Next index
  End Function

  Private Sub mForward_FieldChanged(ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean) Handles mForward.FieldChanged
    ' Adds the Forward direction before relaying, and stays silent while mOpening is True.
    If Not mOpening Then RaiseEvent FieldChanged(Direction.Forward, index, errors, lockStop, lockLoads, lockSpeeds, lockFootage, NextLine)

  End Sub
  Private Sub mForward_ItemRemoved(ByVal index As Integer) Handles mForward.ItemRemoved
    If Not mOpening Then RaiseEvent ItemRemoved(Direction.Forward, index)
  End Sub

  Private Sub mReverse_FieldChanged(ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean) Handles mReverse.FieldChanged
    If Not mOpening Then RaiseEvent FieldChanged(Direction.Reverse, index, errors, lockStop, lockLoads, lockSpeeds, lockFootage, NextLine)
  End Sub

  Private Sub mReverse_ItemRemoved(ByVal index As Integer) Handles mReverse.ItemRemoved
    If Not mOpening Then RaiseEvent ItemRemoved(Direction.Reverse, index)
  End Sub

  ''' <summary>
  ''' Returns every problem found, separated by line feeds; an empty string means the pattern passed
  ''' all checks. For example, no name and an empty reverse list give "Pattern must have a name", a
  ''' line feed, then "Loads are incomplete".
  ''' </summary>
  Public Function Validate() As String

    Dim sValidate As String = ""

    If mPattern = "" Then
      sValidate = sValidate + "Pattern must have a name"
    End If
    ' When either list is empty, the two end-footage checks below are skipped, because they index
    ' the last row.
    If mForward.Count = 0 Or mReverse.Count = 0 Then
      If sValidate <> "" Then
        sValidate = sValidate + vbLf
      End If
      sValidate = sValidate + "Loads are incomplete"
    Else
      ' The forward rows must end exactly at the travel, and the reverse rows must end exactly at
      ' footage 0.
      If mForward(mForward.Count - 1).EndFootage <> mTravel Then
        If sValidate <> "" Then
          sValidate = sValidate + vbLf
        End If
        sValidate = sValidate + "Forward loads are incomplete"
      End If
      If mReverse(mReverse.Count - 1).EndFootage <> 0 Then
        If sValidate <> "" Then
          sValidate = sValidate + vbLf
        End If

        sValidate = sValidate + "Reverse loads are incomplete"

      End If

    End If


    ' A base pattern also needs all five description parts, because SaveAs builds its name from
    ' them.
    If mIsBase = True And (mCRatio = "" Or mCSurface = "" Or mCMachine = "" Or mCConditioner = "" Or mCDistance = "") Then
      If sValidate <> "" Then
        sValidate = sValidate + vbLf
      End If
      sValidate = sValidate + "Base pattern description incomplete"



    End If


    Return sValidate
  End Function


  Private Sub mForward_LoadError(ByVal description As String, ByVal index As Integer, ByVal code As Integer) Handles mForward.LoadError
    ' Passed on without a direction and even while mOpening is True.
    RaiseEvent LoadError(description, index, code)
  End Sub
End Class
