' Runs a settings page where an operator views and adjusts an eight-step lane-to-lane movement
' held in a PLC, reached over a serial FINS Host Link connection. On load it opens the link,
' requests the start and end lanes and the eight step values, clears both direction bits, and
' fills four help pages. Choosing a direction sets one direction bit and enables the step labels.
' Clicking a step highlights it and enables the plus/minus buttons, which write the adjusted value
' to that step's D word. Replies arrive asynchronously through the DataReceived handler, which
' fills the value labels the adjust buttons later read from, and the connection is disposed when
' the page is left with Back.
Imports OmronDriver131.Common
Imports OmronDriver131.Omron

Public Class AdvancedLaneToLane
    ''' <summary>
    ''' Declared WithEvents so mOmron_DataReceived can bind to it; InitializeOmron creates it only
    ''' while it is Nothing, and KillOmron disposes and clears it.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom
    ''' <summary>
    ''' Holds the eight step labels in order lblStep1 to lblStep8, so a label's position in this
    ''' list is the index ChangeLabelColor expects; it is filled in the Load handler and must be
    ''' filled before any step click.
    ''' </summary>
    Private btn As New ArrayList
    ''' <summary>
    ''' Disposes the connection and sets the field to Nothing, so the next InitializeOmron builds a
    ''' fresh instance instead of reusing a disposed one; calling it while already Nothing does
    ''' nothing harmful.
    ''' </summary>
    Private Sub KillOmron()
        If Not IsNothing(mOmron) Then
            mOmron.Dispose()
        End If
        mOmron = Nothing
    End Sub

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        ' The connection is released before switching pages, so the port is free for whatever page
        ' LoadPage shows next.
        KillOmron()
        mMain.LoadPage(mMain.States.WalkSettings)
    End Sub


    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseKosi()
    End Sub
    ''' <summary>
    ''' Toggles the main form between maximized and normal; from minimized it goes to maximized,
    ''' because only the maximized state is tested.
    ''' </summary>
    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        With mMain
            If .WindowState = FormWindowState.Maximized Then
                .WindowState = FormWindowState.Normal
            Else
                .WindowState = FormWindowState.Maximized
            End If
        End With
    End Sub
    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        With mMain
            .WindowState = FormWindowState.Minimized
        End With
    End Sub

    ''' <summary>
    ''' Drag state shared by the three mouse handlers: drag is set on mouse down and cleared on
    ''' mouse up, and posX/posY store the cursor's offset from the main form's top-left corner at
    ''' the moment of the press.
    ''' </summary>
    Private drag As Boolean
    Private posX As Integer
    Private posY As Integer
    Private Sub Header_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        ' Moves the main form so the grabbed point stays under the cursor. For example, pressing
        ' at screen X 500 with the form's Left at 420 gives posX 80, and moving the cursor to X
        ' 600 sets Left to 520.
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True

        ' Screen coordinates are used on both sides of the subtraction, so the offset stays
        ' correct whether the press came from the page or from the Header.
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
    ''' <summary>
    ''' Creates and configures the connection only when none exists, using 115200 baud, 8 data bits,
    ''' no parity and one stop bit on the port named in the application settings.
    ''' </summary>
    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
            mOmron.DataBits = 8
            mOmron.Parity = IO.Ports.Parity.None
            mOmron.StopBits = IO.Ports.StopBits.One
            mOmron.PortName = My.MySettings.Default.Com
            mOmron.TreatDataAsHex = True
            ' With AsyncMode on, ReadAny returns before the reply; the values come back through
            ' DataReceived, and SynchronizingObject set to this page lets that handler touch the
            ' labels directly.
            mOmron.AsyncMode = True
            mOmron.SynchronizingObject = Me
        End If
    End Sub

    Private Sub pAdvancedLaneToLane_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
		' The labels must be added in step order, because ChangeLabelColor matches the list
		' position to its index argument.
		btn.Add(lblStep1)
        btn.Add(lblStep2)
        btn.Add(lblStep3)
        btn.Add(lblStep4)
        btn.Add(lblStep5)
        btn.Add(lblStep6)
        btn.Add(lblStep7)
        btn.Add(lblStep8)

		HelpText()
        InitializeOmron()
		' If the link is not connected, the first failing call jumps to the Catch, so the
		' remaining reads and the direction-bit resets in this block are skipped while the UI
		' setup below still runs.
		Try
            mOmron.ReadAny("D23291", 2) 'read Start and end lane
            mOmron.ReadAny("D23111", 8) 'read 8 steps of data
            ' Both direction bits are cleared, so the page starts with no direction selected,
            ' matching the untinted buttons set up below.
            mOmron.WriteData("20.00", "0")
            mOmron.WriteData("20.01", "0")
        Catch ex As Exception
			'if not connected yet error - ignore it.
        End Try

		btnLeftToRight.Text = "Left To Right"
		btnLeftToRight.BackColor = Color.Transparent
		btnLeftToRight.ForeColor = Color.White

		btnRightToLeft.Text = "Right To Left"
		btnRightToLeft.BackColor = Color.Transparent
		btnRightToLeft.ForeColor = Color.White

		' Lane stepping and the plus/minus buttons stay hidden or disabled until a direction is
		' chosen and a step is selected.
		btnNextLane.Visible = False
		btnLastLane.Visible = False
		EnablePusMinusButtons(False)

	End Sub
    ''' <summary>
    ''' Fills the four help labels, one per help tab page, which btnHelpBack and btnHelpNext page
    ''' through.
    ''' </summary>
    Private Sub HelpText()
        lblHelp1.Text = "In SUPER ADVANCE LANE TO LANE there are 4 more adjustments, two turning and two straight, used to maneuver around objects." & vbCr & vbCr & "There is a 6 step version and an 8 step version. The 6 step version uses steps 1, 2, 3, 4, 7 & 8. To enable the 6 step version increase the values of step 3 & 4 to a value greater than 40. " & vbCr & vbCr & "If you put a value greater than 40 in steps 5 & 6 all 8 step will be used. Put 40 back in step 3 thru 6 and the function turns off. " & vbCr & vbCr & "Use your NEXT and LAST buttons to advance lanes or back up lanes."
        lblHelp2.Text = "To aid in finding out just what the starting values should be, menu to OUTPUT/INPUT TEST.  Press OUTPUT TEST button and then press DRIVE MOTORS. The yellow counter above the STOP button is our aid." & vbCr & vbCr & "The counter will make it very easy to find just what each turn and straight value should be. You must first have an idea what path the machine is going to take." & vbCr & vbCr & "First make sure the machine is parked on the approach behind the foul line where it will normally stop afterrunning a lane and reset the counter."
        lblHelp3.Text = "If the machine needs to backup farther than where it normally stops, then press the reverse button and stop the machine at the new location and write down the number in the counter. This will be added to step #1" & vbCr & vbCr & "Reset the counter and press the turning button and stop the machine at the proper angle, record the counter value for step #2." & vbCr & vbCr & "Do the same procedure for the rest of the steps then enter the data in its proper places."
        lblHelp4.Text = "It is very important that when the machine TURNS TO FACE THE LANE that the machine is in the same spot as it came out of the lane for STEP #1." & vbCr & vbCr & "This ensures that the Cleaner, Duster, Squeegee and Oil all happen in their proper places on the lane."
    End Sub
	''' <summary>
	''' Highlights the label at btnIndex in the btn list with LightYellow on black and resets every
	''' other label to transparent on white. For example, ChangeLabelColor(2) highlights lblStep3.
	''' The LightYellow back color is the marker the plus/minus handlers test to find the selected
	''' step.
	''' </summary>
	Private Sub ChangeLabelColor(btnIndex As Integer)
		Dim tmpLabel As Label
		Dim index As Integer = 0
		For Each tmpLabel In btn
			If index = btnIndex Then
				tmpLabel.BackColor = Color.LightYellow
				tmpLabel.ForeColor = Color.Black
			Else
				tmpLabel.BackColor = Color.Transparent
				tmpLabel.ForeColor = Color.White
			End If
			index += 1
		Next
	End Sub
    ''' <summary>
    ''' Clears the selection highlight on all eight step labels, so no plus/minus handler finds a
    ''' LightYellow step afterwards.
    ''' </summary>
    Private Sub SetLableToDefault()
        For Each tmpLabel As Label In btn
            tmpLabel.BackColor = Color.Transparent
            tmpLabel.ForeColor = Color.White
        Next
    End Sub
    ''' <summary>
    ''' Enables or disables the four adjust buttons together; they are enabled only after a step
    ''' label is clicked.
    ''' </summary>
    Private Sub EnablePusMinusButtons(ByVal enable As Boolean)
        btnMinus1.Enabled = enable
        btnMinus10.Enabled = enable
        btnPlus1.Enabled = enable
        btnPlus10.Enabled = enable
    End Sub
    ''' <summary>
    ''' Step labels can be clicked only while a direction is active; TurnOffBothDirectionButtons
    ''' disables them, and the TurnOn methods enable them.
    ''' </summary>
    Private Sub EnableSteps(enable As Boolean)
        lblStep1.Enabled = enable
        lblStep2.Enabled = enable
        lblStep3.Enabled = enable
        lblStep4.Enabled = enable
        lblStep5.Enabled = enable
        lblStep6.Enabled = enable
        lblStep7.Enabled = enable
        lblStep8.Enabled = enable
    End Sub
	Private Sub btnHelpBack_Click(sender As System.Object, e As System.EventArgs) Handles btnHelpBack.Click
		' Keeps the help tab index from going below the first page, 0.
		If Tab.SelectedIndex = 0 Then : Return : End If
		Tab.SelectedIndex -= 1
	End Sub

	Private Sub btnHelpNext_Click(sender As System.Object, e As System.EventArgs) Handles btnHelpNext.Click
		' Stops at index 3, the last of the four help pages filled by HelpText.
		If Tab.SelectedIndex = 3 Then : Return : End If
		Tab.SelectedIndex += 1
	End Sub
	''' <summary>
	''' Receives the asynchronous replies to every ReadAny on this page and routes them by the
	''' starting address of the request; replies for other addresses are ignored.
	''' </summary>
	Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived
		Select Case e.PlcAddress

			Case "D23291" 'start and end lane
				' Values holds the words in the order read, so index 0 is D23291 (start lane) and
				' index 1 is D23292 (end lane).
				lblStartLane.Text = e.Values(0)
                lblEndLane.Text = e.Values(1)

			Case "D23111"
				' The eight words read from D23111 map to steps 1 to 8, so Values(n) belongs to
				' step n+1 and to address D2311(n+1).
				lblStep1Value.Text = e.Values(0)
                lblStep2Value.Text = e.Values(1)
                lblStep3Value.Text = e.Values(2)
                lblStep4Value.Text = e.Values(3)
                lblStep5Value.Text = e.Values(4)
                lblStep6Value.Text = e.Values(5)
                lblStep7Value.Text = e.Values(6)
                lblStep8Value.Text = e.Values(7)

        End Select
    End Sub
	Private Sub btnNextLane_Click(sender As System.Object, e As System.EventArgs) Handles btnNextLane.Click
		Try
            ' Pulses bit 20.04 by writing 1 then 0, a single press signal to the PLC, then
            ' re-reads the lanes and steps so the labels show the values for the lane the PLC
            ' moved to.
            mOmron.WriteData("20.04", "1")
            mOmron.WriteData("20.04", "0")
            mOmron.ReadAny("D23291", 2) 'read Start and end lane
            mOmron.ReadAny("D23111", 8) 'read 8 steps of data
        Catch ex As Exception
			'not connected yet error - ignore it.
        End Try
    End Sub

	Private Sub btnLastLane_Click(sender As System.Object, e As System.EventArgs) Handles btnLastLane.Click
		Try
            ' Same pulse-then-refresh sequence as btnNextLane_Click, but on bit 20.05 for the
            ' previous lane.
            mOmron.WriteData("20.05", "1")
            mOmron.WriteData("20.05", "0")
            mOmron.ReadAny("D23291", 2) 'read Start and end lane
            mOmron.ReadAny("D23111", 8) 'read 8 steps of data
        Catch ex As Exception
			'not connected yet error - ignore it.
        End Try


    End Sub
    ''' <summary>
    ''' Resets the page to the no-direction state. The two PLC writes come first, so if the link
    ''' throws, the UI is left unchanged and the exception reaches the calling click handler, since
    ''' this method has no Try of its own.
    ''' </summary>
    Private Sub TurnOffBothDirectionButtons()
        mOmron.WriteData("20.01", "0")
        mOmron.WriteData("20.00", "0")

        btnRightToLeft.BackColor = Color.Transparent
        btnRightToLeft.ForeColor = Color.White
        btnLeftToRight.Enabled = True

        btnLeftToRight.BackColor = Color.Transparent
        btnLeftToRight.ForeColor = Color.White
        btnRightToLeft.Enabled = True

        btnNextLane.Visible = False
        btnLastLane.Visible = False

        EnablePusMinusButtons(False)
        ' Disabling the steps and clearing their highlight means a later plus/minus click cannot
        ' act on a step selected under the previous direction.
        EnableSteps(False)
        SetLableToDefault()

    End Sub
    ''' <summary>
    ''' Clears any previous direction state, then sets bit 20.00 and clears 20.01 so only one
    ''' direction bit is ever on, tints the button, shows lane stepping, and lets the steps be
    ''' selected.
    ''' </summary>
    Private Sub TurnOnLeftToRight()

        TurnOffBothDirectionButtons()

        mOmron.WriteData("20.00", "1")
        mOmron.WriteData("20.01", "0")

        btnLeftToRight.BackColor = Color.LightYellow
        btnLeftToRight.ForeColor = Color.Black

        btnNextLane.Visible = True
        btnLastLane.Visible = True

        ' The adjust buttons stay disabled even though steps are enabled, because
        ' TurnOffBothDirectionButtons has just cleared the step selection.
        EnablePusMinusButtons(False)
        EnableSteps(True)

        ' Refreshes the labels, since the lane and step values can differ for the new direction.
        mOmron.ReadAny("D23291", 2) 'read Start and end lane
		mOmron.ReadAny("D23111", 8) 'read 8 steps of data
    End Sub
	''' <summary>
	''' Mirror of TurnOnLeftToRight with the bits swapped: 20.01 set and 20.00 cleared.
	''' </summary>
	Private Sub TurnOnRightToLeft()

		TurnOffBothDirectionButtons()

		mOmron.WriteData("20.01", "1")
		mOmron.WriteData("20.00", "0")

		btnRightToLeft.BackColor = Color.LightYellow
		btnRightToLeft.ForeColor = Color.Black

		btnNextLane.Visible = True
		btnLastLane.Visible = True

		EnablePusMinusButtons(False)
		EnableSteps(True)

		mOmron.ReadAny("D23291", 2) 'read Start and end lane
		mOmron.ReadAny("D23111", 8) 'read 8 steps of data

	End Sub

    ''' <summary>
    ''' The Try here also covers the PLC writes inside TurnOffBothDirectionButtons; on a connection
    ''' error the direction change stops partway and is silently ignored.
    ''' </summary>
    Private Sub btnLeftToRight_Click(sender As System.Object, e As System.EventArgs) Handles btnLeftToRight.Click
        Try
            TurnOnLeftToRight()
        Catch ex As Exception
            'not connected yet error - ignore it.
        End Try
    End Sub

    Private Sub btnRighToLeft_Click(sender As System.Object, e As System.EventArgs) Handles btnRightToLeft.Click
        Try
            TurnOnRightToLeft()
        Catch ex As Exception
            'not connected yet error - ignore it.
        End Try
    End Sub

    ''' <summary>
    ''' Each step label passes its zero-based position in the btn list, then enables the adjust
    ''' buttons for that step.
    ''' </summary>
    Private Sub lblStep1_Click(sender As System.Object, e As System.EventArgs) Handles lblStep1.Click
        ChangeLabelColor(0)
		EnablePusMinusButtons(True)
	End Sub

	Private Sub lblStep2_Click(sender As System.Object, e As System.EventArgs) Handles lblStep2.Click
		ChangeLabelColor(1)
		EnablePusMinusButtons(True)
	End Sub
	Private Sub lblStep3_Click(sender As System.Object, e As System.EventArgs) Handles lblStep3.Click
		ChangeLabelColor(2)
		EnablePusMinusButtons(True)
	End Sub
	Private Sub lblStep4_Click(sender As System.Object, e As System.EventArgs) Handles lblStep4.Click
        ChangeLabelColor(3)
        EnablePusMinusButtons(True)
    End Sub
	Private Sub lblStep5_Click(sender As System.Object, e As System.EventArgs) Handles lblStep5.Click
        ChangeLabelColor(4)
        EnablePusMinusButtons(True)
	End Sub
	Private Sub lblStep6_Click(sender As System.Object, e As System.EventArgs) Handles lblStep6.Click
        ChangeLabelColor(5)
        EnablePusMinusButtons(True)
    End Sub
    Private Sub lblStep7_Click(sender As System.Object, e As System.EventArgs) Handles lblStep7.Click
        ChangeLabelColor(6)
        EnablePusMinusButtons(True)
    End Sub
    Private Sub lblStep8_Click(sender As System.Object, e As System.EventArgs) Handles lblStep8.Click
        ChangeLabelColor(7)
        EnablePusMinusButtons(True)
    End Sub


    ''' <summary>
    ''' Each block below handles one step: it acts only if that step's label carries the LightYellow
    ''' selection color, and at most one label can carry it at a time through ChangeLabelColor, so
    ''' in practice a single block runs.
    ''' </summary>
    Private Sub btnMinus10_Click(sender As System.Object, e As System.EventArgs) Handles btnMinus10.Click
        Try
            If lblStep1.BackColor = Color.LightYellow Then
                Dim value As Integer
                ' This read is asynchronous, so the value used on the next line is whatever the
                ' label held from the last DataReceived, not necessarily this reply.
                mOmron.ReadAny("D23111", 8)
                ' The label text is converted implicitly to Integer; text that is not a number
                ' throws and is swallowed by the Catch, so nothing is written.
                value = lblStep1Value.Text
                value -= 10
                ' Step n is written to address D2311n, so step 1 goes to D23111 and step 8 to
                ' D23118, matching the block read in DataReceived.
                mOmron.WriteData("D23111", value.ToString)
                lblStep1Value.Text = value.ToString
                ' Re-reads all eight steps, so the label is replaced by the value the PLC actually
                ' holds after the write.
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep2.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep2Value.Text
                value -= 10
                mOmron.WriteData("D23112", value.ToString)
                lblStep2Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep3.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep3Value.Text
                value -= 10
                mOmron.WriteData("D23113", value.ToString)
                lblStep3Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep4.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep4Value.Text
                value -= 10
                mOmron.WriteData("D23114", value.ToString)
                lblStep4Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep5.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep5Value.Text
                value -= 10
                mOmron.WriteData("D23115", value.ToString)
                lblStep5Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep6.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep6Value.Text
                value -= 10
                mOmron.WriteData("D23116", value.ToString)
                lblStep6Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep7.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep7Value.Text
                value -= 10
                mOmron.WriteData("D23117", value.ToString)
                lblStep7Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep8.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep8Value.Text
                value -= 10
                mOmron.WriteData("D23118", value.ToString)
                lblStep8Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
        Catch ex As Exception
            'not connected yet error - ignore it.
        End Try
    End Sub

    ''' <summary>
    ''' Same per-step pattern as btnMinus10_Click, adding 10. For example, step 3 showing 40 becomes
    ''' 50, which is written to D23113, shown at once in lblStep3Value, then refreshed by the read.
    ''' </summary>
    Private Sub btnPlus10_Click(sender As System.Object, e As System.EventArgs) Handles btnPlus10.Click
        Try

            If lblStep1.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep1Value.Text
                value += 10
                mOmron.WriteData("D23111", value.ToString)
                lblStep1Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep2.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep2Value.Text
                value += 10
                mOmron.WriteData("D23112", value.ToString)
                lblStep2Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep3.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep3Value.Text
                value += 10
                mOmron.WriteData("D23113", value.ToString)
                lblStep3Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep4.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep4Value.Text
                value += 10
                mOmron.WriteData("D23114", value.ToString)
                lblStep4Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep5.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep5Value.Text
                value += 10
                mOmron.WriteData("D23115", value.ToString)
                lblStep5Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep6.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep6Value.Text
                value += 10
                mOmron.WriteData("D23116", value.ToString)
                lblStep6Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep7.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep7Value.Text
                value += 10
                mOmron.WriteData("D23117", value.ToString)
                lblStep7Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep8.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep8Value.Text
                value += 10
                mOmron.WriteData("D23118", value.ToString)
                lblStep8Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
        Catch ex As Exception
            'not connected yet error - ignore it.
        End Try

    End Sub

    ''' <summary>
    ''' Same per-step pattern as btnMinus10_Click, subtracting 1 instead of 10; no lower limit is
    ''' applied, so a value of 0 becomes -1 before being written.
    ''' </summary>
    Private Sub btnMinus1_Click(sender As System.Object, e As System.EventArgs) Handles btnMinus1.Click
        Try

            If lblStep1.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep1Value.Text
                value -= 1
                mOmron.WriteData("D23111", value.ToString)
                lblStep1Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep2.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep2Value.Text
                value -= 1
                mOmron.WriteData("D23112", value.ToString)
                lblStep2Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep3.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep3Value.Text
                value -= 1
                mOmron.WriteData("D23113", value.ToString)
                lblStep3Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep4.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep4Value.Text
                value -= 1
                mOmron.WriteData("D23114", value.ToString)
                lblStep4Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep5.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep5Value.Text
                value -= 1
                mOmron.WriteData("D23115", value.ToString)
                lblStep5Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep6.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep6Value.Text
                value -= 1
                mOmron.WriteData("D23116", value.ToString)
                lblStep6Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep7.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep7Value.Text
                value -= 1
                mOmron.WriteData("D23117", value.ToString)
                lblStep7Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep8.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep8Value.Text
                value -= 1
                mOmron.WriteData("D23118", value.ToString)
                lblStep8Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
        Catch ex As Exception
            'not connected yet error - ignore it.
        End Try
    End Sub

    ''' <summary>
    ''' Same per-step pattern, adding 1. For example, step 7 showing 45 becomes 46, which is written
    ''' to D23117.
    ''' </summary>
    Private Sub btnPlus1_Click(sender As System.Object, e As System.EventArgs) Handles btnPlus1.Click
        Try

            If lblStep1.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep1Value.Text
                value += 1
                mOmron.WriteData("D23111", value.ToString)
                lblStep1Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep2.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep2Value.Text
                value += 1
                mOmron.WriteData("D23112", value.ToString)
                lblStep2Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep3.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep3Value.Text
                value += 1
                mOmron.WriteData("D23113", value.ToString)
                lblStep3Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep4.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep4Value.Text
                value += 1
                mOmron.WriteData("D23114", value.ToString)
                lblStep4Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep5.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep5Value.Text
                value += 1
                mOmron.WriteData("D23115", value.ToString)
                lblStep5Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep6.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep6Value.Text
                value += 1
                mOmron.WriteData("D23116", value.ToString)
                lblStep6Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep7.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep7Value.Text
                value += 1
                mOmron.WriteData("D23117", value.ToString)
                lblStep7Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
            If lblStep8.BackColor = Color.LightYellow Then
                Dim value As Integer
                mOmron.ReadAny("D23111", 8)
                value = lblStep8Value.Text
                value += 1
                mOmron.WriteData("D23118", value.ToString)
                lblStep8Value.Text = value.ToString
                mOmron.ReadAny("D23111", 8)
            End If
        Catch ex As Exception
            'not connected yet error - ignore it.
        End Try

    End Sub

    ''' <summary>
    ''' Enlarges the hovered button's font to 20 points as hover feedback; MouseLeave restores it to
    ''' 16.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnMinus10.MouseEnter, btnMinus1.MouseEnter, btnPlus10.MouseEnter, btnPlus1.MouseEnter, btnRightToLeft.MouseEnter, btnLeftToRight.MouseEnter
        ' The cast assumes every control listed in the Handles clause is a DevExpress
        ' LabelControl; any other sender type would throw here.
        Dim button As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        button.Font = New Font(button.Font.FontFamily, 20)
    End Sub

    ''' <summary>
    ''' Restores the 16-point size that matches the buttons' resting look after the 20-point hover
    ''' enlargement.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnMinus10.MouseLeave, btnMinus1.MouseLeave, btnPlus10.MouseLeave, btnPlus1.MouseLeave, btnRightToLeft.MouseLeave, btnLeftToRight.MouseLeave
        Dim button As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        button.Font = New Font(button.Font.FontFamily, 16)
    End Sub
End Class
