Imports System.IO

''' <summary>
''' The values of one 256-line pattern file (the layout SaveAsTC writes), read from a file path or
''' from the lines themselves. Missing lines read as "", and a blank number reads as 0. Lines 7 to 9
''' hold either OilOnlyDust, BuffMed and BuffSlow or LastSpray, SprayOn and SprayOff; both names
''' are given and the caller picks by OilOnlyDust.
''' </summary>
Public Class PatternValsFromFile
    ''' <summary>
    ''' Every one of the 256 slots is filled by the constructor, so no getter ever sees Nothing;
    ''' lines past index 255 in the source are dropped.
    ''' </summary>
    Private mLines(255) As String

    Public Sub New(ByVal path As String, ByVal machine As MachineFunctions.Machine, ByVal model As MachineFunctions.MachineAndModel)
        ' ReadAllLines throws if the path cannot be read, before any slot is filled.
        Me.New(File.ReadAllLines(path), machine, model)
    End Sub

    ''' <summary>
    ''' The values array itself must not be Nothing, because its Length is read for every index.
    ''' </summary>
    Public Sub New(ByVal values As String(), ByVal machine As MachineFunctions.Machine, ByVal model As MachineFunctions.MachineAndModel)
        For i = 0 To 255
            ' A short array pads the remaining slots with "", so a 20-line file still gives 256
            ' readable lines.
            If i < values.Length AndAlso values(i) IsNot Nothing Then mLines(i) = values(i) Else mLines(i) = ""
        Next
    End Sub

    ''' <summary>
    ''' Integer fields all come through here, so a change in parsing affects every numeric property.
    ''' </summary>
    Private Function Number(ByVal line As Integer) As Integer
        ' Val reads the leading numeric part and ignores spaces, so "12 ft" gives 12 and "abc"
        ' gives 0. CInt then rounds half to even, so "2.5" gives 2 and "3.5" gives 4. A value
        ' beyond the Integer range throws an OverflowException.
        Return CInt(Val(mLines(line)))
    End Function

    Private Function Row(ByVal firstLine As Integer, ByVal index As Integer) As String
        Return mLines(firstLine + index).Trim
    End Function

    Public ReadOnly Property ID As Long
        Get
            ' CLng keeps IDs that are too large for an Integer.
            Return CLng(Val(mLines(0)))
        End Get
    End Property
    Public ReadOnly Property Pattern As String
        Get
            Return mLines(1)
        End Get
    End Property
    Public ReadOnly Property Notes As String
        Get
            Return mLines(2)
        End Get
    End Property
    Public ReadOnly Property CleanOilBoth As Integer
        Get
            Return Number(3)
        End Get
    End Property
    Public ReadOnly Property SimultaneousSeparate As Integer
        Get
            Return Number(4)
        End Get
    End Property
    Public ReadOnly Property StartBrush As Integer
        Get
            Return Number(5)
        End Get
    End Property
    Public ReadOnly Property EndCleaning As Integer
        Get
            Return Number(6)
        End Get
    End Property
    Public ReadOnly Property OilOnlyDust As Integer
        Get
            Return Number(7)
        End Get
    End Property
    Public ReadOnly Property BuffMed As Integer
        Get
            Return Number(8)
        End Get
    End Property
    Public ReadOnly Property BuffSlow As Integer
        Get
            Return Number(9)
        End Get
    End Property
    Public ReadOnly Property LastSpray As Integer
        Get
            Return Number(7)
        End Get
    End Property
    Public ReadOnly Property SprayOn As Integer
        Get
            Return Number(8)
        End Get
    End Property
    Public ReadOnly Property SprayOff As Integer
        Get
            Return Number(9)
        End Get
    End Property
    Public ReadOnly Property FVPB As Integer
        Get
            Return Number(10)
        End Get
    End Property
    Public ReadOnly Property RVPB As Integer
        Get
            Return Number(11)
        End Get
    End Property
    Public ReadOnly Property Travel As Integer
        Get
            Return Number(12)
        End Get
    End Property
    Public ReadOnly Property RTravel As Integer
        Get
            Return Number(13)
        End Get
    End Property

    ' Load-screen rows, i = 0 to 14; "" means no row.
    Public ReadOnly Property ForwardStartBoard(ByVal i As Integer) As String
        Get
            Return Row(14, i)
        End Get
    End Property
    Public ReadOnly Property ForwardStopBoard(ByVal i As Integer) As String
        Get
            Return Row(29, i)
        End Get
    End Property
    Public ReadOnly Property ForwardLoads(ByVal i As Integer) As String
        Get
            Return Row(44, i)
        End Get
    End Property
    Public ReadOnly Property ForwardSpeed(ByVal i As Integer) As String
        Get
            Return Row(59, i)
        End Get
    End Property
    Public ReadOnly Property ReverseStartBoard(ByVal i As Integer) As String
        Get
            Return Row(75, i)
        End Get
    End Property
    Public ReadOnly Property ReverseStopBoard(ByVal i As Integer) As String
        Get
            Return Row(90, i)
        End Get
    End Property
    Public ReadOnly Property ReverseLoads(ByVal i As Integer) As String
        Get
            Return Row(105, i)
        End Get
    End Property
    Public ReadOnly Property ReverseSpeed(ByVal i As Integer) As String
        Get
            Return Row(120, i)
        End Get
    End Property
    Public ReadOnly Property ForwardEndfootage(ByVal i As Integer) As String
        Get
            Return Row(136, i)
        End Get
    End Property
    Public ReadOnly Property ReverseEndfootage(ByVal i As Integer) As String
        Get
            Return Row(211, i)
        End Get
    End Property

    ''' <summary>Points(0) to Points(10), lines 227 to 237.</summary>
    Default Public ReadOnly Property Points(ByVal i As Integer) As Decimal
        Get
            Return CDec(Val(mLines(227 + i)))
        End Get
    End Property

    Public ReadOnly Property DistanceToEndOfLane As Integer
        Get
            Return Number(238)
        End Get
    End Property
    Public ReadOnly Property NoOilNearFouline As Integer
        Get
            Return Number(239)
        End Get
    End Property
    Public ReadOnly Property StartOil As Integer
        Get
            Return Number(240)
        End Get
    End Property
    Public ReadOnly Property StartCleaner As Integer
        Get
            Return Number(241)
        End Get
    End Property
    Public ReadOnly Property DropSqueegee As Integer
        Get
            Return Number(242)
        End Get
    End Property
    Public ReadOnly Property DropDuster As Integer
        Get
            Return Number(243)
        End Get
    End Property
    Public ReadOnly Property Open1 As Integer
        Get
            Return Number(244)
        End Get
    End Property
    Public ReadOnly Property LastCleanerSquirt As Integer
        Get
            Return Number(245)
        End Get
    End Property
    Public ReadOnly Property LiftDuster As Integer
        Get
            Return Number(246)
        End Get
    End Property
    Public ReadOnly Property StopDuster As Integer
        Get
            Return Number(247)
        End Get
    End Property
    Public ReadOnly Property CleaningDistance As Integer
        Get
            Return Number(248)
        End Get
    End Property
    Public ReadOnly Property BufferUpStopDelay As Integer
        Get
            Return Number(249)
        End Get
    End Property
    Public ReadOnly Property AdvanceBufferDrop As Integer
        Get
            Return Number(250)
        End Get
    End Property
    Public ReadOnly Property VacuumOnLocation As Integer
        Get
            Return Number(251)
        End Get
    End Property
    Public ReadOnly Property BackEndStripSpeedAdjustment As Integer
        Get
            Return Number(252)
        End Get
    End Property
    Public ReadOnly Property Open4 As Integer
        Get
            Return Number(253)
        End Get
    End Property
    Public ReadOnly Property Open5 As Integer
        Get
            Return Number(254)
        End Get
    End Property
    Public ReadOnly Property DropBrushInReverse As Integer
        Get
            Return Number(255)
        End Get
    End Property
End Class
