<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReadSendPattern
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
        Me.btnMinus1 = New System.Windows.Forms.Button()
        Me.lblReadWrite = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblPatternNumber = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnReadWrite = New System.Windows.Forms.Button()
        Me.btnPlus10 = New System.Windows.Forms.Button()
        Me.btnPlus1 = New System.Windows.Forms.Button()
        Me.btnMinus10 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnMinus1
        '
        Me.btnMinus1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus1.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus1.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Location = New System.Drawing.Point(27, 74)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(89, 69)
        Me.btnMinus1.TabIndex = 0
        Me.btnMinus1.Text = "-1"
        Me.btnMinus1.UseVisualStyleBackColor = True
        '
        'lblReadWrite
        '
        Me.lblReadWrite.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblReadWrite.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReadWrite.ForeColor = System.Drawing.Color.White
        Me.lblReadWrite.Location = New System.Drawing.Point(5, 5)
        Me.lblReadWrite.Name = "lblReadWrite"
        Me.lblReadWrite.Size = New System.Drawing.Size(452, 30)
        Me.lblReadWrite.TabIndex = 1
        Me.lblReadWrite.Text = "Read From Pattern"
        Me.lblReadWrite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblPatternNumber)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnReadWrite)
        Me.Panel1.Controls.Add(Me.btnPlus10)
        Me.Panel1.Controls.Add(Me.btnPlus1)
        Me.Panel1.Controls.Add(Me.btnMinus10)
        Me.Panel1.Controls.Add(Me.lblReadWrite)
        Me.Panel1.Controls.Add(Me.btnMinus1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(462, 262)
        Me.Panel1.TabIndex = 2
        '
        'lblPatternNumber
        '
        Me.lblPatternNumber.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatternNumber.ForeColor = System.Drawing.Color.White
        Me.lblPatternNumber.Location = New System.Drawing.Point(187, 200)
        Me.lblPatternNumber.Name = "lblPatternNumber"
        Me.lblPatternNumber.Size = New System.Drawing.Size(71, 54)
        Me.lblPatternNumber.TabIndex = 7
        Me.lblPatternNumber.Text = "1"
        Me.lblPatternNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(329, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 54)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "CANCEL"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnReadWrite
        '
        Me.btnReadWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReadWrite.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadWrite.ForeColor = System.Drawing.Color.White
        Me.btnReadWrite.Location = New System.Drawing.Point(27, 200)
        Me.btnReadWrite.Name = "btnReadWrite"
        Me.btnReadWrite.Size = New System.Drawing.Size(104, 54)
        Me.btnReadWrite.TabIndex = 5
        Me.btnReadWrite.Text = "READ"
        Me.btnReadWrite.UseVisualStyleBackColor = True
        '
        'btnPlus10
        '
        Me.btnPlus10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus10.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus10.ForeColor = System.Drawing.Color.White
        Me.btnPlus10.Location = New System.Drawing.Point(344, 74)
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
        Me.btnPlus1.Location = New System.Drawing.Point(249, 74)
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
        Me.btnMinus10.Location = New System.Drawing.Point(122, 74)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(89, 69)
        Me.btnMinus10.TabIndex = 2
        Me.btnMinus10.Text = "-10"
        Me.btnMinus10.UseVisualStyleBackColor = True
        '
        'ReadSendPattern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(472, 272)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ReadSendPattern"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ReadSendPattern"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMinus1 As System.Windows.Forms.Button
    Friend WithEvents lblReadWrite As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPatternNumber As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnReadWrite As System.Windows.Forms.Button
    Friend WithEvents btnPlus10 As System.Windows.Forms.Button
    Friend WithEvents btnPlus1 As System.Windows.Forms.Button
    Friend WithEvents btnMinus10 As System.Windows.Forms.Button
End Class
