' Shows a lane-to-lane skip pattern page with one grid for each travel direction, and talks to a
' controller over a serial FINS host link. Load makes sure the save folders exist, fills in the
' help pages, opens the link and builds the grids. The direction buttons decide which grid is
' visible and which menu items are enabled. The header events move, resize or close the window.
' The link object is shared by the whole page and is disposed before the page is left.
Imports OmronDriver131.Omron
Imports OmronDriver131.Common
Imports System.IO.Ports
Imports DevExpress.XtraEditors
Imports C1.Win.C1Command
Imports FarPoint.Win.Spread

Partial Public Class StandardSkipping
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' WithEvents lets handlers attach to the link through Handles clauses; it stays Nothing until
    ''' InitializeOmron runs and again after KillOmron.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom

    ''' <summary>
    ''' Disposes the link and clears the field, so a later InitializeOmron builds a new one instead
    ''' of reusing a disposed object.
    ''' </summary>
    Private Sub KillOmron()
        If IsNothing(mOmron) = False Then
            mOmron.Dispose()
        End If
        mOmron = Nothing
    End Sub

    ' Assigns Port and sets the baudrate etc
    Private Sub InitializeOmron()
        ' Creates the link only when none exists, so calling this twice keeps the first connection
        ' and its settings.
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
            mOmron.DataBits = 8
            mOmron.Parity = Parity.None
            mOmron.StopBits = StopBits.One
            ' The port name comes from application settings, so changing the port there needs no
            ' code change.
            mOmron.PortName = My.Settings.Com
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            ' The link gets this control as its SynchronizingObject, and asynchronous mode is
            ' turned on just above.
            mOmron.SynchronizingObject = Me
        End If
    End Sub

#Region "MOVEMENT AND COLOR CHANGE"

    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        ' The port is released before switching pages, so the next page can open it.
        KillOmron()
        mMain.LoadPage(mMain.States.WalkSettings)
    End Sub


    'UPPER RIGHT SIDE [CLOSE BOX]
    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub

    'UPPER RIGHT SIDE [MAX BOX]   
    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        ' The grid zoom follows the window state: 1.35 when maximized and 1.0 when normal, so
        ' cells scale with the larger window.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
            grdLeftToRight.ZoomFactor = 1.0F
            grdRightToLeft.ZoomFactor = 1.0F
        Else
            mMain.WindowState = FormWindowState.Maximized
            grdLeftToRight.ZoomFactor = 1.35F
            grdRightToLeft.ZoomFactor = 1.35F
        End If
    End Sub

    'UPPER RIGHT SIDE [MIN BOX]
    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    'TOP OF PAGE (SPACE FOR DRAGGING WINDOW)
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        ' Releasing the mouse anywhere on the page or header ends a window drag.
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        ' Cursor.Position is in screen coordinates, so subtracting the offset saved at mouse down
        ' keeps the grab point under the cursor. For example, with Left at 100 and the cursor at X
        ' 150, posX is 50; moving the cursor to 300 puts Left at 250.
        If drag Then
            mMain.Top = Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        ' Records where the cursor sits relative to the window's top-left corner.
        posX = Windows.Forms.Cursor.Position.X - mMain.Left
        posY = Windows.Forms.Cursor.Position.Y - mMain.Top
    End Sub

#End Region

    Private Sub pStandardSkipping_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These two folders are where saved patterns for each direction are kept, so they are
        ' created on first load if absent.
        If IO.Directory.Exists(AppPath() & "LaneToLaneLR") = False Then IO.Directory.CreateDirectory(AppPath() & "LaneToLaneLR")
        If IO.Directory.Exists(AppPath() & "LaneToLaneRL") = False Then IO.Directory.CreateDirectory(AppPath() & "LaneToLaneRL")
        HelpText()
        ' The link is set up before the grids are built.
        InitializeOmron()
        SetLeftToRightGrid()
        SetRightToLeftGrid()
    End Sub

#Region "MENU STRIP COLORS"
    'COLOR CHANGE ON THE MENU TOOL STRIP ARROW IN
    Private Sub mnuFile_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownClosed
        mnuFile.ForeColor = Color.White
    End Sub

    Private Sub mnuFile_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownOpened
        mnuFile.ForeColor = Color.Black
    End Sub

    'COLOR CHANGE ON THE MENU TOOL STRIP ARROW IN
    Private Sub mnuRead_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRead.DropDownClosed
        mnuRead.ForeColor = Color.White
    End Sub

    Private Sub mnuRead_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRead.DropDownOpened
        mnuRead.ForeColor = Color.Black
    End Sub

    'COLOR CHANGE ON THE MENU TOOL STRIP ARROW IN
    Private Sub mnuSend_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSend.DropDownClosed
        mnuSend.ForeColor = Color.White
    End Sub

    Private Sub mnuSend_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSend.DropDownOpened
        mnuSend.ForeColor = Color.Black
    End Sub

#End Region

#Region "ARROW BUTTONS UP DOWN COLORS"

    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnCloseHelp.MouseEnter, btnHelp.MouseEnter, btnRightToLeft.MouseEnter, btnLeftToRight.MouseEnter, btnPlus10.MouseEnter, btnPlus1.MouseEnter, btnMinus10.MouseEnter, btnMinus1.MouseEnter
        ' Every control listed in the Handles clause must be a LabelControl, or the cast throws.
        ' Hovering enlarges the font to 20 and leaving restores 16.
        Dim x As LabelControl = CType(sender, LabelControl)
        x.Font = New Font(x.Font.FontFamily, 20)
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnCloseHelp.MouseLeave, btnHelp.MouseLeave, btnRightToLeft.MouseLeave, btnLeftToRight.MouseLeave, btnPlus10.MouseLeave, btnPlus1.MouseLeave, btnMinus10.MouseLeave, btnMinus1.MouseLeave
        Dim x As LabelControl = CType(sender, LabelControl)
        x.Font = New Font(x.Font.FontFamily, 16)
    End Sub

#End Region

#Region "HELP PAGE"

    Private Sub HelpText()
        lblHelp1.Text = "First choose a direction by pressing either [Left To Right] or [Right To  Left]. The direction you have chosen  will turn yellow." & vbCr & vbCr & "Read values into the grid or Open a previously Saved Skip Pattern" & vbCr & "Press on a step and it will change color to show it is enabled to be adjusted. " & vbCr & vbCr & "Use the buttons at the bottom to increase or decrease the value. In most cases the STOP ON APPROACH value will never need to be changed but the others will." & vbCr & vbCr & "Use your [Next] and [Previous] buttons to advance lanes or back up lanes." & vbCr & vbCr & "When done making edits, save the edits to a file.  The default folders are LaneToLaneLR and LaneToLaneRL inside this applications folder"
        lblHelp2.Text = "There are 4 steps used for each lane to guide the machine across the center, 1, 2, 7 & 8. steps 3 thru 6 are used for SUPER ADVANCE." & vbCr & vbCr & "STEP #1 is used to stop the machine on the approach after it has exited the lane." & vbCr & vbCr & "STEP #2 is used to turn 90 degrees away from the lane." & vbCr & vbCr & "STEP #7 is used to travel to the next lane. Step #7 is also the step that is adjusted by the Whiskers." & vbCr & vbCr & "STEP #8 is used to turn 90 degrees to face the lane."
        lblHelp3.Text = "Steps 2, 7 & 8 will be the ones that need the most attention. As the machine gets older its turning adjustments may need to be adjusted to make up for mechanical wear." & vbCr & vbCr & "Step #2 should always be adjusted so the machine does not drift closer to the foul line." & vbCr & vbCr & "Step #7 & 8 should be adjusted to enter the lane as perfectly as possible."
    End Sub

#Region "BUTTON CLICKS"

    Private Sub btnHelpBack_Click(sender As Object, e As EventArgs) Handles btnHelpBack.Click
        ' The integer index converts to True when it is non-zero, so Back stops at the first help
        ' page.
        If Tab.SelectedIndex Then Tab.SelectedIndex -= 1
    End Sub

    Private Sub btnHelpNext_Click(sender As Object, e As EventArgs) Handles btnHelpNext.Click
        ' Next stops at index 2, the third help page.
        If Tab.SelectedIndex <> 2 Then Tab.SelectedIndex += 1
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Tab.SelectedIndex = 0
        ' The help panel is shown by giving it a width of 604 and hidden by setting the width to
        ' 0, instead of toggling Visible.
        pnHelp.Width = 604
        pnHelp.BringToFront()
    End Sub

    Private Sub btnCloseHelp_Click(sender As Object, e As EventArgs) Handles btnCloseHelp.Click
        pnHelp.Width = 0
    End Sub

    Private Sub btnDirection_Click(sender As Object, e As EventArgs) Handles btnLeftToRight.Click, btnRightToLeft.Click
        ' The chosen direction turns yellow and shows its grid; Read, Open and Delete follow it.
        Dim LR As Boolean = sender Is btnLeftToRight
        ' Everything below works on the grid for the chosen direction; the other grid is hidden at
        ' the end.
        Dim grd As FpSpread = If(LR, grdLeftToRight, grdRightToLeft)
        btnLeftToRight.BackColor = If(LR, Color.LightYellow, Color.Transparent)
        btnLeftToRight.ForeColor = If(LR, Color.Black, Color.White)
        btnRightToLeft.BackColor = If(LR, Color.Transparent, Color.LightYellow)
        btnRightToLeft.ForeColor = If(LR, Color.White, Color.Black)
        mnuReadLeftToRight.Enabled = LR
        mnuReadRightToLeft.Enabled = Not LR
        mnuOpenLeftToRightFile.Enabled = LR
        mnuOpenRightToLeftFile.Enabled = Not LR
        mnuDeleteLeftToRight.Enabled = LR
        mnuDeleteRightToLeft.Enabled = Not LR
        ' Clears any highlighted step, and the plus and minus buttons are disabled, so no value
        ' can be adjusted until a step is chosen again.
        For Each lbl As Label In New Label() {lblStep1, lblStep2, lblStep7, lblStep8, lblStep1Value, lblStep2Value, lblStep7Value, lblStep8Value}
            lbl.BackColor = Color.Transparent
            lbl.ForeColor = Color.White
        Next
        btnMinus1.Enabled = False
        btnMinus10.Enabled = False
        btnPlus1.Enabled = False
        btnPlus10.Enabled = False
        ' Send and Save only once this direction has values, read or opened.
        Dim HasValues As Boolean = grd.ActiveSheet.GetText(0, 1) <> ""
        ' Each Send and Save item needs both its own direction and values, so the other
        ' direction's items are always disabled.
        mnuSendLeftToRight.Enabled = LR And HasValues
        mnuSendRightToLeft.Enabled = Not LR And HasValues
        mnuSaveLeftToRight.Enabled = LR And HasValues
        mnuSaveRightToLeft.Enabled = Not LR And HasValues
        If HasValues Then
            ' Row 0 becomes active and its values are loaded, so the step labels show the first
            ' lane pair right away.
            grd.ActiveSheet.ActiveRowIndex = 0
            SelectRow(0, grd)
            SetValuesFromGrid(grd)
        End If
        grdLeftToRight.Visible = LR
        grdRightToLeft.Visible = Not LR
        ' Runs after the grid swap so a maximized window keeps the larger zoom.
        ChangeScreen()
    End Sub

    Private Sub ChangeScreen()
        ' Only the maximized case is handled; in the normal state the zoom is left as it was.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Maximized
            grdLeftToRight.ZoomFactor = 1.35F
            grdRightToLeft.ZoomFactor = 1.35F
        End If
    End Sub

#End Region

#End Region

#Region "SET GRID"

    Private Sub SetLeftToRightGrid()
        Dim i As Integer

        ' Clears old tables first; adding a second table named "System" to the same DataSet would
        ' throw.
        dsLeftToRight.Tables.Clear()
        Dim i2 As Integer = 0
        ' Builds one label per adjacent lane pair, so Lanes lanes give Lanes - 1 rows. For
        ' example, with 6 lanes i runs from 0 to 4, giving "1-2" through "5-6". Because + binds
        ' tighter than &, i2 + 1 is added before it is joined. GridProperty must hold at least
        ' Lanes - 1 entries.
        For i = 0 To Lanes - 2
            i2 = i + 1
            GridProperty(i) = i2 & "-" & i2 + 1
        Next

        Dim table As DataTable = dsLeftToRight.Tables.Add("System")

        table.Columns.Add("Lanes", GetType(String))
        table.Columns.Add("Step1", GetType(String))
        table.Columns.Add("Step2", GetType(String))
        table.Columns.Add("Step7", GetType(String))
        table.Columns.Add("Step8", GetType(String))

        ' Step cells start blank, and that blank first Step1 cell is what the direction buttons
        ' read as "no values yet".
        For i = 0 To Lanes - 2
            Dim row As DataRow = dsLeftToRight.Tables("System").NewRow()
            row("Lanes") = GridProperty(i)
            row("Step1") = ""
            row("Step2") = ""
            row("Step7") = ""
            row("Step8") = ""
            dsLeftToRight.Tables("System").Rows.Add(row)
        Next

        ' Binding to the DataTable creates the sheet's columns, so the width settings must come
        ' after this line.
        grdLeftToRight.DataSource = dsLeftToRight.Tables("System")

        SetGridSettings(grdLeftToRight.Sheets(0))
    End Sub

    Private Sub SetGridSettings(ByVal SheetView As SheetView)
        ' Assumes the sheet has at least the five bound columns, Lanes plus four steps; fewer
        ' columns would make these indexes fail.
        SheetView.Columns(0).Width = 50.0F
        SheetView.Columns(1).Width = 50.0F
        SheetView.Columns(2).Width = 50.0F
        SheetView.Columns(3).Width = 50.0F
        SheetView.Columns(4).Width = 50.0F
    End Sub

#End Region

End Class
