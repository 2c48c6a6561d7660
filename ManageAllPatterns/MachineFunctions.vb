' Holds the machine definitions shared by the rest of the program: enums for machine family, exact
' model, math type and pattern direction, plus two lookups. GetMachine sorts a raw lane machine
' number into a family. EnumToMachineAndModelString turns a model into its label text. Direction
' is the value the load screen collection tests to choose between its forward and reverse
' validation rules. The module keeps no state, so its members can be called in any order.
Imports EnhancedSerialPort1
Imports System.IO.Ports

Public Module MachineFunctions

    Public Enum Machine
        ''' <summary>
        ''' None is set to -1, so IKON takes the default value 0 and the two can never be equal.
        ''' </summary>
        None = -1
        IKON
    End Enum

    ''' <summary>
    ''' Explicit values 100 to 119 (only 7x models above 111); IKON70 (106) sits between IKON33
    ''' and IKON33A, so declaration order is not model order.
    ''' </summary>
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
        IKON70D = 113
        IKON71 = 114
        IKON71A = 116
        IKON71B = 117
        IKON72 = 119
    End Enum

    Public Enum MathType
        Old_Math
        New_Math
    End Enum

    Public Enum Direction
        ''' <summary>
        ''' Forward is 0 and Reverse is 1, since neither value is given explicitly.
        ''' </summary>
        Forward
        Reverse
    End Enum

    Public Function GetMachine(ByVal laneMachine As Integer) As MachineFunctions.Machine
        ' Only numbers from 1 through 200 count as IKON, so 105 and 200 return IKON, while 0, any
        ' negative number and 201 return None.
        If laneMachine > 0 And laneMachine <= 200 Then
            Return MachineFunctions.Machine.IKON
        End If
        Return MachineFunctions.Machine.None
    End Function

    Public Function EnumToMachineAndModelString(ByVal machine As MachineFunctions.MachineAndModel) As String
        Dim MachineModel As String = ""
        ' Models with no case here (IKON70D, IKON71, IKON71A, IKON71B and IKON72) keep the
        ' starting empty string as their label.
        Select Case machine
            Case MachineFunctions.MachineAndModel.IKON30
                MachineModel = "K3.0"
            Case MachineFunctions.MachineAndModel.IKON30A
                MachineModel = "K3.0A"
            Case MachineFunctions.MachineAndModel.IKON30B
                MachineModel = "K3.0B"
            Case MachineFunctions.MachineAndModel.IKON31
                MachineModel = "K3.1"
            Case MachineFunctions.MachineAndModel.IKON32
                MachineModel = "K3.2"
            Case MachineFunctions.MachineAndModel.IKON33
                MachineModel = "K3.3"
            Case MachineFunctions.MachineAndModel.IKON70
                MachineModel = "IW 7.0"
            Case MachineFunctions.MachineAndModel.IKON33A
                MachineModel = "K3.3A"
            Case MachineFunctions.MachineAndModel.IKON33B
                MachineModel = "K3.3B"
            Case MachineFunctions.MachineAndModel.IKON70A
                MachineModel = "IW7.0A"
            Case MachineFunctions.MachineAndModel.IKON70B
                MachineModel = "IW7.0B"
            Case MachineFunctions.MachineAndModel.IKON70C
                MachineModel = "IW7.0C"
        End Select 'switches to correct comm formatting
        Return MachineModel
    End Function

End Module
