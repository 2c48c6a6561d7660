' Shows one of five spreadsheet grids, picked by clicking a label, and lets the user drag, resize,
' close or leave the main window from the header. SetGrid hides every grid in grdList and then
' shows the chosen one. The first time a grid is shown, it opens that grid's Excel workbook from
' the application folder and sets its sheet size. The grdClicked flags stop a grid from being
' loaded again on later clicks. LoadList must run at load time, or SetGrid has no grids to hide.
Imports FarPoint.Win.Spread
Imports ZaldeVio.Common

Public Class pProductCalculator
    ''' <summary>
    ''' posX and posY hold the cursor's offset from the main window's top-left corner, taken at
    ''' mouse down, so the window keeps its place under the cursor while it is dragged.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    ''' <summary>
    ''' Drag is True only between mouse down and mouse up on the header or page, so a plain mouse
    ''' move does not shift the window.
    ''' </summary>
    Private drag As Boolean

    Private grdList As New ArrayList
    ''' <summary>
    ''' One flag per grid, indices 0 to 4, matching SetGrid's cases; a flag becomes 1 once that
    ''' grid's workbook has been opened.
    ''' </summary>
    Private grdClicked(4) As Integer

    Private Sub pProductCalculator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadList()   ' Load List for grid visibility
        ' set all click index to 0 
        For c As Integer = 0 To 3
            grdClicked(c) = 0
        Next
    End Sub

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        mMain.LoadPage(mMain.States.StartPage)
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub

    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        ' Toggles between maximized and normal; a minimized window goes to maximized.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

#Region "Form Move"
    ' Form Move with mouse, remove border and enable in the header
    Private Sub Header_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, MyBase.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object,
          ByVal e As System.Windows.Forms.MouseEventArgs) _
          Handles Header.MouseMove, MyBase.MouseMove


        If drag Then
            ' Example: mouse down at screen (500,300) with the window at (400,250) gives posX 100
            ' and posY 50. Moving the cursor to (620,340) then puts the window at Left 520 and Top
            ' 290.
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If

        ' The cursor is reset to the default arrow on every move over the header or page.
        Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseDown, MyBase.MouseDown
        drag = True
        ' Screen cursor position minus window position gives the grab offset used while dragging.
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
#End Region

    Private Sub LoadList() 'load List for grid visibility. 
        ' Adds the grids in the order of the indices 0 to 4 that the buttons pass to SetGrid.
        grdList.Add(grdConditioner)
        grdList.Add(grdConcentratedCleaner)
        grdList.Add(grdSuperConcentratedCleaner)
        grdList.Add(grdFlexCartridge)
        grdList.Add(grdCloth)
    End Sub

    Private Sub btnConditioner_Click(sender As Object, e As EventArgs) Handles btnConditioner.Click
        SetGrid(0)
    End Sub

    Private Sub btnConcentratedCleaner_Click(sender As Object, e As EventArgs) Handles btnConcentratedCleaner.Click
        SetGrid(1)
    End Sub

    Private Sub btnSuperConcentratedCleaner_Click(sender As Object, e As EventArgs) Handles btnSuperConcentratedCleaner.Click
        SetGrid(2)
    End Sub

    Private Sub btnFlexCartridge_Click(sender As Object, e As EventArgs) Handles btnFlexCartridge.Click
        SetGrid(3)
    End Sub

    Private Sub btnCloth_Click(sender As Object, e As EventArgs) Handles btnCloth.Click
        SetGrid(4)
    End Sub

    ''' <summary>
    ''' Each button passes a fixed index from 0 to 4; any other value matches no case and then fails
    ''' at the grdClicked index.
    ''' </summary>
    Private Sub SetGrid(gIndex As Integer)
        For Each grd As FpSpread In grdList
            grd.Visible = False
        Next
        ' Processes pending window messages so the hidden grids are redrawn before a workbook may
        ' be opened below.
        Application.DoEvents()

        Select Case gIndex
            Case 0 ' ========CONDITIONER=============
                grdConditioner.Visible = True
                ' On a repeat visit the grid is only made visible, so a workbook that is already
                ' open is not reloaded and its cell edits are kept.
                If grdClicked(0) = 1 Then Exit Sub
                grdConditioner.OpenExcel(AppPath() & "ConditionerCalc.xlsx")
                ' Cuts the loaded sheet down to the part of the workbook in use; the sizes differ
                ' per workbook, such as 10 by 22 for the super concentrated sheet.
                grdConditioner.ActiveSheet.ColumnCount = 9
                grdConditioner.ActiveSheet.RowCount = 23
                ' Turns off the insert-sheet tab and keeps the sheet tab strip always visible.
                grdConditioner.TabStripInsertTab = False
                grdConditioner.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
            Case 1 ' =========CONCENTRATEDCLEANER=======
                grdConcentratedCleaner.Visible = True
                If grdClicked(1) = 1 Then Exit Sub
                grdConcentratedCleaner.OpenExcel(AppPath() & "ConcentratedCleaner.xlsx")
                grdConcentratedCleaner.ActiveSheet.ColumnCount = 9
                grdConcentratedCleaner.ActiveSheet.RowCount = 23
                grdConcentratedCleaner.TabStripInsertTab = False
                grdConcentratedCleaner.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
            Case 2 ' ==========SUPERCONCENTRATEDCLEANER=====
                grdSuperConcentratedCleaner.Visible = True
                If grdClicked(2) = 1 Then Exit Sub
                grdSuperConcentratedCleaner.OpenExcel(AppPath() & "SuperConcentratedCleaner.xlsx")
                grdSuperConcentratedCleaner.ActiveSheet.ColumnCount = 10
                grdSuperConcentratedCleaner.ActiveSheet.RowCount = 22
                grdSuperConcentratedCleaner.TabStripInsertTab = False
                grdSuperConcentratedCleaner.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
            Case 3 ' ==========FLEXCARTRIDGECONDITIONER======
                grdFlexCartridge.Visible = True
                If grdClicked(3) = 1 Then Exit Sub
                grdFlexCartridge.OpenExcel(AppPath() & "FlexCartridgeConditioner.xlsx")
                grdFlexCartridge.ActiveSheet.ColumnCount = 8
                grdFlexCartridge.ActiveSheet.RowCount = 23
                grdFlexCartridge.TabStripInsertTab = False
                grdFlexCartridge.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
            Case 4 ' ==========FLEXCLOTH======
                grdCloth.Visible = True
                If grdClicked(4) = 1 Then Exit Sub
                grdCloth.OpenExcel(AppPath() & "FlexCloth.xlsx")
                grdCloth.ActiveSheet.ColumnCount = 8
                grdCloth.ActiveSheet.RowCount = 22
                ' Only this grid sets the gray area outside the cells to dark gray.
                grdCloth.ActiveSheet.GrayAreaBackColor = Color.FromArgb(60, 60, 60)
                grdCloth.TabStripInsertTab = False
                grdCloth.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        End Select
        ' Reached only after a first-time load, because repeat visits leave the method early.
        grdClicked(gIndex) = 1
    End Sub

    Private Sub GridButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnConditioner.MouseEnter, btnConcentratedCleaner.MouseEnter, btnSuperConcentratedCleaner.MouseEnter _
        , btnFlexCartridge.MouseEnter, btnCloth.MouseEnter
        ' The cast requires each of the five handled controls to be a DevExpress LabelControl; the
        ' font family is kept and only the size changes.
        Dim lblbtn As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ' Hover enlarges the label text to 20 points and MouseLeave sets it to 16.
        lblbtn.Font = New System.Drawing.Font(lblbtn.Font.FontFamily, 20)
    End Sub

    Private Sub GridButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnConditioner.MouseLeave, btnConcentratedCleaner.MouseLeave, btnSuperConcentratedCleaner.MouseLeave _
       , btnFlexCartridge.MouseLeave, btnCloth.MouseLeave
        Dim lblbtn As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ' Restores the 16 point size that MouseEnter raised to 20.
        lblbtn.Font = New System.Drawing.Font(lblbtn.Font.FontFamily, 16)
    End Sub
End Class
