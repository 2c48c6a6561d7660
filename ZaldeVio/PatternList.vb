Imports System.IO
Public Class PatternList

    ''' <summary>
    ''' Holds the full path of each listed file, in the same order as the entries of lstPatterns, so
    ''' a list selection index can be used directly as an index here. It starts with 500 slots and
    ''' grows one slot at a time when more are needed.
    ''' </summary>
    Dim Patterns(499) As String
    ''' <summary>
    ''' Next free slot in Patterns, which is also the number of matching files found so far.
    ''' </summary>
    Dim index As Integer = 0
#Region "Draggable control"

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Title.MouseUp
        drag = False

    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Title.MouseMove

        ' The form follows the cursor only between a mouse-down and a mouse-up on the title.
        If drag = True Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - posY
            Me.Left = System.Windows.Forms.Cursor.Position.X - posX
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Dim posX, posY As Integer
    Dim drag As Boolean


    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner so the move handler can keep
    ''' that offset constant. For example, cursor X 500 with Left 300 gives posX 200, and a later
    ''' cursor X of 520 moves Left to 320.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Title.MouseDown

        drag = True
        posX = System.Windows.Forms.Cursor.Position.X - Me.Left
        posY = System.Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

#End Region
    ''' <summary>
    ''' Only stores the folder and extension; the list itself is built later by the Load handler.
    ''' </summary>
    Sub New(FolderPath As String, extension As String)

        ' This call is required by the designer.
        InitializeComponent()
        mFolderPath = FolderPath
        mExtension = extension

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Dim mFilePath As String = ""
    Dim mFolderPath As String = ""
    Dim mExtension As String = ""
    ''' <summary>
    ''' Full path chosen by the user, read by the caller after the form closes; it stays empty
    ''' unless Open was clicked with an entry selected.
    ''' </summary>
    Public Property FilePath() As String

        Get
            Return mFilePath
        End Get
        Set(ByVal value As String)
            mFilePath = value
        End Set
    End Property

    Private Sub PatternList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ListPatterns(mExtension)
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        If lstPatterns.SelectedIndex <> -1 Then
            ' This works because Patterns and lstPatterns share positions.
            mFilePath = Patterns(lstPatterns.SelectedIndex)
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        mFilePath = ""
        Me.Close()
    End Sub

    Private Sub ListPatterns(extension As String)
        lstPatterns.Items.Clear()

        Try
            Dim strAllFiles() As String
            strAllFiles = Directory.GetFiles(mFolderPath)
            For Each FName As String In strAllFiles
                ' When index passes the last slot (499), Patterns grows by exactly one slot and
                ' keeps the paths already stored.
                If index > Patterns.GetUpperBound(0) Then ReDim Preserve Patterns(index)
                ' Every file is written to the current slot, but index advances only for matches,
                ' so a non-matching path is overwritten by the next file and the slots stay
                ' aligned with the list entries.
                Patterns(index) = FName
                Dim n As Integer = FName.LastIndexOfAny({"\"c, "/"c}) + 1 ' Mono lists paths with "/"
                ' The text after the last dot is compared with extension, so extension is given
                ' without a leading dot. For "C:\p\a.txt", i points past the dot, giving "txt",
                ' and n points past the last slash, giving the shown name "a.txt". With no dot, i
                ' is 0 and the whole path is compared.
                Dim i As Integer = FName.LastIndexOf(".") + 1
                If String.Equals(FName.Substring(i), extension, StringComparison.OrdinalIgnoreCase) Then
                    Dim PText As String = FName.Substring(n)
                    lstPatterns.Items.Add(PText)
                    index += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub


    Private Sub OKCancelButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnOpen.MouseEnter, btnCancel.MouseEnter

        ' The cast expects both buttons to be DevExpress LabelControl instances; a sender of
        ' another type makes CType throw.
        Dim lbl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ' Hovering enlarges the label text to 20 points, and the leave handler restores it to 16.
        lbl.Font = New Font(lbl.Font.FontFamily, 20)
    End Sub
    Private Sub OKCabcelButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnOpen.MouseLeave, btnCancel.MouseLeave
        Dim lbl = CType(sender, DevExpress.XtraEditors.LabelControl)
        lbl.Font = New Font(lbl.Font.FontFamily, 16)
    End Sub

End Class
