Namespace Jalmeria
''' <summary>
''' Ordered load rows for one direction of one pattern. Forward rows run toward the pattern's Travel
''' and reverse rows run down toward 0. Each row after the first points at the row before it through
''' PreviousLoadScreen, so every insert or removal must relink that chain.
''' </summary>
<System.Serializable()> _
Public Class PatternLoadScreens
    Inherits System.Collections.CollectionBase
    Private mDirection As MachineFunctions.Direction
    Private mPattern As Pattern

    Sub New(ByVal direction As MachineFunctions.Direction, pattern As Pattern, Lang As String)
        mDirection = direction
        mPattern = pattern
    End Sub

    Public Event FieldChanged(ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean)
    Public Event ItemRemoved(ByVal index As Integer)

    Public Event LoadError(ByVal description As String, ByVal index As Integer, ByVal code As Integer)

    '### function that returns the selected load screen from the pattern's six load screens
    Default Public ReadOnly Property Item(ByVal Index As Integer) As LoadScreen
        Get
            ' Throws for an index outside 0 to Count - 1.
            Return CType(Me.List(Index), LoadScreen)
        End Get
    End Property

    '### function that removes a load screen from the pattern's six load screens based on position
    Public Sub Remove(ByVal index As Integer)
        ' Index 0 is ignored, so the first row can never be removed through this method; loops
        ' below that call Remove rely on that.
        If index = 0 Then Exit Sub 'can't remove first forward load
        ' The row after the removed one is relinked to the row before it first, so the chain skips
        ' the removed row. The last row has no follower and is removed directly.
        If index + 1 = Me.List.Count Then
            Me.List.RemoveAt(index)
        Else
            Me.Item(index + 1).PreviousLoadScreen = Me.Item(index - 1)
            Me.List.RemoveAt(index)
        End If
    End Sub

    '### function that adds a new empty load string
    Public Function Add() As String
        ' Adds a row with no validation and no PreviousLoadScreen link.
        Me.List.Add(New LoadScreen(mDirection, mPattern))
        Return ""
    End Function

    '### function that adds a new load string to the collection
    Public Function Add(ByVal startBoard As Integer, ByVal stopBoard As Integer, ByVal loads As Integer, ByVal speed As Integer, ByVal ef As Single) As String
        '*** moved function from Pattern.vb to the collection class
        If mDirection = MachineFunctions.Direction.Forward Then
            ' Returns an empty string on success or the first rule broken. An empty list skips the
            ' end-of-pattern check. A board span is stop minus start plus one, so boards 10 to 13
            ' pass and 10 to 12 fail.
            If Me.List.Count = 0 Then
            ElseIf Me.Item(Count - 1).EndFootage = mPattern.Travel Then
                Return "End of pattern reached, can't add more loads"
            End If
            '*** KEEP GOOD *** below is a constant to make sure a load stream is at least 4 boards long
            If stopBoard - startBoard + 1 < 4 Then
                Return "Load stream must cross at least 4 boards"
            End If
            If (Me.List.Count = 0) And loads = 0 Then
                Return "Loads in first forward screen can't be 0"
            End If

            If mPattern.Travel = 0 Then
                Return "The current pattern distance is invalid"
            End If

            ' Once a row has zero loads, every later row must also have zero loads.
            If Me.List.Count <> 0 AndAlso Me.Item(Count - 1).Loads = 0 And loads <> 0 Then
                Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If

            ' A zero-load row must end beyond the previous row's end footage.
            If loads = 0 Then
                If ef <= Me.Item(Count - 1).EndFootage Then
                    Return "End footage must be greater than start footage"
                End If
            End If


            ' The row is added and linked before the Travel check, so that check sees it in place,
            ' and it is taken out again on failure.
            Me.List.Add(New LoadScreen(mDirection, mPattern))
            Me.Item(Count - 1).Start = startBoard
            Me.Item(Count - 1).Stop = stopBoard
            Me.Item(Count - 1).Loads = loads
            Me.Item(Count - 1).Speed = speed
            Me.Item(Count - 1).EndFootage = ef
            If Me.List.Count > 1 Then Me.Item(Count - 1).PreviousLoadScreen = Me.Item(Me.List.Count - 2)


            ' Ending past Travel is rejected; ending exactly at Travel is allowed only with zero
            ' loads. With Travel 40, end footage 40 passes with 0 loads and fails with 3.
            If Me.Item(Count - 1).EndFootage > mPattern.Travel Or (Me.Item(Count - 1).EndFootage >= mPattern.Travel And Me.Item(Count - 1).Loads <> 0) Then
                '*** KEEP GOOD *** remove the screen that had invalid information
                Me.RemoveAt(Me.List.Count - 1)
                Return "You Entered a value that caused the oil pattern distance to be exceeded"
            End If

        Else ' *********************** reverse logic below

            ' Once the last row reaches 0, no more rows can follow.
            If Me.List.Count = 0 Then
            ElseIf Me.Item(Count - 1).EndFootage = 0 Then
                Return "End of pattern reached, can't add more loads"
            End If
            '*** KEEP GOOD *** below is a constant to make sure a load stream is at least 4 boards long
            If stopBoard - startBoard + 1 < 4 Then
                Return "Load stream must cross at least 4 boards"
            End If

            ' Starts at two rows because the first reverse row always has zero loads, so the
            ' second row may still carry loads.
            If Me.List.Count > 1 AndAlso Item(Count - 1).Loads = 0 And loads <> 0 Then
                Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If

            If loads = 0 AndAlso Me.List.Count <> 0 Then
                If ef >= Me.Item(Count - 1).EndFootage Then
                    Return "End footage must be smaller than start footage"
                End If
            End If

            Me.List.Add(New LoadScreen(mDirection, mPattern))

            ' The first reverse row is always boards 2 to 38 with zero loads; only speed and end
            ' footage come from the arguments.
            If Me.List.Count = 1 Then
                Me.Item(Count - 1).Start = 2
                Me.Item(Count - 1).Stop = 38
                Me.Item(Count - 1).Loads = 0
                Me.Item(Count - 1).Speed = speed
                Me.Item(Count - 1).EndFootage = ef
            Else
                Me.Item(Count - 1).Start = startBoard
                Me.Item(Count - 1).Stop = stopBoard
                Me.Item(Count - 1).Loads = loads
                Me.Item(Count - 1).Speed = speed
                Me.Item(Count - 1).EndFootage = ef
            End If
            If Me.List.Count > 1 Then Me.Item(Count - 1).PreviousLoadScreen = Me.Item(Me.List.Count - 2)

            ' Mirror of the forward check: ending below 0 is rejected, ending exactly at 0 only
            ' with zero loads.
            If Me.Item(Count - 1).EndFootage < 0 Or ((Me.Item(Count - 1).EndFootage <= 0) And (Me.Item(Count - 1).Loads <> 0)) Then
                '*** KEEP GOOD *** remove the screen that had invalid information
                Me.List.RemoveAt(Me.List.Count - 1)
                Return "You entered a value that caused the reverse distance to be less than 0"
            End If
        End If
        Return ""
    End Function

    '### function that adds a new load string to the collection at a given index
    Public Function AddAt(ByVal index As Integer, ByVal startBoard As Integer, ByVal stopBoard As Integer, ByVal loads As Integer, ByVal speed As Integer, ByVal ef As Single) As String
        index -= 1 'upstream function call send us a number where the first load screen is 1 so we have to make an adjustment because the collection index starts at 0
        '*** moved function from Pattern.vb to the collection class
        If mDirection = MachineFunctions.Direction.Forward Then

            ' After the shift, index 0 is the first row; rejecting it also keeps index - 1 below
            ' valid.
            If index = 0 Then
                Return "Can't add a new first row"
            End If
            '*** KEEP GOOD *** below is a constant to make sure a load stream is at least 4 boards long
            If stopBoard - startBoard + 1 < 4 Then
                Return "Load stream must cross at least 4 boards"
            End If

            If mPattern.Travel = 0 Then
                Return "The current pattern distance is invalid"
            End If

            If Me.List.Count <> 0 AndAlso Me.Item(index - 1).Loads = 0 And loads <> 0 Then
                Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If

            If loads = 0 Then
                If ef <= Me.Item(index - 1).EndFootage Then
                    Return "End footage must be greater than start footage"
                End If
            End If


            ' Insert throws if index is beyond Count.
            Me.List.Insert(index, New LoadScreen(mDirection, mPattern))
            Me.Item(index).Start = startBoard
            Me.Item(index).Stop = stopBoard
            Me.Item(index).Loads = loads
            Me.Item(index).Speed = speed
            Me.Item(index).EndFootage = ef

            ' The following row is repointed to the new row and the new row to the one before, so
            ' the chain stays continuous.
            If index + 1 < Me.List.Count Then
                Me.Item(index + 1).PreviousLoadScreen = Me.Item(index)
            End If
            Me.Item(index).PreviousLoadScreen = Me.Item(index - 1)

            ' Checks run after insertion and cover the new row and every later row, because later
            ' rows now follow the new one. Forward rows need positive FeetTravel.
            For i As Integer = index To Me.List.Count - 1
                If Me.Item(i).FeetTravel <= 0 Then
                    Me.Remove(index)
                    Return "You Entered a value that caused a 0 load to be invalid, row will not be added"
                End If

                If (Me.Item(i).EndFootage >= mPattern.Travel) And (Me.Item(i).Loads <> 0) Then
                    Me.Remove(index)
                    Return "You Entered a value that caused the oil pattern distance to be exceeded, row will not be added"
                End If
            Next

        Else ' *********************** reverse logic below

            If index = 0 Then
                Return "Can't add a new first row"
            End If
            '*** KEEP GOOD *** below is a constant to make sure a load stream is at least 4 boards long
            If stopBoard - startBoard + 1 < 4 Then
                Return "Load stream must cross at least 4 boards"
            End If

            ' index > 1 exempts the row right after the first reverse row, which always has zero
            ' loads.
            If Me.Count <> 0 AndAlso index > 1 AndAlso (Me.Item(index - 1).Loads = 0) And loads <> 0 Then
                Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If

            If loads = 0 AndAlso Me.List.Count <> 0 Then
                If ef >= Me.Item(index - 1).EndFootage Then
                    Return "End footage must be smaller than start footage"
                End If
            End If

            Me.List.Insert(index, New LoadScreen(mDirection, mPattern))
            Me.Item(index).Start = startBoard
            Me.Item(index).Stop = stopBoard
            Me.Item(index).Loads = loads
            Me.Item(index).Speed = speed
            Me.Item(index).EndFootage = ef

            If index + 1 < Me.List.Count Then
                Me.Item(index + 1).PreviousLoadScreen = Me.Item(index)
            End If
            Me.Item(index).PreviousLoadScreen = Me.Item(index - 1)

            For i As Integer = index To Me.List.Count - 1

                ' In reverse, FeetTravel must be negative; zero or positive travel returns here.
                If Me.Item(i).FeetTravel >= 0 Then
                    Me.Remove(index)
                    Return "You Entered a value that caused a 0 load to be invalid, row will not be added"
                End If

                If (Me.Item(i).EndFootage < 0 Or ((Me.Item(i).EndFootage <= 0) And (Me.Item(i).Loads <> 0))) Then
                    Me.Remove(index)
                    Return "You Entered a value that caused the return distance to be exceeded, row will not be added"
                End If
            Next
        End If

        Return ""
    End Function

    '### function that edits a load string in the collection
    Public Function Edit(ByVal index As Integer, ByVal startBoard As Integer, ByVal stopBoard As Integer, ByVal loads As Integer, ByVal speed As Integer, ByVal ef As Single) As String
        If mDirection = MachineFunctions.Direction.Forward Then
            '*** KEEP GOOD *** below is a constant to make sure a load stream is at least 4 boards long
            If stopBoard - startBoard + 1 < 4 Then
                Return "Load stream must cross at least 4 boards"
            End If
            If index = 0 And loads = 0 Then
                Return "Loads in first forward screen can't be 0"
            End If

            ' Not applies after the comparison, so this reads Not (index = 0).
            If Me.Count <> 0 AndAlso Not index = 0 AndAlso Me.Item(index - 1).Loads = 0 And loads <> 0 Then
                Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If

            If mPattern.Travel = 0 Then
                Return "The current pattern distance is invalid"
            End If

            If loads = 0 Then
                ' Compares with the edited row's own start footage, not the previous row's end.
                If ef <= Me.Item(index).StartFootage Then
                    Return "End footage must be greater than start footage"
                End If
            End If

            ' From here on Edit no longer rejects; it writes the fields and then trims rows the
            ' change made invalid.
            Me.Item(index).Start = startBoard
            Me.Item(index).Stop = stopBoard
            Me.Item(index).Loads = loads
            Me.Item(index).Speed = speed
            Me.Item(index).EndFootage = ef

            '*** change the logic below to work like pcwin (double click on at any field)

            For i As Integer = Me.Count - 1 To index + 1 Step -1
                ' Walks backward so removing a row does not shift rows still to be checked; the
                ' loop never goes below index + 1.
                If Me.Item(i).EndFootage <= Me.Item(i).StartFootage Or Me.Item(i).EndFootage > mPattern.Travel Then
                    '*** KEEP GOOD *** remove the screen that had invalid information

                    Me.Remove(i)

                End If
            Next

            '*** KEEP GOOD *** to remove a screen that is off the end of the pattern when the user truncates the pattern meaning the pattern is now shorter,
            '              because we allow the user to edit every field at any time we must start at the current screen end going down to check if there is an error condition
            '              we stop when we find the first screen that is not an error condition because all the screens above it will not be in error
            For i As Integer = Me.Count - 1 To 0 Step -1
                If Me.Item(i).EndFootage > mPattern.Travel Or Me.Item(i).StartFootage > mPattern.Travel Then  'if screen is off the end remove it
                    '*** KEEP GOOD *** remove the screen that had invalid information
                    Me.Remove(i)
                Else
                    Exit For 'jump out of loop because we found the first screen that did not have an error condition
                End If
            Next

        Else
            '*** KEEP GOOD *** below is a constant to make sure a load stream is at least 4 boards long
            If stopBoard - startBoard + 1 < 4 Then
                Return "Load stream must cross at least 4 boards"
            End If

            ' The first reverse row stays boards 2 to 38 with zero loads, matching what Add
            ' forces.
            If index = 0 And (loads <> 0 Or startBoard <> 2 Or stopBoard <> 38) Then
                Return "Only speed and End footage can be changed on first reverse load"
            End If

            If mPattern.Travel = 0 Then
                Return "The current pattern distance is invalid"
            End If

            ' The (index - 1) <> 0 term exempts the row after the first reverse row, whose
            ' predecessor always has zero loads.
            If Me.Count <> 0 AndAlso Not index = 0 AndAlso (Me.Item(index - 1).Loads = 0) And loads <> 0 And (index - 1) <> 0 Then
                Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If

            If loads = 0 AndAlso Me.List.Count <> 0 Then
                If ef >= Me.Item(index).StartFootage Then
                    Return "End footage must be smaller than start footage"
                End If
            End If

            Me.Item(index).Start = startBoard
            Me.Item(index).Stop = stopBoard
            Me.Item(index).Loads = loads
            Me.Item(index).Speed = speed
            Me.Item(index).EndFootage = ef

            ' Only the last row is relinked here; other links stay as they were.
            If Count > 1 Then
                Me.Item(Count - 1).PreviousLoadScreen = Me.Item(Count - 2)
            End If
            '*** change the logic below to work like pcwin (double click on at any field)
            For i As Integer = Count - 1 To index + 1 Step -1
                ' Reverse rows must end below their start and not below 0; later rows breaking
                ' that are removed.
                If Me.Item(i).EndFootage >= Me.Item(i).StartFootage Or Me.Item(i).EndFootage < 0 Then
                    '*** KEEP GOOD *** remove the screen that had invalid information
                    Me.Remove(i)
                End If
            Next
            'on an edit the edited line could now be less than 0 so we need to check on every edit

            If IsNothing(Me) Then Return ""

            ' Finds the first row starting at 0; it and every row after it lie past the end of the
            ' reverse pattern and are removed. Remove skips index 0, so the first row always
            ' stays.
            Dim indexStart As Integer = -1
            For i As Integer = 0 To Me.Count - 1
                If Me.Item(i).StartFootage = 0 Then
                    indexStart = i
                    Exit For
                End If
            Next

            If indexStart <> -1 Then
                For i As Integer = Me.Count - 1 To indexStart Step -1
                    Me.Remove(i)
                Next
            End If

            If (Me.Count) > 0 Then
                ' A last row ending exactly at 0 may not carry loads, the same rule as in Add.
                If Me.Item(Me.Count - 1).EndFootage = 0 And Me.Item(Me.Count - 1).Loads <> 0 Then
                    Me.Remove(Me.Count - 1)
                End If
            End If

        End If
        Return ""
    End Function

    '### read only property that determines if the collection has been finished and how it should be treated
    Public ReadOnly Property Finished() As Boolean
        Get
            ' An empty list is never finished, and a forward pattern with Travel below 10 is never
            ' finished whatever its rows hold.
            If Me.Count = 0 Or (mPattern.Travel < 10 And mDirection = Direction.Forward) Then
                Return False
            Else
                If mDirection = Direction.Forward Then
                    ' Forward is finished once the last row reaches Travel; reverse once it
                    ' reaches 0 or below.
                    Return mPattern.Travel <= Me.Item(Me.Count - 1).EndFootage
                Else
                    Return Me.Item(Me.Count - 1).EndFootage <= 0
                End If
            End If
        End Get
    End Property

    '### subroutine that sends the parent the list of erros found on the child's methods
    Private Sub CatchFieldError(ByVal description As String, ByVal index As Integer, ByVal code As Integer)
        RaiseEvent LoadError(description, index, code)
    End Sub

    '### subroutine that sends the parent of the index that has been recently removed from the collection
    Private Sub CatchItemRemoved(ByVal index As Integer)
        RaiseEvent ItemRemoved(index)
    End Sub
End Class
End Namespace
