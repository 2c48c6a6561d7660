<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ChangePin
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
        Me.CloseBox = New System.Windows.Forms.PictureBox()
        Me.Title = New System.Windows.Forms.Label()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.Instructions = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ReadResult = New System.Windows.Forms.Label()
        Me.btnWrite = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CloseBox
        '
        Me.CloseBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseBox.BackColor = System.Drawing.Color.Transparent
        Me.CloseBox.BackgroundImage = My.Resources.Resources.Cancel
        Me.CloseBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CloseBox.Location = New System.Drawing.Point(917, 10)
        Me.CloseBox.Name = "CloseBox"
        Me.CloseBox.Size = New System.Drawing.Size(32, 32)
        Me.CloseBox.TabIndex = 9
        Me.CloseBox.TabStop = False
        '
        'Title
        '
        Me.Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Title.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.White
        Me.Title.Location = New System.Drawing.Point(5, 5)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(947, 41)
        Me.Title.TabIndex = 10
        Me.Title.Text = "Change Bluetooth Adapter PIN"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRead
        '
        Me.btnRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRead.ForeColor = System.Drawing.Color.White
        Me.btnRead.Location = New System.Drawing.Point(169, 417)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(146, 38)
        Me.btnRead.TabIndex = 18
        Me.btnRead.Text = "Read Current PIN"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'Instructions
        '
        Me.Instructions.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Instructions.Location = New System.Drawing.Point(10, 79)
        Me.Instructions.Name = "Instructions"
        Me.Instructions.Size = New System.Drawing.Size(939, 313)
        Me.Instructions.TabIndex = 19
        Me.Instructions.Text = "Label1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ReadResult)
        Me.Panel1.Controls.Add(Me.btnWrite)
        Me.Panel1.Controls.Add(Me.Instructions)
        Me.Panel1.Controls.Add(Me.CloseBox)
        Me.Panel1.Controls.Add(Me.btnRead)
        Me.Panel1.Controls.Add(Me.Title)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(957, 492)
        Me.Panel1.TabIndex = 20
        '
        'ReadResult
        '
        Me.ReadResult.BackColor = System.Drawing.Color.White
        Me.ReadResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadResult.CausesValidation = False
        Me.ReadResult.ForeColor = System.Drawing.Color.Black
        Me.ReadResult.Location = New System.Drawing.Point(403, 427)
        Me.ReadResult.Name = "ReadResult"
        Me.ReadResult.Size = New System.Drawing.Size(115, 28)
        Me.ReadResult.TabIndex = 22
        '
        'btnWrite
        '
        Me.btnWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWrite.ForeColor = System.Drawing.Color.White
        Me.btnWrite.Location = New System.Drawing.Point(593, 417)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(146, 38)
        Me.btnWrite.TabIndex = 20
        Me.btnWrite.Text = "Write New PIN"
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(432, 409)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 17)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Result"
        '
        'ChangePin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(967, 502)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "ChangePin"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ChangePin"
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CloseBox As PictureBox
    Friend WithEvents Title As Label
    Friend WithEvents btnRead As Button
    Friend WithEvents Instructions As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnWrite As Button
    Friend WithEvents ReadResult As Label
    Friend WithEvents Label1 As Label
End Class
