' Handles the file side of the pattern designer screen: opening, creating, saving and deleting
' pattern files, reading and sending patterns to a controller slot, and building a printable
' report. Everything centres on the shared mPattern object. Opening or creating a pattern refills
' the forward and reverse grids, the settings grid, the graph and the notes. Saving writes the
' pattern with SaveAsTC and stores its path in My.Settings.LastPatternOpened, which
' LoadPatternOnFormOpen uses to reopen it at the next start. Controller reads and writes go
' through mSender, which the Load handler builds around mOmron. The report first needs a
' successful save, then captures restyled grids and charts as images, fills an Excel template and
' converts it to PDF.
Imports System.IO
Imports ZaldeVio.Jalmeria
Imports FarPoint.Win.Spread
Imports C1.Win.C1Command
Imports System.Threading
Imports FarPoint.Win
Imports EnhancedSerialPort1
Imports OmronDriver131
Imports ManageAllPatterns

Partial Public Class PatternDesign
    Inherits UserControl

#Region "Load Pattern"

    ''' <summary>
    ''' Called from the Load handler to restore the last saved pattern, or to ask the user for one
    ''' when no pattern has been remembered yet.
    ''' </summary>
    Private Sub LoadPatternOnFormOpen()

        Dim LastPatternPath As String
        LastPatternPath = My.Settings.LastPatternOpened

        ' "None" is the value DeletePattern writes after erasing a file, and it is also what a
        ' first start sees, so either case falls through to the picker.
        If LastPatternPath <> "None" Then
            Try
                OpenPatternFromDropDown(LastPatternPath)
                mPatternPath = LastPatternPath
            Catch ex As Exception
                ' Any exception from opening the remembered file, such as a moved or deleted file,
                ' sends the user to the pattern picker instead of failing the load.
                Dim PickPattern As New PopPatternList
                PickPattern.ShowDialog()
                ' An empty selection means the picker was closed without a choice, so the screen
                ' keeps whatever pattern it already had.
                If PickPattern.SelectedPattern = "" Then
                    Exit Sub
                End If
                mPatternPath = PickPattern.SelectedPattern
                OpenPatternFromDropDown(mPatternPath)
            End Try
        Else
            'pattern opened from initial startup with no lastpattern setting
            Dim PickPattern As New PopPatternList
            ' The selected pattern is opened only when the picker returns a non-empty selection.
            PickPattern.ShowDialog()
            If PickPattern.SelectedPattern <> "" Then
                'open the selected pattern
                OpenPatternFromDropDown(PickPattern.SelectedPattern)
            End If

        End If

        'When user selects save the Last Pattern Opened setting will be automatically set so it will be preloaded on app restart

    End Sub

