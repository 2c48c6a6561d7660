<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Set_IP_Address
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.Title = New System.Windows.Forms.Label()
        Me.CloseBox = New System.Windows.Forms.PictureBox()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.btnSetIPAddress = New System.Windows.Forms.Button()
        Me.btnScan = New System.Windows.Forms.Button()
        Me.lblIPLabel = New System.Windows.Forms.Label()
        Me.lstIP = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Title.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.White
        Me.Title.Location = New System.Drawing.Point(0, 0)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(574, 41)
        Me.Title.TabIndex = 9
        Me.Title.Text = "Set IP Address"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CloseBox
        '
        Me.CloseBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseBox.BackColor = System.Drawing.Color.Transparent
        Me.CloseBox.BackgroundImage = Global.ZaldeVio.My.Resources.Resources.Cancel
        Me.CloseBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CloseBox.Location = New System.Drawing.Point(542, 0)
        Me.CloseBox.Name = "CloseBox"
        Me.CloseBox.Size = New System.Drawing.Size(32, 32)
        Me.CloseBox.TabIndex = 10
        Me.CloseBox.TabStop = False
        '
        'lblIP
        '
        Me.lblIP.BackColor = System.Drawing.Color.White
        Me.lblIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIP.ForeColor = System.Drawing.Color.Crimson
        Me.lblIP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblIP.Location = New System.Drawing.Point(10, 300)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(191, 31)
        Me.lblIP.TabIndex = 23
        Me.lblIP.Text = "Not Set"
        Me.lblIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(23, 206)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(155, 20)
        Me.txtIP.TabIndex = 22
        '
        'btnSetIPAddress
        '
        Me.btnSetIPAddress.BackColor = System.Drawing.Color.Transparent
        Me.btnSetIPAddress.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSetIPAddress.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSetIPAddress.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetIPAddress.ForeColor = System.Drawing.Color.White
        Me.btnSetIPAddress.Location = New System.Drawing.Point(32, 243)
        Me.btnSetIPAddress.Name = "btnSetIPAddress"
        Me.btnSetIPAddress.Size = New System.Drawing.Size(146, 38)
        Me.btnSetIPAddress.TabIndex = 21
        Me.btnSetIPAddress.Text = "Set IP Address"
        Me.btnSetIPAddress.UseVisualStyleBackColor = False
        '
        'btnScan
        '
        Me.btnScan.BackColor = System.Drawing.Color.Transparent
        Me.btnScan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnScan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnScan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScan.ForeColor = System.Drawing.Color.White
        Me.btnScan.Location = New System.Drawing.Point(20, 60)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(146, 38)
        Me.btnScan.TabIndex = 24
        Me.btnScan.Text = "Scan For IP Address"
        Me.btnScan.UseVisualStyleBackColor = False
        '
        'lblIPLabel
        '
        Me.lblIPLabel.AutoSize = True
        Me.lblIPLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPLabel.ForeColor = System.Drawing.Color.White
        Me.lblIPLabel.Location = New System.Drawing.Point(19, 182)
        Me.lblIPLabel.Name = "lblIPLabel"
        Me.lblIPLabel.Size = New System.Drawing.Size(219, 17)
        Me.lblIPLabel.TabIndex = 25
        Me.lblIPLabel.Text = "Enter IP Address Manually if needed"
        '
        'lstIP
        '
        Me.lstIP.FormattingEnabled = True
        Me.lstIP.Location = New System.Drawing.Point(284, 184)
        Me.lstIP.Name = "lstIP"
        Me.lstIP.Size = New System.Drawing.Size(234, 147)
        Me.lstIP.TabIndex = 26
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(280, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 38)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Click on IP Address Then            Click Set IP Address"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(280, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(210, 50)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Computer must be on the same wirelsess network as the Adapter"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(12, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(210, 28)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Scan will take a few seconds"
        '
        'Set_IP_Address
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(574, 343)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstIP)
        Me.Controls.Add(Me.lblIPLabel)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.lblIP)
        Me.Controls.Add(Me.txtIP)
        Me.Controls.Add(Me.btnSetIPAddress)
        Me.Controls.Add(Me.CloseBox)
        Me.Controls.Add(Me.Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Set_IP_Address"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set_IP_Address"
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Title As Label
    Friend WithEvents CloseBox As PictureBox
    Friend WithEvents lblIP As Label
    Friend WithEvents txtIP As TextBox
    Friend WithEvents btnSetIPAddress As Button
    Friend WithEvents btnScan As Button
    Friend WithEvents lblIPLabel As Label
    Friend WithEvents lstIP As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
End Class
