Imports OmronDriver131.Common
Imports OmronDriver131.Omron

Partial Public Class CustomSkipping
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents pnHelp As Panel
    Friend WithEvents Tab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents lblHelp1 As Label
    Friend WithEvents btnRightToLeft As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLeftToRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWarning As Label
    Friend WithEvents lblNumberOfLanesInSkipPatternValue As Label
    Friend WithEvents lblNumberOfLanesInCenterValue As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuOpen As ToolStripMenuItem
    Friend WithEvents mnuOpenLeftToRightFile As ToolStripMenuItem
    Friend WithEvents mnuOpenRightToLeftFile As ToolStripMenuItem
    Friend WithEvents mnuSave As ToolStripMenuItem
    Friend WithEvents mnuSaveLeftToRight As ToolStripMenuItem
    Friend WithEvents mnuSaveRightToLeft As ToolStripMenuItem
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents mnuDeleteLeftToRight As ToolStripMenuItem
    Friend WithEvents mnuDeleteRightToLeft As ToolStripMenuItem
    Friend WithEvents mnuSend As ToolStripMenuItem
    Friend WithEvents mnuSendLeftToRight As ToolStripMenuItem
    Friend WithEvents mnuSendRightToLeft As ToolStripMenuItem
    Friend WithEvents lblSkipping As Label
    Friend WithEvents grdRightToLeft As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdRightToLeft_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grdLefttoRight As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdLefttoRight_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblCent As Label
    Friend WithEvents lblInches As Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

    Private Event LoadCompleted As LoadCompletedEventHandler
    Private Event WriteDone As WriteDoneEventHandler
    Private Event ReadDone As ReadDoneEventHandler
    Private WithEvents mOmron As FINSHostLinkCom
    Dim Lanes As Integer
    Dim Step7() As String
    Dim GridProperty(200) As String
    Dim arrCnt As Integer
    Dim Write_RightToLeft As Boolean

    Dim posX, posY As Integer
    Dim drag As Boolean

    ''' <summary>
    ''' Setting the field to Nothing lets InitializeOmron rebuild the link later.
    ''' </summary>
    Private Sub KillOmron()
        If Not IsNothing(mOmron) Then mOmron.Dispose()
        mOmron = Nothing
    End Sub

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        ' The serial link is released before leaving so the port is not held by this page.
        KillOmron()
        mMain.LoadPage(mMain.States.WalkSettings)
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub

    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
            grdLefttoRight.ZoomFactor = 1
            grdRightToLeft.ZoomFactor = 1
        Else
            mMain.WindowState = FormWindowState.Maximized
            ' The grids are enlarged to fill the maximized window and restored to 1 in normal
            ' size.
            grdLefttoRight.ZoomFactor = 1.35
            grdRightToLeft.ZoomFactor = 1.35
        End If

    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        ' The cursor is reset on every move, even when not dragging.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        ' Stores the cursor's offset from the window corner so the window keeps the same grab
        ' point while dragging.
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

    Private Sub InitializeOmron()
        ' The link is only built once. KillOmron clears it so the next load creates a new one with
        ' the current port setting.
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom

            mOmron.BaudRate = 115200
            mOmron.DataBits = 8
            mOmron.Parity = IO.Ports.Parity.None
            mOmron.StopBits = IO.Ports.StopBits.One
            mOmron.PortName = My.Settings.Com

            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            mOmron.SynchronizingObject = Me
        End If
    End Sub

    Private Sub CustomSkipping_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeOmron()
        ' One word is requested here. The labels are filled when DataReceived answers, or by
        ' ComError.
        mOmron.ReadAny("D23304", 1)

        lblWarning.Text = "WARNING: Make sure you READ and SAVE your Standard Lane To  Lane settings before using this screen!!"
        HelpText()
    End Sub

    Private Sub HelpText()
        lblHelp1.Text = "First go to the [Standard Lane To Lane] screen and READ and SAVE the Standard every day settings. " & vbCr &
            "READ BOTH LEFT TO RIGHT AND RIGHT TO LEFT!!!" & vbCr &
            "Give the file a meaningful name like [StandardLR] or [StandardRL]. Then come back to this screen." & vbCr & vbCr &
            "STEP #7 is used to travel to the next lane. Step #7 is also the step that is adjusted by the Whiskers." & vbCr &
            "Choose a direction by pressing either [Left To Right] or [Right To  Left]. The direction you have chosen  will turn yellow." & vbCr & vbCr &
            "Click on [Skip 1 Lane] or [Skip 1 Pair]. The default numbers are calculated based on the number of lanes in the center" & vbCr &
            "Press on the step #7 label and it will change color to show it is enabled to be adjusted. " & vbCr & vbCr &
            "Use the buttons at the bottom to increase or decrease the value." & vbCr &
            "Use your [Next] and [Previous] buttons to advance lanes or back up lanes." & vbCr & vbCr &
            "When done making edits, SAVE the edits to a file. The default folders are SkipLaneToLaneLR and SkipLaneToLaneRL inside this applications folder Give the files a meaningful name."
    End Sub

    Private Sub btnHelpBack_Click(sender As Object, e As EventArgs)
        ' The tab index is kept within 0 to 1, the two help tabs.
        If Not Tab.SelectedIndex = 0 Then
            Tab.SelectedIndex -= 1
        End If
    End Sub

    Private Sub btnHelpNext_Click(sender As Object, e As EventArgs)
        If Not Tab.SelectedIndex = 1 Then
            Tab.SelectedIndex += 1
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' The help panel is shown or hidden only by its width: 625 shows it, 0 hides it.
        pnHelp.Width = 625
    End Sub

    Private Sub btnCloseHelp_Click(sender As Object, e As EventArgs) Handles btnCloseHelp.Click
        pnHelp.Width = 0
    End Sub

    Private Sub mnuFile_DropDownClosed(sender As Object, e As EventArgs) Handles mnuFile.DropDownClosed
        ' The menu text turns black while its drop-down is open and back to white when it closes.
        mnuFile.ForeColor = Color.White
    End Sub

    Private Sub mnuFile_DropDownOpened(sender As Object, e As EventArgs) Handles mnuFile.DropDownOpened
        mnuFile.ForeColor = Color.Black
    End Sub

    Private Sub mnuSend_DropDownClosed(sender As Object, e As EventArgs) Handles mnuSend.DropDownClosed
        mnuSend.ForeColor = Color.White
    End Sub

    Private Sub mnuSend_DropDownOpened(sender As Object, e As EventArgs) Handles mnuSend.DropDownOpened
        mnuSend.ForeColor = Color.Black
    End Sub

    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnCloseHelp.MouseEnter, btnRightToLeft.MouseEnter, btnLeftToRight.MouseEnter, btnSkip1Pair.MouseEnter, btnSkip1Lane.MouseEnter, btnHelp.MouseEnter, btnPlus10.MouseEnter, btnPlus1.MouseEnter, btnMinus10.MouseEnter, btnMinus1.MouseEnter
        ' Every control in the Handles list must be a LabelControl, or DirectCast throws.
        Dim Button As DevExpress.XtraEditors.LabelControl = DirectCast(sender, DevExpress.XtraEditors.LabelControl)
        ' Hover enlarges the font to 20, and MouseLeave restores it to 16.
        Button.Font = New Font(Button.Font.FontFamily, 20)
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnCloseHelp.MouseLeave, btnRightToLeft.MouseLeave, btnLeftToRight.MouseLeave, btnSkip1Pair.MouseLeave, btnSkip1Lane.MouseLeave, btnHelp.MouseLeave, btnPlus10.MouseLeave, btnPlus1.MouseLeave, btnMinus10.MouseLeave, btnMinus1.MouseLeave
        Dim Button As DevExpress.XtraEditors.LabelControl = DirectCast(sender, DevExpress.XtraEditors.LabelControl)
        Button.Font = New Font(Button.Font.FontFamily, 16)
    End Sub

    Private Sub mOmron_ComError(sender As Object, e As PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Check Connections.", Common.Delay.Slow)
        ' Lanes still holds the last value read, or 0 if none arrived yet, so the labels can show
        ' "0".
        lblNumberOfLanesInSkipPatternValue.Text = CStr(Lanes / 2)
        lblNumberOfLanesInCenterValue.Text = Lanes.ToString
    End Sub

    Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived

        Select Case e.PlcAddress
            Case "D23304"
                ' The controller returns this as text, so CInt fails if the reply is not numeric.
                Lanes = CInt(e.Values(0)) 'get # of lanes in machine 
                ' The lane count is saved to settings so it persists after this screen closes.
                My.Settings.Lanes = Lanes.ToString
                My.Settings.Save()
                ' / is floating division, so 40 lanes shows "20" but 41 shows "20.5". This label
                ' text is later sent as the lane value.
                lblNumberOfLanesInSkipPatternValue.Text = CStr(Lanes / 2)
                lblNumberOfLanesInCenterValue.Text = Lanes.ToString
                Exit Sub

            Case "D8969"
                ' D8969 and D8880 expect at least 90 values from the controller.
                Dim i90(89) As String
                For i = 0 To 89
                    i90(i) = e.Values(i)
                    'set the step7 array while we are here
                    If Write_RightToLeft Then
                        Step7(i) = CInt(e.Values(i)).ToString
                    End If
                Next
                RaiseEvent ReadDone("D8969")
                Exit Sub

            Case "D8880"
                Dim i90(89) As String
                For i = 0 To 89
                    i90(i) = e.Values(i)
                Next
                Exit Sub
        End Select
    End Sub

    Private Sub CustomSkippingT_ReadDone(Address As String) Handles Me.ReadDone
    End Sub

    ''' <summary>
    ''' Each write in this chain raises WriteDone right after WriteData returns, so the flow is data
    ''' write, then starting lane (D23306), then ending lane (D23308), then the balloon. It runs in
    ''' one call without waiting for any reply from the controller.
    ''' </summary>
    Private Sub CustomSkippingT_WriteDone(Address As String) Handles Me.WriteDone
        Select Case Address
            Case "D8880", "D8969"
                ' The direction is read from which button is LightYellow. If neither is, the chain
                ' stops here. If both are, both lane values are written.
                If btnLeftToRight.BackColor = Color.LightYellow Then SetStartingLane("1")
                ' Right to left starts at the skip pattern count and ends at lane 1. Left to right
                ' is the mirror: start 1, end at the count.
                If btnRightToLeft.BackColor = Color.LightYellow Then SetStartingLane(lblNumberOfLanesInSkipPatternValue.Text)
            Case "D23306" 'starting lane
                If btnLeftToRight.BackColor = Color.LightYellow Then SetEndingLane(lblNumberOfLanesInSkipPatternValue.Text)
                If btnRightToLeft.BackColor = Color.LightYellow Then SetEndingLane("1")
            Case "D23308" 'ending lane
                If btnLeftToRight.BackColor = Color.LightYellow Then doBalloon("Send Left To Right Custom Skipping Complete!", Common.Delay.Slow)
                If btnRightToLeft.BackColor = Color.LightYellow Then doBalloon("Send Right To Left Custom Skipping Complete!", Common.Delay.Slow)
        End Select
    End Sub

    Private Sub SetStartingLane(Val As String)
        mOmron.WriteData("D23306", Val)
        RaiseEvent WriteDone("D23306")
    End Sub

    Private Sub SetEndingLane(Val As String)
        mOmron.WriteData("D23308", Val)
        RaiseEvent WriteDone("D23308")
    End Sub
End Class
