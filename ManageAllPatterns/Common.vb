''' <summary>
''' The helpers of the program's Common module that the library's own files call.
''' </summary>
Friend Module Common

    Public Function StringToHex(ByVal Data As String) As String
        Dim hc As String = ""
        Dim str As String = ""
        Do While Data.Length > 0
            hc = Hex(Asc(Data.Substring(0, 1).ToString))
            Data = Data.Substring(1, Data.Length - 1)
            str += hc
        Loop
        Return str
    End Function

    Public Function HexToInteger(ByVal HexVal As String) As Integer
        ' Keeps only the first four hex digits.
        Do While HexVal.Length > 4
            HexVal = HexVal.Remove(HexVal.Length - 1, 1)
        Loop
        HexToInteger = "&H" & HexVal
    End Function

    ''' <summary>
    ''' Keeps letters, digits and whitespace, and drops every other character.
    ''' </summary>
    Public Function CheckForLettersNumberSpaces(ByVal text As String) As String
        Dim strNewString As String = ""
        For Each ch As Char In text.ToCharArray
            If Char.IsLetterOrDigit(ch) Or Char.IsWhiteSpace(ch) Then
                strNewString = strNewString & ch
            End If
        Next
        Return strNewString
    End Function
End Module
