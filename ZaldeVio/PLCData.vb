''' <summary>
''' Reads all 32768 D data-memory words from an Omron PLC into a 3277-row, 10-column grid, saves the
''' grid to XML files in the PLCData folder, reloads them, and writes the displayed values back to
''' the PLC. Reads and writes follow the same block sequence: 327 blocks of 100 words (D0 to
''' D32699), one block of 60 (D32700 to D32759) and one block of 8 (D32760 to D32767). The shared DM
''' field holds the next address in both sequences. The private ReadDone and WriteDone events pass
''' that address to handlers, which choose the size of the next block. The page also moves, resizes
''' and closes the main form from its header.
''' </summary>
Public Class PLCData
    ''' <summary>
    ''' Next D address to read or write; both sequences reset it to 0 and add one per word, so it
    ''' also counts the words transferred so far.
    ''' </summary>
    Dim DM As Integer


    ''' <summary>
    ''' Grid row that receives the next words read; it advances once per 10 words, so it stays equal
    ''' to DM \ 10.
    ''' </summary>
    Dim rowCount As Integer = 0

#Region "Events"
    Private Event LoadCompleted()
    ''' <summary>
    ''' Raised and handled inside this class to start the next block; the argument is the address
    ''' that follows the block just finished.
    ''' </summary>
    Private Event ReadDone(DMVal As Integer)
    Private Event WriteDone(DMVal As Integer)
#End Region
    ''' <summary>
    ''' Holds the table bound to the grid after Open; Save builds its own local DataSet instead.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Flat copy of the grid in address order, filled by the Write button and read by the write
    ''' sequence; its 32768 slots cover D0 to D32767.
    ''' </summary>
    Dim ValsToWrite(32767) As String
    Dim arrCnt As Integer = 0
    ''' <summary>
    ''' Buffer sent with each full-size write block; its Length of 100 sets the word count given to
    ''' the address.
    ''' </summary>
    Dim Vals(99) As String


#Region "Close PlcData"
    ''' <summary>
    ''' Disposes the PLC driver and clears the reference when the page is left.
    ''' </summary>
    Private Sub KillOmron()
        If Not IsNothing(mOmron) Then mOmron.Dispose()
        mOmron = Nothing
    End Sub
#End Region


#Region "Header Menubar"
    Private Sub Header_BackRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        KillOmron()
        mMain.LoadPage(mMain.States.StartPage)
    End Sub

    Private Sub CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub

    Private Sub MaxBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

#End Region

#Region "Drag on Header"
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' While the button is held, the window is placed at the cursor position minus the stored
    ''' offset, so the grabbed point stays under the cursor; cursor X 300 then gives Left 250.
    ''' </summary>
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the main window's top-left corner; for example, window Left
    ''' 100 and cursor X 150 give posX 50.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top

    End Sub
#End Region

#Region "Display Mahine"
    Private Sub DisplayMachine()
        Dim myIndex As Integer = My.Settings.MachineIndex

        ' The result of GetMachine is not used here; the label text comes from converting the
        ' stored index directly.
        MachineFunctions.GetMachine(myIndex)

        Dim myMachineModel As Integer = myIndex

        Me.lblMachine.Text = MachineFunctions.EnumToMachineAndModelString(myMachineModel)
    End Sub
#End Region

    Private Sub PLCData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mOmron.PortName = My.Settings.Com

        ' Creates the folder that Save, Open and Delete all use.
        If Not System.IO.Directory.Exists(AppPath() & "PLCData") Then
            System.IO.Directory.CreateDirectory(AppPath() & "PLCData")
        End If

        HelpText()
        DisplayMachine()
        ' Headings must be set before the scaling below so that all 3277 rows exist when their
        ' heights are changed.
        SetGridRowColHeadings()

        '---- scale
        If mMain.WindowState = FormWindowState.Maximized Then
            grd.ZoomFactor = 1.35
            For i = 0 To grd.ActiveSheet.Rows.Count - 1
                grd.ActiveSheet.Rows(i).Height = 25
            Next
        End If

    End Sub

    Private Sub HelpText()
        Dim st As String
        st = "This function will READ ALL DATA from your PLC and SAVE YOUR PLC DATA to a file. This is useful after installation of the Lane Machine or Periodically when major changes have been made. " _
        & vbCr & vbCr _
        & "After Reading, Save the data with a meaningful name. " _
        & vbCr & vbCr _
        & "Saved files can then be reloaded if needed."

        lblHelp.Text = st
    End Sub

#Region "Set the Row and Column Heading"
    Private Sub SetGridRowColHeadings()


        For i = 0 To 9
            grd.Sheets(0).Columns(i).Label = "+" & i
        Next

        ' 3277 rows of 10 columns hold 32770 cells, two more than the 32768 words, so columns 8
        ' and 9 of the last row are greyed out below.
        grd.ActiveSheet.RowCount = 3277

        For i = 0 To 3276
            ' Pads the row's first address to five digits: row 42 gives "420", then "00420" and
            ' the label D00420; row 3276 gives "32760", which falls through Case Else unchanged.
            Dim s As String = i * 10
            Select Case Len(s)
                Case 0
                    s = "00000"
                Case 1
                    s = "0000" & s
                Case 2
                    s = "000" & s
                Case 3
                    s = "00" & s
                Case 4
                    s = "0" & s
                Case Else
            End Select
            grd.Sheets(0).RowHeader.Rows(i).Label = "D" & s
        Next

        grd.ActiveSheet.Cells(3276, 8).BackColor = Color.Gray
        grd.ActiveSheet.Cells(3276, 9).BackColor = Color.Gray

    End Sub
#End Region

#Region "Read PLC"
    ''' <summary>
    ''' Starts the read sequence at D0 with a 100-word request; the reply to each block arrives in
    ''' mOmron_DataReceived.
    ''' </summary>
    Private Sub btnReadPLCData_Click(sender As Object, e As EventArgs) Handles btnReadPLCData.Click
        Dim s As String
        s = "Read All PLC Data?"

        If DoQuestionBalloon(s, "OK") = DialogResult.No Then Exit Sub

        btnReadPLCData.Enabled = False
        DM = 0
        rowCount = 0

        PBar.Value = 0
        PBar.Visible = True

        Dim st As String
        st = "D" & DM.ToString
        mOmron.ReadAny(st, 100)
    End Sub

    ''' <summary>
    ''' Chooses the next request size from the address reached: another 100 words up to D32600, the
    ''' 60-word block at exactly 32700, and the last 8 words at exactly 32760; any other value sends
    ''' no request, which ends the sequence.
    ''' </summary>
    Private Sub PLCDataMemory_ReadDone(DMVal As Integer) Handles Me.ReadDone
        Select Case DMVal
            Case Is <= (32768 - 100 - 68)
                Dim st As String
                st = "D" & DM.ToString
                mOmron.ReadAny(st, 100)
            Case 32768 - 68
                Dim st As String
                st = "D" & DM.ToString
                mOmron.ReadAny(st, 60)
            Case 32768 - 8
                Dim st As String
                st = "D" & DM.ToString
                mOmron.ReadAny(st, 8)
        End Select
    End Sub

    ''' <summary>
    ''' Each reply is placed according to the DM value it was requested at: a 100-word reply fills
    ''' ten grid rows, the 60-word reply fills six rows, and the final 8-word reply fills columns 0
    ''' to 7 of row 3276.
    ''' </summary>
    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived

        Threading.Thread.Sleep(50)
        Dim cnt As Integer = 0
        Select Case DM
            Case Is <= (32768 - 100 - 68)


                For i = 0 To 9
                    For j = 0 To 9

                        grd.ActiveSheet.SetText(rowCount, j, e.Values(cnt))
                        cnt += 1

                        DM += 1
                        Console.WriteLine(DM)
                        ' The progress bar value equals the number of words read so far.
                        PBar.Value = DM
                    Next

                    rowCount += 1
                Next

                ' Hands the new address back to ReadDone so it can request the next block.
                RaiseEvent ReadDone(DM)

                Return

            Case 32768 - 68

                For i = 0 To 5
                    For j = 0 To 9
                        grd.ActiveSheet.SetText(rowCount, j, e.Values(cnt))
                        cnt += 1

                        DM += 1
                        Console.WriteLine(DM)
                        PBar.Value = DM
                    Next

                    rowCount += 1
                Next

                RaiseEvent ReadDone(DM)

                Return

            ' Final block: DM goes from 32760 to 32768, and Save and Write are then enabled
            ' because the grid now holds every word.
            Case 32768 - 8
                For j = 0 To 7
                    grd.ActiveSheet.SetText(rowCount, j, e.Values(cnt))
                    cnt += 1

                    DM += 1
                    Console.WriteLine(DM)
                    PBar.Value = DM
                Next

                PBar.Visible = False
                doBalloon("Reading 32768 Data Memories Done", 4)

                btnReadPLCData.Enabled = True
                btnSave.Enabled = True
                btnWrite.Enabled = True

                Return
            Case Else
        End Select
        Return

    End Sub
#End Region

#Region "Save"
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim st As String
        st = grd.ActiveSheet.GetText(0, 1)
        ' Only the cell for D00001 is checked; if it is empty, the grid is treated as holding no
        ' data and nothing is saved.
        If st = "" Then Exit Sub

        ' This local DataSet shadows the ds field, so saving leaves the table bound by Open
        ' untouched.
        Dim ds As New DataSet
        ds.Tables.Add("Data")

        Dim dt As DataTable = ds.Tables("Data")
        ' Column names 0 to 9 match the grid columns; Open binds table Data from the file, so the
        ' table name and the columns must stay in step.
        dt.Columns.Add("0", GetType(String))
        dt.Columns.Add("1", GetType(String))
        dt.Columns.Add("2", GetType(String))
        dt.Columns.Add("3", GetType(String))
        dt.Columns.Add("4", GetType(String))
        dt.Columns.Add("5", GetType(String))
        dt.Columns.Add("6", GetType(String))
        dt.Columns.Add("7", GetType(String))
        dt.Columns.Add("8", GetType(String))
        dt.Columns.Add("9", GetType(String))

        For i = 0 To grd.ActiveSheet.Rows.Count - 1
            Dim drow As DataRow = ds.Tables("Data").NewRow()
            For j = 0 To grd.ActiveSheet.Columns.Count - 1
                st = grd.ActiveSheet.GetText(i, j)
                drow(j) = st
            Next
            ds.Tables("Data").Rows.Add(drow)
        Next

        Dim myBox As New SaveBox(True, True)
        myBox.ShowDialog()

        ' An empty name means the dialog was dismissed without choosing a file.
        If myBox.FileName = "" Then Exit Sub

        ds.WriteXml(AppPath() & "PLCData\" & myBox.FileName)
    End Sub

#End Region

#Region "Open"
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Dim filebox As New PatternList(AppPath() & "PLCData", "xml")
        filebox.ShowDialog()

        If filebox.FilePath = "" Then
            Exit Sub
        End If

        ' Detaches the grid from the old table before a new DataSet is loaded.
        grd.Sheets(0).DataSource = Nothing
        ds = New DataSet

        ds.ReadXml(filebox.FilePath)
        ' The grid now shows the file's Data table directly, and Write reads its values back from
        ' these cells.
        grd.Sheets(0).DataSource = ds.Tables("Data")

        For j = 0 To 9
            grd.ActiveSheet.Columns(j).Width = 60
        Next

        btnSave.Enabled = True
        btnWrite.Enabled = True
    End Sub
#End Region

#Region "Write"
    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click

        Dim s As String
        s = "Write Displayed Data to PLC?"

        If DoQuestionBalloon(s, "OK") = DialogResult.No Then Exit Sub

        DM = 0
        arrCnt = 0

        PBar.Value = 0
        PBar.Visible = True

        ' Flattens the cells row by row into ValsToWrite, so cell (row, col) becomes
        ' D(row*10+col). Exit For leaves only the inner loop; it fires when the count reaches
        ' 32768, on row 3276 after column 7, which is the last row, so the greyed cells are not
        ' copied.
        For i = 0 To grd.ActiveSheet.Rows.Count - 1
            For j = 0 To grd.ActiveSheet.Columns.Count - 1
                Dim cellText As String
                cellText = grd.ActiveSheet.GetText(i, j)

                ValsToWrite(arrCnt) = cellText
                arrCnt += 1

                If arrCnt = 32768 Then Exit For
            Next
        Next

        Dim Addr As OmronDriver131.Omron.OmronPlcAddress


        ' The first block, D0 to D99, is sent here; WriteDone sends the rest.
        For i = 0 To 100 - 1
            Vals(i) = ValsToWrite(DM)

            PBar.Value = DM
            DM += 1

        Next

        Addr = New OmronDriver131.Omron.OmronPlcAddress("D0", Vals.Length)
        mOmron.WriteData(Addr, Vals)

        Threading.Thread.Sleep(200)

        ' RaiseEvent calls the handler synchronously, and each handler raises the next event, so
        ' the whole write runs nested inside this click before it returns.
        RaiseEvent WriteDone(DM)

    End Sub

    ''' <summary>
    ''' Follows the same block sequence as reading: 100-word blocks while DMVal is at most 32600,
    ''' the 60-word block at 32700, and the 8-word block at 32760.
    ''' </summary>
    Private Sub PLCDataMemory_WriteDone(DMVal As Integer) Handles Me.WriteDone
        Select Case DMVal

            Case Is <= (32768 - 100 - 68)

                ' startDM keeps the block's first address, because DM advances while the values
                ' are copied.
                Dim startDM As Integer = DMVal
                Dim Addr As OmronDriver131.Omron.OmronPlcAddress
                For i = 0 To 100 - 1
                    Vals(i) = ValsToWrite(DM)

                    PBar.Value = DM
                    DM += 1
                Next

                Addr = New OmronDriver131.Omron.OmronPlcAddress("D" & startDM.ToString, Vals.Length)
                mOmron.WriteData(Addr, Vals)

                Threading.Thread.Sleep(200)

                RaiseEvent WriteDone(DM)
                Return


            Case 32768 - 68

                Dim startDM As Integer = DMVal
                Dim Addr As OmronDriver131.Omron.OmronPlcAddress
                Dim Vals(59) As String ' this block's own 60 words, so it ends at D32759
                For i = 0 To 60 - 1
                    Vals(i) = ValsToWrite(DM)

                    PBar.Value = DM
                    DM += 1
                Next

                Addr = New OmronDriver131.Omron.OmronPlcAddress("D" & startDM.ToString, Vals.Length)
                mOmron.WriteData(Addr, Vals)

                Threading.Thread.Sleep(200)

                RaiseEvent WriteDone(DM)
                Return


            Case 32768 - 8

                Dim startDM As Integer = DMVal
                Dim Addr As OmronDriver131.Omron.OmronPlcAddress
                Dim Vals(7) As String ' the last 8 words, D32760 to D32767
                For i = 0 To 8 - 1
                    Vals(i) = ValsToWrite(DM)

                    PBar.Value = DM
                    DM += 1
                Next

                Addr = New OmronDriver131.Omron.OmronPlcAddress("D" & startDM.ToString, Vals.Length)
                mOmron.WriteData(Addr, Vals)

                Threading.Thread.Sleep(100)

                PBar.Visible = False
                doBalloon("Done Write", 4)

                Return

        End Select

    End Sub
#End Region

#Region "Delete File"
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim filebox As New PatternList(AppPath() & "PLCData", "xml")
        filebox.ShowDialog()

        If filebox.FilePath = "" Then
            Exit Sub
        End If

        ' The chosen file is removed at once, without a confirmation prompt.
        IO.File.Delete(filebox.FilePath)


    End Sub
#End Region

#Region "Button Grow"
    ''' <summary>
    ''' Both hover handlers cast the sender to LabelControl, so every button listed must be that
    ''' control type or the cast throws.
    ''' </summary>
    Private Sub Buttons_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReadPLCData.MouseEnter, btnSave.MouseEnter, btnWrite.MouseEnter, btnOpen.MouseEnter, btnDelete.MouseEnter
        Dim btn As DevExpress.XtraEditors.LabelControl = DirectCast(sender, DevExpress.XtraEditors.LabelControl)
        btn.Font = New Drawing.Font(btn.Font.FontFamily, 20)

    End Sub
    Private Sub Buttons_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReadPLCData.MouseLeave, btnSave.MouseLeave, btnWrite.MouseLeave, btnOpen.MouseLeave, btnDelete.MouseLeave
        Dim btn As DevExpress.XtraEditors.LabelControl = DirectCast(sender, DevExpress.XtraEditors.LabelControl)
        btn.Font = New Drawing.Font(btn.Font.FontFamily, 16)
    End Sub
#End Region
End Class
