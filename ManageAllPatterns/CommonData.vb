' Public arrays that every part of the program shares, holding start/stop, load, speed and
' end-footage values; nothing in this module writes to them.
Option Explicit On
Public Module CommonData

    ''' <summary>
    ''' Bounds are inclusive, so StartStop has 60 slots and the six CPM2A arrays have 10 each, which
    ''' adds up to the same 60.
    ''' </summary>
    Public StartStop(59) As Integer
    Public StartStopCPM2A_1F(9) As Integer
    Public StartStopCPM2A_2F(9) As Integer
    Public StartStopCPM2A_3F(9) As Integer

    Public StartStopCPM2A_1R(9) As Integer
    Public StartStopCPM2A_2R(9) As Integer
    Public StartStopCPM2A_3R(9) As Integer


    Public FStartStop(29) As Integer
    Public RStartStop(29) As Integer

    Public FLoads(14) As Integer
    Public RLoads(14) As Integer
    Public Loads(29) As Integer

    Public FSpeeds(14) As Integer
    Public RSpeeds(14) As Integer
    Public Speeds(29) As Integer

    Public FEndFootage(14) As Integer
    Public REndFootage(14) As Integer
    Public EndFootage(29) As Integer

End Module
