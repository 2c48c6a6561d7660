' Keeps the ordered oil-load rows for one direction of a pattern and checks changes against the
' pattern's travel distance. Each LoadScreen is linked to the row before it through
' PreviousLoadScreen. Inserts, edits and removals relink that chain before later rows are checked
' against it. Forward rows must climb toward mPattern.Travel and reverse rows must fall toward 0.
' The checked Add overload, AddAt and Edit return an empty string on success or the refusal
' reason, and Finished reports whether the last row has reached the end for its direction.
Namespace Jalmeria

<Serializable> _
Public Class PatternLoadScreens
    Inherits CollectionBase

    Event FieldChanged(ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, _
                       ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean)
    Event ItemRemoved(ByVal index As Integer)
    Event LoadError(ByVal description As String, ByVal index As Integer, ByVal code As Integer)

    ''' <summary>
    ''' Set once in the constructor; it picks which rule set, forward or reverse, Add, AddAt, Edit
    ''' and Finished apply.
    ''' </summary>
    Private mDirection As ZaldeVio.MachineFunctions.Direction

    ''' <summary>
    ''' Supplies Travel, the pattern distance that forward rows may reach but not pass.
    ''' </summary>
    Private mPattern As ZaldeVio.Jalmeria.Pattern

    Public Sub New(ByVal direction As ZaldeVio.MachineFunctions.Direction, ByVal pattern As ZaldeVio.Jalmeria.Pattern, ByVal Lang As String)
        mDirection = direction
        mPattern = pattern
    End Sub

    ''' <summary>
    ''' Casts the stored element back to LoadScreen; an index outside 0 to Count - 1 throws from the
    ''' underlying list.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As ZaldeVio.Jalmeria.LoadScreen
        Get
            Return CType(List(Index), ZaldeVio.Jalmeria.LoadScreen)
        End Get
    End Property

    Public Sub Remove(ByVal index As Integer)
        ' The first row is never removed, so loops that sweep down to index 0 leave it in place.
        If index = 0 Then Exit Sub

        ' The last row has no follower to relink.
        If index + 1 = List.Count Then
            List.RemoveAt(index)
            Exit Sub
        End If

        ' Point the follower at the row before the one leaving. For example, with three rows
        ' Remove(1) links row 2 to row 0 before row 1 goes.
        Me(index + 1).PreviousLoadScreen = Me(index - 1)

        List.RemoveAt(index)
    End Sub

    ''' <summary>
    ''' Appends a default LoadScreen with no checks and always reports success.
    ''' </summary>
    Public Function Add() As String
        Call List.Add(New LoadScreen(mDirection, mPattern))
        Return ""
    End Function
    ''' <summary>
    ''' Appends a row after validating it against the last row and the pattern distance. Every
    ''' refusal leaves the list as it was.
    ''' </summary>
    Public Function Add(startBoard As Integer, stopBoard As Integer, loads As Integer, speed As Integer, ef As Single) As String

        If mDirection = ZaldeVio.MachineFunctions.Direction.Forward Then

            If List.Count <> 0 Then
                ' A forward list whose last row already ends at Travel is complete.
                If Me(Count - 1).EndFootage = mPattern.Travel Then

                    Return "End of pattern reached, can't add more loads"

                End If

            End If
            ' The board span counts both ends, so boards 10 to 13 are 4 boards and pass, while 10
            ' to 12 are 3 and fail.
            If (stopBoard - startBoard + 1 < 4) Then Return "Load stream must cross at least 4 boards"
            ' This must run before the end-footage check below: with an empty list and zero loads
            ' it returns before Me(Count - 1) would be read.
            If List.Count = 0 And loads = 0 Then Return "Loads in first forward screen can't be 0"

            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"
            If List.Count <> 0 Then
                ' Once a row has zero loads, no later row may carry loads.
                If Me(Count - 1).Loads = 0 And loads <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If
            ' A zero-load row must end beyond where the previous row ended.
            If loads = 0 AndAlso ef <= Me(Count - 1).EndFootage Then Return "End footage must be greater than start footage"

            Call List.Add(New LoadScreen(mDirection, mPattern))

            Me(Count - 1).Start = startBoard
            Me(Count - 1).Stop = stopBoard
            Me(Count - 1).Loads = loads
            Me(Count - 1).Speed = speed
            Me(Count - 1).EndFootage = ef

            ' Link the new row to its predecessor so the chain that the other methods walk stays
            ' continuous.
            If List.Count > 1 Then
                Me(Count - 1).PreviousLoadScreen = Me(List.Count - 2)
            End If

            ' Checked after adding: ending beyond Travel fails, and ending exactly at Travel is
            ' allowed only with zero loads. With Travel 40, ef 40 and loads 0 passes, while ef 40
            ' and loads 5 fails and the row is taken off again.
            If Me(Count - 1).EndFootage > mPattern.Travel Or (Me(Count - 1).EndFootage >= mPattern.Travel And Me(Count - 1).Loads <> 0) Then
                RemoveAt(List.Count - 1)
                Return "You Entered a value that caused the oil pattern distance to be exceeded"
            End If
        Else
            If List.Count <> 0 Then
                ' A reverse list whose last row already ends at 0 is complete.
                If Me(Count - 1).EndFootage = 0 Then
                    Return "End of pattern reached, can't add more loads"
                End If
            End If

            If (stopBoard - startBoard + 1 < 4) Then Return "Load stream must cross at least 4 boards"
            ' Reverse footage counts down, so a zero-load row must end below where the previous
            ' row ended.
            If loads = 0 Then
                If List.Count <> 0 Then
                    If ef >= Me(Count - 1).EndFootage Then
                        Return "End footage must be smaller than start footage"
                    End If

                End If
            End If

            Call List.Add(New LoadScreen(mDirection, mPattern))

            ' The first reverse row is forced to boards 2 to 38 with zero loads whatever was
            ' passed; only speed and end footage come from the caller.
            If List.Count <= 1 Then
                Me(Count - 1).Start = 2
                Me(Count - 1).Stop = 38
                Me(Count - 1).Loads = 0
                Me(Count - 1).Speed = speed
                Me(Count - 1).EndFootage = ef
            Else
                Me(Count - 1).Start = startBoard
                Me(Count - 1).Stop = stopBoard
                Me(Count - 1).Loads = loads
                Me(Count - 1).Speed = speed
                Me(Count - 1).EndFootage = ef
            End If
            If List.Count > 1 Then
                Me(Count - 1).PreviousLoadScreen = Me(List.Count - 2)
            End If

            ' This mirrors the forward limit: ending below 0 fails, and ending exactly at 0 is
            ' allowed only with zero loads.
            If Me(Count - 1).EndFootage < 0 Or (Me(Count - 1).EndFootage <= 0 And Me(Count - 1).Loads <> 0) Then
                List.RemoveAt(List.Count - 1)
                Return "You entered a value that caused the reverse distance to be less than 0"
            Else
                Me(Count - 1).EndFootage = ef
            End If

        End If

        Return ""
    End Function
    ''' <summary>
    ''' Inserts a row at a 1-based position and checks it against the row before. It then checks it
    ''' and every row after it, and any failure removes the inserted row again.
    ''' </summary>
    Public Function AddAt(index As Integer, startBoard As Integer, stopBoard As Integer, loads As Integer, speed As Integer, ef As Single) As String

        Dim cou As Integer

        ' Convert the caller's 1-based position to a list index. Position 1 maps to 0 and is
        ' refused, which keeps the new row behind an existing first row.
        index -= 1
        If mDirection = ZaldeVio.MachineFunctions.Direction.Forward Then

            If index = 0 Then Return "Can't add a new first row"
            If (stopBoard - startBoard + 1 < 4) Then Return "Load stream must cross at least 4 boards"
            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"

            If List.Count <> 0 Then
                If Me(index - 1).Loads = 0 And loads <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If
            If loads = 0 AndAlso ef <= Me(index - 1).EndFootage Then Return "End footage must be greater than start footage"

            List.Insert(index, New LoadScreen(mDirection, mPattern))

            Me(index).Start = startBoard
            Me(index).Stop = stopBoard
            Me(index).Loads = loads
            Me(index).Speed = speed
            Me(index).EndFootage = ef


            ' Relink both sides: the row that was at this position now follows the new row, and
            ' the new row follows the one before it.
            If index + 1 < List.Count Then
                Me(index + 1).PreviousLoadScreen = Me(index)
            End If
            Me(index).PreviousLoadScreen = Me(index - 1)


            ' The new row and each row after it are checked, because they now sit behind a changed
            ' predecessor. A row with no positive FeetTravel, or a loaded row reaching Travel,
            ' undoes the insert, and Remove(index) points the follower back at the original
            ' predecessor.
            For cou = index To List.Count - 1

                If Me(cou).FeetTravel <= 0 Then
                    Remove(index)
                    Return "You Entered a value that caused a 0 load to be invalid, row will not be added"
                ElseIf Me(cou).EndFootage >= mPattern.Travel And Me(cou).Loads <> 0 Then
                    Remove(index)
                    Return "You Entered a value that caused the oil pattern distance to be exceeded, row will not be added"
                End If

            Next

        Else
            If index = 0 Then Return "Can't add a new first row"
            If (stopBoard - startBoard + 1 < 4) Then Return "Load stream must cross at least 4 boards"
            ' The check is skipped when index is 1. The row before is then the first reverse row,
            ' which the checked Add holds at zero loads, so the rule would refuse every loaded
            ' row.
            If Count <> 0 And index > 1 Then
                If Me(index - 1).Loads = 0 And loads <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If

            If loads = 0 AndAlso List.Count <> 0 Then
                If ef >= Me(index - 1).EndFootage Then
                    Return "End footage must be smaller than start footage"
                End If
            End If


            List.Insert(index, New LoadScreen(mDirection, mPattern))

            Me(index).Start = startBoard
            Me(index).Stop = stopBoard
            Me(index).Loads = loads
            Me(index).Speed = speed
            Me(index).EndFootage = ef

            If index + 1 < List.Count Then
                Me(index + 1).PreviousLoadScreen = Me(index)
            End If
            Me(index).PreviousLoadScreen = Me(index - 1)

            ' Reverse rows must travel downward, so a FeetTravel of 0 or more, or a row ending
            ' below 0 or at 0 with loads, undoes the insert.
            For cou = index To List.Count - 1

                If Me(cou).FeetTravel >= 0 Then
                    Remove(index)
                    Return "You Entered a value that caused a 0 load to be invalid, row will not be added"
                ElseIf Me(cou).EndFootage < 0 Or (Me(cou).EndFootage <= 0 And Me(cou).Loads <> 0) Then
                    Remove(index)
                    Return "You Entered a value that caused the return distance to be exceeded, row will not be added"
                End If

            Next

        End If

        Return ""
    End Function
    ''' <summary>
    ''' Replaces the fields of the row at a 0-based index, then prunes later rows that the change
    ''' has made invalid. A refusal returns before any field is written.
    ''' </summary>
    Public Function Edit(ByVal index As Integer, ByVal startBoard As Integer, ByVal stopBoard As Integer, _
                              ByVal loads As Integer, ByVal speed As Integer, ByVal ef As Single) As String


        If mDirection = ZaldeVio.MachineFunctions.Direction.Forward Then

            If (stopBoard - startBoard + 1 < 4) Then Return "Load stream must cross at least 4 boards"
            If index = 0 And loads = 0 Then Return "Loads in first forward screen can't be 0"

            If Count <> 0 And index <> 0 Then
                If Me(index - 1).Loads = 0 And loads <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If

            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"
            ' A zero-load row must end beyond its own start footage.
            If loads = 0 AndAlso ef <= Me(index).StartFootage Then Return "End footage must be greater than start footage"

            Me(index).Start = startBoard
            Me(index).Stop = stopBoard
            Me(index).Loads = loads
            Me(index).Speed = speed
            Me(index).EndFootage = ef

            Dim i As Integer
            ' Walking backward means each Remove shifts only rows already visited. Later rows that
            ' now end at or before their start, or beyond Travel, are dropped.
            For i = Count - 1 To index + 1 Step -1
                If Me(i).EndFootage <= Me(i).StartFootage Or Me(i).EndFootage > mPattern.Travel Then Remove(i)
            Next

            ' Trim rows from the end that start or end beyond Travel, stopping at the first row
            ' that fits.
            For i = Count - 1 To 0 Step -1
                If Me(i).EndFootage > mPattern.Travel Or Me(i).StartFootage > mPattern.Travel Then
                    Remove(i)
                Else : Exit For
                End If
            Next

        Else

            If (stopBoard - startBoard + 1 < 4) Then Return "Load stream must cross at least 4 boards"
            ' The first reverse row must stay at boards 2 to 38 with zero loads, matching how the
            ' checked Add creates it.
            If index = 0 And (loads <> 0 Or startBoard <> 2 Or stopBoard <> 38) Then Return "Only speed and End footage can be changed on first reverse load"

            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"
            If Count <> 0 And index <> 0 Then
                ' This is the same zero-load rule as forward, except when the row before is the
                ' first reverse row, which is held at zero loads.
                If Me(index - 1).Loads = 0 And loads <> 0 And index - 1 <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            End If

            If loads = 0 AndAlso Count <> 0 Then
                ' Reverse footage counts down, so a zero-load row must end below its own start.
                If ef >= Me(index).StartFootage Then
                    Return "End footage must be smaller than start footage"
                End If
            End If


            Me(index).Start = startBoard
            Me(index).Stop = stopBoard
            Me(index).Loads = loads
            Me(index).Speed = speed
            Me(index).EndFootage = ef

            ' Relinks the last row to the one before it ahead of the pruning passes.
            If Count > 1 Then
                Me(Count - 1).PreviousLoadScreen = Me(Count - 2)
            End If

            Dim i As Integer
            For i = Count - 1 To index + 1 Step -1
                ' Later steps that end at or above their start or below 0 are dropped, walking backward
                ' for the same reason as forward.
                If Me(i).EndFootage >= Me(i).StartFootage Or Me(i).EndFootage < 0 Then
                    Remove(i)
                End If
            Next i

            If IsNothing(Me) Then Return ""

            ' Find the first row whose start footage is 0. That row and every row after it have no
            ' reverse distance left and are removed from the end backward, though Remove keeps row
            ' 0.
            Dim number As Integer = -1
            For i = 0 To Count - 1
                If Me(i).StartFootage = 0 Then
                    number = i
                    Exit For
                End If
            Next
            If number <> -1 Then
                For i = Count - 1 To number Step -1
                    Remove(i)
                Next
            End If

            ' A final row that ends exactly at 0 is kept only when it has zero loads.
            If Count > 0 AndAlso (Me(Count - 1).EndFootage = 0 And Me(Count - 1).Loads <> 0) Then Remove(Count - 1)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' An empty list is never finished, and neither is a forward list while Travel is under 10.
    ''' Otherwise forward is finished once the last row ends at or past Travel (Travel 40 with a
    ''' last end of 40 gives True), and reverse once the last row ends at or below 0.
    ''' </summary>
    ReadOnly Property Finished() As Boolean
        Get
            If Count = 0 Or (mPattern.Travel < 10 And mDirection = MachineFunctions.Direction.Forward) Then Return False

            If mDirection = MachineFunctions.Direction.Forward Then
                Return (mPattern.Travel <= Me(Count - 1).EndFootage)
            Else
                Return (Me(Count - 1).EndFootage <= 0)
            End If

        End Get
    End Property

    Private Sub CatchFieldError(ByVal description As String, ByVal index As Integer, ByVal code As Integer)
        RaiseEvent LoadError(description, index, code)
    End Sub

    Private Sub CatchItemRemoved(ByVal index As Integer)
        RaiseEvent ItemRemoved(index)
    End Sub

End Class

End Namespace
