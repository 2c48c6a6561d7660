' Handles the header of the pattern design page: it shows the configured machine, tears down the
' Omron connection before going back to the start page, minimizes or closes the window, and asks
' whether a changed pattern should be saved. CheckChanged reports through its return value and
' OpenNextPattern whether the caller may continue. DoWait runs on a worker thread and keeps a wait
' form on screen until that thread is aborted.
Imports System.Drawing.Printing
Imports C1.Win.C1Chart3D
Imports EnhancedSerialPort1
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports Kjs.AppLife.Update.Controller
Imports OmronDriver131
Imports FarPoint.Win.Spread.CellType
Imports ZaldeVio.Jalmeria

Partial Public Class PatternDesign
    Inherits System.Windows.Forms.UserControl

#Region "Machine Type"
    Private Sub DisplayMachine()

        Dim MachineIndex As Integer = My.Settings.MachineIndex
        Dim MachineCount = MachineFunctions.GetMachine(MachineIndex)

        Dim E As MachineFunctions.MachineAndModel
        Dim I As Integer = MachineIndex


        ' The stored index becomes the enum by value, so an index of 2 selects the member whose
        ' value is 2.
        E = I

        lblMachine.Text = MachineFunctions.EnumToMachineAndModelString(E)

    End Sub
#End Region

#Region "Properties"

    Private WithEvents Lane3D As C1Chart3D
#End Region

#Region "Member Level"

#End Region

#Region "Pantheon"


    ''' <summary>
    ''' The field is cleared even when it was already Nothing, so repeated calls are harmless.
    ''' </summary>
    Private Sub KillOmron()
        If Not IsNothing(mOmron) Then
            mOmron.Dispose()
        End If
        mOmron = Nothing
    End Sub

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        ' The Omron connection is released before another page is loaded.
        KillOmron()

        mMain.LoadPage(mMain.States.StartPage)

    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub

    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Returns False on Cancel, on an invalid pattern or on a failed save; otherwise True. Only the
    ''' Cancel and No answers set OpenNextPattern.
    ''' </summary>
    Private Function CheckChanged() As Boolean

        Dim PatternError As String = mPattern.Validate

        If mChanged Then
            msg = "Pattern has changed, do you want to Save changes?"

            Dim Result As DialogResult = DoQuestionBalloon(msg, "OK")
            If Result = DialogResult.Yes Then
                ' An empty string from Validate means the pattern has no error.
                If PatternError = "" Then
                    If Not SavePattern(True) Then Return False
                Else
                    doBalloon("Pattern Error", 3)
                    Return False
                End If

            ElseIf Result = DialogResult.Cancel Then
                OpenNextPattern = False
                Return False
            ElseIf Result = DialogResult.No Then
                OpenNextPattern = True
                Return True
            End If
            ' Reached when Yes is chosen and the pattern is valid and saved.
            Return True
        Else
        End If
        Return True

    End Function
    Private Sub DoWait()
        Dim frm As WaitForm = Nothing
        ' The form is shown by the page's thread (under Mono a dialog on this thread disables the
        ' main window for good once Abort ends it); this thread only keeps it up until the Abort.
        Try
            Me.BeginInvoke(Sub()
                               frm = New WaitForm()
                               frm.Show()
                           End Sub)
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        Finally
            ' This is queued behind the Show delegate on the same message loop, so frm is already
            ' assigned when it runs.
            Me.BeginInvoke(Sub() frm.Dispose())
        End Try
    End Sub


#End Region


End Class
