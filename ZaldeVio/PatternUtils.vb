Namespace Global.KegelPatterns

    ''' <summary>
    ''' Reads a 256-line pattern file and tells which features it uses that need adjusting on this
    ''' machine. Missing lines read as blank. The format has no tank field, so IsDualTank stays False.
    ''' </summary>
    Public Class PatternUtils
        Public PatternName As String = ""
        Public IsDualTank As Boolean
        Public IsMultiMics As Boolean
        Public IsReverseDropBrush As Boolean
        Public IsVariableBuff As Boolean

        Public Sub LoadPattern(ByVal path As String)
            Dim Lines() As String = IO.File.ReadAllLines(path)
            Dim Value = Function(i As Integer) If(i < Lines.Length AndAlso IsNumeric(Lines(i)), CDec(Lines(i)), 0D)
            If Lines.Length > 1 Then PatternName = Lines(1)
            ' Line 10 is the forward and line 11 the reverse oil per board (µL).
            IsMultiMics = Value(11) > 0 AndAlso Value(11) <> Value(10)
            ' Lines 8 and 9 hold the buffer speeds when line 7 is below 2; 56 and 57 are the defaults.
            IsVariableBuff = Value(7) < 2 AndAlso ((Value(8) > 0 AndAlso Value(8) <> 56) OrElse (Value(9) > 0 AndAlso Value(9) <> 57))
            ' Line 255 is where the brush drops in reverse; short of the forward distance (line 12) it drops early.
            IsReverseDropBrush = Value(255) > 0 AndAlso Value(255) < Value(12)
        End Sub
    End Class

End Namespace
