''' <summary>
''' Shows a help dialog whose text is chosen by the selection given to the constructor, and lets the
''' user move the window by dragging its Title label. The constructor stores the selection in mHelp,
''' and Load reads it to fill Title and Note. The three Title mouse handlers share posX, posY and
''' drag to follow a drag from press to release.
''' </summary>
Public Class Help
    Private mHelp As Integer

    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean

    ''' <summary>
    ''' Ends the drag, so later mouse moves no longer reposition the form.
    ''' </summary>
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove
        ' Keeps the cursor's offset from the form corner fixed: with posX 100, posY 50 and the
        ' cursor at (600, 350), the form goes to Left 500, Top 300.
        If drag Then
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True
        ' Records where the cursor sits inside the form, for example cursor (500, 300) and Left
        ' 400, Top 250 give posX 100, posY 50.
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top
    End Sub

    Public Sub New(ByVal HelpMe As Common.HelpSelection)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mHelp = HelpMe
    End Sub

    Private Sub Help_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only selection 0 is handled, so any other value leaves Title and Note with the text they
        ' already hold.
        Select Case mHelp
            Case 0
                Title.Text = "How to connect to the Bluetooth device."

                ' The steps are joined with vbCr, so each one starts on a new line.
                Note.Text = "1. Plug device into the Kosi port on the PLC(if not already done so)" & vbCr &
                            "Skip #2 if your computer already has Bluetooth capability" & vbCr &
                            "2. If your computer doesn't have Bluetooth you will need to purchase a Bluetooth adapter. Once you have the adapter you will want to plug the adapter into your computer and install the needed drivers." & vbCr &
                            "3. Open or click on Bluetooth and click on Add a Device" & vbCr &
                            "4. Once adapter is found(named Jalmeria Adapter or Serial Adapter, click on it, then click next" & vbCr &
                            "5. Click on Enter the device's pairing code, then enter 1234. You should get confirmation that the device has been installed and ready to be used." & vbCr &
                            "6. Go to your device manager and expand ports(Com & LPT)" & vbCr &
                            "7. Note which comport is for Standard Serial over Bluetooth link. It could give you 2 options. The first option should be the correct port to use." & vbCr & vbCr &
                            "You should now be ready to connect your Lane Machine using the Bluetooth device." & vbCr &
                            "If you desire to change the pairing code, Go to [Tools] > [Change PIN] and follow directions."
        End Select
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
