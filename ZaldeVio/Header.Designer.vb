<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Header
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblGoTo = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pictureBoxBack = New System.Windows.Forms.PictureBox()
        Me.MinimizeBox = New System.Windows.Forms.PictureBox()
        Me.MaximizeBox = New System.Windows.Forms.PictureBox()
        Me.ExitBox = New System.Windows.Forms.PictureBox()
        CType(Me.pictureBoxBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinimizeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaximizeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExitBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblGoTo
        '
        Me.lblGoTo.AutoSize = True
        Me.lblGoTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblGoTo.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblGoTo.Font = New System.Drawing.Font("Segoe UI", 22.0!)
        Me.lblGoTo.ForeColor = System.Drawing.Color.White
        Me.lblGoTo.Location = New System.Drawing.Point(40, 0)
        Me.lblGoTo.Name = "lblGoTo"
        Me.lblGoTo.Size = New System.Drawing.Size(96, 41)
        Me.lblGoTo.TabIndex = 26
        Me.lblGoTo.Text = "Go To"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 22.0!)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(1022, 39)
        Me.lblTitle.TabIndex = 27
        Me.lblTitle.Text = "ZALDEVIO"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pictureBoxBack
        '
        Me.pictureBoxBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pictureBoxBack.BackgroundImage = Global.ZaldeVio.My.Resources.Resources.Previous
        Me.pictureBoxBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pictureBoxBack.Dock = System.Windows.Forms.DockStyle.Left
        Me.pictureBoxBack.Location = New System.Drawing.Point(0, 0)
        Me.pictureBoxBack.Margin = New System.Windows.Forms.Padding(0)
        Me.pictureBoxBack.Name = "pictureBoxBack"
        Me.pictureBoxBack.Size = New System.Drawing.Size(40, 39)
        Me.pictureBoxBack.TabIndex = 25
        Me.pictureBoxBack.TabStop = False
        '
        'MinimizeBox
        '
        Me.MinimizeBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MinimizeBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MinimizeBox.BackgroundImage = Global.ZaldeVio.My.Resources.Resources.minimize
        Me.MinimizeBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MinimizeBox.Location = New System.Drawing.Point(875, 0)
        Me.MinimizeBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MinimizeBox.Name = "MinimizeBox"
        Me.MinimizeBox.Size = New System.Drawing.Size(39, 39)
        Me.MinimizeBox.TabIndex = 24
        Me.MinimizeBox.TabStop = False
        '
        'MaximizeBox
        '
        Me.MaximizeBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaximizeBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MaximizeBox.BackgroundImage = Global.ZaldeVio.My.Resources.Resources.restore
        Me.MaximizeBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MaximizeBox.Location = New System.Drawing.Point(927, 0)
        Me.MaximizeBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MaximizeBox.Name = "MaximizeBox"
        Me.MaximizeBox.Size = New System.Drawing.Size(39, 39)
        Me.MaximizeBox.TabIndex = 23
        Me.MaximizeBox.TabStop = False
        '
        'ExitBox
        '
        Me.ExitBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ExitBox.BackgroundImage = Global.ZaldeVio.My.Resources.Resources.Close
        Me.ExitBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ExitBox.Location = New System.Drawing.Point(979, 0)
        Me.ExitBox.Margin = New System.Windows.Forms.Padding(0)
        Me.ExitBox.Name = "ExitBox"
        Me.ExitBox.Size = New System.Drawing.Size(39, 39)
        Me.ExitBox.TabIndex = 22
        Me.ExitBox.TabStop = False
        '
        'Header
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.Controls.Add(Me.lblGoTo)
        Me.Controls.Add(Me.pictureBoxBack)
        Me.Controls.Add(Me.MinimizeBox)
        Me.Controls.Add(Me.MaximizeBox)
        Me.Controls.Add(Me.ExitBox)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Name = "Header"
        Me.Size = New System.Drawing.Size(1022, 39)
        CType(Me.pictureBoxBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinimizeBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaximizeBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExitBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents MinimizeBox As System.Windows.Forms.PictureBox
    Private WithEvents MaximizeBox As System.Windows.Forms.PictureBox
    Private WithEvents ExitBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblGoTo As Label
    Private WithEvents pictureBoxBack As PictureBox
    Private WithEvents lblTitle As Label
End Class
