' Reads one value per adjacent lane pair from an Omron PLC over a serial Host Link connection and
' shows it in one of two grids: left to right from D8880, right to left from D8969. The user can
' shift alternating rows in bulk, write the values back, or keep them as XML pattern files. On
' load, the lane count is requested from D23304, and its reply builds both empty grids. Each read
' reply fills a DataSet and raises ReadDone, which rebinds the grid and enables that direction's
' menus. The chosen direction and adjust mode exist only as LightYellow button colours, which the
' Next, Previous and plus/minus handlers test.
Imports OmronDriver131
Imports OmronDriver131.Omron

Public Class GlbalLaneToLaneAdjustments
    ''' <summary>
    ''' Declared WithEvents so that mOmron_ComError and mOmron_DataReceived are attached to
    ''' whichever instance is stored here. KillOmron sets it to Nothing, and InitializeOmron creates
    ''' it again only when it is Nothing.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom
    'If this thing dies on page movement, the form might be for it.
    Private Sub KillOmron()
        If Not IsNothing(mOmron) Then
            mOmron.Dispose()
        End If
        mOmron = Nothing
    End Sub

    ''' <summary>
    ''' Each DataSet holds one table named "System" with Lanes, Value, Inches and Centimeter string
    ''' columns. The tables are created when the lane count reply arrives. Until then,
    ''' Tables("System") does not exist and any code that indexes it fails.
    ''' </summary>
    Private dsLeftToRight As DataSet = New DataSet
    Private dsRightToLeft As DataSet = New DataSet

    ''' <summary>
    ''' Lanes comes from PLC word D23304. GridProperty is scratch space for lane labels, shared by
    ''' both Set...Grid methods. It has slots 0 to 200, and those methods fill slots up to Lanes -
    ''' 2, so Lanes can be at most 202.
    ''' </summary>
    Private Lanes As Integer, GridProperty(200) As String
    ''' <summary>
    ''' Last row index of the left-to-right grid, taken when that grid is sent.
    ''' </summary>
    Dim arrCnt As Integer = 0
    ''' <summary>
    ''' Buffer of words written to the PLC. A right-to-left send redims it to 90 entries (0 to 89),
    ''' matching the 90 words read from D8969. A left-to-right send resizes it to the grid's row
    ''' count.
    ''' </summary>
    Dim Step7(89) As String
    ''' <summary>
    ''' True only from mnuSendRightToLeft until WriteDone or ComError. While set, a D8969 reply is
    ''' captured into Step7 for writing instead of being shown in the grid.
    ''' </summary>
    Dim Write_RightToLeft As Boolean = False

    Private Event LoadCompleted()
    ''' <summary>
    ''' ReadDone and WriteDone are raised and handled inside this class. The address string picks
    ''' the branch in StandardLaneToLane_ReadDone and StandardLaneToLane_WriteDone.
    ''' </summary>
    Private Event ReadDone(ByVal Address As String)
    Private Event WriteDone(ByVal Address As String)

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        ' The connection is disposed before the page changes, so the serial port is released for
        ' whatever page loads next.
        KillOmron()
        mMain.LoadPage(mMain.States.WalkSettings)
    End Sub

    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub

    ''' <summary>
    ''' The grids are zoomed to 1.35 when the window is maximized and back to 1 otherwise.
    ''' ChangeScreen applies the 1.35 zoom again when the direction is switched.
    ''' </summary>
    Private Sub MaxBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
            grdLefttoRight.ZoomFactor = 1
            grdRightToLeft.ZoomFactor = 1
        Else
            mMain.WindowState = FormWindowState.Maximized
            grdLefttoRight.ZoomFactor = 1.35
            grdRightToLeft.ZoomFactor = 1.35
        End If
    End Sub

    Private Sub MinBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

#Region "Move Screen"
    ''' <summary>
    ''' drag is set on mouse down and cleared on mouse up. posX and posY hold the cursor's offset
    ''' from the window's top-left corner, captured on mouse down.
    ''' </summary>
    Dim drag As Boolean
    Dim posX As Integer
    Dim posY As Integer

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, MyBase.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseMove, MyBase.MouseMove
        If drag Then
            ' Moves the window so the offset taken at mouse down stays the same. For example, if
            ' the cursor was at X 500 with Left 400, posX is 100. When the cursor reaches 550,
            ' Left becomes 450.
            mMain.Top = Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseDown, MyBase.MouseDown
        drag = True
        posX = Windows.Forms.Cursor.Position.X - mMain.Left
        posY = Windows.Forms.Cursor.Position.Y - mMain.Top
    End Sub
#End Region

