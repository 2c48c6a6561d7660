' Moves per-lane skip step values (Step1, Step2, Step7, Step8) between an Omron PLC and two
' spreadsheet grids, one for each direction. A read menu first asks for the lane count at D23304
' and then for the first 90-word step block. Each DataReceived stores a block in a DataSet table
' and raises ReadDone, whose handler requests the next block, so the four blocks arrive one after
' another before the grid is bound and its controls enabled. Sends chain the same way: WriteDone
' fires after each WriteData and triggers the next block. Right-to-left blocks are reversed on
' both read and write, and Write_RightToLeft marks a right-to-left send until its last block is
' written.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Web.HttpUtility
Imports DevExpress.XtraEditors
Imports OmronDriver131
Imports OmronDriver131.Common
Imports OmronDriver131.Omron

Partial Public Class StandardSkipping
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rebuilds dsRightToLeft as one "System" table with Lanes-1 rows labelled by descending lane
    ''' pairs and empty step cells. For example, Lanes = 4 gives c = 0, 1, 2 and the labels "4-3",
    ''' "3-2", "2-1". GridProperty must hold at least Lanes-1 entries. With Lanes below 2, no rows
    ''' are made.
    ''' </summary>
    Private Sub SetRightToLeftGrid()
        ' sets Cartons per Pallet, Pallets Per Load grid
        Dim iRow As Integer

        ' Clearing first lets Tables.Add("System") run again on every lane-count read; a DataSet
        ' rejects a second table with the same name.
        dsRightToLeft.Tables.Clear()

        iRow = 0
        For c = 0 To Lanes - 2
            iRow = Lanes - c
            ' These labels become the "Lanes" column values in the row loop below.
            GridProperty(c) = iRow & "-" & (iRow - 1)
        Next

        'Single Value
        Dim orderTable As DataTable = dsRightToLeft.Tables.Add("System")
        ' Column order matters: DataReceived writes the step values by position, Item(1) to
        ' Item(4), so Step1, Step2, Step7 and Step8 must stay at indexes 1 to 4.
        orderTable.Columns.Add("Lanes", GetType(String))
        orderTable.Columns.Add("Step1", GetType(String))
        orderTable.Columns.Add("Step2", GetType(String))
        orderTable.Columns.Add("Step7", GetType(String))
        orderTable.Columns.Add("Step8", GetType(String))

        For c = 0 To Lanes - 2
            Dim Row As DataRow = dsRightToLeft.Tables("System").NewRow()
            Row("Lanes") = GridProperty(c)
            Row("Step1") = ""
            Row("Step2") = ""
            Row("Step7") = ""
            Row("Step8") = ""
            dsRightToLeft.Tables("System").Rows.Add(Row)
        Next

        ' The grid is bound here with blank step cells; ReadDone binds it again once all four
        ' blocks are filled in.
        grdRightToLeft.DataSource = dsRightToLeft.Tables("System")

        SetGridSettings(grdRightToLeft.Sheets(0))
    End Sub

    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Disconnected Mode.", 3)
    End Sub

    ''' <summary>
    ''' Dispatches on the PLC address of the block that arrived. Each step case fills one column and
    ''' raises ReadDone so the next block is requested.
    ''' </summary>
    Private Sub mOmron_DataReceived(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        'for Standard Skipping Step 1-8
        Select Case e.PlcAddress
            Case "D23304"
                ' The lane count sizes both tables. It must arrive before any step block, because
                ' the step cases index Rows(c) up to Lanes-2.
                Lanes = e.Values(0)
                SetLeftToRightGrid()
                SetRightToLeftGrid()
            Case "D7800" 'Read Step1 Value Per Lane-Left To Right
                'Set Values to Collection
                For c = 0 To Lanes - 2
                    ' Left-to-right words map straight across: PLC word c goes to row c. Only the
                    ' first Lanes-1 of the 90 words are used, and CInt then ToString turns each
                    ' into an integer string.
                    dsLeftToRight.Tables("System").Rows(c).Item(1) = CInt(e.Values(c)).ToString
                Next
                RaiseEvent ReadDone("D7800")
            Case "D7980" 'Read Step2 Value Per Lane-LeftToRight
                'Set Values to Collection
                For c = 0 To Lanes - 2
                    dsLeftToRight.Tables("System").Rows(c).Item(2) = CInt(e.Values(c)).ToString
                Next
                RaiseEvent ReadDone("D7980")
            Case "D8880" 'Read Step7 Value Per Lane-LeftToRight
                'Set Values to Collection
                For c = 0 To Lanes - 2
                    dsLeftToRight.Tables("System").Rows(c).Item(3) = CInt(e.Values(c)).ToString
                Next
                RaiseEvent ReadDone("D8880")
            Case "D9060" 'Read Step8 Value Per Lane-LeftToRight
                'Set Values to Collection
                For c = 0 To Lanes - 2
                    dsLeftToRight.Tables("System").Rows(c).Item(4) = CInt(e.Values(c)).ToString
                Next
                RaiseEvent ReadDone("D9060")
            Case "D7889" 'Read Step1 Value Per Lane-RightToLeft
                'Set Values to Collection
                Dim Buffer(89) As String
                ' All 90 words are buffered. During a right-to-left send they are also copied into
                ' Step1, and the grid is left untouched.
                For c = 0 To 89
                    Buffer(c) = e.Values(c)
                    If Write_RightToLeft Then
                        Step1(c) = CInt(e.Values(c)).ToString
                    End If
                Next
                'Reverse to Collection 
                If Write_RightToLeft = False Then
                    ' Reversing makes PLC word 89 become row 0. With Lanes = 4, rows "4-3", "3-2"
                    ' and "2-1" get words 89, 88 and 87. This is the inverse of the reversal in
                    ' mnuSendRightToLeft_Click.
                    Array.Reverse(Buffer)
                    For c = 0 To Lanes - 2
                        dsRightToLeft.Tables("System").Rows(c).Item(1) = CInt(Buffer(c)).ToString
                    Next
                End If
                RaiseEvent ReadDone("D7889")
            Case "D8069" 'Read Step2 Value Per Lane-RightToLeft
                'Set Values to Collection
                Dim Buffer(89) As String
                ' Same buffering and reversal as the D7889 block, for Step2 in column 2.
                For c = 0 To 89
                    Buffer(c) = e.Values(c)
                    If Write_RightToLeft Then
                        Step2(c) = CInt(e.Values(c)).ToString
                    End If
                Next
                'Reverse to Collection 
                If Write_RightToLeft = False Then
                    Array.Reverse(Buffer)
                    For c = 0 To Lanes - 2
                        dsRightToLeft.Tables("System").Rows(c).Item(2) = CInt(Buffer(c)).ToString
                    Next
                End If
                RaiseEvent ReadDone("D8069")
            Case "D8969" 'Read Step7 Value Per Lane-RightToLeft
                'Set Values to Collection
                Dim Buffer(89) As String
                ' Same buffering and reversal as the D7889 block, for Step7 in column 3.
                For c = 0 To 89
                    Buffer(c) = e.Values(c)
                    If Write_RightToLeft Then
                        Step7(c) = CInt(e.Values(c)).ToString
                    End If
                Next
                'Reverse to Collection 
                If Write_RightToLeft = False Then
                    Array.Reverse(Buffer)
                    For c = 0 To Lanes - 2
                        dsRightToLeft.Tables("System").Rows(c).Item(3) = CInt(Buffer(c)).ToString
                    Next
                End If
                RaiseEvent ReadDone("D8969")
            Case "D9149" 'Read Step8 Value Per Lane-RightToLeft
                'Set Values to Collection
                Dim Buffer(89) As String
                ' Same buffering and reversal as the D7889 block, for Step8 in column 4.
                For c = 0 To 89
                    Buffer(c) = e.Values(c)
                    If Write_RightToLeft Then
                        Step8(c) = CInt(e.Values(c)).ToString
                    End If
                Next
                'Reverse to Collection 
                If Write_RightToLeft = False Then
                    Array.Reverse(Buffer)
                    For c = 0 To Lanes - 2
                        dsRightToLeft.Tables("System").Rows(c).Item(4) = CInt(Buffer(c)).ToString
                    Next
                End If
                RaiseEvent ReadDone("D9149")
        End Select
    End Sub
    
    ''' <summary>
    ''' Drives the read chains one block at a time: a finished block starts the 90-word read of the
    ''' next address. The final block of each direction updates the user interface instead.
    ''' </summary>
    Private Sub StandardLaneToLane_ReadDone(Address As String) Handles Me.ReadDone
        ' Get Command value per Lane from PLC here
        Select Case Address
            Case "D7800" 'Read Step1 Value Per Lane
                ' Left-to-right order is D7800, D7980, D8880, D9060.
                mOmron.ReadAny("D7980", 90)
            Case "D7980" 'Read Step2 Value Per Lane
                mOmron.ReadAny("D8880", 90)
            Case "D8880" 'Read Step7 Value Per Lane
                mOmron.ReadAny("D9060", 90)
            Case "D9060" 'Read Step8 Value Per Lane
                'Show values in tabular format
                grdLeftToRight.DataSource = dsLeftToRight.Tables("System")
                grdLeftToRight.ActiveSheet.ActiveRowIndex = 0
                SetGridSettings(grdLeftToRight.ActiveSheet)
                SelectRow(0, grdLeftToRight)
                SetValuesFromGrid(grdLeftToRight)

                'Update Form and controls
                grdLeftToRight.Enabled = True
                btnNext.Enabled = True
                btnPrevious.Enabled = True

                ' Only the direction just read can then be sent or saved; the other direction's
                ' menus are disabled.
                mnuSendLeftToRight.Enabled = True
                mnuSendRightToLeft.Enabled = False
                mnuSaveLeftToRight.Enabled = True
                mnuSaveRightToLeft.Enabled = False

                grdLeftToRight.ShowRow(0, 0, VerticalPosition.Top)

                doBalloon("Read Complete!", 3)
            Case "D7889" 'Read Step1 Value Per Lane
                ' Right-to-left order is D7889, D8069, D8969, D9149.
                mOmron.ReadAny("D8069", 90)
            Case "D8069" 'Read Step2 Value Per Lane
                mOmron.ReadAny("D8969", 90)
            Case "D8969" 'Read Step7 Value Per Lane
                mOmron.ReadAny("D9149", 90)
            ' The grid and menus change only when this read is not part of a right-to-left send.
            Case "D9149" 'Read Step8 Value Per Lane

                'Show values in tabular format
                If Write_RightToLeft = False Then
                    'Show values in tabular format
                    grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
                    grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
                    SetGridSettings(grdRightToLeft.ActiveSheet)
                    SelectRow(0, grdRightToLeft)
                    SetValuesFromGrid(grdRightToLeft)

                    'Update Form and controls
                    grdRightToLeft.Enabled = True
                    btnNext.Enabled = True
                    btnPrevious.Enabled = True

                    mnuSendLeftToRight.Enabled = False
                    mnuSendRightToLeft.Enabled = True
                    mnuSaveLeftToRight.Enabled = False
                    mnuSaveRightToLeft.Enabled = True

                    grdRightToLeft.ShowRow(0, 0, VerticalPosition.Top)

                    doBalloon("Read Complete!", 3)
                End If
        End Select
    End Sub
    
    Private Sub mnuReadLeftToRight_Click(sender As Object, e As EventArgs) Handles mnuReadLeftToRight.Click
        ' The lane count is requested before the step data so the tables are rebuilt first. The
        ' D7800 read of 90 words then starts the ReadDone chain.
        mOmron.ReadAny("D23304")
        mOmron.ReadAny("D7800", 90)
    End Sub

    Private Sub mnuReadRightToLeft_Click(sender As Object, e As EventArgs) Handles mnuReadRightToLeft.Click
        mOmron.ReadAny("D23304")
        ' Same as the left-to-right read, but the chain starts at D7889.
        mOmron.ReadAny("D7889", 90)
    End Sub
    
    ''' <summary>
    ''' Copies every grid row into the Step arrays, writes Step1 to D7800, and hands off to
    ''' WriteDone for the other three blocks. Any answer other than No goes ahead.
    ''' </summary>
    Private Sub mnuSendLeftToRight_Click(sender As Object, e As EventArgs) Handles mnuSendLeftToRight.Click
        'put your command values here. Parameters can come from database or any other source
        If DoQuestionBalloon("SEND Left To Right Standard Skip settings?", "OK") <> Windows.Forms.DialogResult.No Then
            'for D7800
            arrCnt = grdLeftToRight.ActiveSheet.Rows.Count - 1
            ' ReDim without Preserve drops any earlier contents, including the 90-entry arrays
            ' built by a right-to-left send. Each array holds exactly one entry per grid row.
            ReDim Step1(arrCnt)
            ReDim Step2(arrCnt)
            ReDim Step7(arrCnt)
            ReDim Step8(arrCnt)
            For c = 0 To arrCnt
                Step1(c) = grdLeftToRight.ActiveSheet.GetText(c, 1)
                Step2(c) = grdLeftToRight.ActiveSheet.GetText(c, 2)
                Dim v7 As String = grdLeftToRight.ActiveSheet.GetText(c, 3)
                Step7(c) = v7
                Step8(c) = grdLeftToRight.ActiveSheet.GetText(c, 4)
            Next
            
            ' Word count follows the row count; 3 rows write 3 words starting at D7800, not the 90
            ' words that are read.
            Dim plcAddress As New OmronPlcAddress("D7800", Step1.Length)
            mOmron.WriteData(plcAddress, Step1)
            RaiseEvent WriteDone("D7800")
        End If
    End Sub

    Private Sub mnuSendRightToLeft_Click(sender As Object, e As EventArgs) Handles mnuSendRightToLeft.Click
        'put your command values here. Parameters can come from database or any other source
        If DoQuestionBalloon("SEND Right To Left Standard Skip settings?", "OK") <> Windows.Forms.DialogResult.No Then
            ' Set before the writes begin and cleared only in WriteDone after the D9149 block.
            Write_RightToLeft = True

            'for D7889
            arrCnt = grdRightToLeft.ActiveSheet.Rows.Count - 1
            ' Right-to-left always writes the full 90 words, whatever the number of grid rows.
            ReDim Step1(89)
            ReDim Step2(89)
            ReDim Step7(89)
            ReDim Step8(89)
            For c = 0 To 89
                ' Indexes past the last grid row get fixed fill values. Step7 alternates by index:
                ' with 3 rows, c = 3 (odd) gets 98 and c = 4 gets 113.
                If c > grdRightToLeft.ActiveSheet.RowCount - 1 Then
                    Step1(c) = 100
                    Step2(c) = 131
                    If IsOdd(c) Then
                        Step7(c) = 98
                    Else
                        Step7(c) = 113
                    End If
                    Step8(c) = 131
                Else
                    Step1(c) = grdRightToLeft.ActiveSheet.GetText(c, 1).ToString
                    Step2(c) = grdRightToLeft.ActiveSheet.GetText(c, 2).ToString
                    Step7(c) = grdRightToLeft.ActiveSheet.GetText(c, 3).ToString
                    Step8(c) = grdRightToLeft.ActiveSheet.GetText(c, 4).ToString
                End If
            Next
            ' Reversal puts grid row 0 at word 89 and filler index 89 at word 0, matching the
            ' reversal applied when these blocks are read.
            Array.Reverse(Step1)
            Array.Reverse(Step2)
            Array.Reverse(Step7)
            Array.Reverse(Step8)
            Dim plcAddress As New OmronPlcAddress("D7889", Step1.Length)
            mOmron.WriteData(plcAddress, Step1)
            RaiseEvent WriteDone("D7889")
        End If
    End Sub
    
    ''' <summary>
    ''' Writes the next block in the chain for the address just written. Each WriteDone is raised
    ''' right after WriteData returns, and no write result is checked.
    ''' </summary>
    Private Sub StandardLaneToLane_WriteDone(Address As String) Handles Me.WriteDone
        If Address = "D7800" Then
            ' Left-to-right continues with D7980, D8880 and D9060, then ends with a balloon.
            Dim plcAddress As New OmronPlcAddress("D7980", Step2.Length)
            mOmron.WriteData(plcAddress, Step2)
            RaiseEvent WriteDone("D7980")
        ElseIf Address = "D7980" Then
            Dim plcAddress As New OmronPlcAddress("D8880", Step7.Length)
            mOmron.WriteData(plcAddress, Step7)
            RaiseEvent WriteDone("D8880")
        ElseIf Address = "D8880" Then
            Dim plcAddress As New OmronPlcAddress("D9060", Step8.Length)
            mOmron.WriteData(plcAddress, Step8)
            RaiseEvent WriteDone("D9060")
        ElseIf Address = "D9060" Then
            doBalloon("Send Left To Right Complete!", 3)
        ElseIf Address = "D7889" Then
            ' Right-to-left continues with D8069, D8969 and D9149.
            Dim plcAddress As New OmronPlcAddress("D8069", Step2.Length)
            mOmron.WriteData(plcAddress, Step2)
            RaiseEvent WriteDone("D8069")
        ElseIf Address = "D8069" Then
            Dim plcAddress As New OmronPlcAddress("D8969", Step7.Length)
            mOmron.WriteData(plcAddress, Step7)
            RaiseEvent WriteDone("D8969")
        ElseIf Address = "D8969" Then
            Dim plcAddress As New OmronPlcAddress("D9149", Step8.Length)
            mOmron.WriteData(plcAddress, Step8)
            RaiseEvent WriteDone("D9149")
        ElseIf Address = "D9149" Then
            ' Clearing the flag sends later right-to-left reads back to filling the grid.
            Write_RightToLeft = False
            doBalloon("Send Right To Left Complete!", 3)
        End If
    End Sub
    
    ''' <summary>
    ''' Highlights Step1 and its value label, dims the other steps, and enables the plus and minus
    ''' buttons. This runs only for the direction whose button is LightYellow, and only once that
    ''' grid is enabled after a read.
    ''' </summary>
    Private Sub lblStep1_Click(sender As Object, e As EventArgs) Handles lblStep1.Click
        'left to right
        If btnLeftToRight.BackColor = Color.LightYellow Then
            'if step value is on view mode, can be edited
            If Not grdLeftToRight.Enabled Then Exit Sub
            lblStep1.BackColor = Color.LightYellow
            lblStep1.ForeColor = Color.Black
            lblStep2.BackColor = Color.Transparent
            lblStep2.ForeColor = Color.White
            lblStep7.BackColor = Color.Transparent
            lblStep7.ForeColor = Color.White
            lblStep8.BackColor = Color.Transparent
            lblStep8.ForeColor = Color.White

            lblStep1Value.BackColor = Color.LightYellow
            lblStep1Value.ForeColor = Color.Black
            lblStep2Value.BackColor = Color.Transparent
            lblStep2Value.ForeColor = Color.White
            lblStep7Value.BackColor = Color.Transparent
            lblStep7Value.ForeColor = Color.White
            lblStep8Value.BackColor = Color.Transparent
            lblStep8Value.ForeColor = Color.White
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True
            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
        End If

        'right to left
        If btnRightToLeft.BackColor = Color.LightYellow Then
            'if step value is on view mode, can be edited
            If grdRightToLeft.Enabled Then
                lblStep1.BackColor = Color.LightYellow
                lblStep1.ForeColor = Color.Black
                lblStep2.BackColor = Color.Transparent
                lblStep2.ForeColor = Color.White
                lblStep7.BackColor = Color.Transparent
                lblStep7.ForeColor = Color.White
                lblStep8.BackColor = Color.Transparent
                lblStep8.ForeColor = Color.White

                lblStep1Value.BackColor = Color.LightYellow
                lblStep1Value.ForeColor = Color.Black
                lblStep2Value.BackColor = Color.Transparent
                lblStep2Value.ForeColor = Color.White
                lblStep7Value.BackColor = Color.Transparent
                lblStep7Value.ForeColor = Color.White
                lblStep8Value.BackColor = Color.Transparent
                lblStep8Value.ForeColor = Color.White
                btnMinus1.Enabled = True
                btnMinus10.Enabled = True
                btnPlus1.Enabled = True
                btnPlus10.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same highlighting as lblStep1_Click, but Step2 and its value label become the selected pair.
    ''' </summary>
    Private Sub lblStep2_Click(sender As Object, e As EventArgs) Handles lblStep2.Click
        'left to right
        If btnLeftToRight.BackColor = Color.LightYellow Then
            'if step value is on view mode, can be edited
            If Not grdLeftToRight.Enabled Then Exit Sub
            lblStep1.BackColor = Color.Transparent
            lblStep1.ForeColor = Color.White
            lblStep2.BackColor = Color.LightYellow
            lblStep2.ForeColor = Color.Black
            lblStep7.BackColor = Color.Transparent
            lblStep7.ForeColor = Color.White
            lblStep8.BackColor = Color.Transparent
            lblStep8.ForeColor = Color.White

            lblStep1Value.BackColor = Color.Transparent
            lblStep1Value.ForeColor = Color.White
            lblStep2Value.BackColor = Color.LightYellow
            lblStep2Value.ForeColor = Color.Black
            lblStep7Value.BackColor = Color.Transparent
            lblStep7Value.ForeColor = Color.White
            lblStep8Value.BackColor = Color.Transparent
            lblStep8Value.ForeColor = Color.White
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True
            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
        End If

        'right to left
        If btnRightToLeft.BackColor = Color.LightYellow Then
            'if step value is on view mode, can be edited
            If grdRightToLeft.Enabled Then
                lblStep1.BackColor = Color.Transparent
                lblStep1.ForeColor = Color.White
                lblStep2.BackColor = Color.LightYellow
                lblStep2.ForeColor = Color.Black
                lblStep7.BackColor = Color.Transparent
                lblStep7.ForeColor = Color.White
                lblStep8.BackColor = Color.Transparent
                lblStep8.ForeColor = Color.White

                lblStep1Value.BackColor = Color.Transparent
                lblStep1Value.ForeColor = Color.White
                lblStep2Value.BackColor = Color.LightYellow
                lblStep2Value.ForeColor = Color.Black
                lblStep7Value.BackColor = Color.Transparent
                lblStep7Value.ForeColor = Color.White
                lblStep8Value.BackColor = Color.Transparent
                lblStep8Value.ForeColor = Color.White
                btnMinus1.Enabled = True
                btnMinus10.Enabled = True
                btnPlus1.Enabled = True
                btnPlus10.Enabled = True
            End If
        End If
    End Sub

End Class
