' Stand-in for the outside grid library FarPoint Spread: FpSpread, a self-painted grid control showing one sheet at a time.
' Sizes are kept unzoomed and the painting is scaled by ZoomFactor; cells are edited in a TextBox laid over them.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports ClosedXML.Excel
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread
    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Button As MouseButtons

        Friend Sub New(row As Integer, column As Integer, button As MouseButtons)
            Me.Row = row
            Me.Column = column
            Me.Button = button
        End Sub
    End Class

    ''' <summary>
    ''' This stub's SelectionChangedEventArgs carries no data; Spread's version also reports the
    ''' sheet view and the cell range that was selected.
    ''' </summary>
    Public Class SelectionChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class SheetViewCollection
        Inherits Collection(Of SheetView)
        Private ReadOnly owner As FpSpread

        Friend Sub New(owner As FpSpread)
            Me.owner = owner
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As SheetView)
            item.Owner = owner
            MyBase.InsertItem(index, item)
            owner.Changed()
        End Sub
    End Class

    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private Const GroupBarHeight As Single = 26, TabHeight As Single = 20, TabWidth As Single = 80
        Private Shared ReadOnly Format As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
        Private ReadOnly vBar As New VScrollBar With {.Dock = DockStyle.Right}
        Private ReadOnly hBar As New HScrollBar With {.Dock = DockStyle.Bottom}
        Private ReadOnly editor As New TextBox With {.Visible = False}
        Private editSheet As SheetView
        Private editRow, editColumn As Integer
        Private activeIndex As Integer
        Private dragColumn As Integer = -1
        Private zoom As Single = 1

        Public Event CellClick As EventHandler(Of CellClickEventArgs)
        Public Event SelectionChanged As EventHandler(Of SelectionChangedEventArgs)
        Public Event Grouped As EventHandler

        Public ReadOnly Property Sheets As SheetViewCollection
        Public Property BorderStyle As BorderStyle = BorderStyle.Fixed3D
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        Public Property TabStripPolicy As TabStripPolicy
        ''' <summary>
        ''' TabStripInsertTab and AllowColumnMove are only stored and nothing here reads them, so no
        ''' insert tab is drawn and dragging a header never reorders columns; Spread acts on both.
        ''' </summary>
        Public Property TabStripInsertTab As Boolean
        Public Property AllowColumnMove As Boolean

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Controls.AddRange(New Control() {vBar, hBar, editor})
            AddHandler vBar.ValueChanged, AddressOf Scrolled
            AddHandler hBar.ValueChanged, AddressOf Scrolled
            AddHandler editor.Leave, Sub() EndEdit(True)
            AddHandler editor.KeyDown, AddressOf EditorKeyDown
        End Sub

        ''' <summary>The sheet shown; a spread with no sheet gets one.</summary>
        Public ReadOnly Property ActiveSheet As SheetView
            Get
                If Sheets.Count = 0 Then Sheets.Add(New SheetView)
                Return Sheets(Math.Min(activeIndex, Sheets.Count - 1))
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return ActiveSheet.DataSource
            End Get
            Set(value As Object)
                ActiveSheet.DataSource = value
            End Set
        End Property

        Public Property ZoomFactor As Single
            Get
                Return zoom
            End Get
            Set(value As Single)
                zoom = value
                Changed()
            End Set
        End Property

        Public Property VerticalScrollBarWidth As Integer
            Get
                Return vBar.Width
            End Get
            Set(value As Integer)
                vBar.Width = value
            End Set
        End Property

        ''' <summary>Replaces the sheets with the workbook's worksheets, every used cell read as its formatted text.</summary>
        Public Sub OpenExcel(fileName As String)
            ' Each used cell comes in only as its formatted text, and column widths, row heights,
            ' styles and formulas are dropped; Spread's own OpenExcel also imports formulas and
            ' cell formatting.
            Using book As New XLWorkbook(fileName)
                Sheets.Clear()
                activeIndex = 0
                For Each ws In book.Worksheets
                    Dim s As New SheetView With {.SheetName = ws.Name}
                    Dim last = ws.RangeUsed()?.RangeAddress.LastAddress
                    s.ColumnCount = If(last Is Nothing, 0, last.ColumnNumber)
                    s.RowCount = If(last Is Nothing, 0, last.RowNumber)
                    For Each c In ws.CellsUsed()
                        s.SetText(c.Address.RowNumber - 1, c.Address.ColumnNumber - 1, c.GetFormattedString())
                    Next
                    Sheets.Add(s)
                Next
            End Using
        End Sub

        ''' <summary>Scrolls so that row is at the top or the middle of the view.</summary>
        Public Sub ShowRow(viewportRow As Integer, row As Integer, position As VerticalPosition)
            ' viewportRow is ignored because this stub has a single viewport, and any position
            ' other than Center puts the row at the top; Spread can split the view and can also
            ' place a row at the bottom or the nearest edge.
            Dim s = ActiveSheet
            UpdateBars(s)
            Dim y = s.Rows.Extent(row) * zoom
            If position = VerticalPosition.Center Then y -= (vBar.LargeChange - s.Rows.Size(row) * zoom) / 2
            ScrollTo(vBar, y)
        End Sub

        ''' <summary>Repaints later; safe from any thread.</summary>
        Friend Sub Changed()
            If InvokeRequired Then BeginInvoke(New MethodInvoker(AddressOf Invalidate)) Else Invalidate()
        End Sub

