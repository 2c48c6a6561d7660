' Reads every pattern from the PLC on the configured port into a dataset shown in a grid, saves
' that dataset as XML, and reopens such a file to write the patterns back. Reading starts at
' pattern 1 in btnRead, and the GotPattern event then requests each next number up to 15;
' GotPatternDataset stores the result in mDS and binds the grid. Writing needs a file opened
' first, because LoadPatternArray reads the field ds, which only btnOpen sets. btnWrite sends
' pattern 1, and each PatternSent event sends the next until 15. mSender, ds, mDS, PatternArray
' and P are shared by these handlers.
Imports System.IO
Imports System.Threading

Public Class ReadWriteAllPatterns
    ''' <summary>
    ''' Holds the dataset opened from a file. Only the write path reads it. mDS is the save path's
    ''' dataset, from the last read or the opened file, whichever the grid shows.
    ''' </summary>
    Dim ds As DataSet = Nothing
    Dim mDS As DataSet
    ''' <summary>
    ''' Holds 256 entries, indices 0 to 255. LoadPatternArray fills one per row from one column, and
    ''' the array is handed to OpenPatternFromFile.
    ''' </summary>
    Private PatternArray(255) As String
    ''' <summary>
    ''' The pattern being written at the moment; it is rebuilt for each slot.
    ''' </summary>
    Private P As ManageAllPatterns.Pattern

    ''' <summary>
    ''' Read once from the settings when the form is created, so a later settings change does not
    ''' reach this form.
    ''' </summary>
    Dim Comport As String = My.Settings.Com
    ''' <summary>
    ''' Closes the port only if a sender exists, drops the pattern and the sender, then returns to
    ''' the start page.
    ''' </summary>
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        If Not IsNothing(mSender) Then
            mSender.PLCTC.ClosePort()
        End If
        P = Nothing
        mSender = Nothing
        mMain.LoadPage(mMain.States.StartPage)
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub

    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
            mMain.WindowState = System.Windows.Forms.FormWindowState.Normal
        Else
            mMain.WindowState = System.Windows.Forms.FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = System.Windows.Forms.FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the GotPattern, GotPatternDataset and PatternSent handlers follow
    ''' whatever instance is assigned here.
    ''' </summary>
    Private WithEvents mSender As ManageAllPatterns.PatternReadWrite

    Private Sub DisplayMachine()
        Dim idx As Integer = My.Settings.MachineIndex
        MachineFunctions.GetMachine(idx)
        Dim machine As Integer = idx
        lblMachine.Text = EnumToMachineAndModelString(machine)

    End Sub
    Private Sub ReadWriteAllPatterns_Load(sender As Object, e As EventArgs) Handles Me.Load
        DisplayMachine()
        HelpText()

    End Sub
    Private Sub HelpText()
        lblHelp.Text = "This screen is used to Read all Patterns to a single file. This is useful when upgrading to a newer PLC program. " & vbCr & vbCr &
                      "Read: Read Patterns to a file and Save with a meaningful name." & vbCr & vbCr &
                      "Write: Open Saved file and write." & vbCr & vbCr &
                      "The grid is displayed with data only to show you that you have data opened to write."


    End Sub

    Private Sub SaveFile()
        Dim dlgSave As New SaveFileDialog

        dlgSave.Filter = "Pattern Files (*.patt)|*.*|All Files|*.*"
        dlgSave.DefaultExt = "patt"
        dlgSave.FileName = "AllPatterns"
        dlgSave.AddExtension = True
        Dim dr As DialogResult = dlgSave.ShowDialog()

        ' Saves only when the dialog returned OK and a name was given. The XML written here is the
        ' format btnOpen reads back with ReadXml.
        If dlgSave.FileName <> "" And dr = Windows.Forms.DialogResult.OK Then
            mDS.WriteXml(dlgSave.FileName)
        End If

    End Sub
    ''' <summary>
    ''' Copies rows 0 to 255 of column slot in the first table of ds, so ds must be loaded and hold
    ''' at least 256 rows. For example, slot 3 yields pattern 3's values.
    ''' </summary>
    Private Sub LoadPatternArray(slot As Integer)

        ' Clear out Pattern Array
        For i = 0 To 255
            PatternArray(i) = ""
        Next

        For i = 0 To 255
            PatternArray(i) = ds.Tables(0).Rows(i).Item(slot).ToString
            Console.WriteLine(PatternArray(i))
        Next
    End Sub

    ''' <summary>
    ''' Column 0 is 350 wide and columns 1 to 15 are 200, one column per pattern number.
    ''' </summary>
    Private Sub SetColWidth()
        For c = 0 To 15
            If c = 0 Then
                grd.ActiveSheet.Columns(c).Width = 350
            Else
                grd.ActiveSheet.Columns(c).Width = 200
            End If

        Next
    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        Dim dr As DialogResult = DoQuestionBalloon("Read Patterns?", "Yes")
        If dr = DialogResult.No Then Return

        ' Both branches end with a fresh sender. When one already exists, its port is closed first
        ' so the new instance can open it.
        If Not IsNothing(mSender) Then
            mSender.PLCTC.ClosePort()
            mSender = Nothing
            Me.Invoke(Sub() lblPatNum.Text = "Reading ")
            mSender = New ManageAllPatterns.PatternReadWrite(Comport, My.Settings.DefaultMicroliters, My.Settings.MachineIndex)
        Else
            mSender = Nothing
            Me.Invoke(Sub() lblPatNum.Text = "Reading ")
            mSender = New ManageAllPatterns.PatternReadWrite(Comport, My.Settings.DefaultMicroliters, My.Settings.MachineIndex)
        End If
        Me.Invoke(Sub() lblPatNum.Text = "Reading 1")
        ' Only pattern 1 is requested here; mSender_GotPattern requests the rest one by one.
        mSender.Read15(1)

    End Sub
    ''' <summary>
    ''' Worked trace: an event for 1 shows "Reading 2" and requests 2, and so on until the event for
    ''' 15 shows the balloon and closes the port. UI updates go through Invoke.
    ''' </summary>
    Private Sub mSender_GotPattern(PatternNumber As Integer) Handles mSender.GotPattern
        If PatternNumber = 15 Then
            Me.Invoke(Sub() doBalloon("All Patterns Read", 5))
            mSender.PLCTC.ClosePort()
        Else
            PatternNumber += 1
            Me.Invoke(Sub() lblPatNum.Text = "Reading " & PatternNumber)
            Application.DoEvents()
            Console.WriteLine("Pattern Number------------------------------ " & PatternNumber)
            mSender.OmronReadPattern(PatternNumber)
        End If
    End Sub

    ''' <summary>
    ''' The parameter ds shadows the field ds, so only mDS is set. Writing after a read still needs
    ''' a file opened.
    ''' </summary>
    Private Sub mSender_GotPatternDataset(ds As DataSet) Handles mSender.GotPatternDataset
        mDS = ds
        Me.Invoke(Sub() grd.ActiveSheet.DataSource = ds)
        Me.Invoke(Sub() SetColWidth())

        Me.Invoke(Sub() grd.ActiveSheet.FrozenColumnCount = 1)
        mSender.PLCTC.ClosePort()
        doBalloon("All Patterns Read", 4)
    End Sub
    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click
        Dim dr As DialogResult = DoQuestionBalloon("Write Patterns?", "Yes")
        If dr = DialogResult.No Then Return

        If Not IsNothing(mSender) Then
            mSender.PLCTC.ClosePort()
            mSender = Nothing
            ' Waits 200 ms after closing before a new sender opens the same port.
            Thread.Sleep(200)
        End If

        mSender = New ManageAllPatterns.PatternReadWrite(Comport, My.Settings.DefaultMicroliters, My.Settings.MachineIndex)
        ' Column 1 is pattern 1; PatternSent then walks columns 2 to 15.
        LoadPatternArray(1)
        P = New ManageAllPatterns.Pattern
        P.OpenPatternFromFile(PatternArray)
        mSender.OmronWritePattern(1, P)
    End Sub

    ''' <summary>
    ''' Casts sender to LabelControl and enlarges its font to 16 bold on hover; MouseLeave restores
    ''' 12 bold.
    ''' </summary>
    Private Sub MenuButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnRead.MouseEnter, btnOpen.MouseEnter, btnWrite.MouseEnter, btnSave.MouseEnter
        Dim b As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        b.Font = New Font(b.Font.FontFamily, 16, FontStyle.Bold)

    End Sub

    Private Sub MenuButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnRead.MouseLeave, btnOpen.MouseLeave, btnWrite.MouseLeave, btnSave.MouseLeave
        Dim b As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        b.Font = New Font(b.Font.FontFamily, 12, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' PatternNumber is an Object, so += is late bound. Worked trace: after pattern 1 is sent, it
    ''' becomes 2, column 2 is loaded and pattern 2 is written. After 15 it becomes 16 and only the
    ''' done balloon shows.
    ''' </summary>
    Private Sub mSender_PatternSent(PatternNumber As Object) Handles mSender.PatternSent
        PatternNumber += 1
        If PatternNumber > 15 Then
            doBalloon("Done Writing all 15 Patterns", 3)
            Exit Sub
        End If
        Me.Invoke(Sub() lblPatNum.Text = "Writing " & PatternNumber)
        LoadPatternArray(PatternNumber)
        P = Nothing
        P = New ManageAllPatterns.Pattern
        P.OpenPatternFromFile(PatternArray)
        mSender.OmronWritePattern(PatternNumber, P)
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Dim dlg As New OpenFileDialog
        dlg.DefaultExt = "patt"
        dlg.Filter = "Pattern Files (*.patt)|*.patt"
        dlg.RestoreDirectory = True
        Dim result As DialogResult = dlg.ShowDialog()
        If result = DialogResult.OK Then
            ' Replaces both ds and mDS, so Save and Write then use the opened file. The grid binds
            ' the "Data" table, while LoadPatternArray reads Tables(0).
            ds = Nothing
            ds = New DataSet
            ds.ReadXml(dlg.FileName)
            mDS = ds
            grd.Sheets(0).DataSource = ds.Tables("Data")
            SetColWidth()

            ' Write becomes usable only once a file has been loaded.
            btnWrite.Enabled = True
        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Empty text in cell 0,0 is taken to mean the grid holds no data.
        If grd.ActiveSheet.GetText(0, 0) = "" Then
            doBalloon("No data to Save", 5)
            Return
        End If
        Dim dr As DialogResult = DoQuestionBalloon("Save Patterns?", "Yes")
        If dr = DialogResult.No Then Return
        Me.Invoke(Sub() SaveFile())
    End Sub
End Class