#End Region

    ''' <summary>
    ''' Binds a load-screen table to a grid, formats it, then paints every cell dark grey with white
    ''' text. The binding must come first, because the row and column counts the loops use come from
    ''' the bound table. An empty table leaves both loops with nothing to do.
    ''' </summary>
    Private Sub SetGrid(ByVal fpData As FpSpread, ByVal dt As DataTable)

        fpData.DataSource = dt
        FormatLoadScreenGrid(fpData)

        ' Colours are set cell by cell over all rows and columns, so rows added later by rebinding
        ' need SetGrid to run again.
        For row As Integer = 0 To fpData.Sheets(0).Rows.Count - 1
            For col As Integer = 0 To fpData.Sheets(0).Columns.Count - 1
                fpData.Sheets(0).Cells(row, col).BackColor = Color.FromArgb(64, 64, 64)
                fpData.Sheets(0).Cells(row, col).ForeColor = Color.White
            Next
        Next

        ' Totals are recalculated after every rebind, so the figures always match the table just
        ' shown.
        CalculateOilTotals()
    End Sub

#Region "File Operations"

    ''' <summary>
    ''' Shows a file dialog, then hands the chosen file to mPattern and records it as the current
    ''' path. A cancelled dialog changes nothing.
    ''' </summary>
    Private Sub OpenPattern()
        Dim Open As New OpenFileDialog

        Open.Filter = "Pattern Files (*.txt)|*.*|All Files|*.*"
        Open.DefaultExt = "*.*"
        Open.RestoreDirectory = True
        If Open.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The screen is not refreshed here. The refresh is done by mPattern_PatternOpened, the
            ' handler for mPattern's PatternOpened event.
            mPattern.OpenPatternFromFile(Open.FileName, True)
            mPatternPath = Open.FileName
        End If
    End Sub


    ''' <summary>
    ''' Repaints the whole screen from a newly opened pattern: name, cleaned notes, both direction
    ''' grids, settings, graph, ratios, overhead view, combos and oil totals.
    ''' </summary>
    Private Sub mPattern_PatternOpened(Pattern As PatternValsFromFile) Handles mPattern.PatternOpened

        lblPatternName.Text = Pattern.Pattern
        Dim Notes As String = Common.StripTags(Pattern.Notes)
        ' Typographic HTML entities are removed rather than replaced. For example, "It&rsquo;s
        ' &ldquo;dry&rdquo;&hellip;" becomes "Its dry".
        Notes = Notes.Replace("&ldquo;", "").Replace("&lsquo;", "").Replace("&rdquo;", "").Replace("&hellip;", "")
        Dim newNotes As String = Notes.Replace("&rsquo;", "")

        ' The notes box is written through Invoke, which runs the assignment on the thread that
        ' owns the control.
        Me.Invoke(Sub() txtNotes.Text = newNotes)

        ' Each direction gets its own load-screen table from mPattern. The later calls (graph,
        ' ratios, overhead, combos) work from the data these grids now hold.
        SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))
        SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
        grdSettings.DataSource = mPattern.GetPatternSystemSettings
        PopulateCompositeGraph()
        Ratios()
        Overhead()
        SetLoadScreenCombos(0)
        SetLoadScreenCombos(1)
        CalculateOilTotals()

    End Sub

    ''' <summary>
    ''' Shows the file menu and runs the action the user picked. Closing the menu with no selection
    ''' matches no case and does nothing.
    ''' </summary>
    Private Sub btnFile_Click(sender As Object, e As EventArgs) Handles btnFile.Click
        Dim fm As New FileMenu(lblPatternName.Text)
        fm.ShowDialog()
        Select Case fm.FileSelection
            Case Common.FileSelectionEnum.NewPattern
                NewPattern()
            Case Common.FileSelectionEnum.OpenPattern
                OpenPattern()
            ' Save and Save As both copy the name typed in the menu into the label and the pattern
            ' before saving, so a rename happens even if the save is later refused.
            Case Common.FileSelectionEnum.SavePattern
                lblPatternName.Text = fm.ThisPatternName
                mPattern.Pattern = fm.ThisPatternName
                SavePattern(True)
            Case Common.FileSelectionEnum.SaveAsPattern
                lblPatternName.Text = fm.ThisPatternName
                mPattern.Pattern = fm.ThisPatternName
                SavePatternAs()
            Case Common.FileSelectionEnum.DeletePattern
                DeletePattern()
        End Select
    End Sub

    ''' <summary>
    ''' Erases the current pattern's file after confirmation, then replaces the screen with a blank
    ''' pattern called "New Pattern". Only a pattern that passes Validate can be deleted.
    ''' </summary>
    Private Sub DeletePattern()
        mPattern.Pattern = lblPatternName.Text
        ' Validate returns an empty string for a complete pattern. Any other text is an error
        ' message, as the other callers show by putting it in the error balloon.
        If mPattern.Validate = "" Then
            Dim ans As DialogResult
            ans = Common.DoQuestionBalloon("Are you sure you want to delete this pattern?" & vbCr &
                                    "( it will be erased from your computer", "OK")
            If ans = Windows.Forms.DialogResult.Yes Then
                If mPattern IsNot Nothing Then
                    If IO.File.Exists(mPattern.Path) Then
                        IO.File.Delete(mPattern.Path)
                        ' Resetting the setting stops the next start from trying to reopen the
                        ' erased file.
                        My.Settings.LastPatternOpened = "None"
                    End If
                End If
                ' The reset happens whenever the user says Yes, even if no file existed at
                ' mPattern.Path.
                NewPattern("New Pattern")
            End If
        Else
            Common.doBalloon("Pattern Incomplete", 5)
        End If
    End Sub

    ''' <summary>
    ''' Asks for a pattern name in an input box and returns what was typed. Assigning to the
    ''' function name is how the result is returned.
    ''' </summary>
    Private Function SetPatternName() As String
        Dim PatternName As New InputBox("Enter Name For Pattern")
        PatternName.ShowDialog()
        SetPatternName = PatternName.InputResult

    End Function

    Private Sub NewPattern()
        ' Asked first, so a pattern left unnamed keeps the one on screen.
        Dim TmpPatternName As String = Trim(SetPatternName)
        If TmpPatternName = "" Then Exit Sub
        ' A fresh pattern replaces the old one only after a non-blank name has been given.
        mPattern = New Jalmeria.Pattern
        Dim dtSettings As DataTable
        dtSettings = mPattern.GetPatternDefaultSystemSettings
        grdSettings.Sheets(0).DataSource = dtSettings
        SetLoadScreenCombos(2)

        If TmpPatternName <> "" Then
            lblPatternName.Text = TmpPatternName
            With mPattern
                .Pattern = TmpPatternName
                ' The first four rows of the default settings table, read from column 1, seed the
                ' pattern, so the order of rows in GetPatternDefaultSystemSettings matters here.
                .FVPB = grdSettings.ActiveSheet.GetText(0, 1)
                .Travel = grdSettings.ActiveSheet.GetText(1, 1)
                .RTravel = 0
                .StartBrush = grdSettings.ActiveSheet.GetText(2, 1)
                .DropBrushInReverse = grdSettings.ActiveSheet.GetText(3, 1)
                ' Reverse travel always starts at 0, and the advance buffer drop starts equal to
                ' the drop-brush-in-reverse value.
                .AdvanceBufferDrop = .DropBrushInReverse
            End With
            SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))
            SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
            If lblPatternName.Text = "" Then
                Common.doBalloon("Pattern Must Have a Name", 3)
            End If
            txtNotes.Text = mPattern.Notes
            PopulateCompositeGraph()
            Ratios()
            Overhead()
        End If
    End Sub
    ''' <summary>
    ''' Same reset as NewPattern(), but the name is passed in instead of asked for. The pattern
    ''' object, the settings grid and the combos are reset before the name is checked. For example,
    ''' a name of "  " trims to "" and clears mPattern and grdSettings, while the label, both grids
    ''' and the notes still show the previous pattern.
    ''' </summary>
    Private Sub NewPattern(ByVal PatternName As String)

        mPattern = New Jalmeria.Pattern
        Dim dtSettings As DataTable
        dtSettings = mPattern.GetPatternDefaultSystemSettings
        grdSettings.Sheets(0).DataSource = dtSettings
        SetLoadScreenCombos(2)

        Dim TmpPatternName As String = Trim(PatternName)
        If TmpPatternName <> "" Then
            lblPatternName.Text = TmpPatternName
            With mPattern
                .Pattern = TmpPatternName
                .FVPB = grdSettings.ActiveSheet.GetText(0, 1)
                .Travel = grdSettings.ActiveSheet.GetText(1, 1)
                .RTravel = 0
                .StartBrush = grdSettings.ActiveSheet.GetText(2, 1)
                .DropBrushInReverse = grdSettings.ActiveSheet.GetText(3, 1)
                .AdvanceBufferDrop = .DropBrushInReverse
            End With
            SetGrid(fpForward, mPattern.GetLoadScreen(MachineFunctions.Direction.Forward))
            SetGrid(fpReverse, mPattern.GetLoadScreen(MachineFunctions.Direction.Reverse))
            If lblPatternName.Text = "" Then
                Common.doBalloon("Pattern Must Have a Name", 3)
            End If
            txtNotes.Text = mPattern.Notes
            PopulateCompositeGraph()
            Ratios()
            Overhead()
        End If

    End Sub

    ''' <summary>
    ''' Returns the file name without its folder or final extension. Both "\" and "/" count as
    ''' separators. For example, "C:\Patterns\House.v2.txt" gives the base name "House.v2.txt" and
    ''' then "House.v2". A base name with no dot makes LastIndexOf return -1, and Remove then
    ''' throws.
    ''' </summary>
    Private Function GetOnlyPatternNameFromFilePath(ByVal FilePath As String) As String

        Dim basename As String
        Dim extension As String
        Dim firstBackSlash As Integer = FilePath.LastIndexOfAny({"\"c, "/"c}) + 1
        Dim lastdot As Integer = FilePath.LastIndexOf(".") + 1
        extension = FilePath.Substring(lastdot)

        basename = FilePath.Substring(firstBackSlash)
        lastdot = basename.LastIndexOf(".")
        ' Only the last dot of the base name is cut, so dots inside the name itself are kept.
        Return basename.Remove(lastdot)

    End Function

    ''' <summary>
    ''' Always asks for a file location and saves the valid pattern there. The pattern's name is
    ''' taken from the chosen file name, and that file becomes the one reopened at the next start.
    ''' </summary>
    Private Sub SavePatternAs()

        Dim Validate As String = mPattern.Validate

        Dim SaveDialog As New SaveFileDialog
        SaveDialog.Filter = "Pattern Files (*.txt)|*.*|All Files|*.*"
        SaveDialog.DefaultExt = "txt"
        Dim result As DialogResult
        Dim IL_file As FileInfo
        Dim InitialDir As String = My.Settings.InitialDirectory
        SaveDialog.InitialDirectory = InitialDir
        ' With no stored directory, the Patterns folder under the application path becomes the
        ' default and is saved at once, so later dialogs open there too.
        If InitialDir = "" Then
            SaveDialog.InitialDirectory = Common.AppPath & "Patterns"
            My.Settings.InitialDirectory = Common.AppPath & "Patterns"
            My.Settings.Save()
        End If

        If Validate = "" Then

            SaveDialog.FileName = lblPatternName.Text
            SaveDialog.AddExtension = True
            result = SaveDialog.ShowDialog()

            ' VB's And evaluates both sides. The save runs only when the user pressed OK and a
            ' file name is present.
            If (SaveDialog.FileName <> "") And result = Windows.Forms.DialogResult.OK Then

                Try
                    IL_file = New IO.FileInfo(SaveDialog.FileName)
                    ' The chosen file name overrides the name typed in the file menu. For example,
                    ' a menu name of "Oil A" saved as "D:\p\Sport.txt" makes both the pattern and
                    ' the label "Sport".
                    mPattern.Pattern = GetOnlyPatternNameFromFilePath(SaveDialog.FileName)
                    mPattern.SaveAsTC(Trim(SaveDialog.FileName))
                    mChanged = False
                    My.Settings.InitialDirectory = IL_file.DirectoryName
                    ' The folder is remembered for the next dialog, and the full path for
                    ' LoadPatternOnFormOpen.
                    My.Settings.LastPatternOpened = SaveDialog.FileName
                    My.Settings.Save()
                    Common.doBalloon("Pattern Saved", 3)
                    lblPatternName.Text = mPattern.Pattern
                    lblPatternName.Text = mPattern.Pattern
                Catch ex As Exception
                    Common.doBalloon("Pattern couldn't be saved", 3)
                End Try

            End If

        Else
            Common.doBalloon(Validate & " Pattern Error", 5)
        End If

    End Sub

    ''' <summary>
    ''' Saves the pattern and returns True only when a file was actually written. An invalid
    ''' pattern, a cancelled dialog, the Preloaded folder or any save exception all return False.
    ''' When balloon is False, the success message is suppressed but failure messages still show.
    ''' </summary>
    Private Function SavePattern(ByVal balloon As Boolean) As Boolean
        Dim Validate As String = mPattern.Validate
        Dim SaveDialog As New SaveFileDialog
        If Validate = "" Then

            ' A pattern with no path is asked for a location. One that already has a path is
            ' overwritten in place below, without a dialog.
            If mPattern.Path = "" Then

                Dim result As DialogResult
                Dim InitialDir As String = My.Settings.InitialDirectory
                SaveDialog.InitialDirectory = InitialDir
                If InitialDir = "" Then
                    SaveDialog.InitialDirectory = Common.AppPath & "Patterns"
                    My.Settings.InitialDirectory = Common.AppPath & "Patterns"
                    My.Settings.Save()
                End If
                SaveDialog.Filter = "Pattern Files (*.txt)|*.*|All Files|*.*"
                SaveDialog.DefaultExt = "txt"
                SaveDialog.AddExtension = True
                SaveDialog.FileName = Trim(lblPatternName.Text)
                ' Path separators, dots and asterisks are removed from the suggested file name.
                ' For example, "3.5 Sport/Dry" becomes "35 SportDry".
                SaveDialog.FileName = SaveDialog.FileName.Replace("\", "")
                SaveDialog.FileName = SaveDialog.FileName.Replace("/", "")
                SaveDialog.FileName = SaveDialog.FileName.Replace(".", "")
                SaveDialog.FileName = SaveDialog.FileName.Replace("*", "")
                result = SaveDialog.ShowDialog()

                If (SaveDialog.FileName <> "") And result = Windows.Forms.DialogResult.OK Then
                    Try
                        Dim ILFile As New FileInfo(SaveDialog.FileName)
                        ' Both sides are upper-cased and use "/" before comparing, so case and
                        ' slash style don't matter. With AppPath "C:\App\", choosing folder
                        ' "c:\app\preloaded" compares "C:/APP/PRELOADED" with itself and is
                        ' refused. A subfolder of Preloaded doesn't match this test.
                        If ILFile.DirectoryName.ToUpper.Replace("\", "/") = (Common.AppPath.ToUpper & "PRELOADED").Replace("\", "/") Then
                            Common.doBalloon("Patterns can't be saved in the Preloaded Patterns folder", 3)
                            Return False
                        End If
                        mPattern.SaveAsTC(Trim(SaveDialog.FileName))
                        mChanged = False
                        My.Settings.LastPatternOpened = SaveDialog.FileName
                        My.Settings.Save()
                        If balloon Then Common.doBalloon("Pattern Saved", 3)
                        Return True
                    Catch ex As Exception
                        Common.doBalloon("Pattern couldn't be saved", 3)
                        Return False
                    End Try
                Else
                    Return False
                End If

            Else

                Try

                    ' The existing path is written directly. The Preloaded-folder check applies
                    ' only in the dialog branch above.
                    mPattern.SaveAsTC(Trim(mPattern.Path))
                    mChanged = False
                    If balloon Then Common.doBalloon("Pattern Saved", 3)
                    Return True

                Catch ex As Exception
                    Common.doBalloon("Pattern couldn't be saved", 3)
                    Return False
                End Try

            End If

        Else
            Common.doBalloon(Validate & " Pattern Error", 5)
            Return False
        End If
        Return False
    End Function

#End Region

#Region "OMRON Communication"

    ''' <summary>
    ''' Asks for a controller slot in read mode (argument 0) and reads that slot. A slot of -1 means
    ''' no slot was chosen.
    ''' </summary>
    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click

        Dim Slot As New ReadSendPattern(0)
        Slot.ShowDialog()
        mSlot = Slot.Slot
        If mSlot <> -1 Then
            ReadPattern(mSlot)
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then asks the controller to read the given slot. Any answer other
    ''' than No goes ahead.
    ''' </summary>
    Private Sub ReadPattern(ByVal slot As Integer)

        Dim ans As DialogResult
        ans = Common.DoQuestionBalloon("Read from slot #" & slot.ToString & " to current display?", "OK")
        If ans = Windows.Forms.DialogResult.No Then
            'if no, then return - do nothing on the controller or pc.
            Exit Sub
        End If

        ' DoWait runs on its own thread, started before the read request is issued.
        mWait = New Thread(AddressOf DoWait)
        mWait.Start()

        mSender.OmronReadPattern(slot)

    End Sub

    ''' <summary>
    ''' Same slot dialog as btnRead_Click, opened in send mode (argument 1). The chosen slot is kept
    ''' in mSlot.
    ''' </summary>
    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click

        Dim Slot As New ReadSendPattern(1)
        Slot.ShowDialog()
        mSlot = Slot.Slot

        If mSlot <> -1 Then
            SendPattern(mSlot)
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation with the pattern name and slot, checks the pattern is valid, then
    ''' writes it to that slot on the controller.
    ''' </summary>
    Private Sub SendPattern(ByVal Slot As Integer)

        Dim ans As DialogResult
        ans = Common.DoPatternQuestionBalloon("Send " & Trim(mPattern.Pattern), "OK", Slot)
        If ans = Windows.Forms.DialogResult.No Then
            'if no, then return, do nothing at all
            Exit Sub
        End If

        ' Validation runs after the question, so an incomplete pattern is only reported once the
        ' user has agreed to send.
        Dim validate As String = mPattern.Validate
        If validate = "" Then
            'send pattern to machine
            PopulatePatternArrays()
            ' The slot is recorded before the write, since PatternSent reads it.
            Common.DownloadSlot = Slot.ToString
            ' PopulatePatternArrays has already run at this point, so the arrays reflect the
            ' current pattern when mPattern is handed to the write.
            mSender.OmronWritePattern(Slot, mPattern)
        Else
            Common.doBalloon("Pattern Error", -1)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Returns True only on the Win32NT platform with version 5.1. For example, a 6.1 version has
    ''' major 6, falls through both Select blocks, and returns False.
    ''' </summary>
    Function GetIfXP_OSVersion() As Boolean
        Dim os As OperatingSystem = Environment.OSVersion
        Dim pid As PlatformID = os.Platform
        Select Case pid
            Case PlatformID.Win32NT
                'any version of NT
                Dim OS_Major As Integer = System.Environment.OSVersion.Version.Major
                Select Case OS_Major
                    Case 5
                        ' Major 5 with any other minor number also returns False.
                        If System.Environment.OSVersion.Version.Minor = 1 Then
                            'it's XP
                            Return True

                        End If
                End Select
        End Select
        Return False
    End Function
    ''' <summary>
    ''' Sets up the control: shows the machine, sets the COM port from settings, starts with a fresh
    ''' pattern, reopens the last one except on 5.1, creates the read/write sender, and sets grid
    ''' zoom.
    ''' </summary>
    Private Sub PatternDesign_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        mMain.WindowState = FormWindowState.Normal
        DisplayMachine()
        ' mIsLoading stays True from here to the end of the handler, covering the pattern load and
        ' the zoom setup.
        mIsLoading = True
        mOmron.PortName = My.Settings.Com

        mPattern = New Jalmeria.Pattern
        ' On version 5.1 the startup load is skipped, so the screen keeps the empty pattern
        ' created just above.
        If GetIfXP_OSVersion() = False Then
            LoadPatternOnFormOpen()
        End If

        ' mSender is created after the pattern load, so reading or sending works only once this
        ' handler has finished.
        mSender = New PatternReadWrite(mOmron)

        ' Zoom is 1.35 on all three grids when the main window is maximized at this point, and 1
        ' otherwise.
        If mMain.WindowState = FormWindowState.Maximized Then
            fpForward.ZoomFactor = 1.35
            fpReverse.ZoomFactor = 1.35
            grdSettings.ZoomFactor = 1.35
        Else
            fpForward.ZoomFactor = 1
            fpReverse.ZoomFactor = 1
            grdSettings.ZoomFactor = 1

        End If

        mIsLoading = False


    End Sub

    Private Sub fpForward_CellClick(sender As Object, e As CellClickEventArgs) Handles fpForward.CellClick

        ' A right click does nothing. Any other button loads the clicked row into the combos, with
        ' 0 for the forward grid and 1 for the reverse grid.
        Select Case e.Button
            Case System.Windows.Forms.MouseButtons.Right
            Case Else
                SetCombosWithRowData(e.Row, 0)

        End Select

    End Sub

    Private Sub fpReverse_CellClick(sender As Object, e As CellClickEventArgs) Handles fpReverse.CellClick

        Select Case e.Button
            Case System.Windows.Forms.MouseButtons.Right
            Case Else
                SetCombosWithRowData(e.Row, 1)

        End Select

    End Sub

    ''' <summary>
    ''' Builds the PDF report. It saves the pattern, captures the overhead view, both grids, the
    ''' chart and the track zone as images in AppPath, fills StandardReport.xlsx with values and
    ''' pictures, saves it as MyReport.xlsx, converts that to Reports\MyReport.pdf and tries to open
    ''' the PDF.
    ''' </summary>
    Private Sub DoStandardReport()

        ' The report needs a pattern that passes Validate and saves. If no path exists, the user
        ' must pick a file first.
        If SavePattern(False) = False Then
            Common.doBalloon("Pattern Not completed, Report cannot be generated.", 4)
            Exit Sub
        End If
        Common.KillAdobe()

        Dim excelengine As New Syncfusion.XlsIO.ExcelEngine
        Dim Book As Syncfusion.XlsIO.IWorkbook
        Dim Sheet As Syncfusion.XlsIO.IWorksheet

        ' The template must exist in AppPath. Its layout fixes every cell and picture position
        ' used below.
        Book = excelengine.Excel.Workbooks.Open(Common.AppPath & "StandardReport.xlsx")
        Sheet = Book.Worksheets(0)

        ' Each capture first selects the tab that holds the control being captured: tab 2 for the
        ' overhead view and grids, tab 3 for the chart, tab 1 for the track zone.
        C1Tab.SelectedIndex = 2

        'set error grid formatting to print nicely
        SetGridStyleForReport(fpForward)
        SetGridStyleForReport(fpReverse)
        'set track zone formatting
        SetGridStyleForReport(grdTrackZone)

        ' DoEvents and the short sleeps let the restyled, newly shown controls repaint before
        ' Hardcopy.CreateBitmap captures them.
        Application.DoEvents()
        Thread.Sleep(100)
        Hardcopy.CreateBitmap(tbOverhead).Save(Common.AppPath & "lane.jpg")
        Application.DoEvents()
        Thread.Sleep(100)
        Hardcopy.CreateBitmap(fpForward).Save(Common.AppPath & "fpForward.jpg")
        Application.DoEvents()
        Thread.Sleep(100)
        Hardcopy.CreateBitmap(fpReverse).Save(Common.AppPath & "fpReverse.jpg")


        ' The direction grids get their screen style back once captured. grdTrackZone keeps the
        ' report style until after its own capture further down.
        UndoGridStyleForReport(fpForward)
        UndoGridStyleForReport(fpReverse)

        C1Tab.SelectedIndex = 3
        Application.DoEvents()
        Hardcopy.CreateBitmap(Chart).Save(Common.AppPath & "comp.jpg")
        Thread.Sleep(100)

        C1Tab.SelectedIndex = 1
        Application.DoEvents()
        Hardcopy.CreateBitmap(grdTrackZone).Save(Common.AppPath & "Track.jpg")
        Thread.Sleep(100)
        ' Every SetGridStyleForReport call above is matched here or earlier by
        ' UndoGridStyleForReport, so the screen ends up in its dark style.
        UndoGridStyleForReport(grdTrackZone)

        Application.DoEvents()

        ' SetValue takes row then column, both 1-based. Name goes to C2, travel to D4, drop brush
        ' to H4, the per-board value with " ul" to L4, and notes to B33.
        Sheet.SetValue(2, 3, mPattern.Pattern)
        Sheet.SetValue(4, 4, mPattern.Travel.ToString)
        Sheet.SetValue(4, 8, mPattern.DropBrushInReverse.ToString)
        Sheet.SetValue(4, 12, mPattern.FVPB.ToString & " ul")
        Sheet.SetValue(33, 2, mPattern.Notes)

        ReportOilTotals(Sheet)

        Dim ForwardErrorsPicture As Syncfusion.XlsIO.IPictureShape
        ' AddPicture takes the top row and left column. Forward goes at B8, reverse at B20,
        ' overhead at J8, track at B41 and chart at B44, with fixed pixel sizes.
        ForwardErrorsPicture = Sheet.Pictures.AddPicture(8, 2, Common.AppPath & "fpForward.jpg")
        ForwardErrorsPicture.Line.Style = Syncfusion.XlsIO.ExcelShapeLineStyle.Line_Single
        ForwardErrorsPicture.Width = 390
        ForwardErrorsPicture.Height = 220

        Dim ReverseErrorsPicture As Syncfusion.XlsIO.IPictureShape
        ReverseErrorsPicture = Sheet.Pictures.AddPicture(20, 2, Common.AppPath & "fpReverse.jpg")
        ReverseErrorsPicture.Line.Style = Syncfusion.XlsIO.ExcelShapeLineStyle.Line_Single
        ReverseErrorsPicture.Width = 390
        ReverseErrorsPicture.Height = 220

        Dim bm As New Bitmap(Common.AppPath & "lane.jpg")
        ' The lane image is turned a quarter turn so it fits the tall, narrow 200 by 750 slot.
        bm.RotateFlip(RotateFlipType.Rotate270FlipNone)

        Dim OverheadPicture As Syncfusion.XlsIO.IPictureShape
        OverheadPicture = Sheet.Pictures.AddPicture(8, 10, bm)
        OverheadPicture.Width = 200
        OverheadPicture.Height = 750

        Dim ChartPicture As Syncfusion.XlsIO.IPictureShape
        ChartPicture = Sheet.Pictures.AddPicture(44, 2, Common.AppPath & "comp.jpg")
        ChartPicture.Width = 700
        ChartPicture.Height = 200

        Dim TrackPicture As Syncfusion.XlsIO.IPictureShape
        TrackPicture = Sheet.Pictures.AddPicture(41, 2, Common.AppPath & "Track.jpg")
        TrackPicture.Width = 450
        TrackPicture.Height = 65

        ' Old output is deleted before saving the workbook, and the same is done for the PDF
        ' below.
        If IO.File.Exists(Common.AppPath & "MyReport.xlsx") Then
            IO.File.Delete(Common.AppPath & "MyReport.xlsx")
        End If

        Book.SaveAs(Common.AppPath & "MyReport.xlsx")
        bm.Dispose()


        Dim pdfconverter As New Syncfusion.ExcelToPdfConverter.ExcelToPdfConverter(Common.AppPath & "MyReport.xlsx")
        Dim pdoc = New Syncfusion.Pdf.PdfDocument()
        Dim pdfsettings = New Syncfusion.ExcelToPdfConverter.ExcelToPdfConverterSettings()
        ' NoScaling keeps the template's page size, hidden grid lines keep the printout plain, and
        ' high-quality export keeps the captured images sharp.
        pdfsettings.LayoutOptions = Syncfusion.ExcelToPdfConverter.LayoutOptions.NoScaling
        pdfsettings.TemplateDocument = pdoc
        pdfsettings.DisplayGridLines = Syncfusion.ExcelToPdfConverter.GridLinesDisplayStyle.Invisible
        pdfsettings.ExportQualityImage = True
        pdoc = pdfconverter.Convert(pdfsettings)

        ' The Reports folder under AppPath is used as is. It is not created here.
        If IO.File.Exists(Common.AppPath & "Reports\MyReport.pdf") Then
            IO.File.Delete(Common.AppPath & "Reports\MyReport.pdf")
        End If

        pdoc.Save(Common.AppPath & "Reports\MyReport.pdf")

        ' Process.Start opens the PDF with its associated program. If that throws, the user is
        ' told where the file was saved.
        Try
            Process.Start(Common.AppPath & "Reports\MyReport.pdf")
        Catch ex As Exception
            Common.doBalloon("Report saved as " & Common.AppPath & "Reports\MyReport.pdf", 5)
        End Try


    End Sub

    ''' <summary>
    ''' Writes forward, reverse and combined oil totals into D5, H5 and L5 in mL. For example, 12.5
    ''' forward and 10.25 reverse give 22.75 in L5.
    ''' </summary>
    Private Sub ReportOilTotals(Sheet As Syncfusion.XlsIO.IWorksheet)

        Dim totalReverseOil As Single
        Dim totalForwardOil As Single
        Dim totalOil As Single

        totalForwardOil = mPattern.TotalOil(MachineFunctions.Direction.Forward)
        totalReverseOil = mPattern.TotalOil(MachineFunctions.Direction.Reverse)
        totalOil = totalForwardOil + totalReverseOil

        Sheet.SetValue(5, 4, totalForwardOil.ToString & " mL")
        Sheet.SetValue(5, 8, totalReverseOil.ToString & " mL")
        Sheet.SetValue(5, 12, totalOil.ToString & " mL")

    End Sub

    ''' <summary>
    ''' Sets the same fore colour on all eleven distance labels of the overhead view, lbl5 through
    ''' lbl55.
    ''' </summary>
    Private Sub SetFeetLabelOverheadForeColor(color As Color)
        lbl5.ForeColor = color
        lbl10.ForeColor = color
        lbl15.ForeColor = color
        lbl20.ForeColor = color
        lbl25.ForeColor = color
        lbl30.ForeColor = color
        lbl35.ForeColor = color
        lbl40.ForeColor = color
        lbl45.ForeColor = color
        lbl50.ForeColor = color
        lbl55.ForeColor = color
    End Sub
    ''' <summary>
    ''' Restores a grid to its dark screen style after a report capture. That means light grey grid
    ''' lines, dark grey cells with white regular Segoe UI 9 text, and black column headers in size
    ''' 7. It also puts the overhead panel back to grey on every call.
    ''' </summary>
    Private Sub UndoGridStyleForReport(grd As FarPoint.Win.Spread.FpSpread)

        'set new style to look good in grid
        Dim style As New FarPoint.Win.Spread.StyleInfo
        style.Font = New System.Drawing.Font("Segoe UI", 9, Drawing.FontStyle.Regular)

        Dim columnstyle As New FarPoint.Win.Spread.StyleInfo
        columnstyle.Font = New System.Drawing.Font("Segoe UI", 7, Drawing.FontStyle.Regular)
        Dim gl As New GridLine(GridLineType.Flat, Color.LightGray)

        grd.ActiveSheet.HorizontalGridLine = gl
        grd.ActiveSheet.GrayAreaBackColor = Color.FromArgb(64, 64, 64)

        Dim glh As New GridLine(GridLineType.Flat)

        grd.ActiveSheet.RowHeader.HorizontalGridLine = glh

        grd.BorderStyle = BorderStyle.None
        tbOverhead.BackColor = System.Drawing.Color.Gray

        For r As Integer = 0 To grd.ActiveSheet.Rows.Count - 1
            grd.ActiveSheet.RowHeader.Rows(r).BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
            grd.ActiveSheet.RowHeader.Rows(r).ForeColor = System.Drawing.Color.White
        Next

        For c As Integer = 0 To grd.ActiveSheet.ColumnCount - 1
            grd.ActiveSheet.ColumnHeader.Columns(c).BackColor = Drawing.Color.Black
            grd.ActiveSheet.ColumnHeader.Columns(c).ForeColor = Color.White
            ' grdTrackZone keeps its own fonts in both styles. Only its colours are switched.
            If grd IsNot grdTrackZone Then
                grd.ActiveSheet.ColumnHeader.Columns(c).Font = columnstyle.Font
            End If
        Next

        For c As Integer = 0 To grd.ActiveSheet.ColumnCount - 1
            For r As Integer = 0 To grd.ActiveSheet.Rows.Count - 1
                grd.ActiveSheet.Cells(r, c).BackColor = Color.FromArgb(64, 64, 64)
                grd.ActiveSheet.Cells(r, c).ForeColor = Color.White
                If grd IsNot grdTrackZone Then
                    grd.ActiveSheet.Cells(r, c).Font = style.Font
                End If
            Next
        Next


        grd.ActiveSheet.SheetCorner.AlternatingRows(0).BackColor = Color.Black

    End Sub
    ''' <summary>
    ''' Restyles a grid for printing, with white backgrounds, black bold text, no row-header lines
    ''' and a single border. It clears the selection first so highlighted cells don't appear in the
    ''' capture. It also turns the overhead panel white, which is how the overhead image gets a
    ''' white background.
    ''' </summary>
    Private Sub SetGridStyleForReport(grd As FarPoint.Win.Spread.FpSpread)
        'set gridsettings for grid to be printed nicely

        grd.ActiveSheet.ClearSelection()

        'set new style to look good in grid
        Dim style As New FarPoint.Win.Spread.StyleInfo
        style.Font = New System.Drawing.Font("Segoe UI", 9, Drawing.FontStyle.Bold)

        Dim columnstyle As New FarPoint.Win.Spread.StyleInfo
        columnstyle.Font = New System.Drawing.Font("Segoe UI", 7, Drawing.FontStyle.Bold)
        Dim gl As New GridLine(GridLineType.Flat, Color.White)

        grd.ActiveSheet.HorizontalGridLine = gl

        grd.ActiveSheet.GrayAreaBackColor = Color.White

        Dim glh As New GridLine(GridLineType.None)

        grd.ActiveSheet.RowHeader.HorizontalGridLine = glh

        ' The border is shown only in the report style. UndoGridStyleForReport removes it again.
        grd.BorderStyle = BorderStyle.FixedSingle
        tbOverhead.BackColor = System.Drawing.Color.White

        For r As Integer = 0 To grd.ActiveSheet.Rows.Count - 1
            grd.ActiveSheet.RowHeader.Rows(r).BackColor = System.Drawing.Color.White
            grd.ActiveSheet.RowHeader.Rows(r).ForeColor = System.Drawing.Color.Black
        Next

        For c As Integer = 0 To grd.ActiveSheet.ColumnCount - 1
            grd.ActiveSheet.ColumnHeader.Columns(c).BackColor = Drawing.Color.White
            grd.ActiveSheet.ColumnHeader.Columns(c).ForeColor = Color.Black
            If grd IsNot grdTrackZone Then
                grd.ActiveSheet.ColumnHeader.Columns(c).Font = columnstyle.Font
            End If
        Next

        For c As Integer = 0 To grd.ActiveSheet.ColumnCount - 1
            For r As Integer = 0 To grd.ActiveSheet.Rows.Count - 1
                grd.ActiveSheet.Cells(r, c).BackColor = Color.White
                grd.ActiveSheet.Cells(r, c).ForeColor = Color.Black
                If grd IsNot grdTrackZone Then
                    grd.ActiveSheet.Cells(r, c).Font = style.Font
                End If
            Next
        Next


        ' The sheet corner is whitened too, so no dark square shows at the top-left of the
        ' captured grid.
        grd.ActiveSheet.SheetCorner.AlternatingRows(0).BackColor = Color.White

    End Sub

    ''' <summary>
    ''' Asks whether to run the report and builds it unless the answer is No.
    ''' </summary>
    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btnReport.Click

        msg = "Run Report? "
        ' Only an explicit No cancels. Any other result from the question balloon runs the report.
        If Common.DoQuestionBalloon(msg, "OK") <> Windows.Forms.DialogResult.No Then
            DoStandardReport()
        End If

    End Sub

End Class
