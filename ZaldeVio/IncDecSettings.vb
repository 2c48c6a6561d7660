''' <summary>
''' A draggable dialog lets the user step an integer setting up or down by 1 or 10, starting from
''' the value passed in. The constructor fills ValueList with the allowed range for the given row,
''' and the list's first and last entries bound every step. Dragging works through the shared drag
''' flag and cursor offsets: they are set on mouse down, used on move and cleared on mouse up. After
''' closing, EditValue holds the last accepted value, or -1 after Cancel or when no step was taken.
''' </summary>
Public Class IncDecSettings
    Dim mRowindex As Integer
    Dim mCurValue As Integer
    Dim ValueList As ArrayList
    Dim mAdvancedBufferDrop As Integer
    Dim mForwardDistance As Integer
    Public EditValue As Integer = -1
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean
    Public Sub New(ByVal Item As String, ByVal RowIndex As Integer, ByVal CurValue As Integer, ByVal TravelDistance As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mRowindex = RowIndex
        lblItem.Text = Item
        mCurValue = CurValue
        lblCurValue.Text = CurValue.ToString
        mForwardDistance = TravelDistance
        ValueList = New ArrayList
        ' Row 0 allows 10 to 60, row 1 allows 10 to 55, row 2 allows 9 to 72, and row 3 allows 10
        ' up to TravelDistance, e.g. 10 to 40 for a distance of 40.
        Select Case RowIndex
            Case 0
                For a = 10 To 60
                    ValueList.Add(a)
                Next
            Case 1
                For b = 10 To 55
                    ValueList.Add(b)
                Next
            Case 2
                For c = 9 To 72
                    ValueList.Add(c)
                Next
            Case 3
                For d = 10 To TravelDistance
                    ValueList.Add(d)
                Next
        End Select

    End Sub

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp, lblItem.MouseUp, lblItem.MouseUp
        drag = False

    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove, lblItem.MouseMove
        If drag = True Then
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Cursor = Cursors.Default

    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown, lblItem.MouseDown
        drag = True
        ' Keeps the cursor's offset from the form's corner so MouseMove preserves the grab point.
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top

    End Sub

    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        Dim Num As Integer
        ' The value is read back from the label, so clicks chain; e.g. 15 minus 10 gives 5, below
        ' row 0's minimum of 10, so the click is ignored rather than clamped.
        Num = CInt(lblCurValue.Text)
        Num = Num - 1
        If (Num >= CInt(ValueList(0))) Then
            Me.EditValue = Num
            lblCurValue.Text = Num.ToString
        End If

    End Sub

    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        Dim Num As Integer
        Num = CInt(lblCurValue.Text)
        Num = Num - 10
        If (Num >= CInt(ValueList(0))) Then
            Me.EditValue = Num
            lblCurValue.Text = Num.ToString
        End If

    End Sub

    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        Dim Num As Integer
        Num = CInt(lblCurValue.Text)
        Num = Num + 1
        ' With row 1 at 50, plus 10 gives 60, which is above 55, so nothing changes.
        If (Num <= CInt(ValueList(ValueList.Count - 1))) Then
            Me.EditValue = Num
            lblCurValue.Text = Num.ToString
        End If

    End Sub

    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        Dim Num As Integer
        Num = CInt(lblCurValue.Text)
        Num = Num + 10
        If (Num <= CInt(ValueList(ValueList.Count - 1))) Then
            Me.EditValue = Num
            lblCurValue.Text = Num.ToString
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' OK leaves EditValue untouched.
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Discards any steps taken.
        Me.EditValue = -1
        Me.Close()

    End Sub
End Class
