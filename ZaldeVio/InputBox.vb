''' <summary>
''' Prompts for a line of text: the constructor puts the caller's text into the Title control, OK
''' stores the typed text in InputResult and closes, and Cancel clears InputResult and closes, so
''' callers read InputResult after the form has closed.
''' </summary>
Public Class InputBox
#Region "Properties"
    Private _BoxTitle As String
    Private _InputResult As String

    Public Property BoxTitle() As String
        Get
            Return _BoxTitle
        End Get
        Set(value As String)
            _BoxTitle = value
        End Set
    End Property

    Public Property InputResult() As String
        Get
            Return _InputResult
        End Get
        Set(value As String)
            _InputResult = value
        End Set
    End Property
#End Region
#Region "Public Methods"
    Public Sub New(CurTitle As String)
        InitializeComponent()
        Title.Text = CurTitle
    End Sub


#End Region
#Region "Private Methods"
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Trim removes spaces only for this test; InputResult keeps the text as typed, and a blank
        ' or all-space entry leaves the form open.
        If Trim(txtResult.Text) <> "" Then
            InputResult = txtResult.Text
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel leaves InputResult empty, while OK can never store an empty or all-space value,
        ' so callers can tell the two apart.
        InputResult = ""
        Me.Close()
    End Sub
#End Region

End Class
