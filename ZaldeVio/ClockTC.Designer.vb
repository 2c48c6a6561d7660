<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ClockTC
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
        Me.components = New System.ComponentModel.Container()
        Me.CloseBox = New System.Windows.Forms.PictureBox()
        Me.Title = New System.Windows.Forms.Label()
        Me.lblMinSec = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMinSec = New System.Windows.Forms.TextBox()
        Me.txtDayHour = New System.Windows.Forms.TextBox()
        Me.txtYearMonth = New System.Windows.Forms.TextBox()
        Me.txtDayOfWeek = New System.Windows.Forms.TextBox()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.btnWrite = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.mOmron = New OmronDriver131.Omron.FINSHostLinkCom(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblMTime = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblMDate = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CloseBox
        '
        Me.CloseBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseBox.BackColor = System.Drawing.Color.Transparent
        Me.CloseBox.BackgroundImage = My.Resources.Resources.Cancel
        Me.CloseBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CloseBox.Location = New System.Drawing.Point(681, 1)
        Me.CloseBox.Name = "CloseBox"
        Me.CloseBox.Size = New System.Drawing.Size(32, 32)
        Me.CloseBox.TabIndex = 7
        Me.CloseBox.TabStop = False
        '
        'Title
        '
        Me.Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Title.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.White
        Me.Title.Location = New System.Drawing.Point(0, 0)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(715, 41)
        Me.Title.TabIndex = 8
        Me.Title.Text = "Set / Read CLOCK"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMinSec
        '
        Me.lblMinSec.AutoSize = True
        Me.lblMinSec.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinSec.ForeColor = System.Drawing.Color.White
        Me.lblMinSec.Location = New System.Drawing.Point(41, 62)
        Me.lblMinSec.Name = "lblMinSec"
        Me.lblMinSec.Size = New System.Drawing.Size(81, 21)
        Me.lblMinSec.TabIndex = 9
        Me.lblMinSec.Text = "MIN / SEC"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(41, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 54)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "DAY / HOUR MILITARY TIME"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(41, 159)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 21)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "YEAR / MONTH"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(41, 191)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(205, 63)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "DAY OF WEEK 0=SUNDAY 6= SATURDAY"
        '
        'txtMinSec
        '
        Me.txtMinSec.Location = New System.Drawing.Point(285, 66)
        Me.txtMinSec.Name = "txtMinSec"
        Me.txtMinSec.ReadOnly = True
        Me.txtMinSec.Size = New System.Drawing.Size(100, 25)
        Me.txtMinSec.TabIndex = 13
        '
        'txtDayHour
        '
        Me.txtDayHour.Location = New System.Drawing.Point(285, 114)
        Me.txtDayHour.Name = "txtDayHour"
        Me.txtDayHour.ReadOnly = True
        Me.txtDayHour.Size = New System.Drawing.Size(100, 25)
        Me.txtDayHour.TabIndex = 14
        '
        'txtYearMonth
        '
        Me.txtYearMonth.Location = New System.Drawing.Point(285, 162)
        Me.txtYearMonth.Name = "txtYearMonth"
        Me.txtYearMonth.ReadOnly = True
        Me.txtYearMonth.Size = New System.Drawing.Size(100, 25)
        Me.txtYearMonth.TabIndex = 15
        '
        'txtDayOfWeek
        '
        Me.txtDayOfWeek.Location = New System.Drawing.Point(285, 210)
        Me.txtDayOfWeek.Name = "txtDayOfWeek"
        Me.txtDayOfWeek.ReadOnly = True
        Me.txtDayOfWeek.Size = New System.Drawing.Size(100, 25)
        Me.txtDayOfWeek.TabIndex = 16
        '
        'btnRead
        '
        Me.btnRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRead.ForeColor = System.Drawing.Color.White
        Me.btnRead.Location = New System.Drawing.Point(33, 308)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(146, 38)
        Me.btnRead.TabIndex = 17
        Me.btnRead.Text = "Read Machine Clock"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'btnWrite
        '
        Me.btnWrite.Enabled = False
        Me.btnWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWrite.ForeColor = System.Drawing.Color.White
        Me.btnWrite.Location = New System.Drawing.Point(250, 308)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(146, 38)
        Me.btnWrite.TabIndex = 18
        Me.btnWrite.Text = "Set Machine Clock"
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblDate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblTime)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(429, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 136)
        Me.GroupBox1.TabIndex = 62
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Local Computer Date/Time"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(21, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Current Date:"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.White
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.Crimson
        Me.lblDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDate.Location = New System.Drawing.Point(24, 43)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(191, 20)
        Me.lblDate.TabIndex = 1
        Me.lblDate.Text = "1/1/2000"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(21, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(184, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Current Time:"
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.White
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.Crimson
        Me.lblTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTime.Location = New System.Drawing.Point(24, 95)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(191, 20)
        Me.lblTime.TabIndex = 3
        Me.lblTime.Text = "1/1/2000"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'mOmron
        '
        Me.mOmron.AsyncMode = False
        Me.mOmron.BaudRate = 115200
        Me.mOmron.DataBits = 8
        Me.mOmron.DisableSubscriptions = False
        Me.mOmron.Parity = System.IO.Ports.Parity.None
        Me.mOmron.PollRateOverride = 0
        Me.mOmron.PortName = "COM1"
        Me.mOmron.StopBits = System.IO.Ports.StopBits.One
        Me.mOmron.SynchronizingObject = Me
        Me.mOmron.Tag = Nothing
        Me.mOmron.TargetNetworkAddress = CType(0, Byte)
        Me.mOmron.TargetNodeAddress = CType(0, Byte)
        Me.mOmron.TargetUnitAddress = CType(0, Byte)
        Me.mOmron.TreatDataAsHex = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.lblMTime)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblMDate)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(429, 210)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(252, 136)
        Me.GroupBox2.TabIndex = 63
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lane Machine Date/Time"
        '
        'lblMTime
        '
        Me.lblMTime.BackColor = System.Drawing.Color.White
        Me.lblMTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMTime.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblMTime.ForeColor = System.Drawing.Color.Crimson
        Me.lblMTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMTime.Location = New System.Drawing.Point(21, 86)
        Me.lblMTime.Name = "lblMTime"
        Me.lblMTime.Size = New System.Drawing.Size(191, 17)
        Me.lblMTime.TabIndex = 7
        Me.lblMTime.Text = "Not Checked"
        Me.lblMTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(21, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(184, 17)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Current Time:"
        '
        'lblMDate
        '
        Me.lblMDate.BackColor = System.Drawing.Color.White
        Me.lblMDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMDate.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblMDate.ForeColor = System.Drawing.Color.Crimson
        Me.lblMDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMDate.Location = New System.Drawing.Point(21, 49)
        Me.lblMDate.Name = "lblMDate"
        Me.lblMDate.Size = New System.Drawing.Size(191, 17)
        Me.lblMDate.TabIndex = 5
        Me.lblMDate.Text = "Not Checked"
        Me.lblMDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(21, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(184, 17)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Current Date:"
        '
        'Clock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(715, 375)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnWrite)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.txtDayOfWeek)
        Me.Controls.Add(Me.txtYearMonth)
        Me.Controls.Add(Me.txtDayHour)
        Me.Controls.Add(Me.txtMinSec)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMinSec)
        Me.Controls.Add(Me.CloseBox)
        Me.Controls.Add(Me.Title)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Clock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clock"
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CloseBox As PictureBox
    Friend WithEvents Title As Label
    Friend WithEvents lblMinSec As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtMinSec As TextBox
    Friend WithEvents txtDayHour As TextBox
    Friend WithEvents txtYearMonth As TextBox
    Friend WithEvents txtDayOfWeek As TextBox
    Friend WithEvents btnRead As Button
    Friend WithEvents btnWrite As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblDate As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblTime As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lblMTime As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblMDate As Label
    Friend WithEvents Label7 As Label
End Class
