''' <summary>
''' Offers the same two lookups as MachineFunctions under another module name and uses that module's
''' enums. GetMachine here ignores its argument and returns IKON for every input, including 0,
''' negative numbers and values above 200. EnumToMachineAndModelString has the same case list and
''' labels as the MachineFunctions version, so a model with no case, such as IKON71, gives the empty
''' string. Neither function keeps state, so calls can come in any order.
''' </summary>
Public Module Machines

    Public Function GetMachine(ByVal laneMachine As Integer) As MachineFunctions.Machine
        Dim toBeReturned As MachineFunctions.Machine = MachineFunctions.Machine.IKON
        Return toBeReturned
    End Function

    Public Function EnumToMachineAndModelString(ByVal machine As MachineFunctions.MachineAndModel) As String
        Dim MachineModel As String = ""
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
