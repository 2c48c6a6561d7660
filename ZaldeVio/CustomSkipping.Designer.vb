<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CustomSkipping
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomSkipping))
        Me.Header = New ZaldeVio.Header()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnPlus10All = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1All = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10All = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1All = New DevExpress.XtraEditors.LabelControl()
        Me.pnHelp = New System.Windows.Forms.Panel()
        Me.Tab = New C1.Win.C1Command.C1DockingTab()
        Me.Help1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.btnCloseHelp = New DevExpress.XtraEditors.LabelControl()
        Me.lblHelp1 = New System.Windows.Forms.Label()
        Me.Help2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp2 = New System.Windows.Forms.Label()
        Me.Help3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp3 = New System.Windows.Forms.Label()
        Me.btnRightToLeft = New DevExpress.XtraEditors.LabelControl()
        Me.btnLeftToRight = New DevExpress.XtraEditors.LabelControl()
        Me.btnSkip1Pair = New DevExpress.XtraEditors.LabelControl()
        Me.btnSkip1Lane = New DevExpress.XtraEditors.LabelControl()
        Me.btnHelp = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.btnPlusSkip = New NineRays.Windows.Forms.Magnetic.ShapeButton()
        Me.btnMinusSkip = New NineRays.Windows.Forms.Magnetic.ShapeButton()
        Me.lblNumberOfLanesInSkipPatternValue = New System.Windows.Forms.Label()
        Me.lblNumberOfLanesInSkipPattern = New System.Windows.Forms.Label()
        Me.btnPrevious = New NineRays.Windows.Forms.Magnetic.ShapeButton()
        Me.btnNext = New NineRays.Windows.Forms.Magnetic.ShapeButton()
        Me.lblStep7ValueCent = New System.Windows.Forms.Label()
        Me.lblStep7ValueInches = New System.Windows.Forms.Label()
        Me.lblStep7Value = New System.Windows.Forms.Label()
        Me.lblStep7 = New System.Windows.Forms.Label()
        Me.lblNumberOfLanesInCenterValue = New System.Windows.Forms.Label()
        Me.lblNumberOfLanesInCenter = New System.Windows.Forms.Label()
        Me.lblEndLane = New System.Windows.Forms.Label()
        Me.lblLaneTo2 = New System.Windows.Forms.Label()
        Me.lblStartLane = New System.Windows.Forms.Label()
        Me.lblLaneTo = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenLeftToRightFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenRightToLeftFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveLeftToRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveRightToLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteLeftToRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRightToLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSend = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendLeftToRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendRightToLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblSkipping = New System.Windows.Forms.Label()
        Me.grdRightToLeft = New FarPoint.Win.Spread.FpSpread()
        Me.grdRightToLeft_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grdLefttoRight = New FarPoint.Win.Spread.FpSpread()
        Me.grdLefttoRight_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblCent = New System.Windows.Forms.Label()
        Me.lblInches = New System.Windows.Forms.Label()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.pnHelp.SuspendLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.Help1.SuspendLayout()
        Me.Help2.SuspendLayout()
        Me.Help3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.grdRightToLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRightToLeft_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLefttoRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLefttoRight_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Header
        '
        Me.Header.BackColor = System.Drawing.Color.Transparent
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Header.GoToPage = "WALK SETTINGS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(1024, 39)
        Me.Header.TabIndex = 64
        Me.Header.Title = "CUSTOM SKIPPING"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(403, 504)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 65)
        Me.Label3.TabIndex = 248
        Me.Label3.Text = "Choose Direction Below FIRST"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(591, 573)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 47)
        Me.Label2.TabIndex = 247
        Me.Label2.Text = "Edit Row"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(591, 634)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 45)
        Me.Label1.TabIndex = 246
        Me.Label1.Text = "Edit All"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPlus10All
        '
        Me.btnPlus10All.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus10All.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnPlus10All.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus10All.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus10All.Appearance.Options.UseFont = True
        Me.btnPlus10All.Appearance.Options.UseForeColor = True
        Me.btnPlus10All.Appearance.Options.UseImageAlign = True
        Me.btnPlus10All.Appearance.Options.UseTextOptions = True
        Me.btnPlus10All.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus10All.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus10All.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus10All.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus10All.Location = New System.Drawing.Point(926, 634)
        Me.btnPlus10All.Name = "btnPlus10All"
        Me.btnPlus10All.Size = New System.Drawing.Size(72, 45)
        Me.btnPlus10All.TabIndex = 245
        Me.btnPlus10All.Text = "+10"
        '
        'btnPlus1All
        '
        Me.btnPlus1All.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus1All.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnPlus1All.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus1All.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus1All.Appearance.Options.UseFont = True
        Me.btnPlus1All.Appearance.Options.UseForeColor = True
        Me.btnPlus1All.Appearance.Options.UseImageAlign = True
        Me.btnPlus1All.Appearance.Options.UseTextOptions = True
        Me.btnPlus1All.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus1All.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus1All.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus1All.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus1All.Location = New System.Drawing.Point(857, 634)
        Me.btnPlus1All.Name = "btnPlus1All"
        Me.btnPlus1All.Size = New System.Drawing.Size(65, 45)
        Me.btnPlus1All.TabIndex = 244
        Me.btnPlus1All.Text = "+1"
        '
        'btnMinus10All
        '
        Me.btnMinus10All.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus10All.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnMinus10All.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus10All.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus10All.Appearance.Options.UseFont = True
        Me.btnMinus10All.Appearance.Options.UseForeColor = True
        Me.btnMinus10All.Appearance.Options.UseImageAlign = True
        Me.btnMinus10All.Appearance.Options.UseTextOptions = True
        Me.btnMinus10All.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus10All.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus10All.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus10All.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus10All.Location = New System.Drawing.Point(767, 634)
        Me.btnMinus10All.Name = "btnMinus10All"
        Me.btnMinus10All.Size = New System.Drawing.Size(53, 45)
        Me.btnMinus10All.TabIndex = 243
        Me.btnMinus10All.Text = "-10"
        '
        'btnMinus1All
        '
        Me.btnMinus1All.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus1All.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnMinus1All.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus1All.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus1All.Appearance.Options.UseFont = True
        Me.btnMinus1All.Appearance.Options.UseForeColor = True
        Me.btnMinus1All.Appearance.Options.UseImageAlign = True
        Me.btnMinus1All.Appearance.Options.UseTextOptions = True
        Me.btnMinus1All.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus1All.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus1All.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus1All.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus1All.Location = New System.Drawing.Point(695, 634)
        Me.btnMinus1All.Name = "btnMinus1All"
        Me.btnMinus1All.Size = New System.Drawing.Size(68, 45)
        Me.btnMinus1All.TabIndex = 242
        Me.btnMinus1All.Text = "-1"
        '
        'pnHelp
        '
        Me.pnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnHelp.Controls.Add(Me.Tab)
        Me.pnHelp.Location = New System.Drawing.Point(403, 19)
        Me.pnHelp.Name = "pnHelp"
        Me.pnHelp.Size = New System.Drawing.Size(0, 611)
        Me.pnHelp.TabIndex = 212
        '
        'Tab
        '
        Me.Tab.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tab.Controls.Add(Me.Help1)
        Me.Tab.Controls.Add(Me.Help2)
        Me.Tab.Controls.Add(Me.Help3)
        Me.Tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab.Location = New System.Drawing.Point(0, 0)
        Me.Tab.Name = "Tab"
        Me.Tab.ShowTabs = False
        Me.Tab.Size = New System.Drawing.Size(0, 611)
        Me.Tab.TabIndex = 45
        Me.Tab.TabsSpacing = 0
        Me.Tab.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        '
        'Help1
        '
        Me.Help1.BackColor = System.Drawing.Color.DimGray
        Me.Help1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help1.Controls.Add(Me.btnCloseHelp)
        Me.Help1.Controls.Add(Me.lblHelp1)
        Me.Help1.Location = New System.Drawing.Point(0, 1)
        Me.Help1.Name = "Help1"
        Me.Help1.Size = New System.Drawing.Size(0, 610)
        Me.Help1.TabBackColor = System.Drawing.Color.DimGray
        Me.Help1.TabIndex = 0
        Me.Help1.Text = "Page4"
        '
        'btnCloseHelp
        '
        Me.btnCloseHelp.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnCloseHelp.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCloseHelp.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseHelp.Appearance.Options.UseFont = True
        Me.btnCloseHelp.Appearance.Options.UseForeColor = True
        Me.btnCloseHelp.Appearance.Options.UseImageAlign = True
        Me.btnCloseHelp.Appearance.Options.UseTextOptions = True
        Me.btnCloseHelp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCloseHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCloseHelp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnCloseHelp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCloseHelp.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnCloseHelp.Location = New System.Drawing.Point(0, 580)
        Me.btnCloseHelp.Name = "btnCloseHelp"
        Me.btnCloseHelp.Size = New System.Drawing.Size(0, 30)
        Me.btnCloseHelp.TabIndex = 196
        Me.btnCloseHelp.Text = "Close"
        '
        'lblHelp1
        '
        Me.lblHelp1.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp1.ForeColor = System.Drawing.Color.Yellow
        Me.lblHelp1.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp1.Name = "lblHelp1"
        Me.lblHelp1.Size = New System.Drawing.Size(0, 610)
        Me.lblHelp1.TabIndex = 1
        Me.lblHelp1.Text = "Label1"
        '
        'Help2
        '
        Me.Help2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help2.Controls.Add(Me.lblHelp2)
        Me.Help2.Location = New System.Drawing.Point(0, 1)
        Me.Help2.Name = "Help2"
        Me.Help2.Size = New System.Drawing.Size(0, 610)
        Me.Help2.TabIndex = 1
        Me.Help2.Text = "Page4"
        '
        'lblHelp2
        '
        Me.lblHelp2.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblHelp2.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp2.Name = "lblHelp2"
        Me.lblHelp2.Size = New System.Drawing.Size(0, 610)
        Me.lblHelp2.TabIndex = 2
        Me.lblHelp2.Text = "Label1"
        '
        'Help3
        '
        Me.Help3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help3.Controls.Add(Me.lblHelp3)
        Me.Help3.Location = New System.Drawing.Point(0, 1)
        Me.Help3.Name = "Help3"
        Me.Help3.Size = New System.Drawing.Size(0, 610)
        Me.Help3.TabIndex = 2
        Me.Help3.Text = "Page4"
        '
        'lblHelp3
        '
        Me.lblHelp3.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblHelp3.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp3.Name = "lblHelp3"
        Me.lblHelp3.Size = New System.Drawing.Size(0, 610)
        Me.lblHelp3.TabIndex = 2
        Me.lblHelp3.Text = "Label1"
        '
        'btnRightToLeft
        '
        Me.btnRightToLeft.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRightToLeft.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRightToLeft.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnRightToLeft.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRightToLeft.Appearance.Options.UseFont = True
        Me.btnRightToLeft.Appearance.Options.UseForeColor = True
        Me.btnRightToLeft.Appearance.Options.UseImageAlign = True
        Me.btnRightToLeft.Appearance.Options.UseTextOptions = True
        Me.btnRightToLeft.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRightToLeft.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnRightToLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnRightToLeft.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnRightToLeft.Location = New System.Drawing.Point(403, 634)
        Me.btnRightToLeft.Name = "btnRightToLeft"
        Me.btnRightToLeft.Size = New System.Drawing.Size(184, 45)
        Me.btnRightToLeft.TabIndex = 239
        Me.btnRightToLeft.Text = "Right To Left"
        '
        'btnLeftToRight
        '
        Me.btnLeftToRight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLeftToRight.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeftToRight.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnLeftToRight.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLeftToRight.Appearance.Options.UseFont = True
        Me.btnLeftToRight.Appearance.Options.UseForeColor = True
        Me.btnLeftToRight.Appearance.Options.UseImageAlign = True
        Me.btnLeftToRight.Appearance.Options.UseTextOptions = True
        Me.btnLeftToRight.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnLeftToRight.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnLeftToRight.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnLeftToRight.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnLeftToRight.Location = New System.Drawing.Point(403, 573)
        Me.btnLeftToRight.Name = "btnLeftToRight"
        Me.btnLeftToRight.Size = New System.Drawing.Size(184, 47)
        Me.btnLeftToRight.TabIndex = 238
        Me.btnLeftToRight.Text = "Left To Right"
        '
        'btnSkip1Pair
        '
        Me.btnSkip1Pair.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSkip1Pair.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnSkip1Pair.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSkip1Pair.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSkip1Pair.Appearance.Options.UseFont = True
        Me.btnSkip1Pair.Appearance.Options.UseForeColor = True
        Me.btnSkip1Pair.Appearance.Options.UseImageAlign = True
        Me.btnSkip1Pair.Appearance.Options.UseTextOptions = True
        Me.btnSkip1Pair.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSkip1Pair.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSkip1Pair.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnSkip1Pair.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnSkip1Pair.Location = New System.Drawing.Point(403, 446)
        Me.btnSkip1Pair.Name = "btnSkip1Pair"
        Me.btnSkip1Pair.Size = New System.Drawing.Size(184, 45)
        Me.btnSkip1Pair.TabIndex = 237
        Me.btnSkip1Pair.Text = "Skip 1 Pair"
        '
        'btnSkip1Lane
        '
        Me.btnSkip1Lane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSkip1Lane.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnSkip1Lane.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSkip1Lane.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSkip1Lane.Appearance.Options.UseFont = True
        Me.btnSkip1Lane.Appearance.Options.UseForeColor = True
        Me.btnSkip1Lane.Appearance.Options.UseImageAlign = True
        Me.btnSkip1Lane.Appearance.Options.UseTextOptions = True
        Me.btnSkip1Lane.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSkip1Lane.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSkip1Lane.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnSkip1Lane.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnSkip1Lane.Location = New System.Drawing.Point(403, 367)
        Me.btnSkip1Lane.Name = "btnSkip1Lane"
        Me.btnSkip1Lane.Size = New System.Drawing.Size(184, 45)
        Me.btnSkip1Lane.TabIndex = 236
        Me.btnSkip1Lane.Text = "Skip 1 Lane"
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnHelp.Appearance.ForeColor = System.Drawing.Color.Yellow
        Me.btnHelp.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.Appearance.Options.UseFont = True
        Me.btnHelp.Appearance.Options.UseForeColor = True
        Me.btnHelp.Appearance.Options.UseImageAlign = True
        Me.btnHelp.Appearance.Options.UseTextOptions = True
        Me.btnHelp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnHelp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnHelp.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnHelp.Location = New System.Drawing.Point(227, 19)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(172, 37)
        Me.btnHelp.TabIndex = 235
        Me.btnHelp.Text = "Help (READ FIRST)"
        '
        'btnPlus10
        '
        Me.btnPlus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnPlus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus10.Appearance.Options.UseFont = True
        Me.btnPlus10.Appearance.Options.UseForeColor = True
        Me.btnPlus10.Appearance.Options.UseImageAlign = True
        Me.btnPlus10.Appearance.Options.UseTextOptions = True
        Me.btnPlus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus10.Location = New System.Drawing.Point(926, 573)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(72, 47)
        Me.btnPlus10.TabIndex = 234
        Me.btnPlus10.Text = "+10"
        '
        'btnPlus1
        '
        Me.btnPlus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnPlus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus1.Appearance.Options.UseFont = True
        Me.btnPlus1.Appearance.Options.UseForeColor = True
        Me.btnPlus1.Appearance.Options.UseImageAlign = True
        Me.btnPlus1.Appearance.Options.UseTextOptions = True
        Me.btnPlus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus1.Location = New System.Drawing.Point(857, 573)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(65, 47)
        Me.btnPlus1.TabIndex = 233
        Me.btnPlus1.Text = "+1"
        '
        'btnMinus10
        '
        Me.btnMinus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnMinus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus10.Appearance.Options.UseFont = True
        Me.btnMinus10.Appearance.Options.UseForeColor = True
        Me.btnMinus10.Appearance.Options.UseImageAlign = True
        Me.btnMinus10.Appearance.Options.UseTextOptions = True
        Me.btnMinus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus10.Location = New System.Drawing.Point(767, 573)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(53, 47)
        Me.btnMinus10.TabIndex = 232
        Me.btnMinus10.Text = "-10"
        '
        'btnMinus1
        '
        Me.btnMinus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnMinus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus1.Appearance.Options.UseFont = True
        Me.btnMinus1.Appearance.Options.UseForeColor = True
        Me.btnMinus1.Appearance.Options.UseImageAlign = True
        Me.btnMinus1.Appearance.Options.UseTextOptions = True
        Me.btnMinus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus1.Location = New System.Drawing.Point(695, 573)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(68, 47)
        Me.btnMinus1.TabIndex = 231
        Me.btnMinus1.Text = "-1"
        '
        'lblWarning
        '
        Me.lblWarning.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblWarning.BackColor = System.Drawing.Color.Transparent
        Me.lblWarning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWarning.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblWarning.ForeColor = System.Drawing.Color.White
        Me.lblWarning.Location = New System.Drawing.Point(591, 367)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(407, 124)
        Me.lblWarning.TabIndex = 230
        Me.lblWarning.Text = "Step #7 Straight Forward"
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPlusSkip
        '
        Me.btnPlusSkip.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlusSkip.BackColor = System.Drawing.Color.Transparent
        Me.btnPlusSkip.FaceColor = System.Drawing.Color.Transparent
        Me.btnPlusSkip.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlusSkip.Location = New System.Drawing.Point(926, 152)
        Me.btnPlusSkip.Name = "btnPlusSkip"
        Me.btnPlusSkip.Shape = NineRays.Windows.Forms.Magnetic.ShapeKinds.ArrowRight
        Me.btnPlusSkip.Size = New System.Drawing.Size(72, 47)
        Me.btnPlusSkip.TabIndex = 229
        Me.btnPlusSkip.Text = "+"
        Me.btnPlusSkip.Text3D = New NineRays.Windows.Forms.Magnetic.Text3D(False, False, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'btnMinusSkip
        '
        Me.btnMinusSkip.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinusSkip.BackColor = System.Drawing.Color.Transparent
        Me.btnMinusSkip.FaceColor = System.Drawing.Color.Transparent
        Me.btnMinusSkip.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinusSkip.Location = New System.Drawing.Point(857, 152)
        Me.btnMinusSkip.Name = "btnMinusSkip"
        Me.btnMinusSkip.Shape = NineRays.Windows.Forms.Magnetic.ShapeKinds.ArrowLeft
        Me.btnMinusSkip.Size = New System.Drawing.Size(65, 47)
        Me.btnMinusSkip.TabIndex = 228
        Me.btnMinusSkip.Text = "-"
        Me.btnMinusSkip.Text3D = New NineRays.Windows.Forms.Magnetic.Text3D(False, False, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'lblNumberOfLanesInSkipPatternValue
        '
        Me.lblNumberOfLanesInSkipPatternValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumberOfLanesInSkipPatternValue.BackColor = System.Drawing.Color.Transparent
        Me.lblNumberOfLanesInSkipPatternValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumberOfLanesInSkipPatternValue.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblNumberOfLanesInSkipPatternValue.ForeColor = System.Drawing.Color.White
        Me.lblNumberOfLanesInSkipPatternValue.Location = New System.Drawing.Point(779, 152)
        Me.lblNumberOfLanesInSkipPatternValue.Name = "lblNumberOfLanesInSkipPatternValue"
        Me.lblNumberOfLanesInSkipPatternValue.Size = New System.Drawing.Size(74, 47)
        Me.lblNumberOfLanesInSkipPatternValue.TabIndex = 227
        Me.lblNumberOfLanesInSkipPatternValue.Text = "16"
        Me.lblNumberOfLanesInSkipPatternValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumberOfLanesInSkipPattern
        '
        Me.lblNumberOfLanesInSkipPattern.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumberOfLanesInSkipPattern.BackColor = System.Drawing.Color.Transparent
        Me.lblNumberOfLanesInSkipPattern.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumberOfLanesInSkipPattern.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblNumberOfLanesInSkipPattern.ForeColor = System.Drawing.Color.White
        Me.lblNumberOfLanesInSkipPattern.Location = New System.Drawing.Point(407, 152)
        Me.lblNumberOfLanesInSkipPattern.Name = "lblNumberOfLanesInSkipPattern"
        Me.lblNumberOfLanesInSkipPattern.Size = New System.Drawing.Size(368, 47)
        Me.lblNumberOfLanesInSkipPattern.TabIndex = 226
        Me.lblNumberOfLanesInSkipPattern.Text = "Number of Lanes in Skip Pattern"
        Me.lblNumberOfLanesInSkipPattern.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPrevious.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevious.Enabled = False
        Me.btnPrevious.FaceColor = System.Drawing.Color.Transparent
        Me.btnPrevious.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.Location = New System.Drawing.Point(407, 293)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Shape = NineRays.Windows.Forms.Magnetic.ShapeKinds.ArrowLeft
        Me.btnPrevious.Size = New System.Drawing.Size(115, 58)
        Me.btnPrevious.TabIndex = 225
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.Text3D = New NineRays.Windows.Forms.Magnetic.Text3D(False, False, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'btnNext
        '
        Me.btnNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.Enabled = False
        Me.btnNext.FaceColor = System.Drawing.Color.Transparent
        Me.btnNext.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Location = New System.Drawing.Point(926, 293)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Shape = NineRays.Windows.Forms.Magnetic.ShapeKinds.ArrowRight
        Me.btnNext.Size = New System.Drawing.Size(72, 58)
        Me.btnNext.TabIndex = 224
        Me.btnNext.Text = "Next"
        Me.btnNext.Text3D = New NineRays.Windows.Forms.Magnetic.Text3D(False, False, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'lblStep7ValueCent
        '
        Me.lblStep7ValueCent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7ValueCent.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7ValueCent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7ValueCent.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7ValueCent.ForeColor = System.Drawing.Color.White
        Me.lblStep7ValueCent.Location = New System.Drawing.Point(909, 242)
        Me.lblStep7ValueCent.Name = "lblStep7ValueCent"
        Me.lblStep7ValueCent.Size = New System.Drawing.Size(89, 47)
        Me.lblStep7ValueCent.TabIndex = 223
        Me.lblStep7ValueCent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStep7ValueInches
        '
        Me.lblStep7ValueInches.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7ValueInches.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7ValueInches.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7ValueInches.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7ValueInches.ForeColor = System.Drawing.Color.White
        Me.lblStep7ValueInches.Location = New System.Drawing.Point(824, 242)
        Me.lblStep7ValueInches.Name = "lblStep7ValueInches"
        Me.lblStep7ValueInches.Size = New System.Drawing.Size(81, 47)
        Me.lblStep7ValueInches.TabIndex = 222
        Me.lblStep7ValueInches.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStep7Value
        '
        Me.lblStep7Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7Value.ForeColor = System.Drawing.Color.White
        Me.lblStep7Value.Location = New System.Drawing.Point(749, 242)
        Me.lblStep7Value.Name = "lblStep7Value"
        Me.lblStep7Value.Size = New System.Drawing.Size(71, 47)
        Me.lblStep7Value.TabIndex = 221
        Me.lblStep7Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStep7
        '
        Me.lblStep7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7.ForeColor = System.Drawing.Color.White
        Me.lblStep7.Location = New System.Drawing.Point(407, 242)
        Me.lblStep7.Name = "lblStep7"
        Me.lblStep7.Size = New System.Drawing.Size(338, 47)
        Me.lblStep7.TabIndex = 220
        Me.lblStep7.Text = "Step #7 Straight Forward"
        Me.lblStep7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNumberOfLanesInCenterValue
        '
        Me.lblNumberOfLanesInCenterValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumberOfLanesInCenterValue.BackColor = System.Drawing.Color.Transparent
        Me.lblNumberOfLanesInCenterValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumberOfLanesInCenterValue.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblNumberOfLanesInCenterValue.ForeColor = System.Drawing.Color.White
        Me.lblNumberOfLanesInCenterValue.Location = New System.Drawing.Point(824, 19)
        Me.lblNumberOfLanesInCenterValue.Name = "lblNumberOfLanesInCenterValue"
        Me.lblNumberOfLanesInCenterValue.Size = New System.Drawing.Size(81, 37)
        Me.lblNumberOfLanesInCenterValue.TabIndex = 219
        Me.lblNumberOfLanesInCenterValue.Text = "16"
        Me.lblNumberOfLanesInCenterValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumberOfLanesInCenter
        '
        Me.lblNumberOfLanesInCenter.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumberOfLanesInCenter.BackColor = System.Drawing.Color.Transparent
        Me.lblNumberOfLanesInCenter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumberOfLanesInCenter.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblNumberOfLanesInCenter.ForeColor = System.Drawing.Color.White
        Me.lblNumberOfLanesInCenter.Location = New System.Drawing.Point(498, 19)
        Me.lblNumberOfLanesInCenter.Name = "lblNumberOfLanesInCenter"
        Me.lblNumberOfLanesInCenter.Size = New System.Drawing.Size(322, 37)
        Me.lblNumberOfLanesInCenter.TabIndex = 218
        Me.lblNumberOfLanesInCenter.Text = "Number of Lanes in Center"
        Me.lblNumberOfLanesInCenter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEndLane
        '
        Me.lblEndLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblEndLane.BackColor = System.Drawing.Color.LightYellow
        Me.lblEndLane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEndLane.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblEndLane.Location = New System.Drawing.Point(800, 87)
        Me.lblEndLane.Name = "lblEndLane"
        Me.lblEndLane.Size = New System.Drawing.Size(76, 47)
        Me.lblEndLane.TabIndex = 217
        Me.lblEndLane.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLaneTo2
        '
        Me.lblLaneTo2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLaneTo2.BackColor = System.Drawing.Color.Transparent
        Me.lblLaneTo2.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLaneTo2.ForeColor = System.Drawing.Color.White
        Me.lblLaneTo2.Location = New System.Drawing.Point(695, 87)
        Me.lblLaneTo2.Name = "lblLaneTo2"
        Me.lblLaneTo2.Size = New System.Drawing.Size(101, 47)
        Me.lblLaneTo2.TabIndex = 216
        Me.lblLaneTo2.Text = "To Lane:"
        Me.lblLaneTo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStartLane
        '
        Me.lblStartLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStartLane.BackColor = System.Drawing.Color.LightYellow
        Me.lblStartLane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStartLane.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStartLane.Location = New System.Drawing.Point(622, 87)
        Me.lblStartLane.Name = "lblStartLane"
        Me.lblStartLane.Size = New System.Drawing.Size(69, 47)
        Me.lblStartLane.TabIndex = 215
        Me.lblStartLane.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLaneTo
        '
        Me.lblLaneTo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLaneTo.BackColor = System.Drawing.Color.Transparent
        Me.lblLaneTo.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLaneTo.ForeColor = System.Drawing.Color.White
        Me.lblLaneTo.Location = New System.Drawing.Point(543, 87)
        Me.lblLaneTo.Name = "lblLaneTo"
        Me.lblLaneTo.Size = New System.Drawing.Size(75, 47)
        Me.lblLaneTo.TabIndex = 214
        Me.lblLaneTo.Text = "Lane:"
        Me.lblLaneTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MenuStrip1.BackColor = System.Drawing.Color.DimGray
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuSend})
        Me.MenuStrip1.Location = New System.Drawing.Point(16, 19)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(111, 29)
        Me.MenuStrip1.TabIndex = 213
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.mnuDelete})
        Me.mnuFile.ForeColor = System.Drawing.Color.White
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(46, 25)
        Me.mnuFile.Text = "File"
        '
        'mnuOpen
        '
        Me.mnuOpen.BackColor = System.Drawing.Color.Black
        Me.mnuOpen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenLeftToRightFile, Me.mnuOpenRightToLeftFile})
        Me.mnuOpen.ForeColor = System.Drawing.Color.White
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(124, 26)
        Me.mnuOpen.Text = "Open"
        '
        'mnuOpenLeftToRightFile
        '
        Me.mnuOpenLeftToRightFile.BackColor = System.Drawing.Color.Black
        Me.mnuOpenLeftToRightFile.Enabled = False
        Me.mnuOpenLeftToRightFile.ForeColor = System.Drawing.Color.White
        Me.mnuOpenLeftToRightFile.Name = "mnuOpenLeftToRightFile"
        Me.mnuOpenLeftToRightFile.Size = New System.Drawing.Size(194, 26)
        Me.mnuOpenLeftToRightFile.Text = "Left To Right File"
        '
        'mnuOpenRightToLeftFile
        '
        Me.mnuOpenRightToLeftFile.BackColor = System.Drawing.Color.Black
        Me.mnuOpenRightToLeftFile.Enabled = False
        Me.mnuOpenRightToLeftFile.ForeColor = System.Drawing.Color.White
        Me.mnuOpenRightToLeftFile.Name = "mnuOpenRightToLeftFile"
        Me.mnuOpenRightToLeftFile.Size = New System.Drawing.Size(194, 26)
        Me.mnuOpenRightToLeftFile.Text = "Right To Left File"
        '
        'mnuSave
        '
        Me.mnuSave.BackColor = System.Drawing.Color.Black
        Me.mnuSave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveLeftToRight, Me.mnuSaveRightToLeft})
        Me.mnuSave.ForeColor = System.Drawing.Color.White
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(124, 26)
        Me.mnuSave.Text = "Save"
        '
        'mnuSaveLeftToRight
        '
        Me.mnuSaveLeftToRight.BackColor = System.Drawing.Color.Black
        Me.mnuSaveLeftToRight.Enabled = False
        Me.mnuSaveLeftToRight.ForeColor = System.Drawing.Color.White
        Me.mnuSaveLeftToRight.Name = "mnuSaveLeftToRight"
        Me.mnuSaveLeftToRight.Size = New System.Drawing.Size(166, 26)
        Me.mnuSaveLeftToRight.Text = "Left To Right"
        '
        'mnuSaveRightToLeft
        '
        Me.mnuSaveRightToLeft.BackColor = System.Drawing.Color.Black
        Me.mnuSaveRightToLeft.Enabled = False
        Me.mnuSaveRightToLeft.ForeColor = System.Drawing.Color.White
        Me.mnuSaveRightToLeft.Name = "mnuSaveRightToLeft"
        Me.mnuSaveRightToLeft.Size = New System.Drawing.Size(166, 26)
        Me.mnuSaveRightToLeft.Text = "RightToLeft"
        '
        'mnuDelete
        '
        Me.mnuDelete.BackColor = System.Drawing.Color.Black
        Me.mnuDelete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteLeftToRight, Me.mnuDeleteRightToLeft})
        Me.mnuDelete.ForeColor = System.Drawing.Color.White
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(124, 26)
        Me.mnuDelete.Text = "Delete"
        '
        'mnuDeleteLeftToRight
        '
        Me.mnuDeleteLeftToRight.BackColor = System.Drawing.Color.Black
        Me.mnuDeleteLeftToRight.Enabled = False
        Me.mnuDeleteLeftToRight.ForeColor = System.Drawing.Color.White
        Me.mnuDeleteLeftToRight.Name = "mnuDeleteLeftToRight"
        Me.mnuDeleteLeftToRight.Size = New System.Drawing.Size(166, 26)
        Me.mnuDeleteLeftToRight.Text = "Left To Right"
        '
        'mnuDeleteRightToLeft
        '
        Me.mnuDeleteRightToLeft.BackColor = System.Drawing.Color.Black
        Me.mnuDeleteRightToLeft.Enabled = False
        Me.mnuDeleteRightToLeft.ForeColor = System.Drawing.Color.White
        Me.mnuDeleteRightToLeft.Name = "mnuDeleteRightToLeft"
        Me.mnuDeleteRightToLeft.Size = New System.Drawing.Size(166, 26)
        Me.mnuDeleteRightToLeft.Text = "Right To Left"
        '
        'mnuSend
        '
        Me.mnuSend.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSendLeftToRight, Me.mnuSendRightToLeft})
        Me.mnuSend.ForeColor = System.Drawing.Color.White
        Me.mnuSend.Name = "mnuSend"
        Me.mnuSend.Size = New System.Drawing.Size(57, 25)
        Me.mnuSend.Text = "Send"
        '
        'mnuSendLeftToRight
        '
        Me.mnuSendLeftToRight.Enabled = False
        Me.mnuSendLeftToRight.Name = "mnuSendLeftToRight"
        Me.mnuSendLeftToRight.Size = New System.Drawing.Size(170, 26)
        Me.mnuSendLeftToRight.Text = "Left To Right"
        '
        'mnuSendRightToLeft
        '
        Me.mnuSendRightToLeft.Enabled = False
        Me.mnuSendRightToLeft.Name = "mnuSendRightToLeft"
        Me.mnuSendRightToLeft.Size = New System.Drawing.Size(170, 26)
        Me.mnuSendRightToLeft.Text = "Right To  Left"
        '
        'lblSkipping
        '
        Me.lblSkipping.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSkipping.BackColor = System.Drawing.Color.Transparent
        Me.lblSkipping.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSkipping.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblSkipping.ForeColor = System.Drawing.Color.White
        Me.lblSkipping.Location = New System.Drawing.Point(16, 60)
        Me.lblSkipping.Name = "lblSkipping"
        Me.lblSkipping.Size = New System.Drawing.Size(383, 39)
        Me.lblSkipping.TabIndex = 211
        Me.lblSkipping.Text = "Skip Pattern"
        Me.lblSkipping.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdRightToLeft
        '
        Me.grdRightToLeft.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.grdRightToLeft.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdRightToLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.grdRightToLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdRightToLeft.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdRightToLeft.Location = New System.Drawing.Point(16, 103)
        Me.grdRightToLeft.Name = "grdRightToLeft"
        Me.grdRightToLeft.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdRightToLeft_Sheet1})
        Me.grdRightToLeft.Size = New System.Drawing.Size(383, 576)
        Me.grdRightToLeft.TabIndex = 210
        Me.grdRightToLeft.VerticalScrollBarWidth = 30
        Me.grdRightToLeft.Visible = False
        '
        'grdRightToLeft_Sheet1
        '
        Me.grdRightToLeft_Sheet1.Reset()
        Me.grdRightToLeft_Sheet1.SheetName = "Sheet1"
        Me.grdRightToLeft_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grdRightToLeft_Sheet1.ColumnCount = 6
        Me.grdRightToLeft_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
        Me.grdRightToLeft_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(3).Width = 80.0!
        Me.grdRightToLeft_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.DefaultStyle.Locked = False
        Me.grdRightToLeft_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grdRightToLeft_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grdRightToLeft_Sheet1.LockBackColor = System.Drawing.Color.LightYellow
        Me.grdRightToLeft_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grdRightToLeft_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grdRightToLeft_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.SelectionBackColor = System.Drawing.Color.LightYellow
        Me.grdRightToLeft_Sheet1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grdRightToLeft_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.grdRightToLeft_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.Locked = False
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grdLefttoRight
        '
        Me.grdLefttoRight.AccessibleDescription = "grdLefttoRight"
        Me.grdLefttoRight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdLefttoRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.grdLefttoRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdLefttoRight.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdLefttoRight.Location = New System.Drawing.Point(16, 103)
        Me.grdLefttoRight.Name = "grdLefttoRight"
        Me.grdLefttoRight.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdLefttoRight_Sheet1})
        Me.grdLefttoRight.Size = New System.Drawing.Size(383, 504)
        Me.grdLefttoRight.TabIndex = 209
        Me.grdLefttoRight.VerticalScrollBarWidth = 30
        Me.grdLefttoRight.Visible = False
        '
        'grdLefttoRight_Sheet1
        '
        Me.grdLefttoRight_Sheet1.Reset()
        Me.grdLefttoRight_Sheet1.SheetName = "Sheet1"
        Me.grdLefttoRight_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grdLefttoRight_Sheet1.ColumnCount = 6
        Me.grdLefttoRight_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
        Me.grdLefttoRight_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.Columns.Get(3).Width = 80.0!
        Me.grdLefttoRight_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.DefaultStyle.Locked = False
        Me.grdLefttoRight_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grdLefttoRight_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grdLefttoRight_Sheet1.LockBackColor = System.Drawing.Color.LightYellow
        Me.grdLefttoRight_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grdLefttoRight_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grdLefttoRight_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.SelectionBackColor = System.Drawing.Color.LightYellow
        Me.grdLefttoRight_Sheet1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grdLefttoRight_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.grdLefttoRight_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.Locked = False
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblCent
        '
        Me.lblCent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCent.BackColor = System.Drawing.Color.Transparent
        Me.lblCent.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblCent.ForeColor = System.Drawing.Color.White
        Me.lblCent.Location = New System.Drawing.Point(893, 212)
        Me.lblCent.Name = "lblCent"
        Me.lblCent.Size = New System.Drawing.Size(95, 26)
        Me.lblCent.TabIndex = 241
        Me.lblCent.Text = "Centimeters"
        Me.lblCent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInches
        '
        Me.lblInches.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblInches.BackColor = System.Drawing.Color.Transparent
        Me.lblInches.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblInches.ForeColor = System.Drawing.Color.White
        Me.lblInches.Location = New System.Drawing.Point(824, 212)
        Me.lblInches.Name = "lblInches"
        Me.lblInches.Size = New System.Drawing.Size(65, 26)
        Me.lblInches.TabIndex = 240
        Me.lblInches.Text = "Inches"
        Me.lblInches.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.grdRightToLeft)
        Me.C1Sizer1.Controls.Add(Me.Label1)
        Me.C1Sizer1.Controls.Add(Me.grdLefttoRight)
        Me.C1Sizer1.Controls.Add(Me.btnPlus10All)
        Me.C1Sizer1.Controls.Add(Me.lblSkipping)
        Me.C1Sizer1.Controls.Add(Me.btnPlus1All)
        Me.C1Sizer1.Controls.Add(Me.MenuStrip1)
        Me.C1Sizer1.Controls.Add(Me.btnMinus10All)
        Me.C1Sizer1.Controls.Add(Me.btnMinus1All)
        Me.C1Sizer1.Controls.Add(Me.pnHelp)
        Me.C1Sizer1.Controls.Add(Me.lblLaneTo2)
        Me.C1Sizer1.Controls.Add(Me.btnRightToLeft)
        Me.C1Sizer1.Controls.Add(Me.lblEndLane)
        Me.C1Sizer1.Controls.Add(Me.btnLeftToRight)
        Me.C1Sizer1.Controls.Add(Me.lblNumberOfLanesInCenter)
        Me.C1Sizer1.Controls.Add(Me.btnSkip1Pair)
        Me.C1Sizer1.Controls.Add(Me.lblNumberOfLanesInCenterValue)
        Me.C1Sizer1.Controls.Add(Me.btnSkip1Lane)
        Me.C1Sizer1.Controls.Add(Me.lblStep7)
        Me.C1Sizer1.Controls.Add(Me.btnHelp)
        Me.C1Sizer1.Controls.Add(Me.lblStep7Value)
        Me.C1Sizer1.Controls.Add(Me.btnPlus10)
        Me.C1Sizer1.Controls.Add(Me.lblStep7ValueInches)
        Me.C1Sizer1.Controls.Add(Me.btnPlus1)
        Me.C1Sizer1.Controls.Add(Me.lblStep7ValueCent)
        Me.C1Sizer1.Controls.Add(Me.btnMinus10)
        Me.C1Sizer1.Controls.Add(Me.btnNext)
        Me.C1Sizer1.Controls.Add(Me.btnMinus1)
        Me.C1Sizer1.Controls.Add(Me.btnPrevious)
        Me.C1Sizer1.Controls.Add(Me.lblWarning)
        Me.C1Sizer1.Controls.Add(Me.lblNumberOfLanesInSkipPattern)
        Me.C1Sizer1.Controls.Add(Me.btnPlusSkip)
        Me.C1Sizer1.Controls.Add(Me.lblNumberOfLanesInSkipPatternValue)
        Me.C1Sizer1.Controls.Add(Me.btnMinusSkip)
        Me.C1Sizer1.Controls.Add(Me.lblLaneTo)
        Me.C1Sizer1.Controls.Add(Me.lblStartLane)
        Me.C1Sizer1.Controls.Add(Me.lblInches)
        Me.C1Sizer1.Controls.Add(Me.lblCent)
        Me.C1Sizer1.Controls.Add(Me.Label3)
        Me.C1Sizer1.Controls.Add(Me.Label2)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 39)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 729)
        Me.C1Sizer1.TabIndex = 249
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'CustomSkipping
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.Name = "CustomSkipping"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.pnHelp.ResumeLayout(False)
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.Help1.ResumeLayout(False)
        Me.Help2.ResumeLayout(False)
        Me.Help3.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.grdRightToLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRightToLeft_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLefttoRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLefttoRight_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.C1Sizer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As ZaldeVio.Header
    Friend WithEvents Help1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Help2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Help3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnCloseHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10All As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1All As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinusSkip As NineRays.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents btnNext As NineRays.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus10All As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1All As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlusSkip As NineRays.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents btnPrevious As NineRays.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents lblEndLane As Label
    Friend WithEvents lblHelp2 As Label
    Friend WithEvents lblHelp3 As Label
    Friend WithEvents lblLaneTo As Label
    Friend WithEvents lblLaneTo2 As Label
    Friend WithEvents lblNumberOfLanesInCenter As Label
    Friend WithEvents lblNumberOfLanesInSkipPattern As Label
    Friend WithEvents lblStartLane As Label
    Friend WithEvents lblStep7 As Label
    Friend WithEvents lblStep7Value As Label
    Friend WithEvents lblStep7ValueCent As Label
    Friend WithEvents lblStep7ValueInches As Label
End Class
