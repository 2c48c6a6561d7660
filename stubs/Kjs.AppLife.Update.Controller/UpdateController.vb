' Stand-in for the outside library Kjs.AppLife.Update.Controller: no update service can be reached here, so UpdateInteractive only tells the user so.
Imports System.ComponentModel

Namespace Kjs.AppLife.Update.Controller

    Public Class UpdateController
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ApplicationId As Guid
        Public Property BypassProxyOnLocal As Boolean
        Public Property PublicKeyToken As String
        Public Property UpdateLocation As String
        Public Property UseHostAssemblyVersion As Boolean

        ''' <summary>
        ''' Tells the user, in a message box owned by owner, that no update location answers.
        ''' </summary>
        Public Sub UpdateInteractive(owner As IWin32Window)
            MessageBox.Show(owner, "No update location answers: " & UpdateLocation, "Check For Updates", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

    End Class

End Namespace