#Region "Part Setup Toggle Color"
    Private Sub mnuFile_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownClosed
        mnuFile.ForeColor = Color.White
    End Sub
    Private Sub mnuFile_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownOpened
        mnuFile.ForeColor = Color.Black
    End Sub

    Private Sub mnuSend_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSend.DropDownClosed
        mnuSend.ForeColor = Color.White
    End Sub
    Private Sub mnuSend_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSend.DropDownOpened
        mnuSend.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The CType cast means every control listed in Handles must be a LabelControl, or hovering it
    ''' throws. The font grows from 16 to 20 on enter, and MouseLeave sets it back to 16.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRightToLeft.MouseEnter, btnPlus10.MouseEnter, btnPlus1.MouseEnter, btnMinus10.MouseEnter, btnMinus1.MouseEnter, btnLeftToRight.MouseEnter, btnHelp.MouseEnter, btnAdjustRail.MouseEnter, btnAdjustCapping.MouseEnter, btnCloseHelp.MouseEnter
        Dim myBtn As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        myBtn.Font = New Font(myBtn.Font.FontFamily, 20)
    End Sub
    Private Sub PlusMinusButtons_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRightToLeft.MouseLeave, btnPlus10.MouseLeave, btnPlus1.MouseLeave, btnMinus10.MouseLeave, btnMinus1.MouseLeave, btnLeftToRight.MouseLeave, btnHelp.MouseLeave, btnAdjustRail.MouseLeave, btnAdjustCapping.MouseLeave, btnCloseHelp.MouseLeave
        Dim myBtn As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        myBtn.Font = New Font(myBtn.Font.FontFamily, 16)
    End Sub
#End Region
#Region "Load settings"
    Public Sub AlwaysRunMe()

    End Sub
    ''' <summary>
    ''' The driver is created only when none exists. It is set to 115200 baud, 8 data bits, no
    ''' parity and 1 stop bit, on the port saved in settings. Async mode is on, and the form is the
    ''' synchronizing object: this is the usual .NET way to have events raised on the UI thread,
    ''' which the handlers need because they touch controls.
    ''' </summary>
    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
            mOmron.DataBits = 8
            mOmron.Parity = System.IO.Ports.Parity.None
            mOmron.StopBits = System.IO.Ports.StopBits.One
            mOmron.PortName = My.Settings.Com
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            mOmron.SynchronizingObject = Me
        End If
    End Sub
    Private Sub pGlobalLaneToLaneAdjustments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitializeOmron()

        ' Only the lane count is requested here. The grids are built when its reply reaches
        ' mOmron_DataReceived, so the grids stay without rows until the PLC answers.
        mOmron.ReadAny("D23304", 1)
        HelpText()
        ' Creates both pattern folders up front, so the open, delete and save dialogs always have
        ' a folder to list or write into.
        If Not System.IO.Directory.Exists(AppPath() & "GlobalSkipLaneToLaneLR") Then
            System.IO.Directory.CreateDirectory(AppPath() & "GlobalSkipLaneToLaneLR")
        End If
        If Not System.IO.Directory.Exists(AppPath() & "GlobalSkipLaneToLaneRL") Then
            System.IO.Directory.CreateDirectory(AppPath() & "GlobalSkipLaneToLaneRL")
        End If
    End Sub
    Private Sub HelpText()
        lblHelp1.Text = "First choose a direction by pressing either [Left To Right] or [Right To  Left]. The direction you have chosen  will turn yellow." & vbCr & vbCr &
            "Read values into the grid or Open a previously Saved Skip Pattern" & vbCr &
            "Press on [Adjust Capping]  or [Adjust Rail] and it will change color to show it is enabled to be adjusted. " & vbCr & vbCr &
            "Use the buttons at the bottom to increase or decrease the value. This will adjust all of the values for Cappings or Rail" & vbCr & vbCr &
            "Use your [Next] and [Previous] buttons to advance lanes or back up lanes, for viewing." & vbCr & vbCr &
            "When done making edits, save the edits to a file.  The default folders are GlobalSkipLaneToLaneLR and GlobalSkipLaneToLaneRL inside this applications folder" & vbCr &
            "STEP #7 is used to travel to the next lane. Step #7 is also the step that is adjusted by the Whiskers."
    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' The help panel is shown by widening it to 604 and hidden by setting its width to 0. Its
        ' visibility is never toggled.
        pnHelp.Width = 604
        pnHelp.BringToFront()
    End Sub
    Private Sub btnCloseHelp_Click(sender As Object, e As EventArgs) Handles btnCloseHelp.Click
        pnHelp.Width = 0
    End Sub
    ''' <summary>
    ''' Builds Lanes - 1 rows labelled with adjacent lane pairs in ascending order, with empty
    ''' values. For example, Lanes = 4 gives "1-2", "2-3" and "3-4". If Lanes is less than 2, the
    ''' table gets no rows.
    ''' </summary>
    Private Sub SetLeftToRightGrid()

        Dim tmpStartLane As Integer = 0

        For i As Integer = 0 To Lanes - 2
            tmpStartLane = i + 1
            ' In VB, & binds more loosely than +, so tmpStartLane + 1 is added before joining.
            ' With tmpStartLane = 3 the label is "3-4", not "3-31".
            GridProperty(i) = tmpStartLane & "-" & tmpStartLane + 1
        Next

        Dim myTable As DataTable = dsLeftToRight.Tables.Add("System")
        myTable.Columns.Add("Lanes", GetType(String))
        myTable.Columns.Add("Value", GetType(String))
        myTable.Columns.Add("Inches", GetType(String))
        myTable.Columns.Add("Centimeter", GetType(String))

        For y As Integer = 0 To Lanes - 2
            Dim myRow As DataRow = dsLeftToRight.Tables("System").NewRow()
            myRow("Lanes") = GridProperty(y)
            myRow("Value") = ""
            myRow("Inches") = ""
            myRow("Centimeter") = ""
            dsLeftToRight.Tables("System").Rows.Add(myRow)
        Next

        grdLefttoRight.DataSource = dsLeftToRight.Tables("System")
        SetGridSettings(grdLefttoRight.Sheets(0))
    End Sub
    ''' <summary>
    ''' Called after every DataSource assignment in this class, so the four column widths are set
    ''' each time a table is bound.
    ''' </summary>
    Private Sub SetGridSettings(ByVal g As FarPoint.Win.Spread.SheetView)
        g.Columns(0).Width = 50
        g.Columns(1).Width = 50
        g.Columns(2).Width = 50
        g.Columns(3).Width = 80
    End Sub
    ''' <summary>
    ''' Builds the same Lanes - 1 rows as SetLeftToRightGrid, but in descending pairs. For example,
    ''' Lanes = 4 gives "4-3", "3-2" and "2-1".
    ''' </summary>
    Private Sub SetRightToLeftGrid()
        Dim tmpStartLane As Integer = 0

        For i As Integer = 0 To Lanes - 2
            tmpStartLane = Lanes - i
            ' The subtraction happens before the join, just as the addition does in
            ' SetLeftToRightGrid, so Lanes = 4 with i = 0 gives "4-3".
            GridProperty(i) = tmpStartLane & "-" & tmpStartLane - 1
        Next

        Dim myTable As DataTable = dsRightToLeft.Tables.Add("System")
        myTable.Columns.Add("Lanes", GetType(String))
        myTable.Columns.Add("Value", GetType(String))
        myTable.Columns.Add("Inches", GetType(String))
        myTable.Columns.Add("Centimeter", GetType(String))

        For y As Integer = 0 To Lanes - 2
            Dim myRow As DataRow = dsRightToLeft.Tables("System").NewRow()
            myRow("Lanes") = GridProperty(y)
            myRow("Value") = ""
            myRow("Inches") = ""
            myRow("Centimeter") = ""
            dsRightToLeft.Tables("System").Rows.Add(myRow)
        Next

        grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
        SetGridSettings(grdRightToLeft.Sheets(0))
    End Sub

