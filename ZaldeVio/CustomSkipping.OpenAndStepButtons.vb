Imports Pantheon.Software.Core
Imports FarPoint.Win.Spread

Partial Public Class CustomSkipping
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' There is one dataset per direction, and each is bound to its own grid. The buttons always
    ''' pass a grid together with its matching dataset.
    ''' </summary>
    Private dsLeftToRight As New DataSet
    Private dsRightToLeft As New DataSet

    Friend WithEvents btnSkip1Pair As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSkip1Lane As DevExpress.XtraEditors.LabelControl


    'Das wird aufgerufen nach dem Laden des Patternfiles
    Private Delegate Sub ReadDoneEventHandler(ByVal Address As String)
    Private Delegate Sub WriteDoneEventHandler(ByVal Address As String)
    Private Delegate Sub LoadCompletedEventHandler()

    ''' <summary>
    ''' Loads the stored pattern XML at Path into the dataset for one direction and binds its
    ''' "System" table to that direction's grid. "L" means left to right and "R" means right to
    ''' left; any other letter leaves everything unchanged. The other direction's save, send and
    ''' delete commands are disabled, so they act only on the pattern just loaded.
    ''' </summary>
    Private Sub OpenPatternFromFile(ByVal Path As String, ByVal LeftOrRight As String)
        'Diese Prozedur wird von Schritt 5 als Habacking-Prozedur aufgerufen, offers Pattern-Editieren
        'Anlass: beim Erstellen eines Patterns wird über Indexieren und Speichern des Patterns eine Patterndatei
        'temporär auf der Platte abgelegt
        'dieses Patternfile wird nun wieder für das Editieren geöffnet, wenn jemand einwenden will, bei einer
        'Neuerstellung kann alles doch aus dem grdListe geholt werden
        'Erbserbsenzählerei, da beim Editieren möglicherweise alles gleich bleibt, wird nur ein Teil der Parameter 
        'in die Liste übernommen, somit muss die Neuerstellung die selben Parameter neu erzeugen
        'Die Liste dient nur dem Zusammenfassen der Werte in Einem Rohr oder Leer-Vorgang SKIP
        'Alles andere wird in grdListe abgelegt

        Select Case LeftOrRight
            Case "L"
                ' Rows and tables are both cleared so ReadXml builds the schema from this file
                ' alone, rather than merging into tables left from an earlier load.
                dsLeftToRight.Clear()
                dsLeftToRight.Tables.Clear()
                dsLeftToRight.ReadXml(Path)
                grdLefttoRight.DataSource = dsLeftToRight.Tables("System")
                SetGridSettings(grdLefttoRight.Sheets(0))
                ' Row 0 becomes active so the single-row buttons act on the first row right after
                ' a load.
                grdLefttoRight.ActiveSheet.ActiveRowIndex = 0
                SelectRow(0, grdLefttoRight)
                SetValuesFromGrid(grdLefttoRight)

                ' Only the direction that was just loaded can be saved.
                mnuSaveLeftToRight.Enabled = True
                mnuSaveRightToLeft.Enabled = False
                ' The first row's From and To lanes decide the mode. Two or more lanes apart shows
                ' every other lane; neighbours show every other pair. CInt throws if
                ' a cell is empty or not numeric. The active mode's label is the one painted
                ' LightYellow.
                If SkipsOneLane(grdLefttoRight) Then
                    'Picking mit Pair-Änderungen
                    btnSkip1Pair.BackColor = Drawing.Color.Transparent
                    btnSkip1Pair.ForeColor = Drawing.Color.White
                    btnSkip1Lane.BackColor = Drawing.Color.LightYellow
                    btnSkip1Lane.ForeColor = Drawing.Color.Black
                    lblSkipping.Text = "Condition Every Other Lane"
                    ' Send and delete depend only on the direction, so both branches set them the
                    ' same way; only the colours and text differ.
                    mnuSendLeftToRight.Enabled = True
                    mnuSendRightToLeft.Enabled = False
                    mnuDeleteLeftToRight.Enabled = True
                    mnuDeleteRightToLeft.Enabled = False
                Else
                    btnSkip1Pair.BackColor = Drawing.Color.LightYellow
                    btnSkip1Pair.ForeColor = Drawing.Color.Black
                    btnSkip1Lane.BackColor = Drawing.Color.Transparent
                    btnSkip1Lane.ForeColor = Drawing.Color.White
                    lblSkipping.Text = "Condition Every Other Pair"
                    mnuSendLeftToRight.Enabled = True
                    mnuSendRightToLeft.Enabled = False
                    mnuDeleteLeftToRight.Enabled = True
                    mnuDeleteRightToLeft.Enabled = False
                End If
            Case "R"
                dsRightToLeft.Clear()
                dsRightToLeft.Tables.Clear()
                dsRightToLeft.ReadXml(Path)
                grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
                SetGridSettings(grdRightToLeft.Sheets(0))
                grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
                SelectRow(0, grdRightToLeft)
                SetValuesFromGrid(grdRightToLeft)

                ' This mirrors the "L" branch with the two directions swapped.
                mnuSaveLeftToRight.Enabled = False
                mnuSaveRightToLeft.Enabled = True
                If SkipsOneLane(grdRightToLeft) Then
                    'Picking mit Pair-Änderungen
                    btnSkip1Pair.BackColor = Drawing.Color.Transparent
                    btnSkip1Pair.ForeColor = Drawing.Color.White
                    btnSkip1Lane.BackColor = Drawing.Color.LightYellow
                    btnSkip1Lane.ForeColor = Drawing.Color.Black
                    lblSkipping.Text = "Condition Every Other Lane"
                    mnuSendLeftToRight.Enabled = False
                    mnuSendRightToLeft.Enabled = True
                    mnuDeleteLeftToRight.Enabled = False
                    mnuDeleteRightToLeft.Enabled = True
                Else
                    btnSkip1Pair.BackColor = Drawing.Color.LightYellow
                    btnSkip1Pair.ForeColor = Drawing.Color.Black
                    btnSkip1Lane.BackColor = Drawing.Color.Transparent
                    btnSkip1Lane.ForeColor = Drawing.Color.White
                    lblSkipping.Text = "Condition Every Other Pair"
                    mnuSendLeftToRight.Enabled = False
                    mnuSendRightToLeft.Enabled = True
                    mnuDeleteLeftToRight.Enabled = False
                    mnuDeleteRightToLeft.Enabled = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The direction is read from whichever direction label is LightYellow, not from a flag. The
    ''' two checks run independently: if both labels are yellow both grids change, and if neither
    ''' is, the click does nothing. This adds 1 to column 7 of the active row only.
    ''' </summary>
    Private Sub btnPlus1_111_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlus1.Click
        Dim RowIndex As Integer

        If btnLeftToRight.BackColor = Drawing.Color.LightYellow Then
            RowIndex = grdLefttoRight.ActiveSheet.ActiveRowIndex
            IncDecValues(RowIndex, 7, 1, grdLefttoRight, dsLeftToRight)
        End If

        If btnRightToLeft.BackColor = Drawing.Color.LightYellow Then
            RowIndex = grdRightToLeft.ActiveSheet.ActiveRowIndex
            IncDecValues(RowIndex, 7, 1, grdRightToLeft, dsRightToLeft)
        End If
    End Sub

    ''' <summary>
    ''' Adds 1 to column 7 in every row. On an empty sheet the range is 0 To -1, so nothing runs.
    ''' </summary>
    Private Sub btnPlus1All_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlus1All.Click
        Dim RowIndex As Integer

        If btnLeftToRight.BackColor = Drawing.Color.LightYellow Then
            For RowIndex = 0 To grdLefttoRight.ActiveSheet.Rows.Count - 1
                IncDecValues(RowIndex, 7, 1, grdLefttoRight, dsLeftToRight)
            Next
        End If

        If btnRightToLeft.BackColor = Drawing.Color.LightYellow Then
            For RowIndex = 0 To grdRightToLeft.ActiveSheet.Rows.Count - 1
                IncDecValues(RowIndex, 7, 1, grdRightToLeft, dsRightToLeft)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Subtracts 1 from column 7 of the active row, with the same direction check as the plus
    ''' buttons.
    ''' </summary>
    Private Sub btnMinus1_111_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMinus1.Click
        Dim RowIndex As Integer

        If btnLeftToRight.BackColor = Drawing.Color.LightYellow Then
            RowIndex = grdLefttoRight.ActiveSheet.ActiveRowIndex
            IncDecValues(RowIndex, 7, -1, grdLefttoRight, dsLeftToRight)
        End If

        If btnRightToLeft.BackColor = Drawing.Color.LightYellow Then
            RowIndex = grdRightToLeft.ActiveSheet.ActiveRowIndex
            IncDecValues(RowIndex, 7, -1, grdRightToLeft, dsRightToLeft)
        End If
    End Sub

    ''' <summary>
    ''' Subtracts 1 from column 7 in every row of the highlighted direction.
    ''' </summary>
    Private Sub btnMinus1All_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMinus1All.Click
        Dim RowIndex As Integer

        If btnLeftToRight.BackColor = Drawing.Color.LightYellow Then
            For RowIndex = 0 To grdLefttoRight.ActiveSheet.Rows.Count - 1
                IncDecValues(RowIndex, 7, -1, grdLefttoRight, dsLeftToRight)
            Next
        End If

        If btnRightToLeft.BackColor = Drawing.Color.LightYellow Then
            For RowIndex = 0 To grdRightToLeft.ActiveSheet.Rows.Count - 1
                IncDecValues(RowIndex, 7, -1, grdRightToLeft, dsRightToLeft)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Subtracts 10 from column 7 in every row of the highlighted direction.
    ''' </summary>
    Private Sub btnMinus10All_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMinus10All.Click
        Dim RowIndex As Integer

        If btnLeftToRight.BackColor = Drawing.Color.LightYellow Then
            For RowIndex = 0 To grdLefttoRight.ActiveSheet.Rows.Count - 1
                IncDecValues(RowIndex, 7, -10, grdLefttoRight, dsLeftToRight)
            Next
        End If

        If btnRightToLeft.BackColor = Drawing.Color.LightYellow Then
            For RowIndex = 0 To grdRightToLeft.ActiveSheet.Rows.Count - 1
                IncDecValues(RowIndex, 7, -10, grdRightToLeft, dsRightToLeft)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Subtracts 10 from column 7 of the active row only.
    ''' </summary>
    Private Sub btnMinus10_111_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMinus10.Click
        Dim RowIndex As Integer

        If btnLeftToRight.BackColor = Drawing.Color.LightYellow Then
            RowIndex = grdLefttoRight.ActiveSheet.ActiveRowIndex
            IncDecValues(RowIndex, 7, -10, grdLefttoRight, dsLeftToRight)
        End If

        If btnRightToLeft.BackColor = Drawing.Color.LightYellow Then
            RowIndex = grdRightToLeft.ActiveSheet.ActiveRowIndex
            IncDecValues(RowIndex, 7, -10, grdRightToLeft, dsRightToLeft)
        End If
    End Sub

    ''' <summary>
    ''' Adds 10 to column 7 in every row of the highlighted direction.
    ''' </summary>
    Private Sub btnPlus10All_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlus10All.Click
        Dim RowIndex As Integer

        If btnLeftToRight.BackColor = Drawing.Color.LightYellow Then
            For RowIndex = 0 To grdLefttoRight.ActiveSheet.Rows.Count - 1
                IncDecValues(RowIndex, 7, 10, grdLefttoRight, dsLeftToRight)
            Next
        End If

        If btnRightToLeft.BackColor = Drawing.Color.LightYellow Then
            For RowIndex = 0 To grdRightToLeft.ActiveSheet.Rows.Count - 1
                IncDecValues(RowIndex, 7, 10, grdRightToLeft, dsRightToLeft)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds 10 to column 7 of the active row only.
    ''' </summary>
    Private Sub btnPlus10_111_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlus10.Click
        Dim RowIndex As Integer

        If btnLeftToRight.BackColor = Drawing.Color.LightYellow Then
            RowIndex = grdLefttoRight.ActiveSheet.ActiveRowIndex
            IncDecValues(RowIndex, 7, 10, grdLefttoRight, dsLeftToRight)
        End If

        If btnRightToLeft.BackColor = Drawing.Color.LightYellow Then
            RowIndex = grdRightToLeft.ActiveSheet.ActiveRowIndex
            IncDecValues(RowIndex, 7, 10, grdRightToLeft, dsRightToLeft)
        End If
    End Sub
End Class
