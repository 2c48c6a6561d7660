' Dialog that lets the user pick a pattern slot from 1 to 15 to read or send, with wording set by
' the constructor. The step buttons change the public Slot field and show it in lblPatternNumber.
' Closing keeps Slot, or sets it to -1 on cancel, so the caller reads Slot after the form closes.
Option Explicit On


Public Class ReadSendPattern


    Public Sub New(ByVal Operation As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Select Case Operation
            Case 0 '   read
                lblReadWrite.Text = ("Read Pattern")
                btnReadWrite.Text = ("READ")


            ' Any Operation other than 0 or 1 leaves the designer's default text.
            Case 1
                lblReadWrite.Text = ("Send Pattern")
                btnReadWrite.Text = ("SEND")
        End Select

    End Sub

    Public Slot As Int32 = 1

    Private Sub btnMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus1.Click
        If Slot = 1 Then Return
        Slot -= 1
        lblPatternNumber.Text = (Slot.ToString)
    End Sub

    Private Sub btnMinus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus10.Click
        If Slot < 11 Then Return
        Slot -= 10
        lblPatternNumber.Text = (Slot.ToString)
    End Sub

    Private Sub btnPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus1.Click
        If Slot >= 15 Then Return
        Slot += 1
        lblPatternNumber.Text = (Slot.ToString)
    End Sub

    Private Sub btnPlus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus10.Click
        ' Adds 10 only when Slot is 5 or less, so 5 becomes 15 and the upper bound of 15 holds.
        If Slot >= 6 OrElse Slot >= 15 Then Return
        Slot += 10
        lblPatternNumber.Text = Slot.ToString
    End Sub

    Private Sub btnReadWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadWrite.Click
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' -1 marks cancellation, since valid slots start at 1.
        Slot = -1
        Close()
    End Sub
End Class
