' Stand-in for the outside grid library FarPoint Spread: the sheet (data, styles, selection) and its small types.
' A sheet keeps its cells in a DataTable, its own one or the bound one, read in display order through a DataView.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win
    Public Enum VisualStyles
        [On]
        Off
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.CellType
    ''' <summary>
    ''' Empty here, so it carries none of the settings of FarPoint Spread's text cell type, such as
    ''' MaxLength or Multiline, and setting it as a CellType changes nothing about how a cell is
    ''' shown or edited.
    ''' </summary>
    Public Class TextCellType
    End Class
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    Public Enum SelectionPolicy
        ''' <summary>
        ''' Only the single policy exists here, whereas FarPoint Spread also offers Range and
        ''' MultiRange, which let several cells or ranges be selected at once.
        ''' </summary>
        [Single]
    End Enum

    Public Enum SelectionUnit
        Cell
        Row
    End Enum

    ''' <summary>The rows of a sheet grouped on one column: each group row is followed by its rows while it is expanded.</summary>
    Public Class GroupDataModel
        Friend ReadOnly Items As New List(Of Object)
        Friend ReadOnly Column As Integer
        Private ReadOnly groups As New List(Of GroupInfo)
        Private ReadOnly sheet As SheetView

        Friend Sub New(sheet As SheetView, column As Integer)
            Me.sheet = sheet
            Me.Column = column
            Dim byKey As New Dictionary(Of String, GroupInfo)
            For Each row As DataRowView In sheet.View
                Dim key As String = Convert.ToString(row(column)), g As GroupInfo = Nothing
                If Not byKey.TryGetValue(key, g) Then
                    g = New GroupInfo(Me, key)
                    byKey(key) = g
                    groups.Add(g)
                End If
                g.Rows.Add(row)
            Next
            Rebuild()
        End Sub

        Friend Sub Rebuild()
            Items.Clear()
            For Each g In groups
                Items.Add(g)
                If g.Expanded Then Items.AddRange(g.Rows)
            Next
            sheet.Changed()
        End Sub

        Friend Function GetItem(row As Integer) As Object
            Return If(row >= 0 AndAlso row < Items.Count, Items(row), Nothing)
        End Function

        Public Function IsGroup(row As Integer) As Boolean
            Return TypeOf GetItem(row) Is GroupInfo
        End Function

        Public Function GetGroup(row As Integer) As GroupInfo
            Return TryCast(GetItem(row), GroupInfo)
        End Function
    End Class

    Public Class GroupInfo
        Friend ReadOnly Rows As New List(Of DataRowView)
        Friend ReadOnly Key As String
        Private ReadOnly model As GroupDataModel
        Private isExpanded As Boolean = True

        Friend Sub New(model As GroupDataModel, key As String)
            Me.model = model
            Me.Key = key
        End Sub

        Public Property Expanded As Boolean
            Get
                Return isExpanded
            End Get
            Set(value As Boolean)
                isExpanded = value
                model.Rebuild()
            End Set
        End Property
    End Class
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General
    End Enum

    Public Enum CellVerticalAlignment
        General
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum TabStripPolicy
        AsNeeded
        Always
        Never
    End Enum

    ''' <summary>Normal lets the user edit cells; SingleSelect selects one whole row and edits nothing.</summary>
    Public Enum OperationMode
        ''' <summary>
        ''' Only two of FarPoint Spread's operation modes are kept; its ReadOnly, RowMode,
        ''' MultiSelect and ExtendedSelect modes are absent from this stub.
        ''' </summary>
        Normal
        SingleSelect
    End Enum

    Public Enum SelectionStyles
        SelectionColors
    End Enum

    Public Enum VerticalPosition
        Top
        Center
    End Enum

    Public Enum GridLineType
        None
        Flat
    End Enum

    Public NotInheritable Class DefaultSkins
        ''' <summary>
        ''' A bare object in this stub, so assigning it to ActiveSkin restyles nothing, whereas in
        ''' FarPoint Spread applying a default skin sets the sheet's colours and header looks.
        ''' </summary>
        Public Shared ReadOnly Simple1 As New Object
    End Class

    ''' <summary>Colours, font and lock state; an empty colour, a missing font or lock state leaves it to the next layer.</summary>
    Public Class StyleInfo
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property Locked As Boolean?
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property NoteIndicatorColor As Color
        Public Property Parent As String
        Public Property VisualStyles As Global.FarPoint.Win.VisualStyles
        Public Property CellType As Object
        Public Property Renderer As Object

        ''' <summary>Each setting from the first layer that has it (cell, row, column, sheet default, fallback).</summary>
        Friend Shared Function Merge(ParamArray layers As StyleInfo()) As StyleInfo
            Dim m As New StyleInfo
            For Each x In layers
                If x Is Nothing Then Continue For
                If m.BackColor.IsEmpty Then m.BackColor = x.BackColor
                If m.ForeColor.IsEmpty Then m.ForeColor = x.ForeColor
                If m.Font Is Nothing Then m.Font = x.Font
                If Not m.Locked.HasValue Then m.Locked = x.Locked
            Next
            Return m
        End Function
    End Class

    ''' <summary>A row or a column: its size, header label and style. Width and Height both stand for the one size.</summary>
    Public Class Band
        Inherits StyleInfo
        Friend Size As Single = -1
        Friend Collection As BandCollection
        Friend Index As Integer

        ''' <summary>The size set here, else the collection's default.</summary>
        Public Property Width As Single
            Get
                Return If(Collection Is Nothing, Size, Collection.Size(Index))
            End Get
            Set(value As Single)
                Size = value
            End Set
        End Property

        Public Property Height As Single
            Get
                Return Width
            End Get
            Set(value As Single)
                Size = value
            End Set
        End Property

        Public Property Label As String
        Public Property AllowAutoSort As Boolean
        Public Property Resizable As Boolean = True
    End Class

    Public Class BandCollection
        Private ReadOnly items As New Dictionary(Of Integer, Band)
        Private ReadOnly sheet As SheetView
        Private ReadOnly isRows As Boolean
        Private ReadOnly baseSize As Single

        Friend Sub New(sheet As SheetView, isRows As Boolean, baseSize As Single)
            Me.sheet = sheet
            Me.isRows = isRows
            Me.baseSize = baseSize
            [Default].Collection = Me
            [Default].Index = -1
        End Sub

        Public ReadOnly Property [Default] As New Band

        Default Public ReadOnly Property Item(index As Integer) As Band
            Get
                Return [Get](index)
            End Get
        End Property

        Public Function [Get](index As Integer) As Band
            sheet.Changed()
            If Not items.ContainsKey(index) Then items(index) = New Band With {.Collection = Me, .Index = index}
            Return items(index)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return If(isRows, sheet.RowCount, sheet.ColumnCount)
            End Get
        End Property

        Friend Function Peek(index As Integer) As Band
            Dim b As Band = Nothing
            items.TryGetValue(index, b)
            Return b
        End Function

        ''' <summary>Unzoomed width of a column or height of a row.</summary>
        Friend Function Size(index As Integer) As Single
            For Each b In {Peek(index), [Default]}
                If b IsNot Nothing AndAlso b.Size >= 0 Then Return b.Size
            Next
            Return baseSize
        End Function

        ''' <summary>Sum of the sizes before index.</summary>
        Friend Function Extent(index As Integer) As Single
            Dim total As Single = 0
            For i As Integer = 0 To index - 1
                total += Size(i)
            Next
            Return total
        End Function
    End Class

    ''' <summary>A header, footer, filter bar, sheet corner or group bar.</summary>
    Public Class HeaderInfo
        Inherits StyleInfo
        Public Property Visible As Boolean = True
        Public Property HorizontalGridLine As GridLine
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property Columns As BandCollection
        Public ReadOnly Property Rows As BandCollection

        Friend Sub New(sheet As SheetView, columnWidth As Single)
            Columns = New BandCollection(sheet, False, columnWidth)
            Rows = New BandCollection(sheet, True, 20)
        End Sub

        ''' <summary>
        ''' The index is ignored and the header's one default style comes back, so styling one
        ''' alternating row styles all of them, whereas FarPoint Spread keeps a separate style for
        ''' each alternating row.
        ''' </summary>
        Public ReadOnly Property AlternatingRows(index As Integer) As StyleInfo
            Get
                Return DefaultStyle
            End Get
        End Property
    End Class

    Public Class GridLine
        Public ReadOnly Property Type As GridLineType
        Public ReadOnly Property Color As Color

        Public Sub New(Optional type As GridLineType = GridLineType.Flat, Optional color As Color = Nothing)
            Me.Type = type
            Me.Color = color
        End Sub
    End Class

    Public Class CellRange
        Public ReadOnly Row, Column, RowCount, ColumnCount As Integer

        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Me.Row = row
            Me.Column = column
            Me.RowCount = rowCount
            Me.ColumnCount = columnCount
        End Sub
    End Class

    Public Class SheetView
        Implements ISupportInitialize

        Friend Owner As FpSpread
        Friend Table As DataTable
        Friend View As DataView
        Friend Groups As GroupDataModel
        Friend SortColumn As Integer = -1
        Friend SortAscending As Boolean
        Friend ActiveColumnIndex As Integer
        Private source As Object
        Private selected As CellRange
        Private cellStyles As Dictionary(Of Long, StyleInfo)

        Public Property SheetName As String = "Sheet1"
        Public Property ReferenceStyle As ReferenceStyle
        Public Property ActiveSkin As Object
        Public Property OperationMode As OperationMode
        Public Property SelectionPolicy As SelectionPolicy
        Public Property SelectionUnit As SelectionUnit
        Public Property SelectionStyle As SelectionStyles
        Public Property SelectionBackColor As Color
        Public Property SelectionForeColor As Color
        Public Property LockBackColor As Color
        Public Property NullBackColor As Color
        Public Property HorizontalGridLine As GridLine
        Public Property AllowGroup As Boolean
        Public Property GroupBarVisible As Boolean
        Public Property GroupBarBackColor As Color
        Public Property ShowRowSelector As Boolean
        Public Property VisualStyles As Global.FarPoint.Win.VisualStyles
        Public Property GrayAreaBackColor As Color
        Public Property FrozenColumnCount As Integer
        Public Property ActiveRowIndex As Integer
        Public Property Columns As BandCollection
        Public Property Rows As BandCollection
        Public Property ColumnHeader As HeaderInfo
        Public Property RowHeader As HeaderInfo
        Public Property ColumnFooter As HeaderInfo
        Public Property FilterBar As HeaderInfo
        Public Property SheetCorner As HeaderInfo
        Public Property GroupBarInfo As HeaderInfo
        Public Property DefaultStyle As StyleInfo
        Public Property ColumnFooterSheetCornerStyle As StyleInfo
        Public Property FilterBarHeaderStyle As StyleInfo
        Public ReadOnly Property Models As New SheetModels(Me)

        Public Sub New()
            Reset()
        End Sub

        ''' <summary>Back to an unbound sheet of 500 rows and 26 columns with no styles or selection.</summary>
        Public Sub Reset()
            Columns = New BandCollection(Me, False, 60)
            Rows = New BandCollection(Me, True, 20)
            ColumnHeader = New HeaderInfo(Me, 60)
            RowHeader = New HeaderInfo(Me, 40)
            ColumnFooter = New HeaderInfo(Me, 60)
            FilterBar = New HeaderInfo(Me, 60)
            SheetCorner = New HeaderInfo(Me, 60)
            GroupBarInfo = New HeaderInfo(Me, 60)
            DefaultStyle = New StyleInfo
            ColumnFooterSheetCornerStyle = New StyleInfo
            FilterBarHeaderStyle = New StyleInfo
            cellStyles = New Dictionary(Of Long, StyleInfo)
            DataSource = Nothing
            ColumnCount = 26
            RowCount = 500
        End Sub

        Public ReadOnly Property SheetCornerStyle As StyleInfo
            Get
                Return SheetCorner.DefaultStyle
            End Get
        End Property

        ''' <summary>A DataTable, or a DataSet whose first table is shown. The sheet reads and writes that table; Nothing gives an empty unbound sheet.</summary>
        Public Property DataSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                source = value
                Dim t = TryCast(value, DataTable), ds = TryCast(value, DataSet)
                If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then t = ds.Tables(0)
                Table = If(t, New DataTable)
                If View IsNot Nothing Then View.Dispose()
                View = New DataView(Table)
                AddHandler View.ListChanged, Sub() Changed()
                Groups = Nothing
                selected = Nothing
                SortColumn = -1
                ActiveRowIndex = 0
                Changed()
            End Set
        End Property

        ''' <summary>Rows shown; set only resizes an unbound sheet.</summary>
        Public Property RowCount As Integer
            Get
                Return If(Groups IsNot Nothing, Groups.Items.Count, View.Count)
            End Get
            Set(value As Integer)
                If source IsNot Nothing Then Return
                Do While Table.Rows.Count < value
                    Table.Rows.Add()
                Loop
                Do While Table.Rows.Count > value
                    Table.Rows.RemoveAt(value)
                Loop
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return Table.Columns.Count
            End Get
            Set(value As Integer)
                If source IsNot Nothing Then Return
                Do While Table.Columns.Count < value
                    Table.Columns.Add(Nothing, GetType(Object))
                Loop
                Do While Table.Columns.Count > value
                    Table.Columns.RemoveAt(value)
                Loop
            End Set
        End Property

        ''' <summary>The table row shown at a display row, or Nothing (outside the sheet or a group row).</summary>
        Friend Function DataRowAt(row As Integer) As DataRow
            If Groups IsNot Nothing Then Return TryCast(Groups.GetItem(row), DataRowView)?.Row
            Return If(row >= 0 AndAlso row < View.Count, View(row).Row, Nothing)
        End Function

        Public Function GetText(row As Integer, column As Integer) As String
            Dim r = DataRowAt(row)
            If r Is Nothing OrElse column < 0 OrElse column >= Table.Columns.Count Then Return ""
            Return Convert.ToString(r(column))
        End Function

        Public Sub SetText(row As Integer, column As Integer, value As String)
            Dim r = DataRowAt(row)
            If r Is Nothing OrElse column < 0 OrElse column >= Table.Columns.Count Then Return
            If String.IsNullOrEmpty(value) AndAlso Table.Columns(column).DataType IsNot GetType(String) Then
                r(column) = DBNull.Value
            Else
                r(column) = value
            End If
        End Sub

        ''' <summary>
        ''' Unlike FarPoint Spread, where a cell object also holds the cell's text and value, this
        ''' gives only the cell's style settings; the text is reached through GetText and SetText
        ''' instead.
        ''' </summary>
        Public ReadOnly Property Cells(row As Integer, column As Integer) As StyleInfo
            Get
                Changed()
                Dim key = row * 100000L + column
                If Not cellStyles.ContainsKey(key) Then cellStyles(key) = New StyleInfo
                Return cellStyles(key)
            End Get
        End Property

        Friend Function CellStyle(row As Integer, column As Integer) As StyleInfo
            Dim s As StyleInfo = Nothing
            cellStyles.TryGetValue(row * 100000L + column, s)
            Return s
        End Function

        Friend ReadOnly Property WholeRows As Boolean
            Get
                Return OperationMode <> OperationMode.Normal OrElse SelectionUnit = SelectionUnit.Row
            End Get
        End Property

        ''' <summary>The selection; Row is -1 when nothing is selected.</summary>
        Public Function GetSelection(index As Integer) As CellRange
            ' The index is ignored, because at most one range is ever kept, whereas FarPoint
            ' Spread looks up the range at that index among its selections.
            Return If(selected, New CellRange(-1, -1, 0, 0))
        End Function

        Public Sub ClearSelection()
            selected = Nothing
            Changed()
        End Sub

        ''' <summary>Replaces the selection (one range at a time).</summary>
        Public Sub AddSelection(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            ' Any earlier range is dropped, whereas FarPoint Spread adds the range to the existing
            ' ones when its selection policy allows several.
            selected = New CellRange(row, column, rowCount, columnCount)
            Changed()
        End Sub

        Friend Function IsSelected(row As Integer, column As Integer) As Boolean
            Dim x = selected
            Return x IsNot Nothing AndAlso row >= x.Row AndAlso row < x.Row + x.RowCount AndAlso
                (WholeRows OrElse (column >= x.Column AndAlso column < x.Column + x.ColumnCount))
        End Function

        Public Sub SortRows(column As Integer, ascending As Boolean, showIndicator As Boolean)
            View.Sort = "[" & Table.Columns(column).ColumnName.Replace("]", "\]") & "]" & If(ascending, "", " DESC")
            SortColumn = If(showIndicator, column, -1)
            SortAscending = ascending
        End Sub

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Changed()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Models.Selection and Models.Data of a sheet; Data is a GroupDataModel while the sheet is grouped.</summary>
    Public Class SheetModels
        Private ReadOnly sheet As SheetView

        Friend Sub New(sheet As SheetView)
            Me.sheet = sheet
        End Sub

        Public ReadOnly Property Selection As SheetModels
            Get
                Return Me
            End Get
        End Property

        Public Sub SetSelection(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            sheet.AddSelection(row, column, rowCount, columnCount)
        End Sub

        Public ReadOnly Property Data As Object
            Get
                Return If(sheet.Groups, CObj(sheet.View))
            End Get
        End Property
    End Class
End Namespace
