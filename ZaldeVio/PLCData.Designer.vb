<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PLCData
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PLCData))
        Me.Header = New ZaldeVio.Header()
        Me.grd = New FarPoint.Win.Spread.FpSpread()
        Me.grd_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.btnReadPLCData = New DevExpress.XtraEditors.LabelControl()
        Me.btnSave = New DevExpress.XtraEditors.LabelControl()
        Me.btnOpen = New DevExpress.XtraEditors.LabelControl()
        Me.btnWrite = New DevExpress.XtraEditors.LabelControl()
        Me.btnDelete = New DevExpress.XtraEditors.LabelControl()
        Me.PBar = New Syncfusion.Windows.Forms.Tools.ProgressBarAdv()
        Me.mOmron = New OmronDriver131.Omron.FINSHostLinkCom(Me.components)
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.lblMachine = New System.Windows.Forms.Label()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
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
        Me.Header.TabIndex = 220
        Me.Header.Title = "SAVE/RESTORE PLC DATA"
        '
        'grd
        '
        Me.grd.AccessibleDescription = "grd, Sheet1, Row 0, Column 0, "
        Me.grd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grd.BackColor = System.Drawing.SystemColors.Control
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grd.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grd.Location = New System.Drawing.Point(18, 116)
        Me.grd.Name = "grd"
        Me.grd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grd.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grd_Sheet1})
        Me.grd.Size = New System.Drawing.Size(704, 416)
        Me.grd.TabIndex = 77
        '
        'grd_Sheet1
        '
        Me.grd_Sheet1.Reset()
        Me.grd_Sheet1.SheetName = "Sheet1"
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grd_Sheet1.ColumnCount = 10
        Me.grd_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
        Me.grd_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(6).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(7).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(8).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(9).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grd_Sheet1.DefaultStyle.CellType = TextCellType1
        Me.grd_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grd_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grd_Sheet1.DefaultStyle.Renderer = TextCellType1
        Me.grd_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.grd_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grd_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine()
        Me.grd_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grd_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grd_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.RowHeader.Columns.Get(0).Width = 86.0!
        Me.grd_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grd_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grd_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblHelp
        '
        Me.lblHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(740, 116)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(267, 446)
        Me.lblHelp.TabIndex = 79
        Me.lblHelp.Text = "Label1"
        '
        'btnReadPLCData
        '
        Me.btnReadPLCData.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReadPLCData.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnReadPLCData.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnReadPLCData.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnReadPLCData.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReadPLCData.Appearance.Options.UseBorderColor = True
        Me.btnReadPLCData.Appearance.Options.UseFont = True
        Me.btnReadPLCData.Appearance.Options.UseForeColor = True
        Me.btnReadPLCData.Appearance.Options.UseImageAlign = True
        Me.btnReadPLCData.Appearance.Options.UseTextOptions = True
        Me.btnReadPLCData.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnReadPLCData.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnReadPLCData.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnReadPLCData.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnReadPLCData.Location = New System.Drawing.Point(32, 579)
        Me.btnReadPLCData.Name = "btnReadPLCData"
        Me.btnReadPLCData.Size = New System.Drawing.Size(100, 41)
        Me.btnReadPLCData.TabIndex = 213
        Me.btnReadPLCData.Text = "Read"
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSave.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Appearance.Options.UseBorderColor = True
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.Appearance.Options.UseImageAlign = True
        Me.btnSave.Appearance.Options.UseTextOptions = True
        Me.btnSave.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSave.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSave.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSave.Enabled = False
        Me.btnSave.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnSave.Location = New System.Drawing.Point(169, 579)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 41)
        Me.btnSave.TabIndex = 214
        Me.btnSave.Text = "Save"
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOpen.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnOpen.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnOpen.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOpen.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpen.Appearance.Options.UseBorderColor = True
        Me.btnOpen.Appearance.Options.UseFont = True
        Me.btnOpen.Appearance.Options.UseForeColor = True
        Me.btnOpen.Appearance.Options.UseImageAlign = True
        Me.btnOpen.Appearance.Options.UseTextOptions = True
        Me.btnOpen.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOpen.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOpen.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnOpen.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnOpen.Location = New System.Drawing.Point(320, 579)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(100, 41)
        Me.btnOpen.TabIndex = 215
        Me.btnOpen.Text = "Open"
        '
        'btnWrite
        '
        Me.btnWrite.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWrite.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnWrite.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnWrite.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnWrite.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWrite.Appearance.Options.UseBorderColor = True
        Me.btnWrite.Appearance.Options.UseFont = True
        Me.btnWrite.Appearance.Options.UseForeColor = True
        Me.btnWrite.Appearance.Options.UseImageAlign = True
        Me.btnWrite.Appearance.Options.UseTextOptions = True
        Me.btnWrite.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnWrite.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnWrite.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnWrite.Enabled = False
        Me.btnWrite.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnWrite.Location = New System.Drawing.Point(471, 579)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(100, 41)
        Me.btnWrite.TabIndex = 216
        Me.btnWrite.Text = "Write"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDelete.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnDelete.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Appearance.Options.UseBorderColor = True
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.Appearance.Options.UseForeColor = True
        Me.btnDelete.Appearance.Options.UseImageAlign = True
        Me.btnDelete.Appearance.Options.UseTextOptions = True
        Me.btnDelete.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnDelete.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnDelete.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnDelete.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnDelete.Location = New System.Drawing.Point(622, 579)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 41)
        Me.btnDelete.TabIndex = 217
        Me.btnDelete.Text = "Delete"
        '
        'PBar
        '
        Me.PBar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PBar.BackGradientEndColor = System.Drawing.Color.White
        Me.PBar.BackGradientStartColor = System.Drawing.Color.LightGray
        Me.PBar.BackMultipleColors = New System.Drawing.Color() {System.Drawing.Color.Empty}
        Me.PBar.BackSegments = False
        Me.PBar.BackTubeEndColor = System.Drawing.Color.White
        Me.PBar.BackTubeStartColor = System.Drawing.Color.LightGray
        Me.PBar.CustomText = Nothing
        Me.PBar.CustomWaitingRender = False
        Me.PBar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PBar.FontColor = System.Drawing.Color.Red
        Me.PBar.ForeColor = System.Drawing.Color.Black
        Me.PBar.ForegroundImage = Nothing
        Me.PBar.GradientEndColor = System.Drawing.Color.Lime
        Me.PBar.GradientStartColor = System.Drawing.Color.Red
        Me.PBar.Location = New System.Drawing.Point(18, 536)
        Me.PBar.Maximum = 32768
        Me.PBar.MultipleColors = New System.Drawing.Color() {System.Drawing.Color.Empty}
        Me.PBar.Name = "PBar"
        Me.PBar.SegmentWidth = 12
        Me.PBar.Size = New System.Drawing.Size(704, 26)
        Me.PBar.TabIndex = 219
        Me.PBar.Text = "ProgressBarAdv1"
        Me.PBar.ThemesEnabled = False
        Me.PBar.TubeEndColor = System.Drawing.Color.Black
        Me.PBar.TubeStartColor = System.Drawing.Color.Red
        Me.PBar.Visible = False
        Me.PBar.WaitingGradientWidth = 400
        '
        'mOmron
        '
        Me.mOmron.AsyncMode = False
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
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.grd)
        Me.C1Sizer1.Controls.Add(Me.PBar)
        Me.C1Sizer1.Controls.Add(Me.lblHelp)
        Me.C1Sizer1.Controls.Add(Me.btnDelete)
        Me.C1Sizer1.Controls.Add(Me.btnReadPLCData)
        Me.C1Sizer1.Controls.Add(Me.btnWrite)
        Me.C1Sizer1.Controls.Add(Me.btnSave)
        Me.C1Sizer1.Controls.Add(Me.btnOpen)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 39)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 729)
        Me.C1Sizer1.TabIndex = 221
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'lblMachine
        '
        Me.lblMachine.AutoSize = True
        Me.lblMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblMachine.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachine.ForeColor = System.Drawing.Color.White
        Me.lblMachine.Location = New System.Drawing.Point(162, 2)
        Me.lblMachine.Name = "lblMachine"
        Me.lblMachine.Size = New System.Drawing.Size(79, 37)
        Me.lblMachine.TabIndex = 222
        Me.lblMachine.Text = "IKON"
        '
        'PLCData
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.lblMachine)
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "PLCData"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Header As Header
    Friend WithEvents grd As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grd_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents btnReadPLCData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOpen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnWrite As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDelete As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PBar As Syncfusion.Windows.Forms.Tools.ProgressBarAdv
    Friend WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents lblMachine As System.Windows.Forms.Label

End Class
