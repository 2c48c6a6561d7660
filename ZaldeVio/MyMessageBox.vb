''' <summary>
''' Shows a message with an optional countdown: a non-negative timeout shows the seconds left in
''' lblTimer and Timer1 ticks once a second until it sets DialogResult to No, while -1 switches the
''' timer off, hides the label and shows Cancel instead. Both constructors route the timeout through
''' the TimeOut setter, and OK and Cancel copy their own button's DialogResult onto the form.
''' </summary>
Public Class MyMessageBox

    Private mTimeOut As Integer

    Public Sub New(msg As String, OKText As String, tTimeout As Integer)
        InitializeComponent()
        lblAlert.Text = msg
        ' The TimeOut setter on the next line overwrites this, so -1 ends up stored as 0.
        mTimeOut = tTimeout
        Me.TimeOut = tTimeout
        ' Only -1 shows Cancel; any other negative value also stops the timer but keeps Cancel
        ' hidden.
        If tTimeout = -1 Then
            btnCancel.Visible = True
        Else
            btnCancel.Visible = False
        End If
        btnOK.Text = OKText
    End Sub

    Public Sub New(msg As String, tTimeout As Integer)
        InitializeComponent()
        lblAlert.Text = msg
        mTimeOut = tTimeout
        Me.TimeOut = tTimeout
        If tTimeout = -1 Then
            btnCancel.Visible = True
        Else
            btnCancel.Visible = False
        End If
    End Sub

    Public Property TimeOut() As Integer
        Get
            Return mTimeOut
        End Get
        Set(value As Integer)
            ' Zero still starts the timer: the first tick drops it to -1, and the form returns No
            ' after about one second.
            If value >= 0 Then
                mTimeOut = value
                lblTimer.Text = mTimeOut.ToString
                Timer1.Interval = 1000
                Timer1.Enabled = True
            Else
                mTimeOut = 0
                lblTimer.Visible = False
                Timer1.Enabled = False
            End If
        End Set
    End Property

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Example: with TimeOut 3 the label shows 3, then 2, then 1, and the third tick reaches 0
        ' and returns No.
        mTimeOut -= 1
        If mTimeOut <= 0 Then
            Timer1.Enabled = False
            ' Setting DialogResult closes a form shown with ShowDialog.
            Me.DialogResult = Windows.Forms.DialogResult.No
        Else
            lblTimer.Text = mTimeOut.ToString
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Passes on whatever DialogResult btnOK was given.
        Me.DialogResult = btnOK.DialogResult
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = btnCancel.DialogResult
    End Sub
End Class
