''' <summary>
''' Lets the user pick a thoughtware version and stores its numeric code in
''' My.Settings.MachineIndex. On load the dropdown is filled with fixed name and code pairs. The
''' saved code is then turned into display text through MachineFunctions, and that text is copied
''' into Common.Soft. A committed change saves the new code at once, so the next load shows it.
''' </summary>
Public Class SelectMachine
    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles CloseBox.Click
        Me.Close()
    End Sub

    Private Sub drpThoughtware_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles drpThoughtware.SelectionChangeCommitted
        ' The value is a code such as 100 to 119, not a list position, and CInt narrows it from
        ' Long.
        My.Settings.MachineIndex = CInt(CType(drpThoughtware.SelectedItem, Common.MyObject).Value)
        My.Settings.Save()
    End Sub

    Private Sub SelectMachine_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Populate dropdown and select currently used thoughtware
        Dim idx As Integer = My.Settings.MachineIndex
        drpThoughtware.Items.Add(New Common.MyObject("K3.0", 100L))
        drpThoughtware.Items.Add(New Common.MyObject("K3.0A", 101L))
        drpThoughtware.Items.Add(New Common.MyObject("K3.0B", 102L))
        drpThoughtware.Items.Add(New Common.MyObject("K3.1", 103L))
        drpThoughtware.Items.Add(New Common.MyObject("K3.2", 104L))
        drpThoughtware.Items.Add(New Common.MyObject("K3.3", 105L))
        ' Codes don't follow list order: K3.3A is 107, while 106 belongs to IW 7.0 further down.
        drpThoughtware.Items.Add(New Common.MyObject("K3.3A", 107L))
        drpThoughtware.Items.Add(New Common.MyObject("K3.3B", 110L))
        drpThoughtware.Items.Add(New Common.MyObject("K3.3C", 112L))
        drpThoughtware.Items.Add(New Common.MyObject("K3.4", 115L))
        drpThoughtware.Items.Add(New Common.MyObject("K3.4A", 118L))
        drpThoughtware.Items.Add(New Common.MyObject("IW 7.0", 106L))
        drpThoughtware.Items.Add(New Common.MyObject("IW7.0A", 108L))
        drpThoughtware.Items.Add(New Common.MyObject("IW7.0B", 109L))
        drpThoughtware.Items.Add(New Common.MyObject("IW7.0C", 111L))
        drpThoughtware.Items.Add(New Common.MyObject("IW7.0D", 113L))
        drpThoughtware.Items.Add(New Common.MyObject("IW7.1", 114L))
        drpThoughtware.Items.Add(New Common.MyObject("IW7.1A", 116L))
        drpThoughtware.Items.Add(New Common.MyObject("IW7.1B", 117L))
        drpThoughtware.Items.Add(New Common.MyObject("IW7.2", 119L))

        MachineFunctions.GetMachine(idx)
        Dim softwareid As Integer = idx
        ' The text is set from the code's name, not by index, because the saved code isn't a
        ' position; 107 (K3.3A) sits at position 6.
        drpThoughtware.Text = MachineFunctions.EnumToMachineAndModelString(CType(softwareid, MachineFunctions.MachineAndModel))
        Common.Soft = drpThoughtware.Text
    End Sub
End Class
