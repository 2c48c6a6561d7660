''' <summary>
''' The pattern download history as a typed DataSet: table dtPatterns with the string columns
''' Programs, Name and Date (the row's _Date), saved as Patterns.xml beside the program.
''' </summary>
Public Class dsPatterns
    Inherits DataSet

    Private tabledtPatterns As New dtPatternsDataTable

    Public Sub New()
        DataSetName = "dsPatterns"
        Tables.Add(tabledtPatterns)
    End Sub

    Public ReadOnly Property dtPatterns As dtPatternsDataTable
        Get
            Return tabledtPatterns
        End Get
    End Property

    Public Class dtPatternsDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("dtPatterns")
            Columns.Add("Programs", GetType(String))
            Columns.Add("Name", GetType(String))
            Columns.Add("Date", GetType(String))
        End Sub

        Public Function NewdtPatternsRow() As dtPatternsRow
            Return CType(NewRow(), dtPatternsRow)
        End Function

        Public Sub AdddtPatternsRow(row As dtPatternsRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New dtPatternsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(dtPatternsRow)
        End Function
    End Class

    Public Class dtPatternsRow
        Inherits DataRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Programs As String
            Get
                Return Me("Programs").ToString
            End Get
            Set(value As String)
                Me("Programs") = value
            End Set
        End Property

        Public Property Name As String
            Get
                Return Me("Name").ToString
            End Get
            Set(value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property _Date As String
            Get
                Return Me("Date").ToString
            End Get
            Set(value As String)
                Me("Date") = value
            End Set
        End Property
    End Class
End Class
