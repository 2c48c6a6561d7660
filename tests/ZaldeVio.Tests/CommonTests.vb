Imports System.Collections.ObjectModel
Imports System.IO
Imports Xunit
Imports ZaldeVio

''' <summary>
''' The rules the start page's jobs rest on: pattern names read from PLC words, the hex helpers and
''' the download history file.
''' </summary>
<Collection("PLC")>
Public Class CommonTests

    <Fact>
    Public Sub GetPatternName_DecodesWords_BlanksTrailingZeros_PadsTo20()
        Dim words As New Collection(Of String) From {"484F", "5553", "4520", "2241", "0000", "0000", "0000", "0000", "0000", "0000"}
        ' "HO","US","E ", a word holding a quote becomes blanks, the trailing zero words become blanks.
        Assert.Equal("HOUSE".PadRight(20), GetPatternName(words))
        Dim blank As New Collection(Of String)(Enumerable.Repeat("0000", 10).ToList())
        Assert.Equal("", GetPatternName(blank).Trim())
    End Sub

    <Fact>
    Public Sub HexHelpers_ConvertBothWays_AndRejectOddHex()
        Assert.Equal("AB", HexToString("4142"))
        Assert.Equal("00", HexToString("414"))
        Assert.Equal("4142", StringToHex("AB"))
        Assert.Equal(&H1A2B, HexToInteger("1A2B3C"))
    End Sub

    <Fact>
    Public Sub DownloadHistory_KeepsEarlierRunsRows()
        File.Delete(AppPath() & "Patterns.xml")
        dsP.Clear()
        AddDownloadedPattern("3", "HOUSE", #12/31/2023#)
        dsP.Clear() ' the program starts again with an empty history in memory
        AddDownloadedPattern("5", "SPORT", #1/2/2024#)
        Dim saved As New dsPatterns
        saved.ReadXml(AppPath() & "Patterns.xml")
        File.Delete(AppPath() & "Patterns.xml")
        dsP.Clear()
        Assert.Equal({"HOUSE", "SPORT"}, saved.dtPatterns.Rows.Cast(Of dsPatterns.dtPatternsRow).Select(Function(r) r.Name))
    End Sub
End Class