#End Region

    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        ' Clears the capture flag, so a right-to-left send that failed part way does not make the
        ' next D8969 read overwrite Step7 instead of filling the grid.
        Write_RightToLeft = False
        doBalloon("Check Connections.", 3)
    End Sub
    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        ' Replies are told apart only by their start address, which must match the strings passed
        ' to ReadAny exactly.
        Select Case e.PlcAddress
            Case "D23304"
                Lanes = CInt(e.Values(0))
                ' The lane count is saved to user settings as a string before the grids are built
                ' from it.
                My.Settings.Lanes = Lanes.ToString
                My.Settings.Save()
                SetLeftToRightGrid()
                SetRightToLeftGrid()
                Exit Sub
            ' Word y goes straight to row y. Only the first Lanes - 1 of the 90 words are used, so
            ' Lanes - 1 must not exceed the number of values returned. Inches is the value × 0.31,
            ' and centimetres is inches × 2.54 rounded to 2 places. For example, 100 gives about
            ' 31 inches and 78.74 cm. The inches column is not rounded.
            Case "D8880"

                Dim iValue As Integer
                For y As Integer = 0 To Lanes - 2
                    iValue = CInt(e.Values(y))
                    dsLeftToRight.Tables("System").Rows(y).Item(1) = iValue.ToString
                    dsLeftToRight.Tables("System").Rows(y).Item(2) = CStr(iValue * 0.31)
                    dsLeftToRight.Tables("System").Rows(y).Item(3) = FormatNumber(iValue * 0.31 * 2.54, 2).ToString
                Next
                RaiseEvent ReadDone("D8880")
            Case "D8969"
                ' All 90 words are copied. When a send is pending, Step7 also gets each word as an
                ' integer string, so the send can write back the words that lie past the lanes.
                Dim qValue(89) As String
                For x As Integer = 0 To 89
                    qValue(x) = e.Values(x)
                    If Write_RightToLeft = True Then
                        Step7(x) = CInt(e.Values(x)).ToString
                    End If
                Next
                If Write_RightToLeft = False Then
                    ' After the reverse, row y shows word 89 - y. For example, with Lanes = 4,
                    ' rows "4-3", "3-2" and "2-1" show words 89, 88 and 87.
                    Array.Reverse(qValue)
                    Dim iValue As Integer
                    For y As Integer = 0 To Lanes - 2
                        iValue = CInt(qValue(y))
                        dsRightToLeft.Tables("System").Rows(y).Item(1) = CInt(qValue(y)).ToString
                        dsRightToLeft.Tables("System").Rows(y).Item(2) = CStr(iValue * 0.31)
                        dsRightToLeft.Tables("System").Rows(y).Item(3) = FormatNumber(iValue * 0.31 * 2.54, 2).ToString
                    Next
                End If
                RaiseEvent ReadDone("D8969")
        End Select
    End Sub
    ''' <summary>
    ''' Rebinds the grid that was read, makes row 0 active and selected, and enables Next and
    ''' Previous plus only the send, save and delete menus for that direction. Adjust mode is reset,
    ''' so plus and minus stay disabled until Adjust Capping or Adjust Rail is pressed again.
    ''' </summary>
    Private Sub StandardLaneToLane_ReadDone(ByVal Address As String) Handles Me.ReadDone
        Select Case Address
            Case "D8880"
                grdLefttoRight.DataSource = dsLeftToRight.Tables("System")
                grdLefttoRight.ActiveSheet.ActiveRowIndex = 0
                SetGridSettings(grdLefttoRight.ActiveSheet)
                SelectRow(0, grdLefttoRight)
                SetValuesFromGrid(grdLefttoRight)
                grdLefttoRight.Enabled = True
                btnNext.Enabled = True
                btnPrevious.Enabled = True

                mnuSendLeftToRight.Enabled = True
                mnuSendRightToLeft.Enabled = False

                mnuSaveLeftToRight.Enabled = True
                mnuSaveRightToLeft.Enabled = False

                mnuDeleteLeftToRight.Enabled = True
                mnuDeleteRightToLeft.Enabled = False

                btnAdjustCapping.BackColor = Color.Transparent
                btnAdjustRail.BackColor = Color.Transparent

                btnMinus1.Enabled = False
                btnMinus10.Enabled = False
                btnPlus1.Enabled = False
                btnPlus10.Enabled = False

                grdLefttoRight.ShowRow(0, 0, 1)
                doBalloon("Read Complete!", 3)
            Case "D8969"
                ' The grid is refreshed only for a normal read. A read started by a send skips to
                ' the write below.
                If Write_RightToLeft = False Then
                    grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
                    grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
                    SetGridSettings(grdRightToLeft.ActiveSheet)
                    SelectRow(0, grdRightToLeft)
                    SetValuesFromGrid(grdRightToLeft)
                    grdRightToLeft.Enabled = True
                    btnNext.Enabled = True
                    btnPrevious.Enabled = True

                    mnuSendLeftToRight.Enabled = False
                    mnuSendRightToLeft.Enabled = True

                    mnuSaveLeftToRight.Enabled = False
                    mnuSaveRightToLeft.Enabled = True

                    mnuDeleteLeftToRight.Enabled = False
                    mnuDeleteRightToLeft.Enabled = True

                    btnAdjustCapping.BackColor = Color.Transparent
                    btnAdjustRail.BackColor = Color.Transparent

                    btnMinus1.Enabled = False
                    btnMinus10.Enabled = False
                    btnPlus1.Enabled = False
                    btnPlus10.Enabled = False

                    grdRightToLeft.ShowRow(0, 0, 1)
                    doBalloon("Read Complete!", 3)
                End If
                ' Second half of a right-to-left send. The words just read are kept, the grid
                ' values are laid over them, and all 90 words go back to D8969.
                If Write_RightToLeft = True Then
                    'Put the values back in order. The way the grid is displayed.
                    Dim currentValue As String
                    ' This mirrors the reverse used on reading: row x goes to word 89 - x. With 3
                    ' rows, rows 0, 1 and 2 land in words 89, 88 and 87, and words 0 to 86 keep
                    ' the values read a moment ago.
                    For x As Integer = 0 To grdRightToLeft.ActiveSheet.Rows.Count - 1
                        currentValue = grdRightToLeft.ActiveSheet.GetText(x, 1).ToString
                        Step7(89 - x) = currentValue ' the words past the lanes stay where they were read
                    Next
                    Dim tmpPlCaddress As OmronPlcAddress
                    tmpPlCaddress = New OmronPlcAddress("D8969", Step7.Length)

                    mOmron.WriteData(tmpPlCaddress, Step7)
                    ' Raised as soon as WriteData returns. Nothing here waits for a PLC
                    ' acknowledgement before the completion balloon appears.
                    RaiseEvent WriteDone("D8969")
                End If
        End Select
    End Sub

#Region "menu options"

#Region "Read Data From PLC"
    Private Sub mnuReadLeftToRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReadLeftToRight.Click
        ' Reads 90 words whatever the lane count. The reply handler uses only the first Lanes - 1.
        mOmron.ReadAny("D8880", 90)
    End Sub
    Private Sub mnuReadRightToLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReadRightToLeft.Click
        mOmron.ReadAny("D8969", 90)
    End Sub
#End Region

#Region "Send Data To PLC"

    Private Sub mnuSendLeftToRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSendLeftToRight.Click
        ' Anything other than No, including the OK answer, goes ahead with the send.
        If DoQuestionBalloon("SEND Left To Right Global settings?", "OK") <> DialogResult.No Then
            ' Step7 is resized to the grid's row count, so only Lanes - 1 words are written from
            ' D8880, each as the grid cell's text. Words after them are left alone.
            arrCnt = grdLefttoRight.ActiveSheet.Rows.Count - 1
            ReDim Step7(arrCnt)
            For i As Integer = 0 To arrCnt
                Step7(i) = grdLefttoRight.ActiveSheet.GetText(i, 1)
            Next
            Dim tmpPlCaddress As OmronPlcAddress
            tmpPlCaddress = New OmronPlcAddress("D8880", Step7.Length)
            mOmron.WriteData(tmpPlCaddress, Step7)
            RaiseEvent WriteDone("D8880")
        End If
    End Sub

    Private Sub mnuSendRightToLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSendRightToLeft.Click
        ' Nothing is written here. The flag is set and D8969 is read first, and the write happens
        ' in StandardLaneToLane_ReadDone once the current words are in Step7.
        If DoQuestionBalloon("SEND Right To Left Global settings?", "OK") <> DialogResult.No Then
            ReDim Step7(89)
            Write_RightToLeft = True
            mOmron.ReadAny("D8969", 90)
        End If
    End Sub
    Private Sub StandardLaneToLane_WriteDone(ByVal Address As String) Handles Me.WriteDone
        Select Case Address
            Case "D8880"
                doBalloon("Send Left To Right Complete!", 3)
            Case "D8969"
                ' Clears the capture flag, so later D8969 reads fill the grid again.
                Write_RightToLeft = False
                doBalloon("Send Right To Left Complete!", 3)
            Case "D9149"
        End Select
    End Sub
#End Region
#End Region

#Region "adjustment values"
    ''' <summary>
    ''' Fills the start lane, end lane and value labels from the active row, working inches and
    ''' centimetres out from the value column. Any failure is taken as a bad pattern: the bound
    ''' table for that grid is emptied and rebound. A non-numeric value or a label with no dash,
    ''' such as a file with other columns, triggers this.
    ''' </summary>
    Private Sub SetValuesFromGrid(ByVal grd As FarPoint.Win.Spread.FpSpread)
        Try
            Dim tmpRow As Integer = grd.ActiveSheet.ActiveRowIndex
            'Start and End lanes
            lblStartLane.Text = GetStartLane(grd.ActiveSheet.GetText(tmpRow, 0))
            lblEndLane.Text = GetEndLane(grd.ActiveSheet.GetText(tmpRow, 0))

            'Get PLC value and Convert to inches AND centimeters
            lblStep7Value.Text = grd.ActiveSheet.GetText(tmpRow, 1)
            lblStep7ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(tmpRow, 1)) * 0.31, 2)
            lblStep7ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(tmpRow, 1)) * 0.31 * 2.54, 2)
        Catch ex As Exception
            doBalloon("This is Not a Lane To  Lane File!", 4)

            If grd Is grdLefttoRight Then
                dsLeftToRight.Tables("System").Clear()
                grd.DataSource = dsLeftToRight.Tables("System")
                SetGridSettings(grd.Sheets(0))
            End If
            If grd Is grdRightToLeft Then
                dsRightToLeft.Tables("System").Clear()
                grd.DataSource = dsRightToLeft.Tables("System")
                SetGridSettings(grd.Sheets(0))
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The loop runs IndexOf("-") + 1 times starting from -1, so i ends equal to the dash's
    ''' position and the text before the dash is returned. For example, "12-13" has its dash at 2,
    ''' so the result is "12". Without a dash, i stays -1 and Substring throws, which
    ''' SetValuesFromGrid catches.
    ''' </summary>
    Private Function GetStartLane(ByVal SelectedLanes As String) As String

        Dim i As Integer = -1
        For b As Integer = 0 To SelectedLanes.IndexOf("-")
            i = i + 1
        Next
        Return SelectedLanes.Substring(0, i)

    End Function

    ''' <summary>
    ''' Counts the characters after the dash and returns them. For example, "12-13" gives
    ''' Substring(3, 2), which is "13". Without a dash, IndexOf is -1, so the count covers the whole
    ''' string and the whole label is returned.
    ''' </summary>
    Private Function GetEndLane(ByVal SelectedLanes As String) As String
        Dim i As Integer = 0
        For a As Integer = SelectedLanes.IndexOf("-") + 1 To SelectedLanes.Length - 1
            i = i + 1
        Next
        Return SelectedLanes.Substring(SelectedLanes.IndexOf("-") + 1, i)
    End Function
    ''' <summary>
    ''' Keeps the labels in step with whichever row the user clicks.
    ''' </summary>
    Private Sub grdLeftToRight_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grdLefttoRight.SelectionChanged
        SetValuesFromGrid(grdLefttoRight)
    End Sub
    Private Sub grdRightToLeft_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grdRightToLeft.SelectionChanged
        SetValuesFromGrid(grdRightToLeft)
    End Sub

#Region "Next And Previous"
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click

        ' The direction is read from the button colours. The direction click handlers give
        ' LightYellow to one button and clear the other, so at most one branch runs.
        If btnLeftToRight.BackColor = Color.LightYellow Then GoNext(grdLefttoRight)
        If btnRightToLeft.BackColor = Color.LightYellow Then GoNext(grdRightToLeft)

    End Sub

    ''' <summary>
    ''' Moves the active row down by one and stops at the last row. It then selects the whole row,
    ''' refreshes the labels and scrolls the row into view.
    ''' </summary>
    Private Sub GoNext(ByVal grd As FarPoint.Win.Spread.FpSpread)
        Dim lastRow As Integer = grd.ActiveSheet.Rows.Count - 1
        Dim tmpRow As Integer = grd.ActiveSheet.ActiveRowIndex
        If tmpRow <> lastRow Then
            tmpRow = tmpRow + 1
            grd.ActiveSheet.ActiveRowIndex = tmpRow
            SelectRow(tmpRow, grd)
            SetValuesFromGrid(grd)
            grd.ShowRow(0, tmpRow, 1)
        End If
    End Sub
    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious.Click

        If btnLeftToRight.BackColor = Color.LightYellow Then GoPrevious(grdLefttoRight)
        If btnRightToLeft.BackColor = Color.LightYellow Then GoPrevious(grdRightToLeft)

    End Sub
    ''' <summary>
    ''' The same as GoNext but moving up, stopping at row 0.
    ''' </summary>
    Private Sub GoPrevious(ByVal grd As FarPoint.Win.Spread.FpSpread)
        Dim tmpRow As Integer = grd.ActiveSheet.ActiveRowIndex
        If tmpRow <> 0 Then
            tmpRow = tmpRow - 1
            grd.ActiveSheet.ActiveRowIndex = tmpRow
            SelectRow(tmpRow, grd)
            SetValuesFromGrid(grd)
            grd.ShowRow(0, tmpRow, 1)
        End If
    End Sub

