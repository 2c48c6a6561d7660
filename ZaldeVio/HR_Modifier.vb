''' <summary>
''' Lets the user read a value from, or write a 0 or 1 to, an HR address on a PLC through the mOmron
''' driver, whose port comes from the saved Com setting when the form loads. Both buttons first
''' require an address of at least four characters that passes GetCorrectFormat, which checks for
''' exactly one dot and digit positions by length. They then pass the address text to the driver
''' with an "H" prefix. ReadAny does not return the value: it arrives later in DataReceived and
''' fills txtReadValue, while communication failures surface through ComError as a balloon. A write
''' raises AfterWriteDone to confirm, Cancel disposes the driver before closing, and dragging the
''' Title label moves the form.
''' </summary>
Public Class HR_Modifier
    ''' <summary>
    ''' Raised only by btnWrite_Click, right after WriteData is called.
    ''' </summary>
    Private Event AfterWriteDone()
    ''' <summary>
    ''' Cursor offset from the form's left edge, captured on mouse down. With the cursor at x=500
    ''' and Left=300 it is 200, so moving the cursor to 520 sets Left to 320 and the grab point
    ''' stays under the pointer.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    ''' <summary>
    ''' True between MouseDown and MouseUp on Title, and MouseMove repositions the form only while
    ''' it is set.
    ''' </summary>
    Private drag As Boolean
    Private Sub Header_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove
        If drag Then
            Top = Cursor.Position.Y - posY
            Left = Cursor.Position.X - posX
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True
        ' Offsets are stored rather than absolute positions so the form does not jump to put its
        ' corner under the cursor.
        posX = Cursor.Position.X - Left
        posY = Cursor.Position.Y - Top
    End Sub

    Private Sub HR_Modifier_AfterWriteDone() Handles Me.AfterWriteDone
        doBalloon("Value of " & txtValue.Text & " was written  to HR " & txtWriteAddress.Text, 3)
    End Sub

    Private Sub HR_Modifier_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The port must be set before any read or write, so a change to the Com setting takes
        ' effect only when the form loads again.
        mOmron.PortName = My.Settings.Com
    End Sub

    ''' <summary>
    ''' Accepts exactly one dot. Length 3 needs d.d, length 4 either d.dd or dd.d, and length 5
    ''' dd.dd. Longer strings need only digits with exactly two after the dot, and shorter strings
    ''' always fail.
    ''' </summary>
    Private Function GetCorrectFormat(ByVal val As String) As Boolean
        Dim DotCnt As Integer = 0
        DotCnt = CountOfChar(val, ".")
        If DotCnt > 1 Or DotCnt < 1 Then
            Return False
        End If
        Select Case val.Length
            Case 3
                'examples 4.2
                For i As Integer = 0 To 2
                    If IsNumeric(val.Substring(0, 1)) = False Then
                        Return False
                    End If
                    If val.Substring(1, 1).Contains(".") = False Then
                        Return False
                    End If
                    If IsNumeric(val.Substring(2, 1)) = False Then
                        Return False
                    End If
                Next
            Case 4
                'examples 4.20  or 10.2
                If GetCharCountBeforeDecimal(val) = 1 Then
                    For i As Integer = 0 To 3
                        If IsNumeric(val.Substring(0, 1)) = False Then
                            Return False
                        End If
                        If val.Substring(1, 1).Contains(".") = False Then
                            Return False
                        End If
                        If IsNumeric(val.Substring(2, 1)) = False Then
                            Return False
                        End If
                        If IsNumeric(val.Substring(3, 1)) = False Then
                            Return False
                        End If
                    Next
                ElseIf GetCharCountBeforeDecimal(val) = 2 Then
                    'the length is 2 before the decimal
                    For i As Integer = 0 To 3
                        If IsNumeric(val.Substring(0, 1)) = False Then
                            Return False
                        End If
                        If IsNumeric(val.Substring(1, 1)) = False Then
                            Return False
                        End If
                        If val.Substring(2, 1).Contains(".") = False Then
                            Return False
                        End If
                        If IsNumeric(val.Substring(3, 1)) = False Then
                            Return False
                        End If
                    Next
                Else
                    Return False
                End If
            Case 5
                'examples 26.10
                For i As Integer = 0 To 4
                    If IsNumeric(val.Substring(0, 1)) = False Then
                        Return False
                    End If
                    If IsNumeric(val.Substring(1, 1)) = False Then
                        Return False
                    End If
                    If val.Substring(2, 1).Contains(".") = False Then
                        Return False
                    End If
                    If IsNumeric(val.Substring(3, 1)) = False Then
                        Return False
                    End If
                    If IsNumeric(val.Substring(4, 1)) = False Then
                        Return False
                    End If
                Next
            Case Else
                ' Longer word numbers, for example "100.10", still need digits only and two after the dot.
                If GetCharCountAfterDecimal(val) <> 2 OrElse Not val.Replace(".", "").All(AddressOf Char.IsDigit) Then
                    Return False
                End If
        End Select
        Return True
    End Function

    Private Function CountOfChar(ByVal val As String, ByVal ValToCheck As String) As Integer
        Dim cnt As Integer = 0
        For i As Integer = 0 To val.Length - 1
            If val(i) = ValToCheck Then
                cnt += 1
            End If
        Next
        Return cnt
    End Function

    Private Function GetCharCountBeforeDecimal(ByVal val As String) As Integer
        Dim pos As Integer
        pos = InStr(val, ".")
        Return pos - 1
    End Function

    Private Function GetCharCountAfterDecimal(ByVal val As String) As Integer
        Dim pos As Integer
        pos = InStr(val, ".")
        ' InStr is one-based, so length minus its result counts the characters after the dot.
        Return Len(val) - pos
    End Function
    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        Dim val As String = txtReadAddress.Text
        Dim correct As Boolean = False
        ' Addresses shorter than four characters get the format example instead of the format
        ' error.
        If val.Length >= 4 Then
            correct = GetCorrectFormat(val)
            If correct Then
                ' Only the request is sent here, and the value shown comes back through
                ' mOmron_DataReceived.
                mOmron.ReadAny("H" & val, 1)
            Else
                doBalloon("Incorrect Format of HR address", 3)
            End If
        Else
            doBalloon("Format Example:  26.10:  at least 1 numbers to the left of decimal point and 2 numbers to the right", 10)
        End If

    End Sub

    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        ' Shows only the first received value, matching the count of 1 requested in btnRead_Click.
        txtReadValue.Text = e.Values(0)
    End Sub

    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Connection Failed, Check Settings and Try Again", 3)
    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click
        Dim iVal As Integer
        If txtWriteAddress.Text.Length >= 4 AndAlso GetCorrectFormat(txtWriteAddress.Text) Then
            Try
                ' The implicit conversion throws for non-numeric text, which lands in the catch
                ' below. Numeric text with a fraction is rounded instead, so "0.5" becomes 0.
                iVal = txtValue.Text
                ' The CDbl comparison rejects rounded fractions such as "1.4", which would
                ' otherwise pass as 1, while "1.0" passes.
                If iVal < 0 Or iVal > 1 Or CDbl(txtValue.Text) <> iVal Then
                    doBalloon("Write Value must be a ZERO(0) or a ONE(1)", 8)
                    Exit Sub
                End If
            Catch ex As Exception
                doBalloon("Write Value must be a number", 4)
                Exit Sub
            End Try
            Try
                ' This only tests that the address text converts as a number, and the result is
                ' not used afterward.
                Dim iAddress As Integer = txtWriteAddress.Text
            Catch ex As Exception
                doBalloon("Write Address Must Be A Number", 4)
                Exit Sub
            End Try
            ' The value is sent as the integer's string, so "1.0" typed by the user is written as
            ' "1".
            mOmron.WriteData("H" & txtWriteAddress.Text, iVal.ToString)
            RaiseEvent AfterWriteDone()
        Else
            doBalloon("Format Example:  26.10:  at least 1 numbers to the left of decimal point and 2 numbers to the right", 10)
        End If

    End Sub
    Private Sub KillOmron()
        ' Disposes the driver if one exists, then clears the field.
        If Not IsNothing(mOmron) Then
            mOmron.Dispose()
        End If
        mOmron = Nothing
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        KillOmron()
        ' The driver is released before the form closes.
        Me.Close()
    End Sub
End Class
