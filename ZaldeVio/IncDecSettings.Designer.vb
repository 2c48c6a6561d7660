<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IncDecSettings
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
        Me.lblItem = New System.Windows.Forms.Label()
        Me.btnOK = New DevExpress.XtraEditors.LabelControl()
        Me.btnCancel = New DevExpress.XtraEditors.LabelControl()
        Me.lblCurValue = New System.Windows.Forms.Label()
        Me.btnPlus10 = New System.Windows.Forms.Button()
        Me.btnMinus10 = New System.Windows.Forms.Button()
        Me.btnPlus1 = New System.Windows.Forms.Button()
        Me.btnMinus1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblItem
        '
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblItem.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.Color.White
        Me.lblItem.Location = New System.Drawing.Point(5, 5)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(410, 52)
        Me.lblItem.TabIndex = 14
        Me.lblItem.Text = "Item To Edit"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOK.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOK.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnOK.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOK.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnOK.Location = New System.Drawing.Point(60, 251)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(118, 61)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCancel.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnCancel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCancel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnCancel.Location = New System.Drawing.Point(229, 251)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(118, 61)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "CANCEL"
        '
        'lblCurValue
        '
        Me.lblCurValue.AutoSize = True
        Me.lblCurValue.BackColor = System.Drawing.Color.Transparent
        Me.lblCurValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurValue.ForeColor = System.Drawing.Color.White
        Me.lblCurValue.Location = New System.Drawing.Point(191, 68)
        Me.lblCurValue.Name = "lblCurValue"
        Me.lblCurValue.Size = New System.Drawing.Size(35, 37)
        Me.lblCurValue.TabIndex = 18
        Me.lblCurValue.Text = "0"
        '
        'btnPlus10
        '
        Me.btnPlus10.BackColor = System.Drawing.Color.DimGray
        Me.btnPlus10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus10.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus10.ForeColor = System.Drawing.Color.White
        Me.btnPlus10.Location = New System.Drawing.Point(205, 180)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(88, 55)
        Me.btnPlus10.TabIndex = 22
        Me.btnPlus10.Text = "+10"
        Me.btnPlus10.UseVisualStyleBackColor = False
        '
        'btnMinus10
        '
        Me.btnMinus10.BackColor = System.Drawing.Color.DimGray
        Me.btnMinus10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus10.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus10.ForeColor = System.Drawing.Color.White
        Me.btnMinus10.Location = New System.Drawing.Point(112, 180)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(88, 55)
        Me.btnMinus10.TabIndex = 21
        Me.btnMinus10.Text = "-10"
        Me.btnMinus10.UseVisualStyleBackColor = False
        '
        'btnPlus1
        '
        Me.btnPlus1.BackColor = System.Drawing.Color.DimGray
        Me.btnPlus1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus1.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus1.ForeColor = System.Drawing.Color.White
        Me.btnPlus1.Location = New System.Drawing.Point(205, 119)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(88, 55)
        Me.btnPlus1.TabIndex = 20
        Me.btnPlus1.Text = "+1"
        Me.btnPlus1.UseVisualStyleBackColor = False
        '
        'btnMinus1
        '
        Me.btnMinus1.BackColor = System.Drawing.Color.DimGray
        Me.btnMinus1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus1.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus1.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Location = New System.Drawing.Point(112, 119)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(88, 55)
        Me.btnMinus1.TabIndex = 19
        Me.btnMinus1.Text = "-1"
        Me.btnMinus1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblItem)
        Me.Panel1.Controls.Add(Me.btnPlus10)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnMinus10)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnPlus1)
        Me.Panel1.Controls.Add(Me.lblCurValue)
        Me.Panel1.Controls.Add(Me.btnMinus1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(420, 348)
        Me.Panel1.TabIndex = 23
        '
        'IncDecSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(430, 358)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "IncDecSettings"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ConditionerType"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblItem As Label
    Friend WithEvents btnOK As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCurValue As Label
    Friend WithEvents btnPlus10 As Button
    Friend WithEvents btnMinus10 As Button
    Friend WithEvents btnPlus1 As Button
    Friend WithEvents btnMinus1 As Button
    Friend WithEvents Panel1 As Panel
End Class