#End Region
    Private Sub SelectRow(ByVal rIndex As Integer, ByVal grd As FarPoint.Win.Spread.FpSpread)
        ' Selects every column of the row, not only the active cell.
        grd.ActiveSheet.Models.Selection.SetSelection(rIndex, 0, 1, grd.Sheets(0).Columns.Count)
    End Sub
    ''' <summary>
    ''' Adjust Capping works on row 0 and Adjust Rail on row 1. The colours say which mode and
    ''' direction apply, and 7 is the only step IncDecValues acts on. The plus and minus handlers
    ''' below differ only in the amount: -10, +10, -1 or +1.
    ''' </summary>
    Private Sub btnMinus10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMinus10.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then IncDecValues(0, 7, -10, grdLefttoRight, dsLeftToRight)
            If btnAdjustRail.BackColor = Color.LightYellow Then IncDecValues(1, 7, -10, grdLefttoRight, dsLeftToRight)
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then IncDecValues(0, 7, -10, grdRightToLeft, dsRightToLeft)
            If btnAdjustRail.BackColor = Color.LightYellow Then IncDecValues(1, 7, -10, grdRightToLeft, dsRightToLeft)
        End If
    End Sub
    Private Sub btnPlus10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlus10.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then IncDecValues(0, 7, 10, grdLefttoRight, dsLeftToRight)
            If btnAdjustRail.BackColor = Color.LightYellow Then IncDecValues(1, 7, 10, grdLefttoRight, dsLeftToRight)
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then IncDecValues(0, 7, 10, grdRightToLeft, dsRightToLeft)
            If btnAdjustRail.BackColor = Color.LightYellow Then IncDecValues(1, 7, 10, grdRightToLeft, dsRightToLeft)
        End If
    End Sub
    Private Sub btnMinus1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMinus1.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then IncDecValues(0, 7, -1, grdLefttoRight, dsLeftToRight)
            If btnAdjustRail.BackColor = Color.LightYellow Then IncDecValues(1, 7, -1, grdLefttoRight, dsLeftToRight)
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then IncDecValues(0, 7, -1, grdRightToLeft, dsRightToLeft)
            If btnAdjustRail.BackColor = Color.LightYellow Then IncDecValues(1, 7, -1, grdRightToLeft, dsRightToLeft)
        End If
    End Sub
    Private Sub btnPlus1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlus1.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then IncDecValues(0, 7, 1, grdLefttoRight, dsLeftToRight)
            If btnAdjustRail.BackColor = Color.LightYellow Then IncDecValues(1, 7, 1, grdLefttoRight, dsLeftToRight)
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then IncDecValues(0, 7, 1, grdRightToLeft, dsRightToLeft)
            If btnAdjustRail.BackColor = Color.LightYellow Then IncDecValues(1, 7, 1, grdRightToLeft, dsRightToLeft)
        End If
    End Sub
    ''' <summary>
    ''' Adds Direction to the value in row rIndex. If the result is between 40 and 365 inclusive, it
    ''' is written to every other row starting at rIndex: rows 0, 2, 4 for capping, or rows 1, 3, 5
    ''' for rail. Rows of that parity are set to the same value even if they differed. If the result
    ''' is outside the range, nothing changes. For example, 360 + 10 gives 370, so the click is
    ''' ignored.
    ''' </summary>
    Private Sub IncDecValues(ByVal rIndex As Integer, ByVal nstep As Integer, ByVal Direction As Integer, ByVal grd As FarPoint.Win.Spread.FpSpread, ByVal ds As DataSet)
        Dim minValue As Integer = 40
        Dim maxValue As Integer = 365
        Dim tmpValue As Integer = 0
        Dim tmpNextHeader As Integer = 0
        Select Case nstep
            Case 7

                ' The cell text is turned into an Integer by implicit conversion, so an empty or
                ' non-numeric cell throws here and nothing in this method catches it.
                tmpValue = grd.Sheets(0).GetText(rIndex, 1)

                tmpValue = tmpValue + Direction

                If tmpValue >= minValue AndAlso tmpValue <= maxValue Then
                    If rIndex = 0 Then

                        ' Y only bounds the loop. The row index moves in steps of 2 and the loop
                        ' exits once it passes the last row. With 5 rows it writes rows 0, 2 and
                        ' 4.
                        For Y As Integer = 0 To grd.Sheets(0).Rows.Count - 1
                            grd.Sheets(0).SetText(tmpNextHeader, 1, tmpValue.ToString)
                            grd.Sheets(0).SetText(tmpNextHeader, 2, tmpValue * 0.31)
                            grd.Sheets(0).SetText(tmpNextHeader, 3, FormatNumber(tmpValue * 0.31 * 2.54, 2))

                            tmpNextHeader = tmpNextHeader + 2

                            If tmpNextHeader > grd.Sheets(0).Rows.Count - 1 Then Exit For
                        Next
                    Else
                        ' Starts at row 1 because rIndex is 1 in rail mode. With 5 rows it writes
                        ' rows 1 and 3.
                        tmpNextHeader = 1
                        For Y As Integer = 1 To grd.Sheets(0).Rows.Count - 1
                            grd.Sheets(0).SetText(tmpNextHeader, 1, tmpValue.ToString)
                            grd.Sheets(0).SetText(tmpNextHeader, 2, tmpValue * 0.31)
                            grd.Sheets(0).SetText(tmpNextHeader, 3, FormatNumber(tmpValue * 0.31 * 2.54, 2))


                            tmpNextHeader = tmpNextHeader + 2

                            If tmpNextHeader > grd.Sheets(0).Rows.Count - 1 Then Exit For
                        Next

                    End If

                    ' The labels are refreshed from the row just written, using the inches and
                    ' centimetres already stored in the grid.
                    lblStep7Value.Text = grd.ActiveSheet.GetText(rIndex, 1)
                    lblStep7ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 2)), 2)
                    lblStep7ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 3)), 2)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Gives 7 when the step label is highlighted, which the Adjust buttons do, and -1 otherwise.
    ''' </summary>
    Private Function GetStep() As Integer
        If lblStep7.BackColor = Color.LightYellow Then
            Return 7
        Else
            Return -1
        End If
    End Function
    ''' <summary>
    ''' Applies the 1.35 zoom again when maximized, so the grid made visible by a direction switch
    ''' matches the maximized layout.
    ''' </summary>
    Private Sub ChangeScreen()

        'fix grid when screen size changes
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Maximized
            grdLefttoRight.ZoomFactor = 1.35
            grdRightToLeft.ZoomFactor = 1.35
        End If

    End Sub
#End Region
#Region "Delete, Open and Save from / to file"
    Private Sub mnuDeleteLeftToRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteLeftToRight.Click
        ' PatternList lists XML files in the left-to-right folder. An empty FilePath means nothing
        ' was chosen. The chosen file is deleted with no further prompt.
        Dim patternForm As PatternList = New PatternList(AppPath() & "GlobalSkipLaneToLaneLR", "xml")
        patternForm.ShowDialog()
        If Not patternForm.FilePath = "" Then
            System.IO.File.Delete(patternForm.FilePath)
        End If
    End Sub
    Private Sub mnuDeleteRightToLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteRightToLeft.Click
        Dim patternForm As PatternList = New PatternList(AppPath() & "GlobalSkipLaneToLaneRL", "xml")
        patternForm.ShowDialog()
        If Not patternForm.FilePath = "" Then
            System.IO.File.Delete(patternForm.FilePath)
        End If
    End Sub
    Private Sub mnuOpenLeftToRightFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenLeftToRightFile.Click
        Dim patternForm As PatternList = New PatternList(AppPath() & "GlobalSkipLaneToLaneLR", "xml")
        patternForm.ShowDialog()
        If Not patternForm.FilePath = "" Then
            ' "L" loads into the left-to-right set. The handler below passes "R" for the other
            ' folder.
            OpenPatternFromFile(patternForm.FilePath, "L")

        End If
    End Sub
    Private Sub mnuOpenRightToLeftFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenRightToLeftFile.Click
        Dim patternForm As PatternList = New PatternList(AppPath() & "GlobalSkipLaneToLaneRL", "xml")
        patternForm.ShowDialog()
        If Not patternForm.FilePath = "" Then
            OpenPatternFromFile(patternForm.FilePath, "R")
        End If
    End Sub
    Private Sub SaveLeftToRight(ByVal FilePath As String)
        ' The whole DataSet is written, so the file holds the "System" table in a form ReadXml can
        ' load back.
        dsLeftToRight.WriteXml(FilePath)
    End Sub
    Private Sub SaveRightToLeft(ByVal FilePath As String)
        dsRightToLeft.WriteXml(FilePath)
    End Sub
    ''' <summary>
    ''' Any value of LeftOrRight other than "L" or "R" does nothing.
    ''' </summary>
    Private Sub OpenPatternFromFile(ByVal Path As String, ByVal LeftOrRight As String)

        Select Case LeftOrRight
            Case "L"
                ' Rows are cleared before ReadXml, so the file's rows replace the current ones
                ' instead of being added after them. The file must carry a "System" table with the
                ' same columns. If it doesn't, SetValuesFromGrid's catch empties the grid again.
                dsLeftToRight.Tables("System").Clear()
                dsLeftToRight.ReadXml(Path)

                grdLefttoRight.DataSource = dsLeftToRight.Tables("System")
                SetGridSettings(grdLefttoRight.Sheets(0))
                ' After loading, the grid and menus are set up the same way as after a PLC read in
                ' StandardLaneToLane_ReadDone, so a loaded pattern can be sent, saved or adjusted.
                grdLefttoRight.ActiveSheet.ActiveRowIndex = 0

                SelectRow(0, grdLefttoRight)
                SetValuesFromGrid(grdLefttoRight)
                grdLefttoRight.Enabled = True
                btnNext.Enabled = True
                btnPrevious.Enabled = True

                mnuSendLeftToRight.Enabled = True
                mnuSendRightToLeft.Enabled = False

                mnuSaveLeftToRight.Enabled = True
                mnuSaveRightToLeft.Enabled = False

                mnuDeleteLeftToRight.Enabled = True
                mnuDeleteRightToLeft.Enabled = False

                btnAdjustCapping.BackColor = Color.Transparent
                btnAdjustRail.BackColor = Color.Transparent

                btnMinus1.Enabled = False
                btnMinus10.Enabled = False
                btnPlus1.Enabled = False
                btnPlus10.Enabled = False
            Case "R"
                dsRightToLeft.Tables("System").Clear()
                dsRightToLeft.ReadXml(Path)

                grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
                SetGridSettings(grdRightToLeft.Sheets(0))
                grdRightToLeft.ActiveSheet.ActiveRowIndex = 0

                SelectRow(0, grdRightToLeft)
                SetValuesFromGrid(grdRightToLeft)
                grdRightToLeft.Enabled = True
                btnNext.Enabled = True
                btnPrevious.Enabled = True

                mnuSendLeftToRight.Enabled = False
                mnuSendRightToLeft.Enabled = True

                mnuSaveLeftToRight.Enabled = False
                mnuSaveRightToLeft.Enabled = True

                mnuDeleteLeftToRight.Enabled = False
                mnuDeleteRightToLeft.Enabled = True

                btnAdjustCapping.BackColor = Color.Transparent
                btnAdjustRail.BackColor = Color.Transparent

                btnMinus1.Enabled = False
                btnMinus10.Enabled = False
                btnPlus1.Enabled = False
                btnPlus10.Enabled = False
        End Select

    End Sub
