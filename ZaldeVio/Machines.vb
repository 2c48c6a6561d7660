''' <summary>
''' Returns Machine.IKON for every lane machine number, ignoring the argument.
''' </summary>
Public Module Machines
    Public Function GetMachine(ByVal laneMachine As Integer) As Machine
        Return Machine.IKON
    End Function
End Module
