''' <summary>
''' The input box for a number, opened on the current value. Numbers holds the entered digits, or
''' "" when nothing was entered.
''' </summary>
Public Class NumberPad
    Inherits InputBox

    Public Sub New(CurTitle As String, Current As String)
        MyBase.New(CurTitle)
        txtResult.Text = Current
    End Sub

    Public ReadOnly Property Numbers As String
        Get
            If IsNumeric(InputResult) Then Return InputResult.Trim
            Return ""
        End Get
    End Property
End Class
