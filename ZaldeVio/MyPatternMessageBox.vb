''' <summary>
''' A modal alert that shows a message and counts down once per second, closing itself with
''' DialogResult.No when the count runs out. Both constructors pass the timeout through the TimeOut
''' property, which starts the timer. A negative value turns the countdown off, and only -1 also
''' shows the Cancel button.
''' </summary>
Public Class MyPatternMessageBox
    Private mTimeOut As Integer

    Public Sub New(msg As String, OKText As String, tTimeout As Integer, Slot As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblAlert.Text = msg
        lblSlot.Text = Slot
        mTimeOut = tTimeout
        Me.TimeOut = tTimeout
        If tTimeout = -1 Then
            Me.btnCancel.Visible = True
        Else
            Me.btnCancel.Visible = False
        End If
        btnOK.Text = OKText
    End Sub
    Public Sub New(msg As String, tTimeout As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblAlert.Text = msg
        mTimeOut = tTimeout
        Me.TimeOut = tTimeout
        If tTimeout = -1 Then
            Me.btnCancel.Visible = True
        Else
            Me.btnCancel.Visible = False
        End If
    End Sub
    Public Property TimeOut() As Integer
        Get
            Return mTimeOut
        End Get
        Set(value As Integer)
            ' Zero still starts the timer, so the first tick makes the count -1 and closes the
            ' dialog after one second.
            If value >= 0 Then
                mTimeOut = value
                Me.lblTimer.Text = mTimeOut.ToString
                Me.Timer1.Interval = 1000
                Me.Timer1.Enabled = True
            Else 'no timer
                ' Stored as 0 so the getter never returns a negative value.
                Me.mTimeOut = 0
                Me.lblTimer.Visible = False
                Me.Timer1.Enabled = False
            End If
        End Set
    End Property
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' With a timeout of 3, the label reads 3, then 2, then 1, and the third tick closes the
        ' dialog.
        mTimeOut -= 1
        If mTimeOut <= 0 Then ' timeout go to no
            Timer1.Enabled = False
            Me.DialogResult = DialogResult.No
        Else
            Me.lblTimer.Text = mTimeOut.ToString
        End If
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Uses whatever result was set on the button in the designer.
        Me.DialogResult = Me.btnOK.DialogResult
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Me.btnCancel.DialogResult
    End Sub


End Class
