<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SystemSettings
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
          Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SystemSettings))
          Me.Header = New ZaldeVio.Header()
          Me.grdSettings = New FarPoint.Win.Spread.FpSpread()
          Me.grdSettings_Sheet1 = New FarPoint.Win.Spread.SheetView()
          Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
          Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
          Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
          Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
          Me.btnRead = New System.Windows.Forms.Button()
          Me.btnSend = New System.Windows.Forms.Button()
          Me.lblAdjust = New System.Windows.Forms.Label()
          Me.lblSelected = New System.Windows.Forms.Label()
          Me.Label1 = New System.Windows.Forms.Label()
          Me.Label2 = New System.Windows.Forms.Label()
          Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
          CType(Me.grdSettings, System.ComponentModel.ISupportInitialize).BeginInit()
          CType(Me.grdSettings_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
          Me.Header.TabIndex = 63
          Me.Header.Title = "SYSTEM SETTINGS"
          '
          'grdSettings
          '
          Me.grdSettings.AccessibleDescription = ""
          Me.grdSettings.Anchor = System.Windows.Forms.AnchorStyles.None
          Me.grdSettings.BorderStyle = System.Windows.Forms.BorderStyle.None
          Me.grdSettings.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
          Me.grdSettings.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
          Me.grdSettings.Location = New System.Drawing.Point(79, 160)
          Me.grdSettings.Name = "grdSettings"
          Me.grdSettings.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdSettings_Sheet1})
          Me.grdSettings.Size = New System.Drawing.Size(485, 342)
          Me.grdSettings.TabIndex = 234
          Me.grdSettings.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
          Me.grdSettings.VerticalScrollBarWidth = 30
          '
          'grdSettings_Sheet1
          '
          Me.grdSettings_Sheet1.Reset()
          Me.grdSettings_Sheet1.SheetName = "Sheet1"
          '  Formulas and custom names must be loaded with R1C1 reference style
          Me.grdSettings_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
          Me.grdSettings_Sheet1.ColumnCount = 6
          Me.grdSettings_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
          Me.grdSettings_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
          Me.grdSettings_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
          Me.grdSettings_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
          Me.grdSettings_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
          Me.grdSettings_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
          Me.grdSettings_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
          Me.grdSettings_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
          Me.grdSettings_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
          Me.grdSettings_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
          Me.grdSettings_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
          Me.grdSettings_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
          Me.grdSettings_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
          Me.grdSettings_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
          Me.grdSettings_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
          Me.grdSettings_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
          Me.grdSettings_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
          Me.grdSettings_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
          Me.grdSettings_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
          Me.grdSettings_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
          Me.grdSettings_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
          Me.grdSettings_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
          Me.grdSettings_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
          Me.grdSettings_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
          Me.grdSettings_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
          Me.grdSettings_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
          Me.grdSettings_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
          Me.grdSettings_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
          Me.grdSettings_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
          Me.grdSettings_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
          Me.grdSettings_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
          Me.grdSettings_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
          Me.grdSettings_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
          Me.grdSettings_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
          Me.grdSettings_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
          Me.grdSettings_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.SelectionBackColor = System.Drawing.Color.LightYellow
          Me.grdSettings_Sheet1.SelectionForeColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
          Me.grdSettings_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
          Me.grdSettings_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
          Me.grdSettings_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
          Me.grdSettings_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
          Me.grdSettings_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
          Me.grdSettings_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
          Me.grdSettings_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
          Me.grdSettings_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
          Me.grdSettings_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
          Me.grdSettings_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
          Me.grdSettings_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
          Me.btnPlus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
          Me.btnPlus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
          Me.btnPlus10.Location = New System.Drawing.Point(290, 641)
          Me.btnPlus10.Name = "btnPlus10"
          Me.btnPlus10.Size = New System.Drawing.Size(69, 45)
          Me.btnPlus10.TabIndex = 238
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
          Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
          Me.btnPlus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
          Me.btnPlus1.Location = New System.Drawing.Point(218, 641)
          Me.btnPlus1.Name = "btnPlus1"
          Me.btnPlus1.Size = New System.Drawing.Size(68, 45)
          Me.btnPlus1.TabIndex = 237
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
          Me.btnMinus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
          Me.btnMinus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
          Me.btnMinus10.Location = New System.Drawing.Point(127, 641)
          Me.btnMinus10.Name = "btnMinus10"
          Me.btnMinus10.Size = New System.Drawing.Size(70, 45)
          Me.btnMinus10.TabIndex = 236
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
          Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
          Me.btnMinus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
          Me.btnMinus1.Location = New System.Drawing.Point(380, 641)
          Me.btnMinus1.Name = "btnMinus1"
          Me.btnMinus1.Size = New System.Drawing.Size(69, 45)
          Me.btnMinus1.TabIndex = 235
          Me.btnMinus1.Text = "-1"
          '
          'btnRead
          '
          Me.btnRead.Anchor = System.Windows.Forms.AnchorStyles.None
          Me.btnRead.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
          Me.btnRead.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
          Me.btnRead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
          Me.btnRead.DialogResult = System.Windows.Forms.DialogResult.Yes
          Me.btnRead.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
          Me.btnRead.ForeColor = System.Drawing.Color.White
          Me.btnRead.Location = New System.Drawing.Point(602, 361)
          Me.btnRead.Name = "btnRead"
          Me.btnRead.Size = New System.Drawing.Size(197, 62)
          Me.btnRead.TabIndex = 239
          Me.btnRead.Text = "Read Settings"
          Me.btnRead.UseVisualStyleBackColor = False
          '
          'btnSend
          '
          Me.btnSend.Anchor = System.Windows.Forms.AnchorStyles.None
          Me.btnSend.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
          Me.btnSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
          Me.btnSend.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
          Me.btnSend.DialogResult = System.Windows.Forms.DialogResult.Yes
          Me.btnSend.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
          Me.btnSend.ForeColor = System.Drawing.Color.White
          Me.btnSend.Location = New System.Drawing.Point(803, 361)
          Me.btnSend.Name = "btnSend"
          Me.btnSend.Size = New System.Drawing.Size(178, 62)
          Me.btnSend.TabIndex = 240
          Me.btnSend.Text = "Send Settings"
          Me.btnSend.UseVisualStyleBackColor = False
          '
          'lblAdjust
          '
          Me.lblAdjust.Anchor = System.Windows.Forms.AnchorStyles.None
          Me.lblAdjust.BackColor = System.Drawing.Color.Transparent
          Me.lblAdjust.Font = New System.Drawing.Font("Segoe UI Semibold", 16.0!, System.Drawing.FontStyle.Bold)
          Me.lblAdjust.ForeColor = System.Drawing.Color.White
          Me.lblAdjust.Location = New System.Drawing.Point(19, 576)
          Me.lblAdjust.Name = "lblAdjust"
          Me.lblAdjust.Size = New System.Drawing.Size(382, 52)
          Me.lblAdjust.TabIndex = 241
          Me.lblAdjust.Text = "Adjust Selected Setting"
          Me.lblAdjust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
          '
          'lblSelected
          '
          Me.lblSelected.Anchor = System.Windows.Forms.AnchorStyles.None
          Me.lblSelected.BackColor = System.Drawing.Color.Transparent
          Me.lblSelected.Font = New System.Drawing.Font("Segoe UI Semibold", 16.0!, System.Drawing.FontStyle.Bold)
          Me.lblSelected.ForeColor = System.Drawing.Color.White
          Me.lblSelected.Location = New System.Drawing.Point(19, 519)
          Me.lblSelected.Name = "lblSelected"
          Me.lblSelected.Size = New System.Drawing.Size(485, 45)
          Me.lblSelected.TabIndex = 242
          Me.lblSelected.Text = "Selected Setting"
          Me.lblSelected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
          '
          'Label1
          '
          Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
          Me.Label1.BackColor = System.Drawing.Color.Transparent
          Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 16.0!, System.Drawing.FontStyle.Bold)
          Me.Label1.ForeColor = System.Drawing.Color.White
          Me.Label1.Location = New System.Drawing.Point(616, 117)
          Me.Label1.Name = "Label1"
          Me.Label1.Size = New System.Drawing.Size(382, 79)
          Me.Label1.TabIndex = 243
          Me.Label1.Text = "This Screen requires a live connection to lane machine"
          Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
          '
          'Label2
          '
          Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
          Me.Label2.BackColor = System.Drawing.Color.Transparent
          Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 16.0!, System.Drawing.FontStyle.Bold)
          Me.Label2.ForeColor = System.Drawing.Color.White
          Me.Label2.Location = New System.Drawing.Point(79, 53)
          Me.Label2.Name = "Label2"
          Me.Label2.Size = New System.Drawing.Size(425, 60)
          Me.Label2.TabIndex = 244
          Me.Label2.Text = "Default Settings Load On Form Open"
          Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
          '
          'C1Sizer1
          '
          Me.C1Sizer1.Controls.Add(Me.btnRead)
          Me.C1Sizer1.Controls.Add(Me.Label2)
          Me.C1Sizer1.Controls.Add(Me.grdSettings)
          Me.C1Sizer1.Controls.Add(Me.Label1)
          Me.C1Sizer1.Controls.Add(Me.btnMinus1)
          Me.C1Sizer1.Controls.Add(Me.lblSelected)
          Me.C1Sizer1.Controls.Add(Me.btnMinus10)
          Me.C1Sizer1.Controls.Add(Me.lblAdjust)
          Me.C1Sizer1.Controls.Add(Me.btnPlus1)
          Me.C1Sizer1.Controls.Add(Me.btnSend)
          Me.C1Sizer1.Controls.Add(Me.btnPlus10)
          Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
          Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
          Me.C1Sizer1.Location = New System.Drawing.Point(0, 39)
          Me.C1Sizer1.Name = "C1Sizer1"
          Me.C1Sizer1.Size = New System.Drawing.Size(1024, 729)
          Me.C1Sizer1.TabIndex = 245
          Me.C1Sizer1.Text = "C1Sizer1"
          '
          'SystemSettings
          '
          Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
          Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
          Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
          Me.Controls.Add(Me.C1Sizer1)
          Me.Controls.Add(Me.Header)
          Me.Name = "SystemSettings"
          Me.Size = New System.Drawing.Size(1024, 768)
          CType(Me.grdSettings, System.ComponentModel.ISupportInitialize).EndInit()
          CType(Me.grdSettings_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
          CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
          Me.C1Sizer1.ResumeLayout(False)
          Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As Header
      Friend WithEvents grdSettings As FarPoint.Win.Spread.FpSpread
      Friend WithEvents grdSettings_Sheet1 As FarPoint.Win.Spread.SheetView
      Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
      Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
      Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
      Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
      Friend WithEvents btnRead As System.Windows.Forms.Button
      Friend WithEvents btnSend As System.Windows.Forms.Button
      Friend WithEvents lblAdjust As System.Windows.Forms.Label
      Friend WithEvents lblSelected As System.Windows.Forms.Label
      Friend WithEvents Label1 As System.Windows.Forms.Label
      Friend WithEvents Label2 As System.Windows.Forms.Label
      Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
End Class
