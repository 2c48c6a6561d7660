Imports ManageAllPatterns
Imports Xunit

''' <summary>
''' The library's pattern model: a slot's 256 values read back into a pattern.
''' </summary>
Public Class LibraryTests

    Private Shared Function PatternLines() As String()
        Dim lines(255) As String
        For i = 0 To 255
            lines(i) = ""
        Next
        lines(0) = "-1"
        lines(1) = "HOUSE"
        lines(2) = "notes"
        lines(5) = "3"
        lines(10) = "50"
        lines(12) = "40"
        lines(13) = "30"
        ' One forward row (boards 2-38, 10 loads at speed 14) ending at the pattern's 40 feet.
        lines(14) = "2" : lines(29) = "38" : lines(44) = "10" : lines(59) = "14" : lines(136) = "40"
        ' Two reverse rows: the fixed first row ending at 30 feet, then a zero-load row to 0.
        lines(75) = "2" : lines(90) = "38" : lines(105) = "0" : lines(120) = "18" : lines(211) = "30"
        lines(76) = "5" : lines(91) = "35" : lines(106) = "0" : lines(121) = "18" : lines(212) = "0"
        lines(227) = "1.5"
        Return lines
    End Function

    <Fact>
    Public Sub OpenPatternFromFile_ReadsSettingsAndBothDirections()
        Dim p As New Pattern
        p.OpenPatternFromFile(PatternLines())
        Assert.Equal("HOUSE", p.Pattern)
        Assert.Equal(40, p.Travel)
        Assert.Equal(1, p.Forwards.Count)
        Assert.Equal(10, p.Forwards(0).Loads)
        ' The first reverse row keeps its end footage, so the second row is accepted.
        Assert.Equal(2, p.Reverses.Count)
        Assert.Equal(30.0!, p.Reverses(0).EndFootage)
        Assert.Equal(0.0!, p.Reverses(1).EndFootage)
    End Sub

    <Fact>
    Public Sub PatternValsFromFile_BlankLinesReadAsEmptyOrZero()
        Dim vals As New PatternValsFromFile(New String() {"7", "NAME"}, MachineFunctions.Machine.IKON, MachineFunctions.MachineAndModel.IKON30)
        Assert.Equal(7L, vals.ID)
        Assert.Equal(0, vals.Travel)
        Assert.Equal("", vals.ForwardSpeed(0))
        Assert.Equal(0D, vals(3))
    End Sub
End Class