#Region "Layout"
        Private Function RowHeaderWidth(s As SheetView) As Single
            Return If(s.RowHeader.Visible, s.RowHeader.Columns.Size(0), 0)
        End Function

        Private Function GroupBarH(s As SheetView) As Single
            Return If(s.GroupBarVisible, GroupBarHeight, 0)
        End Function

        ''' <summary>Height above the cells: group bar and column header.</summary>
        Private Function TopHeight(s As SheetView) As Single
            Return GroupBarH(s) + If(s.ColumnHeader.Visible, s.ColumnHeader.Rows.Size(0), 0)
        End Function

        Private Function TabStripH() As Single
            Return If(TabStripPolicy = TabStripPolicy.Always OrElse (TabStripPolicy = TabStripPolicy.AsNeeded AndAlso Sheets.Count > 1), TabHeight, 0)
        End Function

        Private Function FrozenCount(s As SheetView) As Integer
            Return Math.Min(s.FrozenColumnCount, s.ColumnCount)
        End Function

        Private Function ScrollX() As Single
            Return hBar.Value / zoom
        End Function

        Private Function ScrollY() As Single
            Return vBar.Value / zoom
        End Function

        Private Sub UpdateBars(s As SheetView)
            Dim frozen = RowHeaderWidth(s) + s.Columns.Extent(FrozenCount(s))
            SetBar(vBar, VerticalScrollBarPolicy, s.Rows.Extent(s.RowCount) * zoom,
                   ClientSize.Height - If(hBar.Visible, hBar.Height, 0) - (TopHeight(s) + TabStripH()) * zoom)
            SetBar(hBar, HorizontalScrollBarPolicy, (RowHeaderWidth(s) + s.Columns.Extent(s.ColumnCount) - frozen) * zoom,
                   ClientSize.Width - If(vBar.Visible, vBar.Width, 0) - frozen * zoom)
        End Sub

        Private Shared Sub SetBar(bar As ScrollBar, policy As ScrollBarPolicy, content As Single, view As Single)
            bar.Maximum = Math.Max(0, CInt(content))
            bar.LargeChange = Math.Max(1, CInt(view))
            bar.SmallChange = 20
            ScrollTo(bar, bar.Value)
            bar.Visible = policy = ScrollBarPolicy.Always OrElse (policy = ScrollBarPolicy.AsNeeded AndAlso content > view)
        End Sub

        Private Shared Sub ScrollTo(bar As ScrollBar, value As Single)
            bar.Value = Math.Max(0, Math.Min(CInt(value), bar.Maximum - bar.LargeChange + 1))
        End Sub

        Private Function HitColumn(s As SheetView, px As Single) As Integer
            Dim f = FrozenCount(s), x = RowHeaderWidth(s), frozenRight = x + s.Columns.Extent(f)
            For c As Integer = 0 To s.ColumnCount - 1
                Dim w = s.Columns.Size(c), left = x - If(c >= f, ScrollX(), 0)
                If px >= left AndAlso px < left + w AndAlso (c < f OrElse px >= frozenRight) Then Return c
                x += w
            Next
            Return -1
        End Function

        Private Function HitRow(s As SheetView, py As Single) As Integer
            Dim y = TopHeight(s) - ScrollY()
            For r As Integer = 0 To s.RowCount - 1
                Dim h = s.Rows.Size(r)
                If py >= y AndAlso py < y + h Then Return r
                y += h
            Next
            Return -1
        End Function

        Private Shared Function ColumnLabel(s As SheetView, c As Integer) As String
            Dim t = If(s.ColumnHeader.Columns.Peek(c)?.Label, s.Columns.Peek(c)?.Label)
            If t Is Nothing AndAlso s.DataSource IsNot Nothing Then t = s.Table.Columns(c).ColumnName
            If t Is Nothing Then
                t = ""
                Dim n = c + 1
                Do While n > 0
                    n -= 1
                    t = ChrW(65 + n Mod 26) & t
                    n \= 26
                Loop
            End If
            Return If(c = s.SortColumn, t & If(s.SortAscending, " ▲", " ▼"), t)
        End Function
#End Region

#Region "Painting"
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim s = If(Sheets.Count > 0, ActiveSheet, Nothing)
            g.Clear(If(s Is Nothing OrElse s.GrayAreaBackColor.IsEmpty, SystemColors.ControlDark, s.GrayAreaBackColor))
            If s IsNot Nothing Then
                UpdateBars(s)
                g.ScaleTransform(zoom, zoom)
                PaintSheet(g, s)
                g.ResetTransform()
            End If
            ' Any BorderStyle other than None gives the same flat one-pixel line, so Fixed3D is
            ' not drawn sunken as it is in Spread.
            If BorderStyle <> BorderStyle.None Then ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            MyBase.OnPaint(e)
        End Sub

        Private Sub PaintSheet(g As Graphics, s As SheetView)
            Dim header As New StyleInfo With {.BackColor = SystemColors.Control, .ForeColor = SystemColors.ControlText, .Font = Font}
            Dim plain As New StyleInfo With {.BackColor = Color.White, .ForeColor = Color.Black, .Font = Font}
            Dim selection As New StyleInfo With {.BackColor = If(s.SelectionBackColor.IsEmpty, SystemColors.Highlight, s.SelectionBackColor), .ForeColor = s.SelectionForeColor}
            ' The horizontal grid line's colour and type also serve for the right edge of each
            ' cell, whereas Spread draws vertical lines from the sheet's own VerticalGridLine
            ' setting.
            Dim line = If(s.HorizontalGridLine, New GridLine)
            Dim cc = s.ColumnCount, f = FrozenCount(s), rowHeader = RowHeaderWidth(s), top = TopHeight(s)
            Dim width = ClientSize.Width / zoom, height = ClientSize.Height / zoom
            Dim xs(cc) As Single
            For c As Integer = 0 To cc - 1
                xs(c + 1) = xs(c) + s.Columns.Size(c)
            Next
            Dim left = Function(c As Integer) rowHeader + xs(c) - If(c >= f, ScrollX(), 0)
            Using cellPen As New Pen(If(line.Color.IsEmpty, Color.LightGray, line.Color)), headerPen As New Pen(SystemColors.ControlDark)
                Dim gridPen = If(line.Type = GridLineType.None, Nothing, cellPen)
                Dim y = top - ScrollY()
                For r As Integer = 0 To s.RowCount - 1
                    Dim h = s.Rows.Size(r)
                    If y >= height Then Exit For
                    If y + h > top Then
                        Dim grp = s.Groups?.GetGroup(r)
                        If grp IsNot Nothing Then
                            DrawBox(g, New RectangleF(rowHeader, y, xs(cc), h), If(grp.Expanded, "− ", "+ ") & grp.Key & " (" & grp.Rows.Count & ")",
                                    StyleInfo.Merge(s.GroupBarInfo, header), headerPen)
                        End If
                        For c As Integer = cc - 1 To 0 Step -1
                            If grp IsNot Nothing OrElse left(c) >= width OrElse left(c) + xs(c + 1) - xs(c) <= rowHeader Then Continue For
                            Dim st = StyleInfo.Merge(s.CellStyle(r, c), s.Rows.Peek(r), s.Columns.Peek(c), s.DefaultStyle, plain)
                            If s.IsSelected(r, c) Then st = StyleInfo.Merge(selection, st)
                            DrawBox(g, New RectangleF(left(c), y, xs(c + 1) - xs(c), h), s.GetText(r, c), st, gridPen)
                        Next
                        If rowHeader > 0 Then
                            DrawBox(g, New RectangleF(0, y, rowHeader, h), If(s.RowHeader.Rows.Peek(r)?.Label, If(s.Rows.Peek(r)?.Label, CStr(r + 1))),
                                    StyleInfo.Merge(s.RowHeader.Rows.Peek(r), s.RowHeader.DefaultStyle, header), headerPen)
                        End If
                    End If
                    y += h
                Next
                Dim groupBar = GroupBarH(s)
                If top > groupBar Then
                    For c As Integer = cc - 1 To 0 Step -1
                        DrawBox(g, New RectangleF(left(c), groupBar, xs(c + 1) - xs(c), top - groupBar), ColumnLabel(s, c),
                                StyleInfo.Merge(s.ColumnHeader.Columns.Peek(c), s.ColumnHeader.DefaultStyle, header), headerPen)
                    Next
                    DrawBox(g, New RectangleF(0, groupBar, rowHeader, top - groupBar), "", StyleInfo.Merge(s.SheetCornerStyle, header), headerPen)
                End If
                If groupBar > 0 Then
                    DrawBox(g, New RectangleF(0, 0, width, groupBar),
                            If(s.Groups Is Nothing, "Drag a column header here to group by that column.", "Grouped by " & ColumnLabel(s, s.Groups.Column) & " (click here to ungroup)"),
                            StyleInfo.Merge(s.GroupBarInfo, New StyleInfo With {.BackColor = s.GroupBarBackColor}, header), Nothing)
                End If
                If TabStripH() > 0 Then
                    g.FillRectangle(SystemBrushes.Control, 0, TabTop(), width, TabHeight)
                    For i As Integer = 0 To Sheets.Count - 1
                        DrawBox(g, New RectangleF(i * TabWidth, TabTop(), TabWidth, TabHeight), Sheets(i).SheetName,
                                If(Sheets(i) Is s, plain, header), headerPen)
                    Next
                End If
            End Using
        End Sub

        Private Function TabTop() As Single
            Return (ClientSize.Height - If(hBar.Visible, hBar.Height, 0)) / zoom - TabHeight
        End Function

        Private Shared Sub DrawBox(g As Graphics, r As RectangleF, text As String, st As StyleInfo, pen As Pen)
            Using back As New SolidBrush(st.BackColor), fore As New SolidBrush(st.ForeColor)
                g.FillRectangle(back, r)
                g.DrawString(text, st.Font, fore, RectangleF.Inflate(r, -2, 0), Format)
            End Using
            If pen IsNot Nothing Then
                g.DrawLine(pen, r.Left, r.Bottom - 1, r.Right, r.Bottom - 1)
                g.DrawLine(pen, r.Right - 1, r.Top, r.Right - 1, r.Bottom)
            End If
        End Sub
#End Region

#Region "Mouse and keyboard"
        Private Sub Scrolled(sender As Object, e As EventArgs)
            EndEdit(True)
            Invalidate()
        End Sub

        ''' <summary>Makes (row, column) the active cell and selects it, or its whole row; raises SelectionChanged when the selection moved.</summary>
        Private Sub MoveTo(s As SheetView, row As Integer, column As Integer)
            Dim old = s.GetSelection(0), first = If(s.WholeRows, 0, column)
            s.ActiveRowIndex = row
            s.ActiveColumnIndex = column
            s.AddSelection(row, first, 1, If(s.WholeRows, s.ColumnCount, 1))
            If old.Row <> row OrElse old.Column <> first Then RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            EndEdit(True)
            Focus()
            If Sheets.Count > 0 Then
                Dim s = ActiveSheet, px = e.X / zoom, py = e.Y / zoom
                Dim c = HitColumn(s, px), r = HitRow(s, py)
                dragColumn = -1
                If TabStripH() > 0 AndAlso py >= TabTop() Then
                    If px < Sheets.Count * TabWidth Then activeIndex = CInt(Math.Floor(px / TabWidth))
                    Invalidate()
                ElseIf py < GroupBarH(s) Then
                    s.Groups = Nothing
                    s.Changed()
                ElseIf py < TopHeight(s) Then
                    dragColumn = c
                ElseIf r >= 0 AndAlso s.Groups?.GetGroup(r) IsNot Nothing Then
                    s.Groups.GetGroup(r).Expanded = Not s.Groups.GetGroup(r).Expanded
                ElseIf r >= 0 AndAlso (c >= 0 OrElse px < RowHeaderWidth(s)) Then
                    MoveTo(s, r, Math.Max(c, 0))
                    ' A click in the row header is reported as column 0, and clicks on the column
                    ' header raise no CellClick here; Spread raises it for header cells too and
                    ' marks them as headers in its event arguments.
                    RaiseEvent CellClick(Me, New CellClickEventArgs(r, Math.Max(c, 0), e.Button))
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>A column header dropped on the group bar groups on that column; released on itself it sorts, if AllowAutoSort.</summary>
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            If dragColumn >= 0 AndAlso Sheets.Count > 0 Then
                Dim s = ActiveSheet, py = e.Y / zoom
                If py < GroupBarH(s) AndAlso s.AllowGroup Then
                    s.Groups = New GroupDataModel(s, dragColumn)
                    RaiseEvent Grouped(Me, EventArgs.Empty)
                ElseIf py < TopHeight(s) AndAlso HitColumn(s, e.X / zoom) = dragColumn AndAlso s.Columns.Peek(dragColumn)?.AllowAutoSort Then
                    s.SortRows(dragColumn, Not (s.SortColumn = dragColumn AndAlso s.SortAscending), True)
                End If
            End If
            dragColumn = -1
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            ' A double-click anywhere, including the headers, the group bar and the tab strip,
            ' opens the editor on the active cell, whereas Spread starts editing only when a cell
            ' itself is double-clicked.
            If Sheets.Count > 0 Then BeginEdit(ActiveSheet, Nothing)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            ScrollTo(vBar, vBar.Value - e.Delta / 120 * 60 * zoom)
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Return {Keys.Up, Keys.Down, Keys.Left, Keys.Right}.Contains(keyData) OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Sheets.Count = 0 Then Return
            Dim s = ActiveSheet, r = s.ActiveRowIndex, c = s.ActiveColumnIndex
            ' Only the four arrows and F2 act here; keys such as Tab, Enter, Page Up, Page Down,
            ' Home and End, which move the active cell in Spread, are ignored.
            Select Case e.KeyCode
                Case Keys.Up : r -= 1
                Case Keys.Down : r += 1
                Case Keys.Left : c -= 1
                Case Keys.Right : c += 1
                Case Keys.F2 : BeginEdit(s, Nothing) : Return
                Case Else : Return
            End Select
            If r < 0 OrElse c < 0 OrElse r >= s.RowCount OrElse c >= s.ColumnCount Then Return
            MoveTo(s, r, c)
            Dim y = s.Rows.Extent(r) * zoom - vBar.Value
            If y < 0 OrElse y + s.Rows.Size(r) * zoom > vBar.LargeChange Then ShowRow(0, r, VerticalPosition.Center)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Sheets.Count > 0 AndAlso Not Char.IsControl(e.KeyChar) Then
                BeginEdit(ActiveSheet, e.KeyChar.ToString())
                e.Handled = True
            End If
        End Sub
