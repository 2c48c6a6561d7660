Namespace Jalmeria
<System.Serializable()> _
Public Class PatternNotes
    Inherits System.Collections.CollectionBase

    '### function that fetches one note based on the storage positions
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Note
        Get
            Return CType(Me.List(Index), Note)
        End Get
    End Property

    '### function that fetches a note based on an id field
    Default Public ReadOnly Property Item(ByVal id As String) As Note
        Get
            ' CLng throws for an id that is not numeric. Returns the first matching note, or
            ' Nothing when none matches.
            For i As Integer = 0 To Me.List.Count - 1
                If CType(Me.List(i), Note).Id = CLng(id) Then
                    Return CType(Me.List(i), Note)
                End If
            Next
            Return Nothing
        End Get
    End Property

    '### function that removes a note based on an id field
    Public Sub Remove(ByVal id As String)
        ' Removes every note with that id, walking backward so removals do not skip entries.
        For i As Integer = Me.List.Count - 1 To 0 Step -1
            If CType(Me.List(i), Note).Id = CLng(id) Then
                Me.List.RemoveAt(i)
            End If
        Next
    End Sub

    '### function that creates and adds a note
    Public Function Add(ByVal notes As String, ByVal currentDate As Date, ByVal notesBy As String) As Boolean
        Me.List.Add(New Note(notes, currentDate, notesBy))
        Return True
    End Function

End Class
End Namespace
