<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class IncDecInteger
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
        Me.btnMinus1 = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnPlus10 = New System.Windows.Forms.Button()
        Me.btnPlus1 = New System.Windows.Forms.Button()
        Me.btnMinus10 = New System.Windows.Forms.Button()
        Me.btnCheckComPort = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnMinus1
        '
        Me.btnMinus1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus1.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus1.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Location = New System.Drawing.Point(27, 52)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(89, 69)
        Me.btnMinus1.TabIndex = 0
        Me.btnMinus1.Text = "-1"
        Me.btnMinus1.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(452, 30)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Set Value"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnCheckComPort)
        Me.Panel1.Controls.Add(Me.lblNumber)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnPlus10)
        Me.Panel1.Controls.Add(Me.btnPlus1)
        Me.Panel1.Controls.Add(Me.btnMinus10)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.btnMinus1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(462, 282)
        Me.Panel1.TabIndex = 2
        '
        'lblNumber
        '
        Me.lblNumber.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.ForeColor = System.Drawing.Color.White
        Me.lblNumber.Location = New System.Drawing.Point(187, 214)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(71, 54)
        Me.lblNumber.TabIndex = 7
        Me.lblNumber.Text = "1"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(329, 214)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 54)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "CANCEL"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(27, 214)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 54)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnPlus10
        '
        Me.btnPlus10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus10.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus10.ForeColor = System.Drawing.Color.White
        Me.btnPlus10.Location = New System.Drawing.Point(344, 52)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(89, 69)
        Me.btnPlus10.TabIndex = 4
        Me.btnPlus10.Text = "+10"
        Me.btnPlus10.UseVisualStyleBackColor = True
        '
        'btnPlus1
        '
        Me.btnPlus1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus1.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus1.ForeColor = System.Drawing.Color.White
        Me.btnPlus1.Location = New System.Drawing.Point(249, 52)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(89, 69)
        Me.btnPlus1.TabIndex = 3
        Me.btnPlus1.Text = "+1"
        Me.btnPlus1.UseVisualStyleBackColor = True
        '
        'btnMinus10
        '
        Me.btnMinus10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus10.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus10.ForeColor = System.Drawing.Color.White
        Me.btnMinus10.Location = New System.Drawing.Point(122, 52)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(89, 69)
        Me.btnMinus10.TabIndex = 2
        Me.btnMinus10.Text = "-10"
        Me.btnMinus10.UseVisualStyleBackColor = True
        '
        'btnCheckComPort
        '
        Me.btnCheckComPort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckComPort.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckComPort.ForeColor = System.Drawing.Color.White
        Me.btnCheckComPort.Location = New System.Drawing.Point(136, 140)
        Me.btnCheckComPort.Name = "btnCheckComPort"
        Me.btnCheckComPort.Size = New System.Drawing.Size(191, 54)
        Me.btnCheckComPort.TabIndex = 8
        Me.btnCheckComPort.Text = "Check Com Port"
        Me.btnCheckComPort.UseVisualStyleBackColor = True
        Me.btnCheckComPort.Visible = False
        '
        'IncDecInteger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(472, 292)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "IncDecInteger"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ReadSendPattern"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnMinus1 As Button
    Friend WithEvents lblTitle As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblNumber As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents btnPlus10 As Button
    Friend WithEvents btnPlus1 As Button
    Friend WithEvents btnMinus10 As Button
    Friend WithEvents btnCheckComPort As Button
End Class