#End Region

#Region "Editing"
        ''' <summary>Edits the active cell unless the sheet is not in Normal mode, is grouped, or the cell is Locked.</summary>
        Private Sub BeginEdit(s As SheetView, text As String)
            Dim r = s.ActiveRowIndex, c = s.ActiveColumnIndex
            If s.OperationMode <> OperationMode.Normal OrElse s.Groups IsNot Nothing OrElse r < 0 OrElse c < 0 OrElse r >= s.RowCount OrElse c >= s.ColumnCount Then Return
            Dim st = StyleInfo.Merge(s.CellStyle(r, c), s.Rows.Peek(r), s.Columns.Peek(c), s.DefaultStyle, New StyleInfo With {.Font = Font})
            If st.Locked Then Return
            Dim x = RowHeaderWidth(s) + s.Columns.Extent(c) - If(c >= FrozenCount(s), ScrollX(), 0)
            Dim y = TopHeight(s) + s.Rows.Extent(r) - ScrollY()
            editSheet = s
            editRow = r
            editColumn = c
            ' Every cell, whatever its type, is edited in this one TextBox, whereas Spread opens
            ' the editor of the cell's own cell type, such as a check box or a combo box.
            editor.Bounds = Rectangle.Round(New RectangleF(x * zoom, y * zoom, s.Columns.Size(c) * zoom, s.Rows.Size(r) * zoom))
            editor.Font = New Font(st.Font.FontFamily, st.Font.Size * zoom, st.Font.Style)
            editor.Text = If(text, s.GetText(r, c))
            editor.Visible = True
            editor.Focus()
            editor.SelectionStart = editor.Text.Length
        End Sub

        ''' <summary>Writes the edited text to the cell (a value the bound column cannot take is dropped) or cancels.</summary>
        Private Sub EndEdit(commit As Boolean)
            Dim s = editSheet
            If s Is Nothing Then Return
            editSheet = Nothing
            If commit Then
                Try
                    s.SetText(editRow, editColumn, editor.Text)
                Catch ex As Exception
                End Try
            End If
            editor.Visible = False
        End Sub

        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then
                EndEdit(e.KeyCode = Keys.Enter)
                Focus()
                e.SuppressKeyPress = True
            End If
        End Sub
#End Region

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