#End Region
#Region "SelectOneDirection / Save To File with Prompt"
    ''' <summary>
    ''' Makes left to right the active direction by colouring its button LightYellow, the colour
    ''' every other handler tests. It also limits open, read and delete to the left-to-right folder
    ''' and address, and leaves adjust mode off.
    ''' </summary>
    Private Sub btnLeftToRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeftToRight.Click

        btnLeftToRight.BackColor = Color.LightYellow
        btnLeftToRight.ForeColor = Color.Black

        btnRightToLeft.BackColor = Color.Transparent
        btnRightToLeft.ForeColor = Color.White


        mnuOpenLeftToRightFile.Enabled = True
        mnuOpenRightToLeftFile.Enabled = False

        mnuReadLeftToRight.Enabled = True
        mnuReadRightToLeft.Enabled = False

        mnuDeleteLeftToRight.Enabled = True
        mnuDeleteRightToLeft.Enabled = False

        btnAdjustCapping.BackColor = Color.Transparent
        btnAdjustRail.BackColor = Color.Transparent

        btnPlus1.Enabled = False
        btnPlus10.Enabled = False
        btnMinus1.Enabled = False
        btnMinus10.Enabled = False

        ' A non-empty first value means the grid already holds read or loaded data. Only then are
        ' send and save enabled and row 0 selected. Otherwise both directions' send, save and
        ' delete menus are disabled.
        If Not grdLefttoRight.ActiveSheet.GetText(0, 1) = "" Then

            SetValuesFromGrid(grdLefttoRight)
            mnuSendLeftToRight.Enabled = True
            mnuSendRightToLeft.Enabled = False

            mnuSaveLeftToRight.Enabled = True
            mnuSaveRightToLeft.Enabled = False

            mnuDeleteLeftToRight.Enabled = True
            mnuDeleteRightToLeft.Enabled = False

            grdLefttoRight.ActiveSheet.ActiveRowIndex = 0
            SelectRow(0, grdLefttoRight)
            SetValuesFromGrid(grdLefttoRight)

        Else
            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = False

            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = False

            mnuDeleteLeftToRight.Enabled = False
            mnuDeleteRightToLeft.Enabled = False

            lblStep7.BackColor = Color.Transparent
            lblStep7.ForeColor = Color.White

            lblStep7Value.BackColor = Color.Transparent
            lblStep7Value.ForeColor = Color.White
        End If


        grdLefttoRight.Visible = True
        grdRightToLeft.Visible = False

        ChangeScreen()

    End Sub
    ''' <summary>
    ''' Mirror of btnLeftToRight_Click for the right-to-left grid, folder and address.
    ''' </summary>
    Private Sub btnRightToLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRightToLeft.Click
        btnLeftToRight.BackColor = Color.Transparent
        btnLeftToRight.ForeColor = Color.White

        btnRightToLeft.BackColor = Color.LightYellow
        btnRightToLeft.ForeColor = Color.Black

        mnuOpenLeftToRightFile.Enabled = False
        mnuOpenRightToLeftFile.Enabled = True

        mnuReadLeftToRight.Enabled = False
        mnuReadRightToLeft.Enabled = True

        mnuDeleteLeftToRight.Enabled = False
        mnuDeleteRightToLeft.Enabled = True


        btnAdjustCapping.BackColor = Color.Transparent
        btnAdjustRail.BackColor = Color.Transparent

        btnPlus1.Enabled = False
        btnPlus10.Enabled = False
        btnMinus1.Enabled = False
        btnMinus10.Enabled = False

        If Not grdRightToLeft.ActiveSheet.GetText(0, 1) = "" Then

            SetValuesFromGrid(grdRightToLeft)

            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = True

            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = True

            mnuDeleteLeftToRight.Enabled = False
            mnuDeleteRightToLeft.Enabled = True

            grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
            SelectRow(0, grdRightToLeft)
            SetValuesFromGrid(grdRightToLeft)

        Else
            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = False

            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = False

            mnuDeleteLeftToRight.Enabled = False
            mnuDeleteRightToLeft.Enabled = False

            lblStep7.BackColor = Color.Transparent
            lblStep7.ForeColor = Color.White

            lblStep7Value.BackColor = Color.Transparent
            lblStep7Value.ForeColor = Color.White
        End If

        grdLefttoRight.Visible = False
        grdRightToLeft.Visible = True

        ChangeScreen()

    End Sub

    Private Sub mnuSaveLeftToRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveLeftToRight.Click
        ' The name returned by SaveBox is joined to the left-to-right folder as given. An empty
        ' name means the dialog was cancelled and nothing is written.
        Dim mSavebox As SaveBox = New SaveBox(True, False)
        mSavebox.ShowDialog()
        If Not mSavebox.FileName = "" Then
            Dim tmpFileName As String = mSavebox.FileName
            SaveLeftToRight(AppPath() & "GlobalSkipLaneToLaneLR" & IO.Path.DirectorySeparatorChar & tmpFileName)
        End If
    End Sub

    Private Sub mnuSaveRightToLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveRightToLeft.Click
        ' Same as mnuSaveLeftToRight_Click but with False as the first argument and the
        ' right-to-left folder and DataSet.
        Dim mSavebox As SaveBox = New SaveBox(False, False)
        mSavebox.ShowDialog()
        If Not mSavebox.FileName = "" Then
            Dim tmpFileName As String = mSavebox.FileName
            SaveRightToLeft(AppPath() & "GlobalSkipLaneToLaneRL" & IO.Path.DirectorySeparatorChar & tmpFileName)
        End If
    End Sub

