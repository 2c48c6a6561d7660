' A dialog lets the user step an integer by 1 or 10 within the range 1 to the maximum given to the
' constructor, showing each change on a label. The caller reads Val after the form closes: OK
' keeps the chosen value and Cancel sets it to -1.
Imports System.Windows.Forms
Public Class IncDecInteger

    Public Val As Integer = 1
    Dim mMax As Integer

    Sub New(ByVal Title As String, ByVal CurVal As Integer, ByVal Max As Integer, ByVal ShowCom As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblTitle.Text = Title
        ' CurVal is taken as given, without checking it against 1 or Max.
        Val = CurVal
        lblNumber.Text = Val.ToString
        mMax = Max
        If ShowCom = True Then btnCheckComPort.Visible = True
    End Sub

    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        ' The lower bound is 1, and the minus buttons never go below it.
        If Val = 1 Then Exit Sub
        Val -= 1
        lblNumber.Text = Val.ToString
    End Sub

    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        ' Steps only if the result stays at 1 or more: 11 becomes 1, but 10 stays.
        If Val < 11 Then Exit Sub
        Val -= 10
        lblNumber.Text = Val.ToString
    End Sub

    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        If Val >= mMax Then Exit Sub
        Val += 1
        lblNumber.Text = Val.ToString
    End Sub

    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        ' Steps only if the result does not pass mMax: with mMax 50, 40 becomes 50 but 41 stays.
        If Val > (mMax - 10) Then Exit Sub
        If Val >= mMax Then Exit Sub
        Val += 10
        lblNumber.Text = Val.ToString
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' -1 lies outside the 1-to-max range, so the caller can tell a cancel from a chosen value.
        Val = -1
        Me.Close()
    End Sub

    Private Sub btnCheckComPort_Click(sender As Object, e As EventArgs) Handles btnCheckComPort.Click
        ' Opens the Windows Device Manager console.
        System.Diagnostics.Process.Start("devmgmt.msc")
    End Sub
End Class
