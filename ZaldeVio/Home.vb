''' <summary>
''' Home page of the program. Four big buttons each pick one of four panels, and the smaller labels
''' open dialogs, load other pages through mMain, open web pages after a GotInternet check, or edit
''' saved settings. Home_Load must fill PanelsArr before ShowPanel can hide anything, and it fills
''' the port, machine and lane labels from My.Settings. MainButton remembers the last big-button
''' choice, so the maximize/restore toggle can show that panel again. The mouse handlers drag the
''' mMain window using the offset between cursor and window taken when the button is pressed.
''' </summary>
Public Class Home
    ''' <summary>
    ''' Library and OilPatterns have different numbers here than in PanelList (4 and 3 here, 3 and 4
    ''' there). MainButton holds these values, so MaxBox_Click maps them case by case instead of
    ''' passing MainButton straight to ShowPanel. Passing Library's 4 directly would show the oil
    ''' patterns panel.
    ''' </summary>
    Private Enum clickedMainButton
        Settings = 1
        Tools = 2
        OilPatterns = 3
        Library = 4
    End Enum

    ''' <summary>
    ''' These are the numbers ShowPanel's Select Case matches; any other number leaves every panel
    ''' hidden.
    ''' </summary>
    Private Enum PanelList
        Settings = 1
        Tools = 2
        Library = 3
        OilPatterns = 4
    End Enum

    ''' <summary>
    ''' Holds the clickedMainButton value of the last big button clicked. It stays 0 until a big
    ''' button is clicked, which the Case Else in MaxBox_Click relies on.
    ''' </summary>
    Private MainButton As Integer

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub

    ''' <summary>
    ''' ShowHideButtons leaves all four panels visible, so the remembered big-button choice is
    ''' applied again afterwards to bring back a single panel.
    ''' </summary>
    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        ShowHideButtons()
        Select Case MainButton
            Case 4 'library
                ShowPanel(PanelList.Library)
                Exit Sub
            Case 3 'OilPatterns
                ShowPanel(PanelList.OilPatterns)
                Exit Sub
            Case 2 'tools
                ShowPanel(PanelList.Tools)
                Exit Sub
            Case 1 'settings
                ShowPanel(PanelList.Settings)
                Exit Sub
            Case Else
                ShowPanel(0) ' no big button chosen yet: keep every panel hidden
                Exit Sub
        End Select
    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Toggles mMain between Maximized and Normal, hiding all four panels during the state change
    ''' and showing all four afterwards. Callers must follow with ShowPanel to get back to one
    ''' panel.
    ''' </summary>
    Private Sub ShowHideButtons()
        If mMain.WindowState = FormWindowState.Maximized Then 'currently maximized
            pnSettings.Visible = False
            pnTools.Visible = False
            pnOilPatterns.Visible = False
            pnLibrary.Visible = False
            mMain.WindowState = FormWindowState.Normal
            pnSettings.Visible = True
            pnTools.Visible = True
            pnOilPatterns.Visible = True
            pnLibrary.Visible = True
        Else 'currently nomral
            pnSettings.Visible = False
            pnTools.Visible = False
            pnOilPatterns.Visible = False
            pnLibrary.Visible = False
            mMain.WindowState = FormWindowState.Maximized
            pnSettings.Visible = True
            pnTools.Visible = True
            pnOilPatterns.Visible = True
            pnLibrary.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Releasing the button ends a drag begun in the MouseDown handler.
    ''' </summary>
    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove

        ' Keeps the window at the same offset from the cursor. If the cursor was at X 500 with the
        ' window's left at 420, posX is 80; moving the cursor to 600 puts the window's left at
        ' 520.
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Shared by the three mouse handlers. posX and posY are the cursor's screen position minus the
    ''' window's left and top at the moment of the press.
    ''' </summary>
    Private drag As Boolean
    Private posX As Integer
    Private posY As Integer
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

    ''' <summary>
    ''' Filled with the four panels in Home_Load. Before that, ShowPanel's hiding loop does nothing.
    ''' </summary>
    Private PanelsArr As New ArrayList
    ''' <summary>
    ''' Hides every panel in PanelsArr, then shows the one whose PanelList number matches. A number
    ''' outside 1 to 4, such as 0, leaves them all hidden.
    ''' </summary>
    Private Sub ShowPanel(Pan As Integer)
        'This function is passed a number which represents the panel to show
        'We will need to find which panel corresponds to the number

        'First hide all the panels
        For Each pnl As Object In PanelsArr
            CType(pnl, Panel).Visible = False
        Next

        Select Case Pan
            Case PanelList.Library
                pnLibrary.Visible = True
            Case PanelList.Tools
                pnTools.Visible = True
            Case PanelList.Settings
                pnSettings.Visible = True
            Case PanelList.OilPatterns
                pnOilPatterns.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Converts the saved MachineIndex to the MachineAndModel enum for the label text and shows the
    ''' program version. The walk settings, system settings, center lanes and lane count controls
    ''' are shown only when that text contains "IW".
    ''' </summary>
    Private Sub DisplayMachineName()
        btnWalkSettings.Visible = False

        Dim val As Integer = My.Settings.MachineIndex
        MachineFunctions.GetMachine(val)
        lblMachine.Text = MachineFunctions.EnumToMachineAndModelString(CType(val, MachineFunctions.MachineAndModel))
        lblApplicationVersion.Text = "Version " & My.Application.Info.Version.ToString

        If lblMachine.Text.Contains("IW") Then 'if it is a walk set
            btnWalkSettings.Visible = True
            btnSystemSettings.Visible = True
            btnCenterLanes.Visible = True
            lblLaneCount.Visible = True
        Else
            btnWalkSettings.Visible = False
            btnSystemSettings.Visible = False
            btnCenterLanes.Visible = False
            lblLaneCount.Visible = False
        End If

    End Sub

#Region "Big Buttons"


    ''' <summary>
    ''' Each big button stores its choice in MainButton before showing its panel, so a later
    ''' maximize or restore shows the same panel.
    ''' </summary>
    Private Sub btnOilPatterns_LabelClicked() Handles btnOilPatterns.LabelClicked
        MainButton = clickedMainButton.OilPatterns
        ShowPanel(PanelList.OilPatterns)
    End Sub

    Private Sub btnSettings_LabelClicked() Handles btnSettings.LabelClicked
        MainButton = clickedMainButton.Settings
        ShowPanel(PanelList.Settings)
    End Sub
    Private Sub btnTools_LabelClicked() Handles btnTools.LabelClicked
        MainButton = clickedMainButton.Tools
        ShowPanel(PanelList.Tools)
    End Sub
    Private Sub btnLibrary_LabelClicked() Handles btnLibrary.LabelClicked
        MainButton = clickedMainButton.Library
        ShowPanel(PanelList.Library)
    End Sub
#End Region


    ''' <summary>
    ''' Both the label and the second button lead to the same page.
    ''' </summary>
    Private Sub lblPatternDesign_LabelClicked() Handles lblPatternDesign.LabelClicked, btnPatternDesign2.LabelClicked
        mMain.LoadPage(mMain.States.PatternDesigner)
    End Sub
    Private Sub btnSevenDayPlanner_LabelClicked() Handles btnSevenDayPlanner.LabelClicked, btnSevenDayPlanner2.LabelClicked
        mMain.LoadPage(mMain.States.SevenDayPlanner)
    End Sub

    Private Sub btnCheckForUpdates_LabelClicked() Handles btnCheckForUpdates.LabelClicked
        UpdateController1.UpdateInteractive(Me)
    End Sub
    ''' <summary>
    ''' A Val of -1 leaves the setting unchanged. Otherwise the number is saved with "COM" in front,
    ''' so 5 becomes "COM5", and both labels are read back from My.Settings.Com.
    ''' </summary>
    Private Sub btnPort_Click() Handles btnPort.LabelClicked
        Dim myIncDecInteger As New IncDecInteger("Set Com Port", 1, 50, True)
        myIncDecInteger.ShowDialog()

        If myIncDecInteger.Val <> -1 Then 'they hit cancel, don't change the val
            WriteSettings("Com", "COM" & myIncDecInteger.Val.ToString)
            lblComPort.Text = My.Settings.Com
            lblIP.Text = My.Settings.Com
        End If
    End Sub

    ''' <summary>
    ''' The panels are added to PanelsArr here, before any big-button click can call ShowPanel.
    ''' </summary>
    Private Sub Home_Load(sender As Object, e As EventArgs) Handles Me.Load
        PanelsArr.Add(pnTools)
        PanelsArr.Add(pnSettings)
        PanelsArr.Add(pnLibrary)
        PanelsArr.Add(pnOilPatterns)
        lblComPort.Text = My.Settings.Com
        lblIP.Text = My.Settings.Com
        DisplayMachineName()
        ' Lanes is a string setting; btnCenterLanes_LabelClicked compares it with "".
        lblLaneCount.Text = My.Settings.Lanes
    End Sub
    Private Sub btnPatternHistory_LabelClicked() Handles btnPatternHistory.LabelClicked
        Dim SL As New PatternHistory
        SL.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each web link follows this pattern: with no connection a balloon is shown and nothing opens.
    ''' Any exception from Process.Start is caught and ignored, so a failed launch leaves the page
    ''' as it was.
    ''' </summary>
    Private Sub btnPatternLibrary_LabelClicked() Handles btnPatternLibrary.LabelClicked
        If Not GotInternet() Then
            doBalloon("Requires an Internet connection", 3)
            Exit Sub
        End If
        Try
            Process.Start("http://patternlibrary.vendor.example/PatternLibrary.aspx")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnClock_LabelClicked() Handles btnClock.LabelClicked
        Dim CS As New ClockTC
        CS.ShowDialog()
    End Sub

    Private Sub btnProductCalculator_LabelClicked() Handles btnProductCalculator.LabelClicked
        mMain.LoadPage(mMain.States.ProductCalculator)
    End Sub
    Private Sub btnSaveRestorePLCData_LabelClicked() Handles btnSaveRestorePLCData.LabelClicked
        mMain.LoadPage(mMain.States.PLCDATA)
    End Sub

    Private Sub btnDMModifier_LabelClicked() Handles btnDMModifier.LabelClicked
        Dim DMM As New DataMemoryModifier
        DMM.ShowDialog()
    End Sub
    Private Sub btnHR_LabelClicked() Handles btnHR.LabelClicked
        Dim HRM As New HR_Modifier
        HRM.ShowDialog()
    End Sub
    Private Sub btnReadWriteAllPatterns_LabelClicked() Handles btnReadWriteAllPatterns.LabelClicked
        mMain.LoadPage(mMain.States.ReadWriteAllPatterns)
    End Sub

    ''' <summary>
    ''' Opens VersionText.txt from the program folder with whatever the shell associates with .txt
    ''' files.
    ''' </summary>
    Private Sub lblApplicationVersion_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblApplicationVersion.LinkClicked
        System.Diagnostics.Process.Start(AppPath() & "VersionText.txt")
    End Sub

    ''' <summary>
    ''' Same connection check and ignored exceptions as the pattern library link.
    ''' </summary>
    Private Sub btnMSDS_LabelClicked() Handles btnMSDS.LabelClicked
        If Not GotInternet() Then
            doBalloon("Requires an Internet connection", 3)
            Exit Sub
        End If
        Try
            Process.Start("http://www.vendor.example/downloads#sds")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnInsideLine_LabelClicked() Handles btnInsideLine.LabelClicked
        If Not GotInternet() Then
            doBalloon("Requires an Internet connection", 3)
            Exit Sub
        End If
        Try
            Process.Start("http://www.vendor.example/the-inside-line/")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnTechTips_LabelClicked() Handles btnTechTips.LabelClicked
        If Not GotInternet() Then
            doBalloon("Requires an Internet connection", 3)
            Exit Sub
        End If
        Try
            Process.Start("http://www.vendor.example/tech-tips-and-tricks/")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnManuals_LabelClicked() Handles btnManuals.LabelClicked
        If Not GotInternet() Then
            doBalloon("Requires an Internet connection", 3)
            Exit Sub
        End If
        Try
            Process.Start("http://www.vendor.example/downloads#lanemachinemanuals")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnWhitePapers_LabelClicked() Handles btnWhitePapers.LabelClicked
        If Not GotInternet() Then
            doBalloon("Requires an Internet connection", 3)
            Exit Sub
        End If
        Try
            Process.Start("http://www.vendor.example/white-papers-articles/")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCatalogs_LabelClicked() Handles btnCatalogs.LabelClicked
        If Not GotInternet() Then
            doBalloon("Requires an Internet connection", 3)
            Exit Sub
        End If
        Try
            Process.Start("http://www.vendor.example/downloads#productcatalogs")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnChangePin_LabelClicked() Handles btnChangePin.LabelClicked
        Dim CS As New ChangePin
        CS.ShowDialog()
    End Sub
    Private Sub btnConnectBlueHelp_LabelClicked() Handles btnConnectBlueHelp.LabelClicked
        Dim helper As New Help(Common.HelpSelection.ConnectBlue)
        helper.ShowDialog()
    End Sub

    ''' <summary>
    ''' MachineIndex may have changed in the dialog, so the machine label and the walk-related
    ''' controls are refreshed.
    ''' </summary>
    Private Sub btnSelectMachine_LabelClicked() Handles btnSelectMachine.LabelClicked
        Dim SS As New SelectMachine
        SS.ShowDialog()
        DisplayMachineName()
    End Sub
    ''' <summary>
    ''' The dialog may have changed the saved setting, so both labels are read again after it
    ''' closes.
    ''' </summary>
    Private Sub btnIP_LabelClicked() Handles btnIP.LabelClicked
        Dim ipAddress As New Set_IP_Address
        ipAddress.ShowDialog()
        lblIP.Text = My.Settings.Com
        lblComPort.Text = My.Settings.Com
    End Sub
    Private Sub btnKloth_LabelClicked() Handles btnKloth.LabelClicked
        Dim cs As New ClothSettings
        cs.ShowDialog()
    End Sub
    Private Sub btnProductCalculatorOnline_LabelClicked() Handles btnProductCalculatorOnline.LabelClicked
        Process.Start("http://www.vendor.example/productcalculator")
    End Sub

    Private Sub btnWalkSettings_LabelClicked() Handles btnWalkSettings.LabelClicked
        mMain.LoadPage(mMain.States.WalkSettings)
    End Sub

    Private Sub btnSystemSettings_LabelClicked() Handles btnSystemSettings.LabelClicked
        mMain.LoadPage(mMain.States.SystemSettings)
    End Sub

    ''' <summary>
    ''' An empty entry keeps the old value, or "32" if nothing was stored before; any other entry is
    ''' saved exactly as typed. With "24" stored, an empty result keeps "24" and "16" replaces it.
    ''' </summary>
    Private Sub btnCenterLanes_LabelClicked() Handles btnCenterLanes.LabelClicked
        Dim oldVal = My.Settings.Lanes
        Dim numpad As New NumberPad("Enter Lanes In Center", oldVal)
        numpad.ShowDialog()

        If numpad.Numbers = "" Then
            If oldVal = "" Then 'if no number has been entered yet, default to 32 lanes
                My.Settings.Lanes = "32" 'DEFAULT
            Else
                My.Settings.Lanes = oldVal
            End If
        Else
            My.Settings.Lanes = numpad.Numbers
        End If
        ' Saving here means the next Home_Load shows the new lane count.
        My.Settings.Save()
        lblLaneCount.Text = My.Settings.Lanes
    End Sub

End Class
