''' <summary>
''' Shows a small dialog of pattern file actions. Each action button stores its choice in
''' FileSelection and closes the form, so the caller reads FileSelection after the form closes. Save
''' and Save As also copy the typed name into ThisPatternName, but only if it is not blank. Dragging
''' the lblPattern label moves the window.
''' </summary>
Public Class FileMenu

    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, taken at mouse-down, so the form keeps
    ''' the same grab point while it moves.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean

    ''' <summary>
    ''' Releasing the button clears drag, so later mouse moves stop moving the form.
    ''' </summary>
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblPattern.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblPattern.MouseMove
        If (drag) Then
            'Set the new form's desktop position from mouse position
            Me.Top = MousePosition.Y - posY
            Me.Left = MousePosition.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblPattern.MouseDown
        drag = True 'Sets your variable so the form would move with MouseMove event
        'Sets the variables for storing mouse position
        posX = MousePosition.X - Me.Left
        posY = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Cancel sets this to None.
    ''' </summary>
    Public FileSelection As FileSelectionEnum
    Private mPatternName As String
    ''' <summary>
    ''' PatternName is shown in txtName as the starting value.
    ''' </summary>
    Sub New(PatternName As String)

        ' 此為設計工具所需的呼叫。
        InitializeComponent()

        ' 在 InitializeComponent() 呼叫之後加入任何初始設定。
        mPatternName = PatternName
        txtName.Text = mPatternName
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        FileSelection = FileSelectionEnum.None
        Me.Close()
    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        FileSelection = FileSelectionEnum.NewPattern
        Me.Close()
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        FileSelection = FileSelectionEnum.OpenPattern
        Me.Close()
    End Sub
    ''' <summary>
    ''' Holds txtName's text without trimming.
    ''' </summary>
    Public ThisPatternName As String

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Whitespace-only names count as empty; the form stays open and FileSelection is left
        ' unchanged.
        If Trim(txtName.Text) = "" Then
            doBalloon("Pattern Must Have a Name", 4)
            Exit Sub
        End If
        ThisPatternName = txtName.Text
        FileSelection = FileSelectionEnum.SavePattern
        Me.Close()
    End Sub

    Private Sub btnSaveAs_Click(sender As Object, e As EventArgs) Handles btnSaveAs.Click
        If Trim(txtName.Text) = "" Then
            doBalloon("Pattern Must Have a Name", 4)
            Exit Sub
        End If
        ThisPatternName = txtName.Text
        FileSelection = FileSelectionEnum.SaveAsPattern
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        FileSelection = FileSelectionEnum.DeletePattern
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hovering over an action label enlarges its font to 12 points, and leaving restores 10; the
    ''' cast expects every sender to be a LabelControl.
    ''' </summary>
    Private Sub FileButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnDelete.MouseEnter, btnOpen.MouseEnter, btnNew.MouseEnter, btnSave.MouseEnter, btnSaveAs.MouseEnter
        Dim btn As DevExpress.XtraEditors.LabelControl
        btn = sender
        btn.Font = New Font(btn.Font.FontFamily, 12)
    End Sub

    Private Sub FileButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnDelete.MouseLeave, btnOpen.MouseLeave, btnNew.MouseLeave, btnSave.MouseLeave, btnSaveAs.MouseLeave
        Dim btn As DevExpress.XtraEditors.LabelControl
        btn = sender
        btn.Font = New Font(btn.Font.FontFamily, 10)
    End Sub

End Class
