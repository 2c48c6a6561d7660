Imports OmronDriver131.Omron

Public Class WalkSettings
    Private Delegate Sub AfterReadDoneEventHandler(Initial As String)
    Private Master1Password As Integer
    Private Master2Password As Integer
    Private AdvancedLaneToLanePassword As Integer
    Private mUser As Integer
    Private WithEvents mOmron As FINSHostLinkCom
    Private Event AfterReadDone As AfterReadDoneEventHandler
    Private Sub KillOmron()
        If IsNothing(mOmron) = False Then mOmron.Dispose()
        mOmron = Nothing
    End Sub
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        KillOmron()
        mMain.LoadPage(mMain.States.StartPage)
    End Sub
    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub
    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub
    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub
    Private drag As Boolean
    Private posX As Integer
    Private posY As Integer
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Header.MouseMove

        If drag = True Then
            mMain.Top = Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        posX = Windows.Forms.Cursor.Position.X - mMain.Left
        posY = Windows.Forms.Cursor.Position.Y - mMain.Top
    End Sub
    Private Sub WalkSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        HelpText()
    End Sub
    Private Sub HelpText()
        lblHelp.Text = "Standard Lane to Lane adjustments are for most centers but if you have walls between parts of your center then those lanes will need Super Advance Skipping." & vbCr & vbCr & "The Super Advance area is Password Protected no one needs to play in there."
    End Sub
    Private Sub lblStandardSkipping_LabelClicked() Handles lblStandardSkipping.LabelClicked
        mMain.LoadPage(mMain.States.StandardSkipping)
    End Sub

    Private Sub lblCustomSkipping_LabelClicked() Handles lblCustomSkipping.LabelClicked
        doBalloon("READ HELP INSTRUCTIONS FIRST.  FAILURE TO FOLLOW INSTRUCTIONS WILL MAKE EXTRA WORK WHEN GOING BACK TO STANDARD SKIPPING!!", 10)

        mMain.LoadPage(mMain.States.CustomSkipping)

    End Sub
    Private Sub lblGlobalSkippingAdjustments_LabelClicked() Handles lblGlobalSkippingAdjustments.LabelClicked
        mMain.LoadPage(mMain.States.GlobalLaneToLaneAdjustments)
    End Sub

    Private Sub btnAdvancedAdjustments_LabelClicked() Handles btnAdvancedAdjustments.LabelClicked
        Dim PassW As String = DoPassword("Enter Password")
        If PassW = "300" Then
            mMain.LoadPage(mMain.States.AdvancedLaneToLane)
        ElseIf PassW = "" Then
            Exit Sub
        Else
            doBalloon("Invalid Password", 3)
        End If
        Application.DoEvents()
    End Sub

End Class
