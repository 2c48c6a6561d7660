<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FileMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileMenu))
        Me.lblPattern = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtName = New DevExpress.XtraEditors.TextEdit()
        Me.lblEditName = New System.Windows.Forms.Label()
        Me.btnDelete = New DevExpress.XtraEditors.LabelControl()
        Me.btnSaveAs = New DevExpress.XtraEditors.LabelControl()
        Me.btnSave = New DevExpress.XtraEditors.LabelControl()
        Me.btnOpen = New DevExpress.XtraEditors.LabelControl()
        Me.btnNew = New DevExpress.XtraEditors.LabelControl()
        Me.Panel1.SuspendLayout()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPattern
        '
        Me.lblPattern.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPattern.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPattern.ForeColor = System.Drawing.Color.White
        Me.lblPattern.Location = New System.Drawing.Point(5, 5)
        Me.lblPattern.Name = "lblPattern"
        Me.lblPattern.Size = New System.Drawing.Size(275, 38)
        Me.lblPattern.TabIndex = 1
        Me.lblPattern.Text = "File Menu"
        Me.lblPattern.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Controls.Add(Me.lblEditName)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnSaveAs)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnOpen)
        Me.Panel1.Controls.Add(Me.btnNew)
        Me.Panel1.Controls.Add(Me.lblPattern)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(285, 350)
        Me.Panel1.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BackgroundImage = My.Resources.Resources.Cancel
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(255, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(25, 22)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(9, 60)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtName.Properties.Appearance.Options.UseForeColor = True
        Me.txtName.Size = New System.Drawing.Size(267, 20)
        Me.txtName.TabIndex = 90
        '
        'lblEditName
        '
        Me.lblEditName.AutoSize = True
        Me.lblEditName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEditName.ForeColor = System.Drawing.Color.White
        Me.lblEditName.Location = New System.Drawing.Point(65, 40)
        Me.lblEditName.Name = "lblEditName"
        Me.lblEditName.Size = New System.Drawing.Size(133, 17)
        Me.lblEditName.TabIndex = 89
        Me.lblEditName.Text = "EDIT PATTERN NAME"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Appearance.Image = CType(resources.GetObject("btnDelete.Appearance.Image"), System.Drawing.Image)
        Me.btnDelete.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnDelete.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnDelete.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnDelete.Location = New System.Drawing.Point(76, 309)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(122, 32)
        Me.btnDelete.TabIndex = 88
        Me.btnDelete.Text = "DELETE"
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSaveAs.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAs.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSaveAs.Appearance.Image = CType(resources.GetObject("btnSaveAs.Appearance.Image"), System.Drawing.Image)
        Me.btnSaveAs.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveAs.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnSaveAs.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSaveAs.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnSaveAs.Location = New System.Drawing.Point(76, 253)
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.Size = New System.Drawing.Size(128, 37)
        Me.btnSaveAs.TabIndex = 87
        Me.btnSaveAs.Text = "SAVE AS"
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSave.Appearance.Image = CType(resources.GetObject("btnSave.Appearance.Image"), System.Drawing.Image)
        Me.btnSave.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnSave.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSave.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnSave.Location = New System.Drawing.Point(76, 201)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(108, 33)
        Me.btnSave.TabIndex = 86
        Me.btnSave.Text = "SAVE"
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOpen.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOpen.Appearance.Image = CType(resources.GetObject("btnOpen.Appearance.Image"), System.Drawing.Image)
        Me.btnOpen.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpen.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnOpen.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOpen.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnOpen.Location = New System.Drawing.Point(76, 144)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(174, 38)
        Me.btnOpen.TabIndex = 85
        Me.btnOpen.Text = "OPEN PATTERN"
        '
        'btnNew
        '
        Me.btnNew.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNew.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnNew.Appearance.Image = CType(resources.GetObject("btnNew.Appearance.Image"), System.Drawing.Image)
        Me.btnNew.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnNew.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnNew.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnNew.Location = New System.Drawing.Point(76, 86)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(131, 39)
        Me.btnNew.TabIndex = 84
        Me.btnNew.Text = "NEW"
        '
        'FileMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(295, 360)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FileMenu"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pattern List"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblPattern As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblEditName As System.Windows.Forms.Label
    Friend WithEvents btnDelete As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSaveAs As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOpen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnNew As DevExpress.XtraEditors.LabelControl
End Class