#End Region
#Region "AdjustSelectRow And Enable Disable Buttons"
    ''' <summary>
    ''' Enters capping mode for the current direction: row 0 becomes active, the plus and minus
    ''' buttons are enabled, and Adjust Capping turns LightYellow so the plus and minus handlers
    ''' pass rIndex 0. Nothing happens while the grid is disabled, which it is until a read or file
    ''' open. Exceptions are swallowed.
    ''' </summary>
    Private Sub btnAdjustCapping_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdjustCapping.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            Try
                ' Exit Sub also skips the right-to-left block, which cannot apply anyway because
                ' only one direction button is LightYellow.
                If grdLefttoRight.Enabled = False Then Exit Sub

                lblStep7.BackColor = Color.LightYellow
                lblStep7.ForeColor = Color.Black


                btnMinus1.Enabled = True
                btnMinus10.Enabled = True
                btnPlus1.Enabled = True
                btnPlus10.Enabled = True

                grdLefttoRight.ActiveSheet.ActiveRowIndex = 0

                grdLefttoRight.Sheets(0).AddSelection(0, 0, 1, 1)

                btnAdjustCapping.BackColor = Color.LightYellow
                btnAdjustCapping.ForeColor = Color.Black
                btnAdjustRail.BackColor = Color.Transparent
                btnAdjustRail.ForeColor = Color.White


                SetValuesFromGrid(grdLefttoRight)
            Catch ex As Exception

            End Try
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            Try
                If grdRightToLeft.Enabled = False Then Exit Sub

                lblStep7.BackColor = Color.LightYellow
                lblStep7.ForeColor = Color.Black


                btnMinus1.Enabled = True
                btnMinus10.Enabled = True
                btnPlus1.Enabled = True
                btnPlus10.Enabled = True

                grdRightToLeft.ActiveSheet.ActiveRowIndex = 0

                grdRightToLeft.Sheets(0).AddSelection(0, 0, 1, 1)

                btnAdjustCapping.BackColor = Color.LightYellow
                btnAdjustCapping.ForeColor = Color.Black
                btnAdjustRail.BackColor = Color.Transparent
                btnAdjustRail.ForeColor = Color.White

                SetValuesFromGrid(grdRightToLeft)
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same as btnAdjustCapping_Click but for rail mode: row 1 becomes active and Adjust Rail is
    ''' highlighted, so plus and minus change rows 1, 3, 5 and so on.
    ''' </summary>
    Private Sub btnAdjustRail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdjustRail.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            Try
                If grdLefttoRight.Enabled = False Then Exit Sub

                lblStep7.BackColor = Color.LightYellow
                lblStep7.ForeColor = Color.Black

                btnMinus1.Enabled = True
                btnMinus10.Enabled = True
                btnPlus1.Enabled = True
                btnPlus10.Enabled = True

                grdLefttoRight.ActiveSheet.ActiveRowIndex = 1

                grdLefttoRight.Sheets(0).AddSelection(1, 0, 1, 1)

                btnAdjustCapping.BackColor = Color.Transparent
                btnAdjustCapping.ForeColor = Color.White
                btnAdjustRail.BackColor = Color.LightYellow
                btnAdjustRail.ForeColor = Color.Black

                SetValuesFromGrid(grdLefttoRight)
            Catch ex As Exception

            End Try
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            Try
                If grdRightToLeft.Enabled = False Then Exit Sub

                lblStep7.BackColor = Color.LightYellow
                lblStep7.ForeColor = Color.Black

                btnMinus1.Enabled = True
                btnMinus10.Enabled = True
                btnPlus1.Enabled = True
                btnPlus10.Enabled = True

                grdRightToLeft.ActiveSheet.ActiveRowIndex = 1

                grdRightToLeft.Sheets(0).AddSelection(1, 0, 1, 1)

                btnAdjustCapping.BackColor = Color.Transparent
                btnAdjustCapping.ForeColor = Color.White
                btnAdjustRail.BackColor = Color.LightYellow
                btnAdjustRail.ForeColor = Color.Black


                SetValuesFromGrid(grdRightToLeft)
            Catch ex As Exception

            End Try
        End If
    End Sub
#End Region
End Class
