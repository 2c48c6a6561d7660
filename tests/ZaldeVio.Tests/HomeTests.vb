Imports Xunit
Imports ZaldeVio

''' <summary>
''' The start page: what it shows from the settings, and the tiles that open its panels and dialogs.
''' </summary>
Public Class HomeTests

    <Fact>
    Public Sub Start_ShowsPortMachineAndVersion_AndBigButtonsShowTheirPanels()
        ZaldeVio.My.MySettings.Default.Com = "COM7"
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON70
        Dim page As New Home
        Using Host(page)
            Assert.Equal("COM7", page.lblComPort.Text)
            Assert.Equal("IW 7.0", page.lblMachine.Text)
            Assert.Equal("Version 1.0.0.0", page.lblApplicationVersion.Text)
            Click(page.btnSettings)
            Assert.True(page.pnSettings.Visible)
            Assert.True(page.btnWalkSettings.Visible)
            Click(page.btnTools)
            Assert.True(page.pnTools.Visible)
            Assert.False(page.pnSettings.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingANonIWMachine_HidesTheWalkTiles()
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON33
        Dim page As New Home
        Using Host(page)
            Assert.Equal("K3.3", page.lblMachine.Text)
            Click(page.btnSettings)
            Assert.False(page.btnWalkSettings.Visible)
            Assert.False(page.btnCenterLanes.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub CenterLanes_EnteredCountIsShown_EmptyEntryKeepsTheOld()
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON70
        ZaldeVio.My.MySettings.Default.Lanes = "24"
        Dim page As New Home
        Using Host(page)
            Answer(Of NumberPad)(Sub(pad)
                                     pad.txtResult.Text = "40"
                                     pad.btnOK.PerformClick()
                                 End Sub)
            Click(page.btnCenterLanes)
            Assert.Equal("40", ZaldeVio.My.MySettings.Default.Lanes)
            Answer(Of NumberPad)(Sub(pad) pad.btnCancel.PerformClick())
            Click(page.btnCenterLanes)
            Assert.Equal("40", ZaldeVio.My.MySettings.Default.Lanes)
        End Using
    End Sub
End Class
