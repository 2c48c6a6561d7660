' Holds a pattern's Note entries in insertion order. Callers can read them by position or by a
' numeric Id passed as text, and remove them by that Id.
Namespace Jalmeria

<Serializable()> _
Public Class PatternNotes
    Inherits CollectionBase

    Default Public ReadOnly Property Item(ByVal Index As Integer) As Note
        Get
            Return CType(List(Index), Note)
        End Get
    End Property

    ''' <summary>
    ''' Converts id with CLng and returns the first note with that Id, or Nothing when none matches.
    ''' A non-numeric id throws from the conversion.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal id As String) As Note
        Get
            Dim Index As Integer

            For Index = 0 To List.Count - 1
                If CType(List(Index), Note).Id = CLng(id) Then
                    Return CType(List(Index), Note)
                End If
            Next
            Return Nothing
        End Get
    End Property

    Public Sub Remove(ByVal id As String)
        Dim Index As Integer

        ' Removes every note with the matching Id, walking backward so each RemoveAt shifts only
        ' notes already checked.
        For Index = List.Count - 1 To 0 Step -1
            If CType(List(Index), Note).Id = CLng(id) Then
                List.RemoveAt(Index)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Appends the note and always returns True.
    ''' </summary>
    Public Function Add(ByVal notes As String, ByVal currentDate As Date, ByVal notesBy As String) As Boolean
        Call List.Add(New Note(notes, currentDate, notesBy))
        Return True
    End Function
End Class

End Namespace
