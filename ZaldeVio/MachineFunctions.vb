''' <summary>
''' Groups the machine enumerations and lookups used to classify lane machines and to show model
''' labels. GetMachine maps any lane machine number from 1 to 200 to Machine.IKON and everything
''' else, including 0 and negatives, to Machine.None. EnumToMachineAndModelString turns each
''' MachineAndModel value, numbered 100 to 119, into its display text. It returns an empty string
''' for a value with no Case, such as an integer cast outside that range. Direction selects the
''' forward or reverse rules in the load screen collection, and MathType lists two calculation
''' modes.
''' </summary>
Public Module MachineFunctions
    Public Enum Machine
        None = -1
        IKON = 0
    End Enum

    Public Enum Direction
        Forward = 0
        Reverse = 1
    End Enum

    'IKON
    Public Enum MachineAndModel
        IKON30 = 100
        IKON30A = 101
        IKON30B = 102
        IKON31 = 103
        IKON32 = 104
        IKON33 = 105
        IKON70 = 106
        IKON33A = 107
        IKON70A = 108
        IKON70B = 109
        IKON33B = 110
        IKON70C = 111
        IKON33C = 112
        IKON70D = 113
        IKON71 = 114
        IKON34 = 115
        IKON71A = 116
        IKON71B = 117
        IKON34A = 118
        IKON72 = 119
    End Enum

    Public Function GetMachine(ByVal laneMachine As Integer) As Machine
        If (laneMachine > 0 And laneMachine <= 200) Then Return Machine.IKON
        Return Machine.None
    End Function

    Public Function EnumToMachineAndModelString(machine As MachineAndModel) As String
        Dim ret As String = ""

        Select Case machine
            Case MachineAndModel.IKON30
                ret = "K3.0"
            Case MachineAndModel.IKON30A
                ret = "K3.0A"
            Case MachineAndModel.IKON30B
                ret = "K3.0B"
            Case MachineAndModel.IKON31
                ret = "K3.1"
            Case MachineAndModel.IKON32
                ret = "K3.2"
            Case MachineAndModel.IKON33
                ret = "K3.3"
            Case MachineAndModel.IKON70
                ret = "IW 7.0"
            Case MachineAndModel.IKON33A
                ret = "K3.3A"
            Case MachineAndModel.IKON33B
                ret = "K3.3B"
            Case MachineAndModel.IKON33C
                ret = "K3.3C"
            Case MachineAndModel.IKON34
                ret = "K3.4"
            Case MachineAndModel.IKON70A
                ret = "IW7.0A"
            Case MachineAndModel.IKON70B
                ret = "IW7.0B"
            Case MachineAndModel.IKON70C
                ret = "IW7.0C"
            Case MachineAndModel.IKON70D
                ret = "IW7.0D"
            Case MachineAndModel.IKON71
                ret = "IW7.1"
            Case MachineAndModel.IKON71A
                ret = "IW7.1A"
            Case MachineAndModel.IKON71B
                ret = "IW7.1B"
            Case MachineAndModel.IKON34A
                ret = "K3.4A"
            Case MachineAndModel.IKON72
                ret = "IW7.2"
        End Select

        Return ret
    End Function

    Public Enum MathType
        Old_Math
        New_Math
    End Enum
End Module
