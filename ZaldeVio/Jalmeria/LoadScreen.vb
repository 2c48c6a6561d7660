Namespace Jalmeria
	''' <summary>
	''' One load line: a board range, a load count and a speed, from which oil totals and start and
	''' end footage are derived. Footage depends on the row linked through PreviousLoadScreen, so
	''' rows must be linked in order before footage is read.
	''' </summary>
	Public Class LoadScreen
		Private mStart As Integer
		Private mStop As Integer
		Private mLoads As Integer
		Private mSpeed As Integer
		Private mEndFootage As Single
		Private mDirection As MachineFunctions.Direction
		''' <summary>
		''' The row before this one in the same direction. Nothing marks the first row, whose start
		''' footage then depends only on the direction.
		''' </summary>
		Private mPrevious As LoadScreen
        Private mPattern As Kegel.Pattern
        Private mOldMath As Boolean
        Private mModel As MachineFunctions.MachineAndModel
		Public Sub New(ByVal direction As MachineFunctions.Direction, ByVal pattern As Kegel.Pattern)
			Me.mDirection = direction
            Me.mPattern = pattern
            Me.mOldMath = False
            ' The machine index setting is read once, when the row is built.
            Dim MTemp As Integer = My.Settings.MachineIndex
            Me.mModel = CType(MTemp, MachineFunctions.MachineAndModel)
		End Sub

		Public Property Start() As Integer
			Get
				Return Me.mStart
			End Get
			Set(ByVal value As Integer)
				Me.mStart = value
			End Set
		End Property
		Public Property [Stop]() As Integer
			Get
				Return Me.mStop
			End Get
			Set(ByVal value As Integer)
				Me.mStop = value
			End Set
		End Property
		''' <summary>
		''' Boards below 20 read from the left, boards above 20 are counted back from 40 on the
		''' right, and 20 stands alone. Example: 3 gives "3L" and 25 gives "15R". StopText follows
		''' the same rule.
		''' </summary>
		Public ReadOnly Property StartText() As String
			Get
                If Me.mStart < 20 Then
                    Return Me.mStart.ToString & "L"
                ElseIf Me.mStart > 20 Then
                    Return (40 - Me.mStart).ToString & "R"
                Else
                    Return "20"
                End If
			End Get
		End Property
        Public ReadOnly Property StopText As String
            Get
                If Me.mStop < 20 Then
                    Return Me.mStop.ToString & "L"
                ElseIf Me.mStop > 20 Then
                    Return (40 - Me.mStop).ToString & "R"
                Else
                    Return "20"
                End If
            End Get
        End Property
        Public Property Loads() As Integer
            Get
                Return Me.mLoads
            End Get
            Set(ByVal value As Integer)
                Me.mLoads = value
            End Set
        End Property
        Public Property Speed() As Integer
            Get
                Return Me.mSpeed
            End Get
            Set(ByVal value As Integer)
                Me.mSpeed = value
            End Set
        End Property
        ''' <summary>
        ''' Forward lines start at 0 and reverse lines start at Travel. Each later row starts where
        ''' the previous one ends, so changing one row's loads or speed moves the footage of every
        ''' row after it.
        ''' </summary>
        Public ReadOnly Property StartFootage() As Single
            Get
                If Me.mPrevious Is Nothing And Me.mDirection = MachineFunctions.Direction.Forward Then
                    Return 0
                ElseIf Me.mPrevious Is Nothing Then
                    Return Me.mPattern.Travel
                Else
                    Return Me.mPrevious.EndFootage
                End If
            End Get
        End Property
        ''' <summary>
        ''' The getter recomputes with the new math on every read. The value given to the setter is
        ''' returned only for a row with no loads.
        ''' </summary>
        Public Property EndFootage() As Single
            Get
                If Me.mDirection = MachineFunctions.Direction.Forward Then
                    Return Math.Round(NewMathForward(), 1)
                Else
                    Return Math.Round(NewMathReverse(), 1)
                End If
            End Get
            Set(ByVal value As Single)
                Me.mEndFootage = value
            End Set
        End Property
        ''' <summary>
        ''' Board count times loads, with both ends inclusive. Example: boards 2 to 38 with 3 loads
        ''' give 37 * 3 = 111.
        ''' </summary>
        Public ReadOnly Property Crossed() As Integer
            Get
                Return (Me.mStop - Me.mStart + 1) * Me.mLoads
            End Get
        End Property
        ''' <summary>
        ''' Reverse rows also use the pattern's FVPB, not RVPB.
        ''' </summary>
        Public ReadOnly Property TotalOil() As Integer
            Get
                Return Me.mPattern.FVPB * Me.Crossed
            End Get
        End Property
        ''' <summary>
        ''' Reverse rows move toward 0, so their value is negative. Example: a start of 40 and an
        ''' end of 36.1 give -3.9.
        ''' </summary>
        Public ReadOnly Property FeetTravel() As Single
            Get
                Return CType(Math.Round(CType(Me.EndFootage - Me.StartFootage, [Decimal]), 1), Single)
            End Get
        End Property
        Public Property Direction() As MachineFunctions.Direction
            Get
                Return Me.mDirection
            End Get
            Set(ByVal value As MachineFunctions.Direction)
                Me.mDirection = value
            End Set
        End Property
        Friend Property PreviousLoadScreen() As LoadScreen
            Get
                Return Me.mPrevious
            End Get
            Set(ByVal value As LoadScreen)
                Me.mPrevious = value
            End Set
        End Property

        'This is the Old Code before the new math.
        Private Function OldMathForward() As Single
            ' An Integer in an If counts as True when it is nonzero. The old math adds whole feet:
            ' speed times loads times 1.7 over 12, truncated and capped at Travel. Example: speed
            ' 14 and 2 loads give 47.6 / 12 = 3.97, so 3 feet.
            If Me.mLoads Then
                If CType(Math.Truncate(CType((((Me.mSpeed * Me.mLoads) * 1.7) / 12), [Decimal])), Single) + Me.StartFootage > Me.mPattern.Travel Then
                    Return Me.mPattern.Travel
                Else
                    Return CType(Math.Truncate(CType((((Me.mSpeed * Me.mLoads) * 1.7) / 12), [Decimal])), Single) + Me.StartFootage
                End If
            Else
                Return Me.mEndFootage
            End If
        End Function
        Private Function OldMathReverse() As Single
            If Me.mLoads Then
                If Me.StartFootage - CType(Math.Truncate(CType((((Me.mSpeed * Me.mLoads) * 1.7) / 12), [Decimal])), Single) < 0 Then
                    Return 0
                Else
                    Return Me.StartFootage - CType(Math.Truncate(CType((((Me.mSpeed * Me.mLoads) * 1.7) / 12), [Decimal])), Single)
                End If
            Else
                Return Me.mEndFootage
            End If
        End Function

        ''' <summary>
        ''' Footage is worked in tenths of a foot: speed times loads times 17 over 12, truncated,
        ''' then divided by 10 and capped at Travel. A row with no loads returns its stored end
        ''' footage instead.
        ''' </summary>
        Private Function NewMathForward() As Single
            If Me.mLoads Then
                Dim ftpl As Single
                Dim endf As Single
                ' The first forward row counts one load fewer. Example: speed 14 and 3 loads give
                ' 14 * 2 * 17 / 12 = 39.67, truncated to 39, so the row ends at 3.9.
                If Me.mPrevious Is Nothing Then
                    'END = (start x 10 + ((speed x loads -1) x 17) / 12 ) / 10
                    ftpl = CType(Math.Truncate(CType((CType((((mSpeed * (mLoads - 1) * 17) / 12)), Double)), [Decimal])), [Decimal])

                    endf = ((StartFootage * 10) + ftpl) / 10
                    If endf > mPattern.Travel Then
                        NewMathForward = mPattern.Travel
                    Else
                        NewMathForward = endf
                    End If
                Else
                    'END = (start x 10 + ((speed x loads) x 17) / 12 ) / 10
                    ftpl = CType(Math.Truncate(CType((CType((((mSpeed * mLoads * 17) / 12)), Double)), [Decimal])), [Decimal])
                    endf = ((StartFootage * 10) + ftpl) / 10
                    If endf > mPattern.Travel Then
                        Return mPattern.Travel
                    Else
                        Return endf
                    End If
                End If
            Else
                Return mEndFootage
            End If
        End Function

        Private Function NewMathReverse() As Single
            ' The first reverse row uses all its loads, unlike the first forward row. Example: a
            ' start of 40, speed 14 and 2 loads give 476 / 12 = 39.67, truncated to 39, so the end
            ' is 40 - 3.9 = 36.1.
            Dim ftpl As Single = CType(Math.Truncate(CType((CType((((mSpeed * mLoads * 17) / 12)), Double)), [Decimal])), [Decimal])
            Dim endf As Single
            If Me.mLoads Then
                endf = ((StartFootage * 10) - ftpl) / 10
                ' Any end below 1 foot, negatives included, is reported as 0, which lets the last
                ' reverse row land on 0.
                If endf < 1 Then
                    Return 0
                Else
                    Return endf
                End If
            Else
                Return Me.mEndFootage
            End If
        End Function

	End Class

    ''' <summary>
    ''' A note with its text, date and author. Deleted is a flag that starts False in both
    ''' constructors.
    ''' </summary>
    Public Class Note
        ''' <summary>
        ''' Shared by every Note, so ids from the first constructor count down across all notes: -1,
        ''' -2, -3 and so on.
        ''' </summary>
        Private Shared IdCounter As Long
        Private mId As Long
        Private mNotes As String
        Private mDate As Date
        Private mNotesBy As String
        Private mDeleted As Boolean

        Public Sub New(notes As String, currentDate As Date, notesBy As String)
            ' The counter is decremented before it is assigned, so the first note made this way
            ' gets -1. The shown code only decrements the counter and never resets it.
            IdCounter -= 1
            mId = IdCounter
            mNotes = notes
            mDate = currentDate
            mNotesBy = notesBy
            mDeleted = False
        End Sub
        ''' <summary>
        ''' Takes the id as given and leaves the shared counter untouched.
        ''' </summary>
        Public Sub New(id As Long, notes As String, currentDate As Date, notesBy As String)

            mId = id
            mNotes = notes
            mDate = currentDate
            mNotesBy = notesBy
            mDeleted = False
        End Sub
        Public Property Id() As Long
            Get
                Return mId
            End Get
            Set(value As Long)
                mId = value
            End Set
        End Property
        Public Property Notes() As String
            Get
                Return mNotes
            End Get
            Set(value As String)
                mNotes = value
            End Set
        End Property
        Public Property currentDate() As Date
            Get
                Return mDate
            End Get
            Set(value As Date)
                mDate = value
            End Set
        End Property
        Public Property NotesBy() As String
            Get
                Return mNotesBy
            End Get
            Set(value As String)
                mNotesBy = value
            End Set
        End Property
        Public Property Deleted() As Boolean
            Get
                Return mDeleted
            End Get
            Set(value As Boolean)
                mDeleted = value
            End Set
        End Property
    End Class
End Namespace
