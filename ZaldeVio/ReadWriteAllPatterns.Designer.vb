<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReadWriteAllPatterns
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReadWriteAllPatterns))
        Me.C1SizerLight1 = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Header = New ZaldeVio.Header()
        Me.btnSave = New DevExpress.XtraEditors.LabelControl()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lblPatNum = New DevExpress.XtraEditors.LabelControl()
        Me.btnWrite = New DevExpress.XtraEditors.LabelControl()
        Me.btnRead = New DevExpress.XtraEditors.LabelControl()
        Me.btnOpen = New DevExpress.XtraEditors.LabelControl()
        Me.grd = New FarPoint.Win.Spread.FpSpread()
        Me.grd_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mOmron = New OmronDriver131.Omron.FINSHostLinkCom(Me.components)
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.lblMachine = New System.Windows.Forms.Label()
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Header.TabIndex = 0
        Me.Header.Title = "READ / WRITE ALL PATTERNS"
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSave.Appearance.Options.UseBorderColor = True
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.Appearance.Options.UseTextOptions = True
        Me.btnSave.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSave.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnSave.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSave.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSave.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnSave.Location = New System.Drawing.Point(179, 90)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(123, 55)
        Me.btnSave.TabIndex = 76
        Me.btnSave.Text = "Save All  Patterns"
        '
        'lblHelp
        '
        Me.lblHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Yellow
        Me.lblHelp.Location = New System.Drawing.Point(743, 162)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(264, 472)
        Me.lblHelp.TabIndex = 75
        Me.lblHelp.Text = "Label1"
        '
        'lblPatNum
        '
        Me.lblPatNum.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatNum.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPatNum.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatNum.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblPatNum.Appearance.Options.UseBorderColor = True
        Me.lblPatNum.Appearance.Options.UseFont = True
        Me.lblPatNum.Appearance.Options.UseForeColor = True
        Me.lblPatNum.Appearance.Options.UseTextOptions = True
        Me.lblPatNum.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblPatNum.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblPatNum.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblPatNum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPatNum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblPatNum.Location = New System.Drawing.Point(743, 90)
        Me.lblPatNum.Name = "lblPatNum"
        Me.lblPatNum.Size = New System.Drawing.Size(264, 55)
        Me.lblPatNum.TabIndex = 74
        '
        'btnWrite
        '
        Me.btnWrite.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWrite.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnWrite.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnWrite.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnWrite.Appearance.Options.UseBorderColor = True
        Me.btnWrite.Appearance.Options.UseFont = True
        Me.btnWrite.Appearance.Options.UseForeColor = True
        Me.btnWrite.Appearance.Options.UseTextOptions = True
        Me.btnWrite.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnWrite.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnWrite.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnWrite.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnWrite.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnWrite.Enabled = False
        Me.btnWrite.Location = New System.Drawing.Point(607, 90)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(116, 55)
        Me.btnWrite.TabIndex = 73
        Me.btnWrite.Text = "Write All Patterns"
        '
        'btnRead
        '
        Me.btnRead.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRead.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRead.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnRead.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnRead.Appearance.Options.UseBorderColor = True
        Me.btnRead.Appearance.Options.UseFont = True
        Me.btnRead.Appearance.Options.UseForeColor = True
        Me.btnRead.Appearance.Options.UseTextOptions = True
        Me.btnRead.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRead.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnRead.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnRead.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnRead.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnRead.Location = New System.Drawing.Point(445, 90)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(123, 55)
        Me.btnRead.TabIndex = 72
        Me.btnRead.Text = "Read All  Patterns"
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOpen.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnOpen.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnOpen.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOpen.Appearance.Options.UseBorderColor = True
        Me.btnOpen.Appearance.Options.UseFont = True
        Me.btnOpen.Appearance.Options.UseForeColor = True
        Me.btnOpen.Appearance.Options.UseTextOptions = True
        Me.btnOpen.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOpen.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnOpen.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnOpen.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOpen.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnOpen.Location = New System.Drawing.Point(18, 90)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(114, 55)
        Me.btnOpen.TabIndex = 71
        Me.btnOpen.Text = "Open All Patterns"
        '
        'grd
        '
        Me.grd.AccessibleDescription = "grd, Sheet1, Row 0, Column 0, "
        Me.grd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grd.BackColor = System.Drawing.SystemColors.Control
        Me.grd.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.grd.Location = New System.Drawing.Point(18, 149)
        Me.grd.Name = "grd"
        Me.grd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grd.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grd_Sheet1})
        Me.grd.Size = New System.Drawing.Size(705, 485)
        Me.grd.TabIndex = 70
        Me.grd.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'grd_Sheet1
        '
        Me.grd_Sheet1.Reset()
        Me.grd_Sheet1.SheetName = "Sheet1"
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grd_Sheet1.ColumnCount = 16
        Me.grd_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
        Me.grd_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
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
        Me.grd_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(10).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(11).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(12).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(13).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(14).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(15).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(15).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grd_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.grd_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grd_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grd_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.grd_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grd_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine()
        Me.grd_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grd_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grd_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.RowHeader.Columns.Get(0).Width = 86.0!
        Me.grd_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grd_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grd_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.C1Sizer1.Controls.Add(Me.btnSave)
        Me.C1Sizer1.Controls.Add(Me.grd)
        Me.C1Sizer1.Controls.Add(Me.lblHelp)
        Me.C1Sizer1.Controls.Add(Me.btnOpen)
        Me.C1Sizer1.Controls.Add(Me.lblPatNum)
        Me.C1Sizer1.Controls.Add(Me.btnRead)
        Me.C1Sizer1.Controls.Add(Me.btnWrite)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 39)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 729)
        Me.C1Sizer1.TabIndex = 77
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'lblMachine
        '
        Me.lblMachine.AutoSize = True
        Me.lblMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblMachine.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachine.ForeColor = System.Drawing.Color.White
        Me.lblMachine.Location = New System.Drawing.Point(155, 2)
        Me.lblMachine.Name = "lblMachine"
        Me.lblMachine.Size = New System.Drawing.Size(79, 37)
        Me.lblMachine.TabIndex = 207
        Me.lblMachine.Text = "IKON"
        '
        'ReadWriteAllPatterns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.lblMachine)
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "ReadWriteAllPatterns"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents C1SizerLight1 As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Header As Header
    Friend WithEvents btnSave As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblPatNum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnWrite As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRead As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOpen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grd As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grd_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents lblMachine As Label
End Class
