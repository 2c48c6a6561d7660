<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class WalkSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WalkSettings))
        Me.Header = New ZaldeVio.Header()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lblStandardSkipping = New ZaldeVio.MainPicLabel()
        Me.lblCustomSkipping = New ZaldeVio.MainPicLabel()
        Me.lblGlobalSkippingAdjustments = New ZaldeVio.MainPicLabel()
        Me.btnAdvancedAdjustments = New ZaldeVio.MainPicLabel()
        Me.lblConnection = New System.Windows.Forms.Label()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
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
        Me.Header.TabIndex = 62
        Me.Header.Title = "WALK SETTINGS"
        '
        'lblHelp
        '
        Me.lblHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(87, 522)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(822, 167)
        Me.lblHelp.TabIndex = 63
        Me.lblHelp.Text = "Label1"
        '
        'lblStandardSkipping
        '
        Me.lblStandardSkipping.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStandardSkipping.BackColor = System.Drawing.Color.Black
        Me.lblStandardSkipping.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblStandardSkipping.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStandardSkipping.ForeColor = System.Drawing.Color.White
        Me.lblStandardSkipping.Location = New System.Drawing.Point(42, 99)
        Me.lblStandardSkipping.Name = "lblStandardSkipping"
        Me.lblStandardSkipping.Padding = New System.Windows.Forms.Padding(3)
        Me.lblStandardSkipping.PanelBackColor = System.Drawing.Color.DimGray
        Me.lblStandardSkipping.Picture = Nothing
        Me.lblStandardSkipping.Size = New System.Drawing.Size(265, 115)
        Me.lblStandardSkipping.TabIndex = 65
        Me.lblStandardSkipping.Title = "Standard Skipping"
        Me.lblStandardSkipping.TitleForColor = System.Drawing.Color.White
        '
        'lblCustomSkipping
        '
        Me.lblCustomSkipping.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCustomSkipping.BackColor = System.Drawing.Color.Black
        Me.lblCustomSkipping.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblCustomSkipping.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomSkipping.ForeColor = System.Drawing.Color.White
        Me.lblCustomSkipping.Location = New System.Drawing.Point(369, 99)
        Me.lblCustomSkipping.Name = "lblCustomSkipping"
        Me.lblCustomSkipping.Padding = New System.Windows.Forms.Padding(3)
        Me.lblCustomSkipping.PanelBackColor = System.Drawing.Color.DimGray
        Me.lblCustomSkipping.Picture = Nothing
        Me.lblCustomSkipping.Size = New System.Drawing.Size(265, 115)
        Me.lblCustomSkipping.TabIndex = 66
        Me.lblCustomSkipping.Title = "Custom Skipping"
        Me.lblCustomSkipping.TitleForColor = System.Drawing.Color.White
        '
        'lblGlobalSkippingAdjustments
        '
        Me.lblGlobalSkippingAdjustments.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblGlobalSkippingAdjustments.BackColor = System.Drawing.Color.Black
        Me.lblGlobalSkippingAdjustments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblGlobalSkippingAdjustments.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGlobalSkippingAdjustments.ForeColor = System.Drawing.Color.White
        Me.lblGlobalSkippingAdjustments.Location = New System.Drawing.Point(678, 99)
        Me.lblGlobalSkippingAdjustments.Name = "lblGlobalSkippingAdjustments"
        Me.lblGlobalSkippingAdjustments.Padding = New System.Windows.Forms.Padding(3)
        Me.lblGlobalSkippingAdjustments.PanelBackColor = System.Drawing.Color.DimGray
        Me.lblGlobalSkippingAdjustments.Picture = Nothing
        Me.lblGlobalSkippingAdjustments.Size = New System.Drawing.Size(265, 115)
        Me.lblGlobalSkippingAdjustments.TabIndex = 67
        Me.lblGlobalSkippingAdjustments.Title = "Global Skipping"
        Me.lblGlobalSkippingAdjustments.TitleForColor = System.Drawing.Color.White
        '
        'btnAdvancedAdjustments
        '
        Me.btnAdvancedAdjustments.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAdvancedAdjustments.BackColor = System.Drawing.Color.Black
        Me.btnAdvancedAdjustments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdvancedAdjustments.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdvancedAdjustments.ForeColor = System.Drawing.Color.White
        Me.btnAdvancedAdjustments.Location = New System.Drawing.Point(369, 298)
        Me.btnAdvancedAdjustments.Name = "btnAdvancedAdjustments"
        Me.btnAdvancedAdjustments.Padding = New System.Windows.Forms.Padding(3)
        Me.btnAdvancedAdjustments.PanelBackColor = System.Drawing.Color.DimGray
        Me.btnAdvancedAdjustments.Picture = Nothing
        Me.btnAdvancedAdjustments.Size = New System.Drawing.Size(265, 115)
        Me.btnAdvancedAdjustments.TabIndex = 68
        Me.btnAdvancedAdjustments.Title = "Super Advanced Skipping"
        Me.btnAdvancedAdjustments.TitleForColor = System.Drawing.Color.White
        '
        'lblConnection
        '
        Me.lblConnection.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblConnection.AutoSize = True
        Me.lblConnection.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblConnection.ForeColor = System.Drawing.Color.White
        Me.lblConnection.Location = New System.Drawing.Point(87, 37)
        Me.lblConnection.Name = "lblConnection"
        Me.lblConnection.Size = New System.Drawing.Size(638, 30)
        Me.lblConnection.TabIndex = 69
        Me.lblConnection.Text = "All of these screens require a live connection to the  lane machine"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblStandardSkipping)
        Me.C1Sizer1.Controls.Add(Me.lblConnection)
        Me.C1Sizer1.Controls.Add(Me.lblHelp)
        Me.C1Sizer1.Controls.Add(Me.btnAdvancedAdjustments)
        Me.C1Sizer1.Controls.Add(Me.lblCustomSkipping)
        Me.C1Sizer1.Controls.Add(Me.lblGlobalSkippingAdjustments)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 39)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 729)
        Me.C1Sizer1.TabIndex = 70
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'WalkSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.Name = "WalkSettings"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.C1Sizer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Header As ZaldeVio.Header
    Friend WithEvents lblHelp As Label
    Friend WithEvents lblStandardSkipping As MainPicLabel
    Friend WithEvents lblCustomSkipping As MainPicLabel
    Friend WithEvents lblGlobalSkippingAdjustments As MainPicLabel
    Friend WithEvents btnAdvancedAdjustments As MainPicLabel
    Friend WithEvents lblConnection As Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
End Class
