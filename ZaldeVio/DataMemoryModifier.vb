''' <summary>
''' Reads one data memory word from an Omron PLC into txtReadValue and writes one word back, through
''' the mOmron driver, whose port comes from the Com setting on load. Reads are requested in
''' btnRead_Click and their values arrive later through the DataReceived event. A write raises
''' AfterWriteDone, which shows a confirmation balloon. Dragging the Title control moves the window:
''' mouse down records the offset, mouse move applies it while drag is set, and mouse up stops it.
''' Cancel disposes the driver before closing.
''' </summary>
Public Class DataMemoryModifier

    Private Event AfterWriteDone()

    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Title.MouseMove
        If drag Then
            Top = Cursor.Position.Y - posY
            Left = Cursor.Position.X - posX

        End If
        ' The cursor is reset on every move over Title, whether dragging or not.
        Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Title.MouseDown
        drag = True
        ' Offset from the cursor to the form's corner; for example, with the cursor at X 500 and
        ' Left 420, posX is 80, so moving the cursor to 600 sets Left to 520.
        posX = Cursor.Position.X - Left
        posY = Cursor.Position.Y - Top
    End Sub

    Private Sub DataMemoryModifier_AfterWriteDone() Handles Me.AfterWriteDone
        doBalloon("Value of " & txtValue.Text & " was written  to Data Memory " & txtWriteAddress.Text, 3)
    End Sub

    Private Sub DataMemoryModifier_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mOmron.PortName = My.Settings.Com
    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click

        Try
            ' The parse only validates the input, and the raw text builds the address, so "100"
            ' reads one word at "D100".
            Dim readAddress As Integer = CInt(txtReadAddress.Text)
        Catch ex As Exception
            doBalloon("Starting Address Must Be A Number", 4)
            Exit Sub
        End Try

        mOmron.ReadAny("D" & txtReadAddress.Text, 1)

    End Sub

    Private Sub mOmron_DataReceived(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        txtReadValue.Text = e.Values(0)
    End Sub

    Private Sub mOmron_ComError(sender As Object, e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Connection Failed, Check Settings and Try Again", 3)
    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click

        Dim val As String

        Try
            ' This round trip normalises the text, so "0ff" becomes "FF".
            val = Hex(CInt("&H" & txtValue.Text)) ' the word is hex (TreatDataAsHex); empty or non-hex text is refused below
        Catch ex As Exception
            doBalloon("Write Value must be a number", 4)
            Exit Sub
        End Try

        Try
            Dim writeAddress As Integer = CInt(txtWriteAddress.Text)
        Catch ex As Exception
            doBalloon("Write Address Must Be A Number", 4)
            Exit Sub
        End Try


        mOmron.WriteData("D" & txtWriteAddress.Text, val)
        ' This fires as soon as WriteData returns, so a ComError balloon can still follow the
        ' confirmation.
        RaiseEvent AfterWriteDone()
    End Sub

    Private Sub KillOmron()
        If Not IsNothing(mOmron) Then mOmron.Dispose()
        ' Clearing the field lets the IsNothing guard skip disposal on any later call.
        mOmron = Nothing
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        KillOmron()
        Application.DoEvents()
        Me.Close()
    End Sub

End Class
