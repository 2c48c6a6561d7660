<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pProductCalculator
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
        Me.Header = New ZaldeVio.Header()
        Me.grdConditioner = New FarPoint.Win.Spread.FpSpread()
        Me.grdConditioner_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnConditioner = New DevExpress.XtraEditors.LabelControl()
        Me.grdConcentratedCleaner = New FarPoint.Win.Spread.FpSpread()
        Me.grdConcentratedCleaner_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnConcentratedCleaner = New DevExpress.XtraEditors.LabelControl()
        Me.grdSuperConcentratedCleaner = New FarPoint.Win.Spread.FpSpread()
        Me.grdSuperConcentratedCleaner_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnFlexCartridge = New DevExpress.XtraEditors.LabelControl()
        Me.btnSuperConcentratedCleaner = New DevExpress.XtraEditors.LabelControl()
        Me.grdFlexCartridge = New FarPoint.Win.Spread.FpSpread()
        Me.grdFlexCartridge_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grdCloth = New FarPoint.Win.Spread.FpSpread()
        Me.grdCloth_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnCloth = New DevExpress.XtraEditors.LabelControl()
        CType(Me.grdConditioner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdConditioner_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdConcentratedCleaner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdConcentratedCleaner_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSuperConcentratedCleaner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSuperConcentratedCleaner_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFlexCartridge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFlexCartridge_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCloth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCloth_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Header.TabIndex = 72
        Me.Header.Title = "PRODUCT CALCULATOR"
        '
        'grdConditioner
        '
        Me.grdConditioner.AccessibleDescription = ""
        Me.grdConditioner.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdConditioner.BackColor = System.Drawing.Color.DimGray
        Me.grdConditioner.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdConditioner.Location = New System.Drawing.Point(262, 118)
        Me.grdConditioner.Name = "grdConditioner"
        Me.grdConditioner.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdConditioner_Sheet1})
        Me.grdConditioner.Size = New System.Drawing.Size(580, 552)
        Me.grdConditioner.TabIndex = 0
        Me.grdConditioner.TabStripInsertTab = False
        Me.grdConditioner.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdConditioner.Visible = False
        '
        'grdConditioner_Sheet1
        '
        Me.grdConditioner_Sheet1.Reset()
        Me.grdConditioner_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.grdConditioner_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grdConditioner_Sheet1.ColumnCount = 9
        Me.grdConditioner_Sheet1.RowCount = 23
        Me.grdConditioner_Sheet1.GrayAreaBackColor = System.Drawing.Color.DimGray
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.grdConditioner_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnConditioner
        '
        Me.btnConditioner.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnConditioner.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnConditioner.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConditioner.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnConditioner.Appearance.Options.UseBorderColor = True
        Me.btnConditioner.Appearance.Options.UseFont = True
        Me.btnConditioner.Appearance.Options.UseForeColor = True
        Me.btnConditioner.Appearance.Options.UseTextOptions = True
        Me.btnConditioner.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnConditioner.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnConditioner.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnConditioner.Location = New System.Drawing.Point(15, 140)
        Me.btnConditioner.Name = "btnConditioner"
        Me.btnConditioner.Size = New System.Drawing.Size(211, 66)
        Me.btnConditioner.TabIndex = 63
        Me.btnConditioner.Text = "Conditioner"
        '
        'grdConcentratedCleaner
        '
        Me.grdConcentratedCleaner.AccessibleDescription = ""
        Me.grdConcentratedCleaner.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdConcentratedCleaner.BackColor = System.Drawing.Color.DimGray
        Me.grdConcentratedCleaner.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdConcentratedCleaner.Location = New System.Drawing.Point(262, 118)
        Me.grdConcentratedCleaner.Name = "grdConcentratedCleaner"
        Me.grdConcentratedCleaner.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdConcentratedCleaner_Sheet1})
        Me.grdConcentratedCleaner.Size = New System.Drawing.Size(601, 586)
        Me.grdConcentratedCleaner.TabIndex = 1
        Me.grdConcentratedCleaner.TabStripInsertTab = False
        Me.grdConcentratedCleaner.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.grdConcentratedCleaner.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdConcentratedCleaner.Visible = False
        '
        'grdConcentratedCleaner_Sheet1
        '
        Me.grdConcentratedCleaner_Sheet1.Reset()
        Me.grdConcentratedCleaner_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.grdConcentratedCleaner_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grdConcentratedCleaner_Sheet1.ColumnCount = 9
        Me.grdConcentratedCleaner_Sheet1.RowCount = 23
        Me.grdConcentratedCleaner_Sheet1.GrayAreaBackColor = System.Drawing.Color.DimGray
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.grdConcentratedCleaner_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnConcentratedCleaner
        '
        Me.btnConcentratedCleaner.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnConcentratedCleaner.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnConcentratedCleaner.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConcentratedCleaner.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnConcentratedCleaner.Appearance.Options.UseBorderColor = True
        Me.btnConcentratedCleaner.Appearance.Options.UseFont = True
        Me.btnConcentratedCleaner.Appearance.Options.UseForeColor = True
        Me.btnConcentratedCleaner.Appearance.Options.UseTextOptions = True
        Me.btnConcentratedCleaner.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnConcentratedCleaner.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnConcentratedCleaner.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnConcentratedCleaner.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnConcentratedCleaner.Location = New System.Drawing.Point(15, 239)
        Me.btnConcentratedCleaner.Name = "btnConcentratedCleaner"
        Me.btnConcentratedCleaner.Size = New System.Drawing.Size(211, 88)
        Me.btnConcentratedCleaner.TabIndex = 64
        Me.btnConcentratedCleaner.Text = "Concentrated Cleaner"
        '
        'grdSuperConcentratedCleaner
        '
        Me.grdSuperConcentratedCleaner.AccessibleDescription = ""
        Me.grdSuperConcentratedCleaner.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdSuperConcentratedCleaner.BackColor = System.Drawing.Color.DimGray
        Me.grdSuperConcentratedCleaner.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdSuperConcentratedCleaner.Location = New System.Drawing.Point(262, 118)
        Me.grdSuperConcentratedCleaner.Name = "grdSuperConcentratedCleaner"
        Me.grdSuperConcentratedCleaner.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdSuperConcentratedCleaner_Sheet1})
        Me.grdSuperConcentratedCleaner.Size = New System.Drawing.Size(681, 580)
        Me.grdSuperConcentratedCleaner.TabIndex = 66
        Me.grdSuperConcentratedCleaner.TabStripInsertTab = False
        Me.grdSuperConcentratedCleaner.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdSuperConcentratedCleaner.Visible = False
        '
        'grdSuperConcentratedCleaner_Sheet1
        '
        Me.grdSuperConcentratedCleaner_Sheet1.Reset()
        Me.grdSuperConcentratedCleaner_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.grdSuperConcentratedCleaner_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grdSuperConcentratedCleaner_Sheet1.ColumnCount = 9
        Me.grdSuperConcentratedCleaner_Sheet1.RowCount = 23
        Me.grdSuperConcentratedCleaner_Sheet1.GrayAreaBackColor = System.Drawing.Color.DimGray
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.grdSuperConcentratedCleaner_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnFlexCartridge
        '
        Me.btnFlexCartridge.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnFlexCartridge.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnFlexCartridge.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFlexCartridge.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnFlexCartridge.Appearance.Options.UseBorderColor = True
        Me.btnFlexCartridge.Appearance.Options.UseFont = True
        Me.btnFlexCartridge.Appearance.Options.UseForeColor = True
        Me.btnFlexCartridge.Appearance.Options.UseTextOptions = True
        Me.btnFlexCartridge.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnFlexCartridge.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnFlexCartridge.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnFlexCartridge.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnFlexCartridge.Location = New System.Drawing.Point(15, 470)
        Me.btnFlexCartridge.Name = "btnFlexCartridge"
        Me.btnFlexCartridge.Size = New System.Drawing.Size(211, 88)
        Me.btnFlexCartridge.TabIndex = 67
        Me.btnFlexCartridge.Text = "Flex Cartridge Conditioner"
        '
        'btnSuperConcentratedCleaner
        '
        Me.btnSuperConcentratedCleaner.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSuperConcentratedCleaner.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSuperConcentratedCleaner.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSuperConcentratedCleaner.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSuperConcentratedCleaner.Appearance.Options.UseBorderColor = True
        Me.btnSuperConcentratedCleaner.Appearance.Options.UseFont = True
        Me.btnSuperConcentratedCleaner.Appearance.Options.UseForeColor = True
        Me.btnSuperConcentratedCleaner.Appearance.Options.UseTextOptions = True
        Me.btnSuperConcentratedCleaner.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSuperConcentratedCleaner.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSuperConcentratedCleaner.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSuperConcentratedCleaner.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSuperConcentratedCleaner.Location = New System.Drawing.Point(15, 354)
        Me.btnSuperConcentratedCleaner.Name = "btnSuperConcentratedCleaner"
        Me.btnSuperConcentratedCleaner.Size = New System.Drawing.Size(211, 88)
        Me.btnSuperConcentratedCleaner.TabIndex = 68
        Me.btnSuperConcentratedCleaner.Text = "Super Concentrated Cleaner"
        '
        'grdFlexCartridge
        '
        Me.grdFlexCartridge.AccessibleDescription = ""
        Me.grdFlexCartridge.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdFlexCartridge.BackColor = System.Drawing.Color.DimGray
        Me.grdFlexCartridge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdFlexCartridge.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdFlexCartridge.Location = New System.Drawing.Point(262, 118)
        Me.grdFlexCartridge.Name = "grdFlexCartridge"
        Me.grdFlexCartridge.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdFlexCartridge_Sheet1})
        Me.grdFlexCartridge.Size = New System.Drawing.Size(516, 559)
        Me.grdFlexCartridge.TabIndex = 69
        Me.grdFlexCartridge.TabStripInsertTab = False
        Me.grdFlexCartridge.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdFlexCartridge.Visible = False
        '
        'grdFlexCartridge_Sheet1
        '
        Me.grdFlexCartridge_Sheet1.Reset()
        Me.grdFlexCartridge_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.grdFlexCartridge_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grdFlexCartridge_Sheet1.ColumnCount = 9
        Me.grdFlexCartridge_Sheet1.RowCount = 23
        Me.grdFlexCartridge_Sheet1.GrayAreaBackColor = System.Drawing.Color.DimGray
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.grdFlexCartridge_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grdCloth
        '
        Me.grdCloth.AccessibleDescription = ""
        Me.grdCloth.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdCloth.BackColor = System.Drawing.Color.DimGray
        Me.grdCloth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grdCloth.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdCloth.Location = New System.Drawing.Point(263, 120)
        Me.grdCloth.Name = "grdCloth"
        Me.grdCloth.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdCloth_Sheet1})
        Me.grdCloth.Size = New System.Drawing.Size(542, 559)
        Me.grdCloth.TabIndex = 70
        Me.grdCloth.TabStripInsertTab = False
        Me.grdCloth.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdCloth.Visible = False
        '
        'grdCloth_Sheet1
        '
        Me.grdCloth_Sheet1.Reset()
        Me.grdCloth_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.grdCloth_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grdCloth_Sheet1.ColumnCount = 9
        Me.grdCloth_Sheet1.RowCount = 22
        Me.grdCloth_Sheet1.ColumnHeader.Visible = False
        Me.grdCloth_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.DimGray
        Me.grdCloth_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdCloth_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdCloth_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grdCloth_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdCloth_Sheet1.GrayAreaBackColor = System.Drawing.Color.DimGray
        Me.grdCloth_Sheet1.NullBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.grdCloth_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grdCloth_Sheet1.RowHeader.Visible = False
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.grdCloth_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnCloth
        '
        Me.btnCloth.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCloth.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnCloth.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloth.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCloth.Appearance.Options.UseBorderColor = True
        Me.btnCloth.Appearance.Options.UseFont = True
        Me.btnCloth.Appearance.Options.UseForeColor = True
        Me.btnCloth.Appearance.Options.UseTextOptions = True
        Me.btnCloth.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCloth.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnCloth.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCloth.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnCloth.Location = New System.Drawing.Point(15, 580)
        Me.btnCloth.Name = "btnCloth"
        Me.btnCloth.Size = New System.Drawing.Size(211, 88)
        Me.btnCloth.TabIndex = 71
        Me.btnCloth.Text = "Cloth"
        '
        'pProductCalculator
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.btnCloth)
        Me.Controls.Add(Me.grdCloth)
        Me.Controls.Add(Me.grdFlexCartridge)
        Me.Controls.Add(Me.btnSuperConcentratedCleaner)
        Me.Controls.Add(Me.btnFlexCartridge)
        Me.Controls.Add(Me.grdSuperConcentratedCleaner)
        Me.Controls.Add(Me.grdConcentratedCleaner)
        Me.Controls.Add(Me.grdConditioner)
        Me.Controls.Add(Me.btnConcentratedCleaner)
        Me.Controls.Add(Me.btnConditioner)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pProductCalculator"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.grdConditioner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdConditioner_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdConcentratedCleaner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdConcentratedCleaner_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSuperConcentratedCleaner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSuperConcentratedCleaner_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFlexCartridge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFlexCartridge_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCloth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCloth_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As ZaldeVio.Header
    Friend WithEvents grdConditioner As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdConditioner_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnConditioner As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grdConcentratedCleaner As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdConcentratedCleaner_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnConcentratedCleaner As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grdSuperConcentratedCleaner As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdSuperConcentratedCleaner_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnFlexCartridge As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSuperConcentratedCleaner As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grdFlexCartridge As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdFlexCartridge_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grdCloth As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdCloth_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnCloth As DevExpress.XtraEditors.LabelControl
End Class
