<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Home
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Home))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UpdateController1 = New Kjs.AppLife.Update.Controller.UpdateController(Me.components)
        Me.lblComPort = New System.Windows.Forms.Label()
        Me.pnTools = New System.Windows.Forms.Panel()
        Me.btnProductCalculatorOnline = New ZaldeVio.MainPicLabel()
        Me.btnKloth = New ZaldeVio.MainPicLabel()
        Me.btnHR = New ZaldeVio.MainPicLabel()
        Me.btnChangePin = New ZaldeVio.MainPicLabel()
        Me.btnReadWriteAllPatterns = New ZaldeVio.MainPicLabel()
        Me.btnSaveRestorePLCData = New ZaldeVio.MainPicLabel()
        Me.btnProductCalculator = New ZaldeVio.MainPicLabel()
        Me.btnDMModifier = New ZaldeVio.MainPicLabel()
        Me.btnCheckForUpdates = New ZaldeVio.MainPicLabel()
        Me.pnSettings = New System.Windows.Forms.Panel()
        Me.lblLaneCount = New System.Windows.Forms.Label()
        Me.btnSystemSettings = New ZaldeVio.MainPicLabel()
        Me.btnCenterLanes = New ZaldeVio.MainPicLabel()
        Me.btnWalkSettings = New ZaldeVio.MainPicLabel()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.btnIP = New ZaldeVio.MainPicLabel()
        Me.btnSelectMachine = New ZaldeVio.MainPicLabel()
        Me.btnConnectBlueHelp = New ZaldeVio.MainPicLabel()
        Me.btnPort = New ZaldeVio.MainPicLabel()
        Me.btnClock = New ZaldeVio.MainPicLabel()
        Me.pnLibrary = New System.Windows.Forms.Panel()
        Me.btnCatalogs = New ZaldeVio.MainPicLabel()
        Me.btnTechTips = New ZaldeVio.MainPicLabel()
        Me.btnMSDS = New ZaldeVio.MainPicLabel()
        Me.btnInsideLine = New ZaldeVio.MainPicLabel()
        Me.btnManuals = New ZaldeVio.MainPicLabel()
        Me.btnWhitePapers = New ZaldeVio.MainPicLabel()
        Me.pnOilPatterns = New System.Windows.Forms.Panel()
        Me.btnSevenDayPlanner2 = New ZaldeVio.MainPicLabel()
        Me.btnPatternDesign2 = New ZaldeVio.MainPicLabel()
        Me.btnPatternLibrary = New ZaldeVio.MainPicLabel()
        Me.btnPatternHistory = New ZaldeVio.MainPicLabel()
        Me.lblApplicationVersion = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMachine = New System.Windows.Forms.Label()
        Me.btnOilPatterns = New ZaldeVio.MainPicLabel()
        Me.btnLibrary = New ZaldeVio.MainPicLabel()
        Me.btnTools = New ZaldeVio.MainPicLabel()
        Me.btnSevenDayPlanner = New ZaldeVio.MainPicLabel()
        Me.btnSettings = New ZaldeVio.MainPicLabel()
        Me.lblPatternDesign = New ZaldeVio.MainPicLabel()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.Header = New ZaldeVio.Header()
        Me.pnTools.SuspendLayout()
        Me.pnSettings.SuspendLayout()
        Me.pnLibrary.SuspendLayout()
        Me.pnOilPatterns.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(36, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(532, 65)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Welcome to KOSI  IKON"
        '
        'UpdateController1
        '
        Me.UpdateController1.ApplicationId = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.UpdateController1.BypassProxyOnLocal = True
        Me.UpdateController1.PublicKeyToken = resources.GetString("UpdateController1.PublicKeyToken")
        Me.UpdateController1.UpdateLocation = "ftp://ftp.vendor.example/kosipro2010/IKON"
        Me.UpdateController1.UseHostAssemblyVersion = True
        '
        'lblComPort
        '
        Me.lblComPort.BackColor = System.Drawing.Color.DimGray
        Me.lblComPort.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComPort.ForeColor = System.Drawing.Color.Black
        Me.lblComPort.Location = New System.Drawing.Point(125, 43)
        Me.lblComPort.Name = "lblComPort"
        Me.lblComPort.Size = New System.Drawing.Size(143, 37)
        Me.lblComPort.TabIndex = 90
        Me.lblComPort.Text = "1"
        Me.lblComPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnTools
        '
        Me.pnTools.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnTools.BackColor = System.Drawing.Color.Transparent
        Me.pnTools.Controls.Add(Me.btnProductCalculatorOnline)
        Me.pnTools.Controls.Add(Me.btnKloth)
        Me.pnTools.Controls.Add(Me.btnHR)
        Me.pnTools.Controls.Add(Me.btnChangePin)
        Me.pnTools.Controls.Add(Me.btnReadWriteAllPatterns)
        Me.pnTools.Controls.Add(Me.btnSaveRestorePLCData)
        Me.pnTools.Controls.Add(Me.btnProductCalculator)
        Me.pnTools.Controls.Add(Me.btnDMModifier)
        Me.pnTools.Controls.Add(Me.btnCheckForUpdates)
        Me.pnTools.Location = New System.Drawing.Point(200, 409)
        Me.pnTools.Name = "pnTools"
        Me.pnTools.Size = New System.Drawing.Size(812, 335)
        Me.pnTools.TabIndex = 94
        Me.pnTools.Visible = False
        '
        'btnProductCalculatorOnline
        '
        Me.btnProductCalculatorOnline.BackColor = System.Drawing.Color.Black
        Me.btnProductCalculatorOnline.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnProductCalculatorOnline.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProductCalculatorOnline.Location = New System.Drawing.Point(3, 247)
        Me.btnProductCalculatorOnline.Name = "btnProductCalculatorOnline"
        Me.btnProductCalculatorOnline.Padding = New System.Windows.Forms.Padding(3)
        Me.btnProductCalculatorOnline.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnProductCalculatorOnline.Picture = Nothing
        Me.btnProductCalculatorOnline.Size = New System.Drawing.Size(256, 67)
        Me.btnProductCalculatorOnline.TabIndex = 101
        Me.btnProductCalculatorOnline.Title = "Product Calculator Online"
        Me.btnProductCalculatorOnline.TitleForColor = System.Drawing.Color.White
        '
        'btnKloth
        '
        Me.btnKloth.BackColor = System.Drawing.Color.Black
        Me.btnKloth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnKloth.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKloth.Location = New System.Drawing.Point(3, 91)
        Me.btnKloth.Name = "btnKloth"
        Me.btnKloth.Padding = New System.Windows.Forms.Padding(3)
        Me.btnKloth.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnKloth.Picture = Nothing
        Me.btnKloth.Size = New System.Drawing.Size(256, 67)
        Me.btnKloth.TabIndex = 100
        Me.btnKloth.Title = "Kloth Settings"
        Me.btnKloth.TitleForColor = System.Drawing.Color.White
        '
        'btnHR
        '
        Me.btnHR.BackColor = System.Drawing.Color.Black
        Me.btnHR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHR.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHR.Location = New System.Drawing.Point(284, 202)
        Me.btnHR.Name = "btnHR"
        Me.btnHR.Padding = New System.Windows.Forms.Padding(3)
        Me.btnHR.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnHR.Picture = Nothing
        Me.btnHR.Size = New System.Drawing.Size(256, 67)
        Me.btnHR.TabIndex = 99
        Me.btnHR.Title = "HR Modifier"
        Me.btnHR.TitleForColor = System.Drawing.Color.White
        '
        'btnChangePin
        '
        Me.btnChangePin.BackColor = System.Drawing.Color.Black
        Me.btnChangePin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChangePin.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangePin.Location = New System.Drawing.Point(546, 122)
        Me.btnChangePin.Name = "btnChangePin"
        Me.btnChangePin.Padding = New System.Windows.Forms.Padding(3)
        Me.btnChangePin.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnChangePin.Picture = Nothing
        Me.btnChangePin.Size = New System.Drawing.Size(256, 67)
        Me.btnChangePin.TabIndex = 98
        Me.btnChangePin.Title = "Change PIN"
        Me.btnChangePin.TitleForColor = System.Drawing.Color.White
        Me.btnChangePin.Visible = False
        '
        'btnReadWriteAllPatterns
        '
        Me.btnReadWriteAllPatterns.BackColor = System.Drawing.Color.Black
        Me.btnReadWriteAllPatterns.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReadWriteAllPatterns.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadWriteAllPatterns.Location = New System.Drawing.Point(546, 43)
        Me.btnReadWriteAllPatterns.Name = "btnReadWriteAllPatterns"
        Me.btnReadWriteAllPatterns.Padding = New System.Windows.Forms.Padding(3)
        Me.btnReadWriteAllPatterns.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnReadWriteAllPatterns.Picture = Nothing
        Me.btnReadWriteAllPatterns.Size = New System.Drawing.Size(256, 67)
        Me.btnReadWriteAllPatterns.TabIndex = 97
        Me.btnReadWriteAllPatterns.Title = "Read/Write All Patterns"
        Me.btnReadWriteAllPatterns.TitleForColor = System.Drawing.Color.White
        '
        'btnSaveRestorePLCData
        '
        Me.btnSaveRestorePLCData.BackColor = System.Drawing.Color.Black
        Me.btnSaveRestorePLCData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveRestorePLCData.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveRestorePLCData.Location = New System.Drawing.Point(284, 43)
        Me.btnSaveRestorePLCData.Name = "btnSaveRestorePLCData"
        Me.btnSaveRestorePLCData.Padding = New System.Windows.Forms.Padding(3)
        Me.btnSaveRestorePLCData.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnSaveRestorePLCData.Picture = Nothing
        Me.btnSaveRestorePLCData.Size = New System.Drawing.Size(256, 67)
        Me.btnSaveRestorePLCData.TabIndex = 96
        Me.btnSaveRestorePLCData.Title = "Save/Restore PLC Data"
        Me.btnSaveRestorePLCData.TitleForColor = System.Drawing.Color.White
        '
        'btnProductCalculator
        '
        Me.btnProductCalculator.BackColor = System.Drawing.Color.Black
        Me.btnProductCalculator.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnProductCalculator.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProductCalculator.Location = New System.Drawing.Point(3, 169)
        Me.btnProductCalculator.Name = "btnProductCalculator"
        Me.btnProductCalculator.Padding = New System.Windows.Forms.Padding(3)
        Me.btnProductCalculator.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnProductCalculator.Picture = Nothing
        Me.btnProductCalculator.Size = New System.Drawing.Size(256, 67)
        Me.btnProductCalculator.TabIndex = 95
        Me.btnProductCalculator.Title = "Product Calculator"
        Me.btnProductCalculator.TitleForColor = System.Drawing.Color.White
        '
        'btnDMModifier
        '
        Me.btnDMModifier.BackColor = System.Drawing.Color.Black
        Me.btnDMModifier.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDMModifier.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDMModifier.Location = New System.Drawing.Point(284, 125)
        Me.btnDMModifier.Name = "btnDMModifier"
        Me.btnDMModifier.Padding = New System.Windows.Forms.Padding(3)
        Me.btnDMModifier.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnDMModifier.Picture = Nothing
        Me.btnDMModifier.Size = New System.Drawing.Size(256, 67)
        Me.btnDMModifier.TabIndex = 94
        Me.btnDMModifier.Title = "Data Memory Modifier"
        Me.btnDMModifier.TitleForColor = System.Drawing.Color.White
        '
        'btnCheckForUpdates
        '
        Me.btnCheckForUpdates.BackColor = System.Drawing.Color.Black
        Me.btnCheckForUpdates.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCheckForUpdates.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckForUpdates.Location = New System.Drawing.Point(3, 13)
        Me.btnCheckForUpdates.Name = "btnCheckForUpdates"
        Me.btnCheckForUpdates.Padding = New System.Windows.Forms.Padding(3)
        Me.btnCheckForUpdates.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnCheckForUpdates.Picture = Nothing
        Me.btnCheckForUpdates.Size = New System.Drawing.Size(256, 67)
        Me.btnCheckForUpdates.TabIndex = 93
        Me.btnCheckForUpdates.Title = "Check For Updates"
        Me.btnCheckForUpdates.TitleForColor = System.Drawing.Color.White
        '
        'pnSettings
        '
        Me.pnSettings.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnSettings.BackColor = System.Drawing.Color.Transparent
        Me.pnSettings.Controls.Add(Me.lblLaneCount)
        Me.pnSettings.Controls.Add(Me.btnSystemSettings)
        Me.pnSettings.Controls.Add(Me.btnCenterLanes)
        Me.pnSettings.Controls.Add(Me.btnWalkSettings)
        Me.pnSettings.Controls.Add(Me.lblIP)
        Me.pnSettings.Controls.Add(Me.btnIP)
        Me.pnSettings.Controls.Add(Me.btnSelectMachine)
        Me.pnSettings.Controls.Add(Me.btnConnectBlueHelp)
        Me.pnSettings.Controls.Add(Me.lblComPort)
        Me.pnSettings.Controls.Add(Me.btnPort)
        Me.pnSettings.Controls.Add(Me.btnClock)
        Me.pnSettings.Location = New System.Drawing.Point(200, 409)
        Me.pnSettings.Name = "pnSettings"
        Me.pnSettings.Size = New System.Drawing.Size(812, 335)
        Me.pnSettings.TabIndex = 96
        Me.pnSettings.Visible = False
        '
        'lblLaneCount
        '
        Me.lblLaneCount.BackColor = System.Drawing.Color.DimGray
        Me.lblLaneCount.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLaneCount.ForeColor = System.Drawing.Color.Black
        Me.lblLaneCount.Location = New System.Drawing.Point(202, 202)
        Me.lblLaneCount.Name = "lblLaneCount"
        Me.lblLaneCount.Size = New System.Drawing.Size(57, 24)
        Me.lblLaneCount.TabIndex = 103
        Me.lblLaneCount.Text = "1"
        Me.lblLaneCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLaneCount.Visible = False
        '
        'btnSystemSettings
        '
        Me.btnSystemSettings.BackColor = System.Drawing.Color.Black
        Me.btnSystemSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSystemSettings.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSystemSettings.Location = New System.Drawing.Point(556, 102)
        Me.btnSystemSettings.Name = "btnSystemSettings"
        Me.btnSystemSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.btnSystemSettings.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnSystemSettings.Picture = Nothing
        Me.btnSystemSettings.Size = New System.Drawing.Size(236, 67)
        Me.btnSystemSettings.TabIndex = 104
        Me.btnSystemSettings.Title = "System Settings"
        Me.btnSystemSettings.TitleForColor = System.Drawing.Color.White
        Me.btnSystemSettings.Visible = False
        '
        'btnCenterLanes
        '
        Me.btnCenterLanes.BackColor = System.Drawing.Color.Black
        Me.btnCenterLanes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCenterLanes.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCenterLanes.Location = New System.Drawing.Point(17, 190)
        Me.btnCenterLanes.Name = "btnCenterLanes"
        Me.btnCenterLanes.Padding = New System.Windows.Forms.Padding(3)
        Me.btnCenterLanes.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnCenterLanes.Picture = Nothing
        Me.btnCenterLanes.Size = New System.Drawing.Size(255, 67)
        Me.btnCenterLanes.TabIndex = 102
        Me.btnCenterLanes.Title = "Center Lane Count"
        Me.btnCenterLanes.TitleForColor = System.Drawing.Color.White
        Me.btnCenterLanes.Visible = False
        '
        'btnWalkSettings
        '
        Me.btnWalkSettings.BackColor = System.Drawing.Color.Black
        Me.btnWalkSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnWalkSettings.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWalkSettings.Location = New System.Drawing.Point(278, 190)
        Me.btnWalkSettings.Name = "btnWalkSettings"
        Me.btnWalkSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.btnWalkSettings.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnWalkSettings.Picture = Nothing
        Me.btnWalkSettings.Size = New System.Drawing.Size(259, 67)
        Me.btnWalkSettings.TabIndex = 101
        Me.btnWalkSettings.Title = "Walk Settings"
        Me.btnWalkSettings.TitleForColor = System.Drawing.Color.White
        Me.btnWalkSettings.Visible = False
        '
        'lblIP
        '
        Me.lblIP.BackColor = System.Drawing.Color.DimGray
        Me.lblIP.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIP.ForeColor = System.Drawing.Color.Black
        Me.lblIP.Location = New System.Drawing.Point(388, 32)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(143, 27)
        Me.lblIP.TabIndex = 100
        Me.lblIP.Text = "10.10.10.128"
        Me.lblIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnIP
        '
        Me.btnIP.BackColor = System.Drawing.Color.Black
        Me.btnIP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIP.Location = New System.Drawing.Point(284, 22)
        Me.btnIP.Name = "btnIP"
        Me.btnIP.Padding = New System.Windows.Forms.Padding(3)
        Me.btnIP.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnIP.Picture = Nothing
        Me.btnIP.Size = New System.Drawing.Size(256, 67)
        Me.btnIP.TabIndex = 99
        Me.btnIP.Title = "Set IP Address"
        Me.btnIP.TitleForColor = System.Drawing.Color.White
        '
        'btnSelectMachine
        '
        Me.btnSelectMachine.BackColor = System.Drawing.Color.Black
        Me.btnSelectMachine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelectMachine.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectMachine.Location = New System.Drawing.Point(281, 108)
        Me.btnSelectMachine.Name = "btnSelectMachine"
        Me.btnSelectMachine.Padding = New System.Windows.Forms.Padding(3)
        Me.btnSelectMachine.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnSelectMachine.Picture = Nothing
        Me.btnSelectMachine.Size = New System.Drawing.Size(256, 67)
        Me.btnSelectMachine.TabIndex = 98
        Me.btnSelectMachine.Title = "Select Machine"
        Me.btnSelectMachine.TitleForColor = System.Drawing.Color.White
        '
        'btnConnectBlueHelp
        '
        Me.btnConnectBlueHelp.BackColor = System.Drawing.Color.Black
        Me.btnConnectBlueHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnConnectBlueHelp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnectBlueHelp.Location = New System.Drawing.Point(559, 22)
        Me.btnConnectBlueHelp.Name = "btnConnectBlueHelp"
        Me.btnConnectBlueHelp.Padding = New System.Windows.Forms.Padding(3)
        Me.btnConnectBlueHelp.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnConnectBlueHelp.Picture = Nothing
        Me.btnConnectBlueHelp.Size = New System.Drawing.Size(233, 67)
        Me.btnConnectBlueHelp.TabIndex = 97
        Me.btnConnectBlueHelp.Title = "Connecting Bluetooth"
        Me.btnConnectBlueHelp.TitleForColor = System.Drawing.Color.White
        '
        'btnPort
        '
        Me.btnPort.BackColor = System.Drawing.Color.Black
        Me.btnPort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPort.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPort.Location = New System.Drawing.Point(17, 20)
        Me.btnPort.Name = "btnPort"
        Me.btnPort.Padding = New System.Windows.Forms.Padding(3)
        Me.btnPort.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnPort.Picture = Nothing
        Me.btnPort.Size = New System.Drawing.Size(256, 67)
        Me.btnPort.TabIndex = 96
        Me.btnPort.Title = "Set Com "
        Me.btnPort.TitleForColor = System.Drawing.Color.White
        '
        'btnClock
        '
        Me.btnClock.BackColor = System.Drawing.Color.Black
        Me.btnClock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClock.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClock.Location = New System.Drawing.Point(16, 108)
        Me.btnClock.Name = "btnClock"
        Me.btnClock.Padding = New System.Windows.Forms.Padding(3)
        Me.btnClock.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnClock.Picture = Nothing
        Me.btnClock.Size = New System.Drawing.Size(256, 67)
        Me.btnClock.TabIndex = 95
        Me.btnClock.Title = "Clock Setting"
        Me.btnClock.TitleForColor = System.Drawing.Color.White
        '
        'pnLibrary
        '
        Me.pnLibrary.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnLibrary.BackColor = System.Drawing.Color.Transparent
        Me.pnLibrary.Controls.Add(Me.btnCatalogs)
        Me.pnLibrary.Controls.Add(Me.btnTechTips)
        Me.pnLibrary.Controls.Add(Me.btnMSDS)
        Me.pnLibrary.Controls.Add(Me.btnInsideLine)
        Me.pnLibrary.Controls.Add(Me.btnManuals)
        Me.pnLibrary.Controls.Add(Me.btnWhitePapers)
        Me.pnLibrary.Location = New System.Drawing.Point(200, 409)
        Me.pnLibrary.Name = "pnLibrary"
        Me.pnLibrary.Size = New System.Drawing.Size(812, 335)
        Me.pnLibrary.TabIndex = 99
        Me.pnLibrary.Visible = False
        '
        'btnCatalogs
        '
        Me.btnCatalogs.BackColor = System.Drawing.Color.Black
        Me.btnCatalogs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCatalogs.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCatalogs.Location = New System.Drawing.Point(535, 102)
        Me.btnCatalogs.Name = "btnCatalogs"
        Me.btnCatalogs.Padding = New System.Windows.Forms.Padding(3)
        Me.btnCatalogs.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnCatalogs.Picture = Nothing
        Me.btnCatalogs.Size = New System.Drawing.Size(256, 67)
        Me.btnCatalogs.TabIndex = 101
        Me.btnCatalogs.Title = "Catalogs"
        Me.btnCatalogs.TitleForColor = System.Drawing.Color.White
        '
        'btnTechTips
        '
        Me.btnTechTips.BackColor = System.Drawing.Color.Black
        Me.btnTechTips.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTechTips.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTechTips.Location = New System.Drawing.Point(536, 15)
        Me.btnTechTips.Name = "btnTechTips"
        Me.btnTechTips.Padding = New System.Windows.Forms.Padding(3)
        Me.btnTechTips.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnTechTips.Picture = Nothing
        Me.btnTechTips.Size = New System.Drawing.Size(256, 67)
        Me.btnTechTips.TabIndex = 100
        Me.btnTechTips.Title = "Tech Tips"
        Me.btnTechTips.TitleForColor = System.Drawing.Color.White
        '
        'btnMSDS
        '
        Me.btnMSDS.BackColor = System.Drawing.Color.Black
        Me.btnMSDS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMSDS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMSDS.Location = New System.Drawing.Point(274, 102)
        Me.btnMSDS.Name = "btnMSDS"
        Me.btnMSDS.Padding = New System.Windows.Forms.Padding(3)
        Me.btnMSDS.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnMSDS.Picture = Nothing
        Me.btnMSDS.Size = New System.Drawing.Size(256, 67)
        Me.btnMSDS.TabIndex = 99
        Me.btnMSDS.Title = "MSDS Sheets"
        Me.btnMSDS.TitleForColor = System.Drawing.Color.White
        '
        'btnInsideLine
        '
        Me.btnInsideLine.BackColor = System.Drawing.Color.Black
        Me.btnInsideLine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsideLine.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsideLine.Location = New System.Drawing.Point(274, 15)
        Me.btnInsideLine.Name = "btnInsideLine"
        Me.btnInsideLine.Padding = New System.Windows.Forms.Padding(3)
        Me.btnInsideLine.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnInsideLine.Picture = Nothing
        Me.btnInsideLine.Size = New System.Drawing.Size(256, 67)
        Me.btnInsideLine.TabIndex = 98
        Me.btnInsideLine.Title = "The Inside Line"
        Me.btnInsideLine.TitleForColor = System.Drawing.Color.White
        '
        'btnManuals
        '
        Me.btnManuals.BackColor = System.Drawing.Color.Black
        Me.btnManuals.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnManuals.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManuals.Location = New System.Drawing.Point(12, 102)
        Me.btnManuals.Name = "btnManuals"
        Me.btnManuals.Padding = New System.Windows.Forms.Padding(3)
        Me.btnManuals.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnManuals.Picture = Nothing
        Me.btnManuals.Size = New System.Drawing.Size(256, 67)
        Me.btnManuals.TabIndex = 97
        Me.btnManuals.Title = "Manuals"
        Me.btnManuals.TitleForColor = System.Drawing.Color.White
        '
        'btnWhitePapers
        '
        Me.btnWhitePapers.BackColor = System.Drawing.Color.Black
        Me.btnWhitePapers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnWhitePapers.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWhitePapers.Location = New System.Drawing.Point(12, 15)
        Me.btnWhitePapers.Name = "btnWhitePapers"
        Me.btnWhitePapers.Padding = New System.Windows.Forms.Padding(3)
        Me.btnWhitePapers.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnWhitePapers.Picture = Nothing
        Me.btnWhitePapers.Size = New System.Drawing.Size(256, 67)
        Me.btnWhitePapers.TabIndex = 96
        Me.btnWhitePapers.Title = "White Papers"
        Me.btnWhitePapers.TitleForColor = System.Drawing.Color.White
        '
        'pnOilPatterns
        '
        Me.pnOilPatterns.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnOilPatterns.BackColor = System.Drawing.Color.Transparent
        Me.pnOilPatterns.Controls.Add(Me.btnSevenDayPlanner2)
        Me.pnOilPatterns.Controls.Add(Me.btnPatternDesign2)
        Me.pnOilPatterns.Controls.Add(Me.btnPatternLibrary)
        Me.pnOilPatterns.Controls.Add(Me.btnPatternHistory)
        Me.pnOilPatterns.Location = New System.Drawing.Point(200, 409)
        Me.pnOilPatterns.Name = "pnOilPatterns"
        Me.pnOilPatterns.Size = New System.Drawing.Size(812, 335)
        Me.pnOilPatterns.TabIndex = 100
        Me.pnOilPatterns.Visible = False
        '
        'btnSevenDayPlanner2
        '
        Me.btnSevenDayPlanner2.BackColor = System.Drawing.Color.Black
        Me.btnSevenDayPlanner2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSevenDayPlanner2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSevenDayPlanner2.ForeColor = System.Drawing.Color.White
        Me.btnSevenDayPlanner2.Location = New System.Drawing.Point(17, 105)
        Me.btnSevenDayPlanner2.Name = "btnSevenDayPlanner2"
        Me.btnSevenDayPlanner2.Padding = New System.Windows.Forms.Padding(3)
        Me.btnSevenDayPlanner2.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnSevenDayPlanner2.Picture = Nothing
        Me.btnSevenDayPlanner2.Size = New System.Drawing.Size(256, 67)
        Me.btnSevenDayPlanner2.TabIndex = 95
        Me.btnSevenDayPlanner2.Title = "Seven Day Planner"
        Me.btnSevenDayPlanner2.TitleForColor = System.Drawing.Color.White
        '
        'btnPatternDesign2
        '
        Me.btnPatternDesign2.BackColor = System.Drawing.Color.Black
        Me.btnPatternDesign2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPatternDesign2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPatternDesign2.ForeColor = System.Drawing.Color.White
        Me.btnPatternDesign2.Location = New System.Drawing.Point(17, 13)
        Me.btnPatternDesign2.Name = "btnPatternDesign2"
        Me.btnPatternDesign2.Padding = New System.Windows.Forms.Padding(3)
        Me.btnPatternDesign2.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnPatternDesign2.Picture = Nothing
        Me.btnPatternDesign2.Size = New System.Drawing.Size(256, 67)
        Me.btnPatternDesign2.TabIndex = 94
        Me.btnPatternDesign2.Title = "Pattern Design"
        Me.btnPatternDesign2.TitleForColor = System.Drawing.Color.White
        '
        'btnPatternLibrary
        '
        Me.btnPatternLibrary.BackColor = System.Drawing.Color.Black
        Me.btnPatternLibrary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPatternLibrary.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPatternLibrary.ForeColor = System.Drawing.Color.White
        Me.btnPatternLibrary.Location = New System.Drawing.Point(284, 104)
        Me.btnPatternLibrary.Name = "btnPatternLibrary"
        Me.btnPatternLibrary.Padding = New System.Windows.Forms.Padding(3)
        Me.btnPatternLibrary.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnPatternLibrary.Picture = Nothing
        Me.btnPatternLibrary.Size = New System.Drawing.Size(256, 67)
        Me.btnPatternLibrary.TabIndex = 93
        Me.btnPatternLibrary.Title = "Pattern Library"
        Me.btnPatternLibrary.TitleForColor = System.Drawing.Color.White
        '
        'btnPatternHistory
        '
        Me.btnPatternHistory.BackColor = System.Drawing.Color.Black
        Me.btnPatternHistory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPatternHistory.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPatternHistory.ForeColor = System.Drawing.Color.White
        Me.btnPatternHistory.Location = New System.Drawing.Point(284, 13)
        Me.btnPatternHistory.Name = "btnPatternHistory"
        Me.btnPatternHistory.Padding = New System.Windows.Forms.Padding(3)
        Me.btnPatternHistory.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnPatternHistory.Picture = Nothing
        Me.btnPatternHistory.Size = New System.Drawing.Size(256, 67)
        Me.btnPatternHistory.TabIndex = 92
        Me.btnPatternHistory.Title = "Pattern History"
        Me.btnPatternHistory.TitleForColor = System.Drawing.Color.White
        '
        'lblApplicationVersion
        '
        Me.lblApplicationVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblApplicationVersion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationVersion.LinkColor = System.Drawing.Color.White
        Me.lblApplicationVersion.Location = New System.Drawing.Point(4, 43)
        Me.lblApplicationVersion.Name = "lblApplicationVersion"
        Me.lblApplicationVersion.Size = New System.Drawing.Size(144, 32)
        Me.lblApplicationVersion.TabIndex = 101
        Me.lblApplicationVersion.TabStop = True
        Me.lblApplicationVersion.Text = "LinkLabel1"
        Me.lblApplicationVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(456, 336)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 15)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "Set Up for:"
        '
        'lblMachine
        '
        Me.lblMachine.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMachine.AutoSize = True
        Me.lblMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblMachine.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachine.ForeColor = System.Drawing.Color.White
        Me.lblMachine.Location = New System.Drawing.Point(456, 355)
        Me.lblMachine.Name = "lblMachine"
        Me.lblMachine.Size = New System.Drawing.Size(79, 37)
        Me.lblMachine.TabIndex = 102
        Me.lblMachine.Text = "IKON"
        '
        'btnOilPatterns
        '
        Me.btnOilPatterns.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOilPatterns.BackColor = System.Drawing.Color.Black
        Me.btnOilPatterns.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOilPatterns.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOilPatterns.ForeColor = System.Drawing.Color.White
        Me.btnOilPatterns.Location = New System.Drawing.Point(15, 665)
        Me.btnOilPatterns.Name = "btnOilPatterns"
        Me.btnOilPatterns.Padding = New System.Windows.Forms.Padding(3)
        Me.btnOilPatterns.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnOilPatterns.Picture = Nothing
        Me.btnOilPatterns.Size = New System.Drawing.Size(164, 68)
        Me.btnOilPatterns.TabIndex = 98
        Me.btnOilPatterns.Title = "Oil Patterns"
        Me.btnOilPatterns.TitleForColor = System.Drawing.Color.White
        '
        'btnLibrary
        '
        Me.btnLibrary.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLibrary.BackColor = System.Drawing.Color.Black
        Me.btnLibrary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLibrary.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLibrary.ForeColor = System.Drawing.Color.White
        Me.btnLibrary.Location = New System.Drawing.Point(15, 585)
        Me.btnLibrary.Name = "btnLibrary"
        Me.btnLibrary.Padding = New System.Windows.Forms.Padding(3)
        Me.btnLibrary.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnLibrary.Picture = Nothing
        Me.btnLibrary.Size = New System.Drawing.Size(164, 68)
        Me.btnLibrary.TabIndex = 97
        Me.btnLibrary.Title = "Library"
        Me.btnLibrary.TitleForColor = System.Drawing.Color.White
        '
        'btnTools
        '
        Me.btnTools.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnTools.BackColor = System.Drawing.Color.Black
        Me.btnTools.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTools.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTools.ForeColor = System.Drawing.Color.White
        Me.btnTools.Location = New System.Drawing.Point(15, 499)
        Me.btnTools.Name = "btnTools"
        Me.btnTools.Padding = New System.Windows.Forms.Padding(3)
        Me.btnTools.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnTools.Picture = Nothing
        Me.btnTools.Size = New System.Drawing.Size(164, 68)
        Me.btnTools.TabIndex = 95
        Me.btnTools.Title = "Tools"
        Me.btnTools.TitleForColor = System.Drawing.Color.White
        '
        'btnSevenDayPlanner
        '
        Me.btnSevenDayPlanner.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSevenDayPlanner.BackColor = System.Drawing.Color.Black
        Me.btnSevenDayPlanner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSevenDayPlanner.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSevenDayPlanner.ForeColor = System.Drawing.Color.White
        Me.btnSevenDayPlanner.Location = New System.Drawing.Point(356, 195)
        Me.btnSevenDayPlanner.Name = "btnSevenDayPlanner"
        Me.btnSevenDayPlanner.Padding = New System.Windows.Forms.Padding(3)
        Me.btnSevenDayPlanner.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnSevenDayPlanner.Picture = Nothing
        Me.btnSevenDayPlanner.Size = New System.Drawing.Size(265, 115)
        Me.btnSevenDayPlanner.TabIndex = 21
        Me.btnSevenDayPlanner.Title = "Seven Day Planner"
        Me.btnSevenDayPlanner.TitleForColor = System.Drawing.Color.White
        '
        'btnSettings
        '
        Me.btnSettings.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSettings.BackColor = System.Drawing.Color.Black
        Me.btnSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSettings.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettings.ForeColor = System.Drawing.Color.White
        Me.btnSettings.Location = New System.Drawing.Point(15, 409)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.btnSettings.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnSettings.Picture = Nothing
        Me.btnSettings.Size = New System.Drawing.Size(164, 72)
        Me.btnSettings.TabIndex = 20
        Me.btnSettings.Title = "Settings"
        Me.btnSettings.TitleForColor = System.Drawing.Color.White
        '
        'lblPatternDesign
        '
        Me.lblPatternDesign.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternDesign.BackColor = System.Drawing.Color.Black
        Me.lblPatternDesign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblPatternDesign.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatternDesign.ForeColor = System.Drawing.Color.White
        Me.lblPatternDesign.Location = New System.Drawing.Point(642, 117)
        Me.lblPatternDesign.Name = "lblPatternDesign"
        Me.lblPatternDesign.Padding = New System.Windows.Forms.Padding(3)
        Me.lblPatternDesign.PanelBackColor = System.Drawing.Color.DimGray
        Me.lblPatternDesign.Picture = Nothing
        Me.lblPatternDesign.Size = New System.Drawing.Size(213, 193)
        Me.lblPatternDesign.TabIndex = 19
        Me.lblPatternDesign.Title = "Pattern Design"
        Me.lblPatternDesign.TitleForColor = System.Drawing.Color.White
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblPatternDesign)
        Me.C1Sizer1.Controls.Add(Me.Label2)
        Me.C1Sizer1.Controls.Add(Me.lblApplicationVersion)
        Me.C1Sizer1.Controls.Add(Me.btnOilPatterns)
        Me.C1Sizer1.Controls.Add(Me.lblMachine)
        Me.C1Sizer1.Controls.Add(Me.btnLibrary)
        Me.C1Sizer1.Controls.Add(Me.Label1)
        Me.C1Sizer1.Controls.Add(Me.btnTools)
        Me.C1Sizer1.Controls.Add(Me.btnSevenDayPlanner)
        Me.C1Sizer1.Controls.Add(Me.btnSettings)
        Me.C1Sizer1.Controls.Add(Me.pnTools)
        Me.C1Sizer1.Controls.Add(Me.pnLibrary)
        Me.C1Sizer1.Controls.Add(Me.pnOilPatterns)
        Me.C1Sizer1.Controls.Add(Me.pnSettings)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 768)
        Me.C1Sizer1.TabIndex = 104
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'Header
        '
        Me.Header.BackButtonVisible = False
        Me.Header.BackColor = System.Drawing.Color.Transparent
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Header.GoToPage = ""
        Me.Header.GoToVisible = False
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(1024, 39)
        Me.Header.TabIndex = 105
        Me.Header.Title = ""
        '
        'Home
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.BackgroundImage = Global.ZaldeVio.My.Resources.Resources._1366_home_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.Header)
        Me.Controls.Add(Me.C1Sizer1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Name = "Home"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.pnTools.ResumeLayout(False)
        Me.pnSettings.ResumeLayout(False)
        Me.pnLibrary.ResumeLayout(False)
        Me.pnOilPatterns.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.C1Sizer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents lblPatternDesign As MainPicLabel
    Friend WithEvents btnSettings As MainPicLabel
    Friend WithEvents btnSevenDayPlanner As MainPicLabel
    Friend WithEvents UpdateController1 As Kjs.AppLife.Update.Controller.UpdateController
    Friend WithEvents lblComPort As Label
    Friend WithEvents btnPatternHistory As MainPicLabel
    Friend WithEvents btnCheckForUpdates As MainPicLabel
    Friend WithEvents pnTools As Panel
    Friend WithEvents btnReadWriteAllPatterns As MainPicLabel
    Friend WithEvents btnSaveRestorePLCData As MainPicLabel
    Friend WithEvents btnProductCalculator As MainPicLabel
    Friend WithEvents btnDMModifier As MainPicLabel
    Friend WithEvents btnTools As MainPicLabel
    Friend WithEvents pnSettings As Panel
    Friend WithEvents btnClock As MainPicLabel
    Friend WithEvents btnLibrary As MainPicLabel
    Friend WithEvents btnOilPatterns As MainPicLabel
    Friend WithEvents btnPort As MainPicLabel
    Friend WithEvents pnLibrary As Panel
    Friend WithEvents btnCatalogs As MainPicLabel
    Friend WithEvents btnTechTips As MainPicLabel
    Friend WithEvents btnMSDS As MainPicLabel
    Friend WithEvents btnInsideLine As MainPicLabel
    Friend WithEvents btnManuals As MainPicLabel
    Friend WithEvents btnWhitePapers As MainPicLabel
    Friend WithEvents pnOilPatterns As Panel
    Friend WithEvents btnSevenDayPlanner2 As MainPicLabel
    Friend WithEvents btnPatternDesign2 As MainPicLabel
    Friend WithEvents btnPatternLibrary As MainPicLabel
    Friend WithEvents lblApplicationVersion As LinkLabel
    Friend WithEvents btnChangePin As MainPicLabel
    Friend WithEvents btnConnectBlueHelp As MainPicLabel
    Friend WithEvents Label2 As Label
    Friend WithEvents lblMachine As Label
    Friend WithEvents btnSelectMachine As MainPicLabel
    Friend WithEvents lblIP As Label
    Friend WithEvents btnIP As MainPicLabel
    Friend WithEvents btnHR As MainPicLabel
    Friend WithEvents btnKloth As MainPicLabel
    Friend WithEvents btnProductCalculatorOnline As MainPicLabel
    Friend WithEvents btnWalkSettings As MainPicLabel
    Friend WithEvents btnCenterLanes As MainPicLabel
    Friend WithEvents lblLaneCount As Label
    Friend WithEvents btnSystemSettings As MainPicLabel
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents Header As ZaldeVio.Header
End Class
