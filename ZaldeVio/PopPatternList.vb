Imports System.IO
Public Class PopPatternList

#Region "Draggable control"

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles lblPattern.MouseUp
        drag = False

    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles lblPattern.MouseMove

        If drag = True Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - posY
            Me.Left = System.Windows.Forms.Cursor.Position.X - posX
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Dim posX, posY As Integer
    Dim drag As Boolean


    ''' <summary>
    ''' Uses the same cursor-offset dragging as the title bar in PatternList.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles lblPattern.MouseDown

        drag = True
        posX = System.Windows.Forms.Cursor.Position.X - Me.Left
        posY = System.Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

#End Region

    Private Sub PopPatternList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fills pList with the txt files from the Patterns folder and stores their full paths in
        ' the Patterns array.
        ListPatterns("Patterns", pList, Patterns)
    End Sub
    Dim index As Integer = 0

    Dim Patterns(1499) As String
    ''' <summary>
    ''' strArray refers to the array the caller passes, so the paths written here land in Patterns
    ''' even though it is passed ByVal.
    ''' </summary>
    Private Sub ListPatterns(ByVal Folder As String, ByVal Dropdown As ListBox, ByVal strArray() As String)
        ' Reset so that each call fills the array and the list from the first slot.
        index = 0
        Dim strAllFiles() As String
        ' The folder name is appended directly to AppPath(), and no separator is added here.
        strAllFiles = Directory.GetFiles(AppPath() & Folder)
        For Each FName As String In strAllFiles
            strArray(index) = FName ' Store the full path of each file in the array.
            Dim n As Integer = FName.LastIndexOfAny({"\"c, "/"c}) + 1
            Dim i As Integer = FName.LastIndexOf(".") + 1
            ' Only files whose text after the last dot equals "txt", ignoring case, are listed:
            ' "a.TXT" matches, but "a.txt.bak" does not. index advances only here, which keeps
            ' strArray aligned with the entries of Dropdown.
            If String.Equals(FName.Substring(i), "txt", StringComparison.OrdinalIgnoreCase) Then
                Dim PText As String = FName.Substring(n)
                Dropdown.Items.Add(PText)
                index += 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Full path of the chosen file, for the caller to read after the form closes; it is empty
    ''' after Cancel or when no entry was chosen.
    ''' </summary>
    Public SelectedPattern As String = ""
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not pList.SelectedIndex = -1 Then
            ' pList's index maps directly into Patterns because both are filled in the same order.
            SelectedPattern = Patterns(pList.SelectedIndex)
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SelectedPattern = ""
        Me.Close()
    End Sub

    Private Sub pList_DoubleClick(sender As Object, e As EventArgs) Handles pList.DoubleClick
        If Not pList.SelectedIndex = -1 Then
            ' Double-clicking an entry does the same as clicking OK.
            SelectedPattern = Patterns(pList.SelectedIndex)
            Me.Close()
        End If
    End Sub
End Class
