''' <summary>
''' The input box with its entry masked. Password holds the entered text, or "" after Cancel.
''' </summary>
Public Class PasswordBox
    Inherits InputBox

    Public Sub New(CurTitle As String)
        MyBase.New(CurTitle)
        txtResult.PasswordChar = "*"c
    End Sub

    Public ReadOnly Property Password As String
        Get
            Return If(InputResult, "")
        End Get
    End Property
End Class
