Partial Class PatternDesign
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Header = New ZaldeVio.Header()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.lblMachine = New System.Windows.Forms.Label()
        Me.lblPatternName = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblForwardHeading = New System.Windows.Forms.Label()
        Me.fpForward = New FarPoint.Win.Spread.FpSpread()
        Me.fpForward_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblFStart = New System.Windows.Forms.Label()
        Me.drpFStart = New System.Windows.Forms.ComboBox()
        Me.lblFStop = New System.Windows.Forms.Label()
        Me.drpFStop = New System.Windows.Forms.ComboBox()
        Me.lblFLoads = New System.Windows.Forms.Label()
        Me.drpFLoads = New System.Windows.Forms.ComboBox()
        Me.lblFSpeed = New System.Windows.Forms.Label()
        Me.drpFSpeed = New System.Windows.Forms.ComboBox()
        Me.lblFEnd = New System.Windows.Forms.Label()
        Me.drpFEnd = New System.Windows.Forms.ComboBox()
        Me.btnFAdd = New System.Windows.Forms.Button()
        Me.btnFCancel = New System.Windows.Forms.Button()
        Me.mnuGridForward = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditRowForward = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertRowForward = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowForward = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowsToEndForward = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblReverseHeading = New System.Windows.Forms.Label()
        Me.fpReverse = New FarPoint.Win.Spread.FpSpread()
        Me.fpReverse_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblRStart = New System.Windows.Forms.Label()
        Me.drpRStart = New System.Windows.Forms.ComboBox()
        Me.lblRStop = New System.Windows.Forms.Label()
        Me.drpRStop = New System.Windows.Forms.ComboBox()
        Me.lblRLoads = New System.Windows.Forms.Label()
        Me.drpRLoads = New System.Windows.Forms.ComboBox()
        Me.lblRSpeed = New System.Windows.Forms.Label()
        Me.drpRSpeed = New System.Windows.Forms.ComboBox()
        Me.lblREnd = New System.Windows.Forms.Label()
        Me.drpREnd = New System.Windows.Forms.ComboBox()
        Me.btnRAdd = New System.Windows.Forms.Button()
        Me.btnRCancel = New System.Windows.Forms.Button()
        Me.mnuGridReverse = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditRowReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertRowReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowsToEndReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.C1Tab = New C1.Win.C1Command.C1DockingTab()
        Me.tbSettings = New C1.Win.C1Command.C1DockingTabPage()
        Me.tbRatios = New C1.Win.C1Command.C1DockingTabPage()
        Me.tbOverhead = New C1.Win.C1Command.C1DockingTabPage()
        Me.tbComposite = New C1.Win.C1Command.C1DockingTabPage()
        Me.tb3D = New C1.Win.C1Command.C1DockingTabPage()
        Me.tbNotes = New C1.Win.C1Command.C1DockingTabPage()
        Me.grdSettings = New FarPoint.Win.Spread.FpSpread()
        Me.grdSettings_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grdTrackZone = New FarPoint.Win.Spread.FpSpread()
        Me.grdTrackZone_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grdArrowZone = New FarPoint.Win.Spread.FpSpread()
        Me.grdArrowZone_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.FpLane = New FarPoint.Win.Spread.FpSpread()
        Me.FpLane_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblTrack = New System.Windows.Forms.Label()
        Me.lblArrow = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.lbl10 = New System.Windows.Forms.Label()
        Me.lbl15 = New System.Windows.Forms.Label()
        Me.lbl20 = New System.Windows.Forms.Label()
        Me.lbl25 = New System.Windows.Forms.Label()
        Me.lbl30 = New System.Windows.Forms.Label()
        Me.lbl35 = New System.Windows.Forms.Label()
        Me.lbl40 = New System.Windows.Forms.Label()
        Me.lbl45 = New System.Windows.Forms.Label()
        Me.lbl50 = New System.Windows.Forms.Label()
        Me.lbl55 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Chart = New C1.Win.C1Chart.C1Chart()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Lane3D = New C1.Win.C1Chart3D.C1Chart3D()
        Me.BtnFront0 = New System.Windows.Forms.Button()
        Me.BtnFront45 = New System.Windows.Forms.Button()
        Me.BtnLeft45 = New System.Windows.Forms.Button()
        Me.BtnLeft90 = New System.Windows.Forms.Button()
        Me.BtnRight45 = New System.Windows.Forms.Button()
        Me.BtnRight90 = New System.Windows.Forms.Button()
        Me.BtnOverhead = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblOVF = New System.Windows.Forms.Label()
        Me.lblOVR = New System.Windows.Forms.Label()
        Me.lblOVT = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblBCF = New System.Windows.Forms.Label()
        Me.lblBCR = New System.Windows.Forms.Label()
        Me.lblBCT = New System.Windows.Forms.Label()
        Me.btnQuickOpen = New System.Windows.Forms.Button()
        Me.btnFile = New System.Windows.Forms.Button()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.btnReport = New System.Windows.Forms.Button()
        Me.btnEmailPattern = New System.Windows.Forms.Button()
        Me.mOmron = New OmronDriver131.Omron.FINSHostLinkCom(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSettings_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTrackZone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTrackZone_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdArrowZone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdArrowZone_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpLane, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpLane_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpForward, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpForward_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpReverse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpReverse_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.C1Tab.SuspendLayout()
        Me.tbSettings.SuspendLayout()
        Me.tbRatios.SuspendLayout()
        Me.tbOverhead.SuspendLayout()
        Me.tbComposite.SuspendLayout()
        Me.tb3D.SuspendLayout()
        Me.tbNotes.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.mnuGridForward.SuspendLayout()
        Me.mnuGridReverse.SuspendLayout()
        Me.SuspendLayout()
        '
        'Header
        '
        Me.Header.BackColor = System.Drawing.Color.Transparent
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Header.GoToPage = "HOME"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(1024, 39)
        Me.Header.TabIndex = 0
        Me.Header.Title = "PATTERN DESIGN"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblPatternName)
        Me.C1Sizer1.Controls.Add(Me.SplitContainer1)
        Me.C1Sizer1.Controls.Add(Me.C1Tab)
        Me.C1Sizer1.Controls.Add(Me.Label45)
        Me.C1Sizer1.Controls.Add(Me.Label37)
        Me.C1Sizer1.Controls.Add(Me.Label39)
        Me.C1Sizer1.Controls.Add(Me.Label40)
        Me.C1Sizer1.Controls.Add(Me.Label34)
        Me.C1Sizer1.Controls.Add(Me.lblOVF)
        Me.C1Sizer1.Controls.Add(Me.lblOVR)
        Me.C1Sizer1.Controls.Add(Me.lblOVT)
        Me.C1Sizer1.Controls.Add(Me.Label44)
        Me.C1Sizer1.Controls.Add(Me.lblBCF)
        Me.C1Sizer1.Controls.Add(Me.lblBCR)
        Me.C1Sizer1.Controls.Add(Me.lblBCT)
        Me.C1Sizer1.Controls.Add(Me.btnQuickOpen)
        Me.C1Sizer1.Controls.Add(Me.btnFile)
        Me.C1Sizer1.Controls.Add(Me.btnRead)
        Me.C1Sizer1.Controls.Add(Me.btnSend)
        Me.C1Sizer1.Controls.Add(Me.btnReport)
        Me.C1Sizer1.Controls.Add(Me.btnEmailPattern)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 39)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 729)
        Me.C1Sizer1.TabIndex = 1
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'lblPatternName
        '
        Me.lblPatternName.Font = New System.Drawing.Font("Segoe UI", 18!, System.Drawing.FontStyle.Bold)
        Me.lblPatternName.ForeColor = System.Drawing.Color.White
        Me.lblPatternName.Location = New System.Drawing.Point(8, 4)
        Me.lblPatternName.Name = "lblPatternName"
        Me.lblPatternName.Size = New System.Drawing.Size(1008, 34)
        Me.lblPatternName.TabIndex = 3
        Me.lblPatternName.Text = ""
        '
        'SplitContainer1
        '
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(8, 42)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblForwardHeading)
        Me.SplitContainer1.Panel1.Controls.Add(Me.fpForward)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFStart)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFStop)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFLoads)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFSpeed)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFEnd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.drpFStart)
        Me.SplitContainer1.Panel1.Controls.Add(Me.drpFStop)
        Me.SplitContainer1.Panel1.Controls.Add(Me.drpFLoads)
        Me.SplitContainer1.Panel1.Controls.Add(Me.drpFSpeed)
        Me.SplitContainer1.Panel1.Controls.Add(Me.drpFEnd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnFAdd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnFCancel)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblReverseHeading)
        Me.SplitContainer1.Panel2.Controls.Add(Me.fpReverse)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblRStart)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblRStop)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblRLoads)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblRSpeed)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblREnd)
        Me.SplitContainer1.Panel2.Controls.Add(Me.drpRStart)
        Me.SplitContainer1.Panel2.Controls.Add(Me.drpRStop)
        Me.SplitContainer1.Panel2.Controls.Add(Me.drpRLoads)
        Me.SplitContainer1.Panel2.Controls.Add(Me.drpRSpeed)
        Me.SplitContainer1.Panel2.Controls.Add(Me.drpREnd)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnRAdd)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnRCancel)
        Me.SplitContainer1.Size = New System.Drawing.Size(500, 680)
        Me.SplitContainer1.SplitterDistance = 336
        Me.SplitContainer1.TabIndex = 4
        '
        'lblForwardHeading
        '
        Me.lblForwardHeading.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblForwardHeading.ForeColor = System.Drawing.Color.White
        Me.lblForwardHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblForwardHeading.Name = "lblForwardHeading"
        Me.lblForwardHeading.Size = New System.Drawing.Size(500, 22)
        Me.lblForwardHeading.TabIndex = 5
        Me.lblForwardHeading.Text = "Forward Load Screens"
        '
        'fpForward
        '
        Me.fpForward.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fpForward.ContextMenuStrip = Me.mnuGridForward
        Me.fpForward.Location = New System.Drawing.Point(0, 24)
        Me.fpForward.Name = "fpForward"
        Me.fpForward.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpForward_Sheet1})
        Me.fpForward.Size = New System.Drawing.Size(500, 230)
        Me.fpForward.TabIndex = 6
        '
        'fpForward_Sheet1
        '
        Me.fpForward_Sheet1.Reset()
        Me.fpForward_Sheet1.SheetName = "Sheet1"
        Me.fpForward_Sheet1.ColumnCount = 9
        Me.fpForward_Sheet1.RowCount = 0
        Me.fpForward_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        '
        'lblFStart
        '
        Me.lblFStart.ForeColor = System.Drawing.Color.White
        Me.lblFStart.Location = New System.Drawing.Point(0, 258)
        Me.lblFStart.Name = "lblFStart"
        Me.lblFStart.Size = New System.Drawing.Size(64, 18)
        Me.lblFStart.TabIndex = 7
        Me.lblFStart.Text = "Start"
        '
        'drpFStart
        '
        Me.drpFStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpFStart.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.drpFStart.FormattingEnabled = True
        Me.drpFStart.Items.AddRange(New Object() {"2L", "3L", "4L", "5L", "6L", "7L", "8L", "9L", "10L", "11L", "12L", "13L", "14L", "15L", "16L", "17L", "18L", "19L", "20", "19R", "18R", "17R", "16R", "15R", "14R", "13R", "12R", "11R", "10R", "9R", "8R", "7R", "6R", "5R", "4R", "3R", "2R"})
        Me.drpFStart.Location = New System.Drawing.Point(0, 278)
        Me.drpFStart.Name = "drpFStart"
        Me.drpFStart.Size = New System.Drawing.Size(64, 28)
        Me.drpFStart.TabIndex = 8
        '
        'lblFStop
        '
        Me.lblFStop.ForeColor = System.Drawing.Color.White
        Me.lblFStop.Location = New System.Drawing.Point(70, 258)
        Me.lblFStop.Name = "lblFStop"
        Me.lblFStop.Size = New System.Drawing.Size(64, 18)
        Me.lblFStop.TabIndex = 9
        Me.lblFStop.Text = "Stop"
        '
        'drpFStop
        '
        Me.drpFStop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpFStop.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.drpFStop.FormattingEnabled = True
        Me.drpFStop.Items.AddRange(New Object() {"2R", "3R", "4R", "5R", "6R", "7R", "8R", "9R", "10R", "11R", "12R", "13R", "14R", "15R", "16R", "17R", "18R", "19R", "20", "19L", "18L", "17L", "16L", "15L", "14L", "13L", "12L", "11L", "10L", "9L", "8L", "7L", "6L", "5L", "4L", "3L", "2L"})
        Me.drpFStop.Location = New System.Drawing.Point(70, 278)
        Me.drpFStop.Name = "drpFStop"
        Me.drpFStop.Size = New System.Drawing.Size(64, 28)
        Me.drpFStop.TabIndex = 10
        '
        'lblFLoads
        '
        Me.lblFLoads.ForeColor = System.Drawing.Color.White
        Me.lblFLoads.Location = New System.Drawing.Point(140, 258)
        Me.lblFLoads.Name = "lblFLoads"
        Me.lblFLoads.Size = New System.Drawing.Size(64, 18)
        Me.lblFLoads.TabIndex = 11
        Me.lblFLoads.Text = "Loads"
        '
        'drpFLoads
        '
        Me.drpFLoads.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpFLoads.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.drpFLoads.FormattingEnabled = True
        Me.drpFLoads.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.drpFLoads.Location = New System.Drawing.Point(140, 278)
        Me.drpFLoads.Name = "drpFLoads"
        Me.drpFLoads.Size = New System.Drawing.Size(64, 28)
        Me.drpFLoads.TabIndex = 12
        '
        'lblFSpeed
        '
        Me.lblFSpeed.ForeColor = System.Drawing.Color.White
        Me.lblFSpeed.Location = New System.Drawing.Point(210, 258)
        Me.lblFSpeed.Name = "lblFSpeed"
        Me.lblFSpeed.Size = New System.Drawing.Size(64, 18)
        Me.lblFSpeed.TabIndex = 13
        Me.lblFSpeed.Text = "Speed"
        '
        'drpFSpeed
        '
        Me.drpFSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpFSpeed.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.drpFSpeed.FormattingEnabled = True
        Me.drpFSpeed.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.drpFSpeed.Location = New System.Drawing.Point(210, 278)
        Me.drpFSpeed.Name = "drpFSpeed"
        Me.drpFSpeed.Size = New System.Drawing.Size(64, 28)
        Me.drpFSpeed.TabIndex = 14
        '
        'lblFEnd
        '
        Me.lblFEnd.ForeColor = System.Drawing.Color.White
        Me.lblFEnd.Location = New System.Drawing.Point(280, 258)
        Me.lblFEnd.Name = "lblFEnd"
        Me.lblFEnd.Size = New System.Drawing.Size(64, 18)
        Me.lblFEnd.TabIndex = 15
        Me.lblFEnd.Text = "End Ft"
        '
        'drpFEnd
        '
        Me.drpFEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpFEnd.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.drpFEnd.FormattingEnabled = True
        Me.drpFEnd.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60"})
        Me.drpFEnd.Location = New System.Drawing.Point(280, 278)
        Me.drpFEnd.Name = "drpFEnd"
        Me.drpFEnd.Size = New System.Drawing.Size(64, 28)
        Me.drpFEnd.TabIndex = 16
        '
        'btnFAdd
        '
        Me.btnFAdd.ForeColor = System.Drawing.Color.White
        Me.btnFAdd.BackColor = System.Drawing.Color.DimGray
        Me.btnFAdd.Location = New System.Drawing.Point(350, 272)
        Me.btnFAdd.Name = "btnFAdd"
        Me.btnFAdd.Size = New System.Drawing.Size(72, 34)
        Me.btnFAdd.TabIndex = 17
        Me.btnFAdd.Text = "Add Load"
        '
        'btnFCancel
        '
        Me.btnFCancel.ForeColor = System.Drawing.Color.White
        Me.btnFCancel.BackColor = System.Drawing.Color.DimGray
        Me.btnFCancel.Visible = False
        Me.btnFCancel.Location = New System.Drawing.Point(428, 272)
        Me.btnFCancel.Name = "btnFCancel"
        Me.btnFCancel.Size = New System.Drawing.Size(72, 34)
        Me.btnFCancel.TabIndex = 18
        Me.btnFCancel.Text = "Cancel"
        '
        'mnuGridForward
        '
        Me.mnuGridForward.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditRowForward, Me.InsertRowForward, Me.DeleteRowForward, Me.DeleteRowsToEndForward})
        Me.mnuGridForward.Name = "mnuGridForward"
        Me.mnuGridForward.Size = New System.Drawing.Size(170, 92)
        '
        'EditRowForward
        '
        Me.EditRowForward.Name = "EditRowForward"
        Me.EditRowForward.Size = New System.Drawing.Size(169, 22)
        Me.EditRowForward.Text = "Edit Row"
        '
        'InsertRowForward
        '
        Me.InsertRowForward.Name = "InsertRowForward"
        Me.InsertRowForward.Size = New System.Drawing.Size(169, 22)
        Me.InsertRowForward.Text = "Insert Row"
        '
        'DeleteRowForward
        '
        Me.DeleteRowForward.Name = "DeleteRowForward"
        Me.DeleteRowForward.Size = New System.Drawing.Size(169, 22)
        Me.DeleteRowForward.Text = "Delete Row"
        '
        'DeleteRowsToEndForward
        '
        Me.DeleteRowsToEndForward.Name = "DeleteRowsToEndForward"
        Me.DeleteRowsToEndForward.Size = New System.Drawing.Size(169, 22)
        Me.DeleteRowsToEndForward.Text = "Delete Rows To End"
        '
        'lblReverseHeading
        '
        Me.lblReverseHeading.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblReverseHeading.ForeColor = System.Drawing.Color.White
        Me.lblReverseHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblReverseHeading.Name = "lblReverseHeading"
        Me.lblReverseHeading.Size = New System.Drawing.Size(500, 22)
        Me.lblReverseHeading.TabIndex = 19
        Me.lblReverseHeading.Text = "Reverse Load Screens"
        '
        'fpReverse
        '
        Me.fpReverse.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fpReverse.ContextMenuStrip = Me.mnuGridReverse
        Me.fpReverse.Location = New System.Drawing.Point(0, 24)
        Me.fpReverse.Name = "fpReverse"
        Me.fpReverse.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpReverse_Sheet1})
        Me.fpReverse.Size = New System.Drawing.Size(500, 230)
        Me.fpReverse.TabIndex = 20
        '
        'fpReverse_Sheet1
        '
        Me.fpReverse_Sheet1.Reset()
        Me.fpReverse_Sheet1.SheetName = "Sheet1"
        Me.fpReverse_Sheet1.ColumnCount = 9
        Me.fpReverse_Sheet1.RowCount = 0
        Me.fpReverse_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        '
        'lblRStart
        '
        Me.lblRStart.ForeColor = System.Drawing.Color.White
        Me.lblRStart.Location = New System.Drawing.Point(0, 258)
        Me.lblRStart.Name = "lblRStart"
        Me.lblRStart.Size = New System.Drawing.Size(64, 18)
        Me.lblRStart.TabIndex = 21
        Me.lblRStart.Text = "Start"
        '
        'drpRStart
        '
        Me.drpRStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpRStart.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.drpRStart.FormattingEnabled = True
        Me.drpRStart.Items.AddRange(New Object() {"2L", "3L", "4L", "5L", "6L", "7L", "8L", "9L", "10L", "11L", "12L", "13L", "14L", "15L", "16L", "17L", "18L", "19L", "20", "19R", "18R", "17R", "16R", "15R", "14R", "13R", "12R", "11R", "10R", "9R", "8R", "7R", "6R", "5R", "4R", "3R", "2R"})
        Me.drpRStart.Location = New System.Drawing.Point(0, 278)
        Me.drpRStart.Name = "drpRStart"
        Me.drpRStart.Size = New System.Drawing.Size(64, 28)
        Me.drpRStart.TabIndex = 22
        '
        'lblRStop
        '
        Me.lblRStop.ForeColor = System.Drawing.Color.White
        Me.lblRStop.Location = New System.Drawing.Point(70, 258)
        Me.lblRStop.Name = "lblRStop"
        Me.lblRStop.Size = New System.Drawing.Size(64, 18)
        Me.lblRStop.TabIndex = 23
        Me.lblRStop.Text = "Stop"
        '
        'drpRStop
        '
        Me.drpRStop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpRStop.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.drpRStop.FormattingEnabled = True
        Me.drpRStop.Items.AddRange(New Object() {"2R", "3R", "4R", "5R", "6R", "7R", "8R", "9R", "10R", "11R", "12R", "13R", "14R", "15R", "16R", "17R", "18R", "19R", "20", "19L", "18L", "17L", "16L", "15L", "14L", "13L", "12L", "11L", "10L", "9L", "8L", "7L", "6L", "5L", "4L", "3L", "2L"})
        Me.drpRStop.Location = New System.Drawing.Point(70, 278)
        Me.drpRStop.Name = "drpRStop"
        Me.drpRStop.Size = New System.Drawing.Size(64, 28)
        Me.drpRStop.TabIndex = 24
        '
        'lblRLoads
        '
        Me.lblRLoads.ForeColor = System.Drawing.Color.White
        Me.lblRLoads.Location = New System.Drawing.Point(140, 258)
        Me.lblRLoads.Name = "lblRLoads"
        Me.lblRLoads.Size = New System.Drawing.Size(64, 18)
        Me.lblRLoads.TabIndex = 25
        Me.lblRLoads.Text = "Loads"
        '
        'drpRLoads
        '
        Me.drpRLoads.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpRLoads.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.drpRLoads.FormattingEnabled = True
        Me.drpRLoads.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.drpRLoads.Location = New System.Drawing.Point(140, 278)
        Me.drpRLoads.Name = "drpRLoads"
        Me.drpRLoads.Size = New System.Drawing.Size(64, 28)
        Me.drpRLoads.TabIndex = 26
        '
        'lblRSpeed
        '
        Me.lblRSpeed.ForeColor = System.Drawing.Color.White
        Me.lblRSpeed.Location = New System.Drawing.Point(210, 258)
        Me.lblRSpeed.Name = "lblRSpeed"
        Me.lblRSpeed.Size = New System.Drawing.Size(64, 18)
        Me.lblRSpeed.TabIndex = 27
        Me.lblRSpeed.Text = "Speed"
        '
        'drpRSpeed
        '
        Me.drpRSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpRSpeed.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.drpRSpeed.FormattingEnabled = True
        Me.drpRSpeed.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.drpRSpeed.Location = New System.Drawing.Point(210, 278)
        Me.drpRSpeed.Name = "drpRSpeed"
        Me.drpRSpeed.Size = New System.Drawing.Size(64, 28)
        Me.drpRSpeed.TabIndex = 28
        '
        'lblREnd
        '
        Me.lblREnd.ForeColor = System.Drawing.Color.White
        Me.lblREnd.Location = New System.Drawing.Point(280, 258)
        Me.lblREnd.Name = "lblREnd"
        Me.lblREnd.Size = New System.Drawing.Size(64, 18)
        Me.lblREnd.TabIndex = 29
        Me.lblREnd.Text = "End Ft"
        '
        'drpREnd
        '
        Me.drpREnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpREnd.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.drpREnd.FormattingEnabled = True
        Me.drpREnd.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60"})
        Me.drpREnd.Location = New System.Drawing.Point(280, 278)
        Me.drpREnd.Name = "drpREnd"
        Me.drpREnd.Size = New System.Drawing.Size(64, 28)
        Me.drpREnd.TabIndex = 30
        '
        'btnRAdd
        '
        Me.btnRAdd.ForeColor = System.Drawing.Color.White
        Me.btnRAdd.BackColor = System.Drawing.Color.DimGray
        Me.btnRAdd.Location = New System.Drawing.Point(350, 272)
        Me.btnRAdd.Name = "btnRAdd"
        Me.btnRAdd.Size = New System.Drawing.Size(72, 34)
        Me.btnRAdd.TabIndex = 31
        Me.btnRAdd.Text = "Add Load"
        '
        'btnRCancel
        '
        Me.btnRCancel.ForeColor = System.Drawing.Color.White
        Me.btnRCancel.BackColor = System.Drawing.Color.DimGray
        Me.btnRCancel.Visible = False
        Me.btnRCancel.Location = New System.Drawing.Point(428, 272)
        Me.btnRCancel.Name = "btnRCancel"
        Me.btnRCancel.Size = New System.Drawing.Size(72, 34)
        Me.btnRCancel.TabIndex = 32
        Me.btnRCancel.Text = "Cancel"
        '
        'mnuGridReverse
        '
        Me.mnuGridReverse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditRowReverse, Me.InsertRowReverse, Me.DeleteRowReverse, Me.DeleteRowsToEndReverse})
        Me.mnuGridReverse.Name = "mnuGridReverse"
        Me.mnuGridReverse.Size = New System.Drawing.Size(170, 92)
        '
        'EditRowReverse
        '
        Me.EditRowReverse.Name = "EditRowReverse"
        Me.EditRowReverse.Size = New System.Drawing.Size(169, 22)
        Me.EditRowReverse.Text = "Edit Row"
        '
        'InsertRowReverse
        '
        Me.InsertRowReverse.Name = "InsertRowReverse"
        Me.InsertRowReverse.Size = New System.Drawing.Size(169, 22)
        Me.InsertRowReverse.Text = "Insert Row"
        '
        'DeleteRowReverse
        '
        Me.DeleteRowReverse.Name = "DeleteRowReverse"
        Me.DeleteRowReverse.Size = New System.Drawing.Size(169, 22)
        Me.DeleteRowReverse.Text = "Delete Row"
        '
        'DeleteRowsToEndReverse
        '
        Me.DeleteRowsToEndReverse.Name = "DeleteRowsToEndReverse"
        Me.DeleteRowsToEndReverse.Size = New System.Drawing.Size(169, 22)
        Me.DeleteRowsToEndReverse.Text = "Delete Rows To End"
        '
        'C1Tab
        '
        Me.C1Tab.BackColor = System.Drawing.Color.DimGray
        Me.C1Tab.Controls.Add(Me.tbSettings)
        Me.C1Tab.Controls.Add(Me.tbRatios)
        Me.C1Tab.Controls.Add(Me.tbOverhead)
        Me.C1Tab.Controls.Add(Me.tbComposite)
        Me.C1Tab.Controls.Add(Me.tb3D)
        Me.C1Tab.Controls.Add(Me.tbNotes)
        Me.C1Tab.Location = New System.Drawing.Point(516, 42)
        Me.C1Tab.Name = "C1Tab"
        Me.C1Tab.Size = New System.Drawing.Size(500, 470)
        Me.C1Tab.TabIndex = 33
        '
        'tbSettings
        '
        Me.tbSettings.BackColor = System.Drawing.Color.Gray
        Me.tbSettings.Controls.Add(Me.grdSettings)
        Me.tbSettings.Location = New System.Drawing.Point(1, 24)
        Me.tbSettings.Name = "tbSettings"
        Me.tbSettings.Size = New System.Drawing.Size(498, 445)
        Me.tbSettings.TabIndex = 0
        Me.tbSettings.Text = "Settings"
        '
        'grdSettings
        '
        Me.grdSettings.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdSettings.Location = New System.Drawing.Point(10, 10)
        Me.grdSettings.Name = "grdSettings"
        Me.grdSettings.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdSettings_Sheet1})
        Me.grdSettings.Size = New System.Drawing.Size(478, 130)
        Me.grdSettings.TabIndex = 34
        '
        'grdSettings_Sheet1
        '
        Me.grdSettings_Sheet1.Reset()
        Me.grdSettings_Sheet1.SheetName = "Sheet1"
        Me.grdSettings_Sheet1.ColumnCount = 2
        Me.grdSettings_Sheet1.RowCount = 4
        Me.grdSettings_Sheet1.Columns.Get(0).Width = 140.0!
        '
        'tbRatios
        '
        Me.tbRatios.BackColor = System.Drawing.Color.Gray
        Me.tbRatios.Controls.Add(Me.lblTrack)
        Me.tbRatios.Controls.Add(Me.grdTrackZone)
        Me.tbRatios.Controls.Add(Me.lblArrow)
        Me.tbRatios.Controls.Add(Me.grdArrowZone)
        Me.tbRatios.Location = New System.Drawing.Point(1, 24)
        Me.tbRatios.Name = "tbRatios"
        Me.tbRatios.Size = New System.Drawing.Size(498, 445)
        Me.tbRatios.TabIndex = 1
        Me.tbRatios.Text = "Ratios"
        '
        'lblTrack
        '
        Me.lblTrack.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTrack.ForeColor = System.Drawing.Color.White
        Me.lblTrack.Location = New System.Drawing.Point(10, 10)
        Me.lblTrack.Name = "lblTrack"
        Me.lblTrack.Size = New System.Drawing.Size(478, 20)
        Me.lblTrack.TabIndex = 35
        Me.lblTrack.Text = "Track Zone Ratios (18L-18R : zone)"
        '
        'grdTrackZone
        '
        Me.grdTrackZone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTrackZone.Location = New System.Drawing.Point(10, 32)
        Me.grdTrackZone.Name = "grdTrackZone"
        Me.grdTrackZone.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdTrackZone_Sheet1})
        Me.grdTrackZone.Size = New System.Drawing.Size(478, 80)
        Me.grdTrackZone.TabIndex = 36
        '
        'grdTrackZone_Sheet1
        '
        Me.grdTrackZone_Sheet1.Reset()
        Me.grdTrackZone_Sheet1.SheetName = "Sheet1"
        Me.grdTrackZone_Sheet1.ColumnCount = 7
        Me.grdTrackZone_Sheet1.RowCount = 2
        Me.grdTrackZone_Sheet1.Columns.Get(0).Label = "Zone"
        Me.grdTrackZone_Sheet1.Columns.Get(1).Label = "3L-7L"
        Me.grdTrackZone_Sheet1.Columns.Get(2).Label = "8L-12L"
        Me.grdTrackZone_Sheet1.Columns.Get(3).Label = "13L-17L"
        Me.grdTrackZone_Sheet1.Columns.Get(4).Label = "17R-13R"
        Me.grdTrackZone_Sheet1.Columns.Get(5).Label = "12R-8R"
        Me.grdTrackZone_Sheet1.Columns.Get(6).Label = "7R-3R"
        Me.grdTrackZone_Sheet1.SetText(0, 0, "Track")
        Me.grdTrackZone_Sheet1.SetText(0, 1, "Outside")
        Me.grdTrackZone_Sheet1.SetText(0, 2, "Middle")
        Me.grdTrackZone_Sheet1.SetText(0, 3, "Inside")
        Me.grdTrackZone_Sheet1.SetText(0, 4, "Inside")
        Me.grdTrackZone_Sheet1.SetText(0, 5, "Middle")
        Me.grdTrackZone_Sheet1.SetText(0, 6, "Outside")
        Me.grdTrackZone_Sheet1.SetText(1, 0, "Ratio")
        '
        'lblArrow
        '
        Me.lblArrow.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblArrow.ForeColor = System.Drawing.Color.White
        Me.lblArrow.Location = New System.Drawing.Point(10, 124)
        Me.lblArrow.Name = "lblArrow"
        Me.lblArrow.Size = New System.Drawing.Size(478, 20)
        Me.lblArrow.TabIndex = 37
        Me.lblArrow.Text = "Arrow Zone Averages and Ratios"
        '
        'grdArrowZone
        '
        Me.grdArrowZone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdArrowZone.Location = New System.Drawing.Point(10, 146)
        Me.grdArrowZone.Name = "grdArrowZone"
        Me.grdArrowZone.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdArrowZone_Sheet1})
        Me.grdArrowZone.Size = New System.Drawing.Size(478, 80)
        Me.grdArrowZone.TabIndex = 38
        '
        'grdArrowZone_Sheet1
        '
        Me.grdArrowZone_Sheet1.Reset()
        Me.grdArrowZone_Sheet1.SheetName = "Sheet1"
        Me.grdArrowZone_Sheet1.ColumnCount = 9
        Me.grdArrowZone_Sheet1.RowCount = 2
        Me.grdArrowZone_Sheet1.Columns.Get(0).Label = "Zone"
        Me.grdArrowZone_Sheet1.Columns.Get(1).Label = "2L-5L"
        Me.grdArrowZone_Sheet1.Columns.Get(2).Label = "6L-10L"
        Me.grdArrowZone_Sheet1.Columns.Get(3).Label = "11L-15L"
        Me.grdArrowZone_Sheet1.Columns.Get(4).Label = "16L-20"
        Me.grdArrowZone_Sheet1.Columns.Get(5).Label = "20-16R"
        Me.grdArrowZone_Sheet1.Columns.Get(6).Label = "15R-11R"
        Me.grdArrowZone_Sheet1.Columns.Get(7).Label = "10R-6R"
        Me.grdArrowZone_Sheet1.Columns.Get(8).Label = "5R-2R"
        Me.grdArrowZone_Sheet1.SetText(0, 0, "Average")
        Me.grdArrowZone_Sheet1.SetText(1, 0, "Ratio")
        '
        'tbOverhead
        '
        Me.tbOverhead.BackColor = System.Drawing.Color.Gray
        Me.tbOverhead.Controls.Add(Me.Label2)
        Me.tbOverhead.Controls.Add(Me.lbl5)
        Me.tbOverhead.Controls.Add(Me.lbl10)
        Me.tbOverhead.Controls.Add(Me.lbl15)
        Me.tbOverhead.Controls.Add(Me.lbl20)
        Me.tbOverhead.Controls.Add(Me.lbl25)
        Me.tbOverhead.Controls.Add(Me.lbl30)
        Me.tbOverhead.Controls.Add(Me.lbl35)
        Me.tbOverhead.Controls.Add(Me.lbl40)
        Me.tbOverhead.Controls.Add(Me.lbl45)
        Me.tbOverhead.Controls.Add(Me.lbl50)
        Me.tbOverhead.Controls.Add(Me.lbl55)
        Me.tbOverhead.Controls.Add(Me.Label6)
        Me.tbOverhead.Controls.Add(Me.FpLane)
        Me.tbOverhead.Controls.Add(Me.Label7)
        Me.tbOverhead.Controls.Add(Me.Label3)
        Me.tbOverhead.Controls.Add(Me.Label4)
        Me.tbOverhead.Controls.Add(Me.Label5)
        Me.tbOverhead.Controls.Add(Me.Label8)
        Me.tbOverhead.Location = New System.Drawing.Point(1, 24)
        Me.tbOverhead.Name = "tbOverhead"
        Me.tbOverhead.Size = New System.Drawing.Size(498, 445)
        Me.tbOverhead.TabIndex = 2
        Me.tbOverhead.Text = "Overhead"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 18)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Ft"
        '
        'lbl5
        '
        Me.lbl5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl5.ForeColor = System.Drawing.Color.White
        Me.lbl5.Location = New System.Drawing.Point(55, 8)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(20, 18)
        Me.lbl5.TabIndex = 40
        Me.lbl5.Text = "5"
        '
        'lbl10
        '
        Me.lbl10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl10.ForeColor = System.Drawing.Color.White
        Me.lbl10.Location = New System.Drawing.Point(90, 8)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(20, 18)
        Me.lbl10.TabIndex = 41
        Me.lbl10.Text = "10"
        '
        'lbl15
        '
        Me.lbl15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl15.ForeColor = System.Drawing.Color.White
        Me.lbl15.Location = New System.Drawing.Point(125, 8)
        Me.lbl15.Name = "lbl15"
        Me.lbl15.Size = New System.Drawing.Size(20, 18)
        Me.lbl15.TabIndex = 42
        Me.lbl15.Text = "15"
        '
        'lbl20
        '
        Me.lbl20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl20.ForeColor = System.Drawing.Color.White
        Me.lbl20.Location = New System.Drawing.Point(160, 8)
        Me.lbl20.Name = "lbl20"
        Me.lbl20.Size = New System.Drawing.Size(20, 18)
        Me.lbl20.TabIndex = 43
        Me.lbl20.Text = "20"
        '
        'lbl25
        '
        Me.lbl25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl25.ForeColor = System.Drawing.Color.White
        Me.lbl25.Location = New System.Drawing.Point(195, 8)
        Me.lbl25.Name = "lbl25"
        Me.lbl25.Size = New System.Drawing.Size(20, 18)
        Me.lbl25.TabIndex = 44
        Me.lbl25.Text = "25"
        '
        'lbl30
        '
        Me.lbl30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl30.ForeColor = System.Drawing.Color.White
        Me.lbl30.Location = New System.Drawing.Point(230, 8)
        Me.lbl30.Name = "lbl30"
        Me.lbl30.Size = New System.Drawing.Size(20, 18)
        Me.lbl30.TabIndex = 45
        Me.lbl30.Text = "30"
        '
        'lbl35
        '
        Me.lbl35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl35.ForeColor = System.Drawing.Color.White
        Me.lbl35.Location = New System.Drawing.Point(265, 8)
        Me.lbl35.Name = "lbl35"
        Me.lbl35.Size = New System.Drawing.Size(20, 18)
        Me.lbl35.TabIndex = 46
        Me.lbl35.Text = "35"
        '
        'lbl40
        '
        Me.lbl40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl40.ForeColor = System.Drawing.Color.White
        Me.lbl40.Location = New System.Drawing.Point(300, 8)
        Me.lbl40.Name = "lbl40"
        Me.lbl40.Size = New System.Drawing.Size(20, 18)
        Me.lbl40.TabIndex = 47
        Me.lbl40.Text = "40"
        '
        'lbl45
        '
        Me.lbl45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl45.ForeColor = System.Drawing.Color.White
        Me.lbl45.Location = New System.Drawing.Point(335, 8)
        Me.lbl45.Name = "lbl45"
        Me.lbl45.Size = New System.Drawing.Size(20, 18)
        Me.lbl45.TabIndex = 48
        Me.lbl45.Text = "45"
        '
        'lbl50
        '
        Me.lbl50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl50.ForeColor = System.Drawing.Color.White
        Me.lbl50.Location = New System.Drawing.Point(370, 8)
        Me.lbl50.Name = "lbl50"
        Me.lbl50.Size = New System.Drawing.Size(20, 18)
        Me.lbl50.TabIndex = 49
        Me.lbl50.Text = "50"
        '
        'lbl55
        '
        Me.lbl55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl55.ForeColor = System.Drawing.Color.White
        Me.lbl55.Location = New System.Drawing.Point(405, 8)
        Me.lbl55.Name = "lbl55"
        Me.lbl55.Size = New System.Drawing.Size(20, 18)
        Me.lbl55.TabIndex = 50
        Me.lbl55.Text = "55"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(0, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 18)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "L"
        '
        'FpLane
        '
        Me.FpLane.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FpLane.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpLane.Location = New System.Drawing.Point(30, 30)
        Me.FpLane.Name = "FpLane"
        Me.FpLane.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpLane_Sheet1})
        Me.FpLane.Size = New System.Drawing.Size(434, 312)
        Me.FpLane.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpLane.TabIndex = 52
        '
        'FpLane_Sheet1
        '
        Me.FpLane_Sheet1.Reset()
        Me.FpLane_Sheet1.SheetName = "Sheet1"
        Me.FpLane_Sheet1.ColumnCount = 62
        Me.FpLane_Sheet1.RowCount = 39
        Me.FpLane_Sheet1.ColumnHeader.Visible = False
        Me.FpLane_Sheet1.RowHeader.Visible = False
        For Column As Integer = 0 To 61 : Me.FpLane_Sheet1.Columns(Column).Width = 7.0! : Next
        For Row As Integer = 0 To 38 : Me.FpLane_Sheet1.Rows(Row).Height = 8.0! : Next
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(0, 324)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 18)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "R"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Purple
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(30, 352)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Forward"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Orange
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(140, 352)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Reverse"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Red
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(250, 352)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Both"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(30, 380)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(434, 20)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Foul line at the left, boards 2 to 38 from top to bottom"
        '
        'tbComposite
        '
        Me.tbComposite.BackColor = System.Drawing.Color.Gray
        Me.tbComposite.Controls.Add(Me.Chart)
        Me.tbComposite.Location = New System.Drawing.Point(1, 24)
        Me.tbComposite.Name = "tbComposite"
        Me.tbComposite.Size = New System.Drawing.Size(498, 445)
        Me.tbComposite.TabIndex = 3
        Me.tbComposite.Text = "Composite"
        '
        'Chart
        '
        Me.Chart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart.Location = New System.Drawing.Point(0, 0)
        Me.Chart.Name = "Chart"
        Me.Chart.Size = New System.Drawing.Size(498, 445)
        Me.Chart.TabIndex = 58
        '
        'tb3D
        '
        Me.tb3D.BackColor = System.Drawing.Color.Gray
        Me.tb3D.Controls.Add(Me.Panel3)
        Me.tb3D.Location = New System.Drawing.Point(1, 24)
        Me.tb3D.Name = "tb3D"
        Me.tb3D.Size = New System.Drawing.Size(498, 445)
        Me.tb3D.TabIndex = 4
        Me.tb3D.Text = "3-D"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.BtnFront0)
        Me.Panel3.Controls.Add(Me.BtnFront45)
        Me.Panel3.Controls.Add(Me.BtnLeft45)
        Me.Panel3.Controls.Add(Me.BtnLeft90)
        Me.Panel3.Controls.Add(Me.BtnRight45)
        Me.Panel3.Controls.Add(Me.BtnRight90)
        Me.Panel3.Controls.Add(Me.BtnOverhead)
        Me.Panel3.Controls.Add(Me.Lane3D)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(498, 445)
        Me.Panel3.TabIndex = 59
        '
        'BtnFront0
        '
        Me.BtnFront0.Enabled = False
        Me.BtnFront0.Location = New System.Drawing.Point(10, 10)
        Me.BtnFront0.Name = "BtnFront0"
        Me.BtnFront0.Size = New System.Drawing.Size(64, 40)
        Me.BtnFront0.TabIndex = 60
        Me.BtnFront0.Text = "Front"
        '
        'BtnFront45
        '
        Me.BtnFront45.Enabled = False
        Me.BtnFront45.Location = New System.Drawing.Point(78, 10)
        Me.BtnFront45.Name = "BtnFront45"
        Me.BtnFront45.Size = New System.Drawing.Size(64, 40)
        Me.BtnFront45.TabIndex = 61
        Me.BtnFront45.Text = "Front 45"
        '
        'BtnLeft45
        '
        Me.BtnLeft45.Enabled = False
        Me.BtnLeft45.Location = New System.Drawing.Point(146, 10)
        Me.BtnLeft45.Name = "BtnLeft45"
        Me.BtnLeft45.Size = New System.Drawing.Size(64, 40)
        Me.BtnLeft45.TabIndex = 62
        Me.BtnLeft45.Text = "Left 45"
        '
        'BtnLeft90
        '
        Me.BtnLeft90.Enabled = False
        Me.BtnLeft90.Location = New System.Drawing.Point(214, 10)
        Me.BtnLeft90.Name = "BtnLeft90"
        Me.BtnLeft90.Size = New System.Drawing.Size(64, 40)
        Me.BtnLeft90.TabIndex = 63
        Me.BtnLeft90.Text = "Left 90"
        '
        'BtnRight45
        '
        Me.BtnRight45.Enabled = False
        Me.BtnRight45.Location = New System.Drawing.Point(282, 10)
        Me.BtnRight45.Name = "BtnRight45"
        Me.BtnRight45.Size = New System.Drawing.Size(64, 40)
        Me.BtnRight45.TabIndex = 64
        Me.BtnRight45.Text = "Right 45"
        '
        'BtnRight90
        '
        Me.BtnRight90.Enabled = False
        Me.BtnRight90.Location = New System.Drawing.Point(350, 10)
        Me.BtnRight90.Name = "BtnRight90"
        Me.BtnRight90.Size = New System.Drawing.Size(64, 40)
        Me.BtnRight90.TabIndex = 65
        Me.BtnRight90.Text = "Right 90"
        '
        'BtnOverhead
        '
        Me.BtnOverhead.Enabled = False
        Me.BtnOverhead.Location = New System.Drawing.Point(418, 10)
        Me.BtnOverhead.Name = "BtnOverhead"
        Me.BtnOverhead.Size = New System.Drawing.Size(64, 40)
        Me.BtnOverhead.TabIndex = 66
        Me.BtnOverhead.Text = "Overhead"
        '
        'Lane3D
        '
        Me.Lane3D.Location = New System.Drawing.Point(10, 60)
        Me.Lane3D.Name = "Lane3D"
        Me.Lane3D.Size = New System.Drawing.Size(478, 375)
        Me.Lane3D.TabIndex = 67
        '
        'tbNotes
        '
        Me.tbNotes.BackColor = System.Drawing.Color.Gray
        Me.tbNotes.Controls.Add(Me.Label1)
        Me.tbNotes.Controls.Add(Me.txtNotes)
        Me.tbNotes.Location = New System.Drawing.Point(1, 24)
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.Size = New System.Drawing.Size(498, 445)
        Me.tbNotes.TabIndex = 5
        Me.tbNotes.Text = "Notes"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(478, 20)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Pattern Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Location = New System.Drawing.Point(10, 34)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(478, 400)
        Me.txtNotes.TabIndex = 68
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(516, 520)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 22)
        Me.Label45.TabIndex = 69
        Me.Label45.Text = "Totals"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(640, 520)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 22)
        Me.Label37.TabIndex = 70
        Me.Label37.Text = "Forward"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(764, 520)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 22)
        Me.Label39.TabIndex = 71
        Me.Label39.Text = "Reverse"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(888, 520)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 22)
        Me.Label40.TabIndex = 72
        Me.Label40.Text = "Total"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(516, 544)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 22)
        Me.Label34.TabIndex = 73
        Me.Label34.Text = "Oil"
        '
        'lblOVF
        '
        Me.lblOVF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblOVF.ForeColor = System.Drawing.Color.White
        Me.lblOVF.Location = New System.Drawing.Point(640, 544)
        Me.lblOVF.Name = "lblOVF"
        Me.lblOVF.Size = New System.Drawing.Size(120, 22)
        Me.lblOVF.TabIndex = 74
        Me.lblOVF.Text = "0 mL"
        '
        'lblOVR
        '
        Me.lblOVR.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblOVR.ForeColor = System.Drawing.Color.White
        Me.lblOVR.Location = New System.Drawing.Point(764, 544)
        Me.lblOVR.Name = "lblOVR"
        Me.lblOVR.Size = New System.Drawing.Size(120, 22)
        Me.lblOVR.TabIndex = 75
        Me.lblOVR.Text = "0 mL"
        '
        'lblOVT
        '
        Me.lblOVT.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblOVT.ForeColor = System.Drawing.Color.White
        Me.lblOVT.Location = New System.Drawing.Point(888, 544)
        Me.lblOVT.Name = "lblOVT"
        Me.lblOVT.Size = New System.Drawing.Size(120, 22)
        Me.lblOVT.TabIndex = 76
        Me.lblOVT.Text = "0 mL"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(516, 568)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 22)
        Me.Label44.TabIndex = 77
        Me.Label44.Text = "Boards Crossed"
        '
        'lblBCF
        '
        Me.lblBCF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblBCF.ForeColor = System.Drawing.Color.White
        Me.lblBCF.Location = New System.Drawing.Point(640, 568)
        Me.lblBCF.Name = "lblBCF"
        Me.lblBCF.Size = New System.Drawing.Size(120, 22)
        Me.lblBCF.TabIndex = 78
        Me.lblBCF.Text = "0"
        '
        'lblBCR
        '
        Me.lblBCR.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblBCR.ForeColor = System.Drawing.Color.White
        Me.lblBCR.Location = New System.Drawing.Point(764, 568)
        Me.lblBCR.Name = "lblBCR"
        Me.lblBCR.Size = New System.Drawing.Size(120, 22)
        Me.lblBCR.TabIndex = 79
        Me.lblBCR.Text = "0"
        '
        'lblBCT
        '
        Me.lblBCT.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblBCT.ForeColor = System.Drawing.Color.White
        Me.lblBCT.Location = New System.Drawing.Point(888, 568)
        Me.lblBCT.Name = "lblBCT"
        Me.lblBCT.Size = New System.Drawing.Size(120, 22)
        Me.lblBCT.TabIndex = 80
        Me.lblBCT.Text = "0"
        '
        'btnQuickOpen
        '
        Me.btnQuickOpen.ForeColor = System.Drawing.Color.White
        Me.btnQuickOpen.BackColor = System.Drawing.Color.DimGray
        Me.btnQuickOpen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnQuickOpen.Location = New System.Drawing.Point(516, 610)
        Me.btnQuickOpen.Name = "btnQuickOpen"
        Me.btnQuickOpen.Size = New System.Drawing.Size(78, 56)
        Me.btnQuickOpen.TabIndex = 81
        Me.btnQuickOpen.Text = "Quick Open"
        '
        'btnFile
        '
        Me.btnFile.ForeColor = System.Drawing.Color.White
        Me.btnFile.BackColor = System.Drawing.Color.DimGray
        Me.btnFile.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnFile.Location = New System.Drawing.Point(600, 610)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(78, 56)
        Me.btnFile.TabIndex = 82
        Me.btnFile.Text = "File"
        '
        'btnRead
        '
        Me.btnRead.ForeColor = System.Drawing.Color.White
        Me.btnRead.BackColor = System.Drawing.Color.DimGray
        Me.btnRead.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnRead.Location = New System.Drawing.Point(684, 610)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(78, 56)
        Me.btnRead.TabIndex = 83
        Me.btnRead.Text = "Read"
        '
        'btnSend
        '
        Me.btnSend.ForeColor = System.Drawing.Color.White
        Me.btnSend.BackColor = System.Drawing.Color.DimGray
        Me.btnSend.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnSend.Location = New System.Drawing.Point(768, 610)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(78, 56)
        Me.btnSend.TabIndex = 84
        Me.btnSend.Text = "Send"
        '
        'btnReport
        '
        Me.btnReport.ForeColor = System.Drawing.Color.White
        Me.btnReport.BackColor = System.Drawing.Color.DimGray
        Me.btnReport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnReport.Location = New System.Drawing.Point(852, 610)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(78, 56)
        Me.btnReport.TabIndex = 85
        Me.btnReport.Text = "Report"
        '
        'btnEmailPattern
        '
        Me.btnEmailPattern.ForeColor = System.Drawing.Color.White
        Me.btnEmailPattern.BackColor = System.Drawing.Color.DimGray
        Me.btnEmailPattern.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnEmailPattern.Location = New System.Drawing.Point(936, 610)
        Me.btnEmailPattern.Name = "btnEmailPattern"
        Me.btnEmailPattern.Size = New System.Drawing.Size(78, 56)
        Me.btnEmailPattern.TabIndex = 86
        Me.btnEmailPattern.Text = "E-mail"
        '
        'mOmron
        '
        Me.mOmron.AsyncMode = True
        Me.mOmron.BaudRate = 115200
        Me.mOmron.DataBits = 8
        Me.mOmron.DisableSubscriptions = False
        Me.mOmron.Parity = System.IO.Ports.Parity.None
        Me.mOmron.PollRateOverride = 0
        Me.mOmron.PortName = "COM1"
        Me.mOmron.StopBits = System.IO.Ports.StopBits.One
        Me.mOmron.SynchronizingObject = Me
        Me.mOmron.Tag = Nothing
        Me.mOmron.TargetNetworkAddress = CType(0, Byte)
        Me.mOmron.TargetNodeAddress = CType(0, Byte)
        Me.mOmron.TargetUnitAddress = CType(0, Byte)
        Me.mOmron.TreatDataAsHex = True
        '
        'lblMachine
        '
        Me.lblMachine.AutoSize = True
        Me.lblMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblMachine.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.lblMachine.ForeColor = System.Drawing.Color.White
        Me.lblMachine.Location = New System.Drawing.Point(162, 2)
        Me.lblMachine.Name = "lblMachine"
        Me.lblMachine.Size = New System.Drawing.Size(300, 37)
        Me.lblMachine.TabIndex = 87
        Me.lblMachine.Text = "IKON"
        '
        'PatternDesign
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.lblMachine)
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "PatternDesign"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Tab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSettings_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTrackZone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTrackZone_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdArrowZone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdArrowZone_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpLane, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpLane_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpForward, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpForward_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpReverse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpReverse_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuGridForward.ResumeLayout(False)
        Me.mnuGridReverse.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.tbSettings.ResumeLayout(False)
        Me.tbRatios.ResumeLayout(False)
        Me.tbOverhead.ResumeLayout(False)
        Me.tbComposite.ResumeLayout(False)
        Me.tb3D.ResumeLayout(False)
        Me.tbNotes.ResumeLayout(False)
        Me.C1Tab.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Header As ZaldeVio.Header
    Friend WithEvents C1Tab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents tbSettings As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents grdSettings As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdSettings_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tbRatios As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblTrack As System.Windows.Forms.Label
    Friend WithEvents lblArrow As System.Windows.Forms.Label
    Friend WithEvents grdTrackZone As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdTrackZone_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grdArrowZone As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdArrowZone_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tbOverhead As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl55 As System.Windows.Forms.Label
    Friend WithEvents lbl50 As System.Windows.Forms.Label
    Friend WithEvents lbl45 As System.Windows.Forms.Label
    Friend WithEvents lbl40 As System.Windows.Forms.Label
    Friend WithEvents lbl35 As System.Windows.Forms.Label
    Friend WithEvents lbl30 As System.Windows.Forms.Label
    Friend WithEvents lbl25 As System.Windows.Forms.Label
    Friend WithEvents lbl20 As System.Windows.Forms.Label
    Friend WithEvents lbl15 As System.Windows.Forms.Label
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents FpLane As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpLane_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tbComposite As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Chart As C1.Win.C1Chart.C1Chart
    Friend WithEvents tb3D As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents BtnRight45 As System.Windows.Forms.Button
    Friend WithEvents BtnFront45 As System.Windows.Forms.Button
    Friend WithEvents BtnLeft90 As System.Windows.Forms.Button
    Friend WithEvents BtnFront0 As System.Windows.Forms.Button
    Friend WithEvents BtnLeft45 As System.Windows.Forms.Button
    Friend WithEvents BtnRight90 As System.Windows.Forms.Button
    Friend WithEvents BtnOverhead As System.Windows.Forms.Button
    Friend WithEvents tbNotes As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lblBCF As System.Windows.Forms.Label
    Friend WithEvents lblBCT As System.Windows.Forms.Label
    Friend WithEvents lblBCR As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lblOVT As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblOVF As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblOVR As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents fpForward As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpForward_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpReverse As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpReverse_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnFAdd As System.Windows.Forms.Button
    Friend WithEvents btnRAdd As System.Windows.Forms.Button
    Friend WithEvents lblReverseHeading As System.Windows.Forms.Label
    Friend WithEvents lblForwardHeading As System.Windows.Forms.Label
    Friend WithEvents lblPatternName As System.Windows.Forms.Label

End Class
