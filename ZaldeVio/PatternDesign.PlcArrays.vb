Option Strict Off

Imports C1.Win.C1Chart
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Math

Partial Public Class PatternDesign
    Inherits UserControl

#Region " Windows Form Designer generated code "

#End Region

#Region "Array Populating Functions"

    '=============================================================
    'Function Name : ForwardStartStopDMValueArray
    'Input         : Screens Used
    'Output        : Integer
    'Purpose       : The purpose of this function is to populate
    '              : the array which contains the forward start
    '              : stop values from the current recipe screen.
    '              : This is done here. It is nessacary so only
    '              : the values that are required are poked to
    '              : the PLC. dynamically based on how many
    '              : screens make up the pattern.
    '              : The first value from the pattern screen
    '              : (Start value) has two subtracted from it
    '              : this allows a turn off delay to be realised
    '              : on the LVDT tracking control. Make sure that
    '              : this is factored in the operating manual
    '=============================================================
    Private Function ForwardStartStopDMValueArray(ByVal ScreensUsed As Integer) As Integer
        ' Each screen takes two slots, start then stop, so screen n fills slots 2n and 2n+1. The
        ' array holds up to 15 screens in slots 0 to 29. Slots after the last used screen are
        ' filled with 2. Returns the value in slot 29.
        Dim ScreenNumber As Integer = 0
        Dim Count As Integer
        Array.Clear(CommonData.FStartStop, 0, 30)
        Try
            ' Example: a screen from board 5 to board 30 is sent as 3 and 30. Only the start is
            ' shifted.
            CommonData.FStartStop(0) = mPattern.Forwards.Item(0).Start - 2
            CommonData.FStartStop(1) = mPattern.Forwards.Item(0).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 2 To 29
                    ' Unused screens get 2 in both their start and stop slots, so every slot after
                    ' the last used screen holds the same value.
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(2) = mPattern.Forwards.Item(1).Start - 2
            CommonData.FStartStop(3) = mPattern.Forwards.Item(1).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 4 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(4) = mPattern.Forwards.Item(2).Start - 2
            CommonData.FStartStop(5) = mPattern.Forwards.Item(2).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 6 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(6) = mPattern.Forwards.Item(3).Start - 2
            CommonData.FStartStop(7) = mPattern.Forwards.Item(3).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 8 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(8) = mPattern.Forwards.Item(4).Start - 2
            CommonData.FStartStop(9) = mPattern.Forwards.Item(4).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 10 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(10) = mPattern.Forwards.Item(5).Start - 2
            CommonData.FStartStop(11) = mPattern.Forwards.Item(5).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 12 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(12) = mPattern.Forwards.Item(6).Start - 2
            CommonData.FStartStop(13) = mPattern.Forwards.Item(6).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 14 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(14) = mPattern.Forwards.Item(7).Start - 2
            CommonData.FStartStop(15) = mPattern.Forwards.Item(7).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 16 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(16) = mPattern.Forwards.Item(8).Start - 2
            CommonData.FStartStop(17) = mPattern.Forwards.Item(8).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 18 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(18) = mPattern.Forwards.Item(9).Start - 2
            CommonData.FStartStop(19) = mPattern.Forwards.Item(9).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 20 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(20) = mPattern.Forwards.Item(10).Start - 2
            CommonData.FStartStop(21) = mPattern.Forwards.Item(10).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 22 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(22) = mPattern.Forwards.Item(11).Start - 2
            CommonData.FStartStop(23) = mPattern.Forwards.Item(11).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 24 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(24) = mPattern.Forwards.Item(12).Start - 2
            CommonData.FStartStop(25) = mPattern.Forwards.Item(12).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 26 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(26) = mPattern.Forwards.Item(13).Start - 2
            CommonData.FStartStop(27) = mPattern.Forwards.Item(13).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 28 To 29
                    CommonData.FStartStop(Count) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(28) = mPattern.Forwards.Item(14).Start - 2
            CommonData.FStartStop(29) = mPattern.Forwards.Item(14).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                Return CommonData.FStartStop(29)
            End If
        Catch Ex As Exception
        End Try
        ' Reached after a swallowed exception, or when ScreensUsed is below 1 or above 15. After
        ' an exception, the slots written before the failure hold the new values and the rest hold
        ' whatever Array.Clear left. For example, a pattern with fewer screens than ScreensUsed
        ' throws on the first missing Item.
        Return 0
    End Function

    '=============================================================
    'Function Name : ReverseStartStopDMValueArray
    'Input         : Screens Used
    'Output        : Integer
    'Purpose       : The purpose of this function is to populate
    '              : the array which contains the Reverse start
    '              : stop values from the current recipe screen.
    '              : This is done here. It is nessacary so only
    '              : the values that are required are poked to
    '              : the PLC. dynamically based on how many
    '              : screens make up the pattern
    '=============================================================
    Private Function ReverseStartStopDMValueArray(ByVal ScreensUsed As Integer) As Integer
        ' Same layout and padding as the forward version: two slots per screen, starts reduced by
        ' 2, unused slots set to 2, and slot 29 or 0 returned.
        Dim ScreenNumber As Integer = 0
        Dim Count As Integer
        Array.Clear(CommonData.RStartStop, 0, 30)
        Try
            CommonData.RStartStop(0) = mPattern.Reverses.Item(0).Start - 2
            CommonData.RStartStop(1) = mPattern.Reverses.Item(0).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 2 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(2) = mPattern.Reverses.Item(1).Start - 2
            CommonData.RStartStop(3) = mPattern.Reverses.Item(1).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 4 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(4) = mPattern.Reverses.Item(2).Start - 2
            CommonData.RStartStop(5) = mPattern.Reverses.Item(2).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 6 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(6) = mPattern.Reverses.Item(3).Start - 2
            CommonData.RStartStop(7) = mPattern.Reverses.Item(3).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 8 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(8) = mPattern.Reverses.Item(4).Start - 2
            CommonData.RStartStop(9) = mPattern.Reverses.Item(4).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 10 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(10) = mPattern.Reverses.Item(5).Start - 2
            CommonData.RStartStop(11) = mPattern.Reverses.Item(5).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 12 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(12) = mPattern.Reverses.Item(6).Start - 2
            CommonData.RStartStop(13) = mPattern.Reverses.Item(6).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 14 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(14) = mPattern.Reverses.Item(7).Start - 2
            CommonData.RStartStop(15) = mPattern.Reverses.Item(7).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 16 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(16) = mPattern.Reverses.Item(8).Start - 2
            CommonData.RStartStop(17) = mPattern.Reverses.Item(8).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 18 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(18) = mPattern.Reverses.Item(9).Start - 2
            CommonData.RStartStop(19) = mPattern.Reverses.Item(9).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 20 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(20) = mPattern.Reverses.Item(10).Start - 2
            CommonData.RStartStop(21) = mPattern.Reverses.Item(10).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 22 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(22) = mPattern.Reverses.Item(11).Start - 2
            CommonData.RStartStop(23) = mPattern.Reverses.Item(11).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 24 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(24) = mPattern.Reverses.Item(12).Start - 2
            CommonData.RStartStop(25) = mPattern.Reverses.Item(12).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 26 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(26) = mPattern.Reverses.Item(13).Start - 2
            CommonData.RStartStop(27) = mPattern.Reverses.Item(13).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                For Count = 28 To 29
                    CommonData.RStartStop(Count) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(28) = mPattern.Reverses.Item(14).Start - 2
            CommonData.RStartStop(29) = mPattern.Reverses.Item(14).Stop
            ScreenNumber += 1
            If ScreenNumber = ScreensUsed Then
                Return CommonData.RStartStop(29)
            End If
        Catch Ex As Exception
        End Try
        Return 0
    End Function

    '=============================================================
    'Function Name : ForwardLoadDMValueArray
    'Input         : Screens Used
    'Output        : Integer
    'Purpose       : The purpose of this function is to populate
    '              : the array which contains the forward Load
    '              : values from the current recipe screen.
    '              : This is done here. It is nessacary so only
    '              : the values that are required are poked to
    '              : the PLC. dynamically based on how many
    '              : screens make up the pattern This function
    '              : fills the array to make sure that the control
    '              : remains at the last programmed loads
    '=============================================================
    Private Function ForwardLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        ' One slot per screen, 15 slots from 0 to 14. Loads are converted with CInt, which rounds
        ' to the nearest integer and sends halves to the even number. Slots after the last screen
        ' are set to 0.
        Dim ScreenNumber As Integer = 0
        Array.Clear(CommonData.FLoads, 0, 14)
        Try
            ' Runs until ScreenNumber equals ScreensUsed, so ScreensUsed must be between 0 and the
            ' number of forward screens. A larger value throws on Item and falls into the Catch.
            Do While Not ScreenNumber = ScreensUsed
                CommonData.FLoads(ScreenNumber) = CInt(mPattern.Forwards.Item(ScreenNumber).Loads)
                ScreenNumber += 1
            Loop
            ' Starts from the current ScreenNumber, so padding begins right after the last copied
            ' screen. When ScreensUsed is 15 this loop does not run.
            For ScreenNumber = ScreenNumber To 14
                CommonData.FLoads(ScreenNumber) = 0
            Next
            ' Slot 14 holds the last screen's load only when 15 screens are used; otherwise it
            ' holds the padding value.
            Return CommonData.FLoads(14)
        Catch Ex As Exception
        End Try
        ' Reached only after a swallowed exception; slots already written keep their new values.
        Return 0
    End Function

    '=============================================================
    'Function Name : ReverseLoadDMValueArray
    'Input         : Screens Used
    'Output        : Integer
    'Purpose       : The purpose of this function is to populate
    '              : the array which contains the Reverse Load
    '              : values from the current recipe screen.
    '              : This is done here. It is nessacary so only
    '              : the values that are required are poked to
    '              : the PLC. dynamically based on how many
    '              : screens make up the pattern This function
    '              : fills the array to make sure that the control
    '              : remains at the last programmed loads
    '=============================================================
    Private Function ReverseLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        ' Same as the forward load array: one slot per screen, padded with 0, slot 14 returned.
        Dim ScreenNumber As Integer = 0
        Array.Clear(CommonData.RLoads, 0, 14)
        Try
            Do While Not ScreenNumber = ScreensUsed
                CommonData.RLoads(ScreenNumber) = CInt(mPattern.Reverses.Item(ScreenNumber).Loads)
                ScreenNumber += 1
            Loop
            For ScreenNumber = ScreenNumber To 14
                CommonData.RLoads(ScreenNumber) = 0
            Next
            Return CommonData.RLoads(14)
        Catch Ex As Exception
        End Try
        Return 0
    End Function

    '=============================================================
    'Function Name : ForwardSpeedDMValueArray
    'Input         : Screens Used
    'Output        : Integer
    'Purpose       : The purpose of this function is to populate
    '              : the array which contains the forward Speed
    '              : values from the current recipe screen.
    '              : This is done here. It is nessacary so only
    '              : the values that are required are poked to
    '              : the PLC. dynamically based on how many
    '              : screens make up the pattern.
    '=============================================================
    Private Function ForwardSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        ' Follows the load layout, but unused slots are set to 10 instead of 0.
        Dim ScreenNumber As Integer = 0
        Array.Clear(CommonData.FSpeeds, 0, 14)
        Try
            Do While Not ScreenNumber = ScreensUsed
                CommonData.FSpeeds(ScreenNumber) = CInt(mPattern.Forwards.Item(ScreenNumber).Speed)
                ScreenNumber += 1
            Loop
            For ScreenNumber = ScreenNumber To 14
                CommonData.FSpeeds(ScreenNumber) = 10
            Next
            Return CommonData.FSpeeds(14)
        Catch Ex As Exception
        End Try
        Return 0
    End Function

    '=============================================================
    'Function Name : ReverseSpeedDMValueArray
    'Input         : Screens Used
    'Output        : Integer
    'Purpose       : The purpose of this function is to populate
    '              : the array which contains the Reverse Speed
    '              : values from the current recipe screen.
    '              : This is done here. It is nessacary so only
    '              : the values that are required are poked to
    '              : the PLC. dynamically based on how many
    '              : screens make up the pattern.
    '=============================================================
    Private Function ReverseSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        ' Same as the forward speeds: one slot per screen, unused slots set to 10.
        Dim ScreenNumber As Integer = 0
        Array.Clear(CommonData.RSpeeds, 0, 14)
        Try
            Do While Not ScreenNumber = ScreensUsed
                CommonData.RSpeeds(ScreenNumber) = CInt(mPattern.Reverses.Item(ScreenNumber).Speed)
                ScreenNumber += 1
            Loop
            For ScreenNumber = ScreenNumber To 14
                CommonData.RSpeeds(ScreenNumber) = 10
            Next
            Return CommonData.RSpeeds(14)
        Catch Ex As Exception
        End Try
        Return 0
    End Function

    '=============================================================
    'Function Name : ForwardEndFootageDMValueArray
    'Input         : Screens Used
    'Output        : Integer
    'Purpose       : The purpose of this function is to populate
    '              : the array which contains the forward End
    '              : Footage values from the current recipe screen.
    '              : This is done here. It is nessacary so only
    '              : the values that are required are poked to
    '              : the PLC. dynamically based on how many
    '              : screens make up the pattern.
    '              : The data has to be converted to ensure that
    '              : the decimal is not lost. So to do this the
    '              : value is multiplied by 10. The screen at
    '              : scale the data by 1/10th to get a matching
    '              : decimal to the VB data.
    '=============================================================
    Private Function ForwardEndFootageDMValueArray(ByVal ScreensUsed As Integer) As Integer
        ' The value is multiplied by 10 before CInt rounds it, so one decimal place survives.
        ' Example: 36.5 is sent as 365, and 36.57 becomes 366.
        Dim ScreenNumber As Integer = 0
        Array.Clear(CommonData.FEndFootage, 0, 14)
        Try
            Do While Not ScreenNumber = ScreensUsed
                CommonData.FEndFootage(ScreenNumber) = CInt(mPattern.Forwards.Item(ScreenNumber).EndFootage * 10)
                ScreenNumber += 1
            Loop
            For ScreenNumber = ScreenNumber To 14
                ' Unused forward slots get the pattern's Travel, scaled by 10 like the real
                ' values, so every slot is in the same units.
                CommonData.FEndFootage(ScreenNumber) = mPattern.Travel * 10
            Next
            Return CommonData.FEndFootage(14)
        Catch Ex As Exception
        End Try
        Return 0
    End Function

    '=============================================================
    'Function Name : ReverseEndFootageDMValueArray
    'Input         : Screens Used
    'Output        : Integer
    'Purpose       : The purpose of this function is to populate
    '              : the array which contains the Reverse End
    '              : Footage values from the current recipe screen.
    '              : This is done here. It is nessacary so only
    '              : the values that are required are poked to
    '              : the PLC. dynamically based on how many
    '              : screens make up the pattern.
    '              : The data has to be converted to ensure that
    '              : the decimal is not lost. So to do this the
    '              : value is multiplied by 10. The screen at
    '              : scale the data by 1/10th to get a matching
    '              : decimal to the VB data.
    '=============================================================
    Private Function ReverseEndFootageDMValueArray(ByVal ScreensUsed As Integer) As Integer
        ' Uses the same scaling by 10 as the forward array, but unused reverse slots are set to 0,
        ' not to Travel.
        Dim ScreenNumber As Integer = 0
        Array.Clear(CommonData.REndFootage, 0, 14)
        Try
            Do While Not ScreenNumber = ScreensUsed
                CommonData.REndFootage(ScreenNumber) = CInt(mPattern.Reverses.Item(ScreenNumber).EndFootage * 10)
                ScreenNumber += 1
            Loop
            For ScreenNumber = ScreenNumber To 14
                CommonData.REndFootage(ScreenNumber) = 0
            Next
            Return CommonData.REndFootage(14)
        Catch Ex As Exception
        End Try
        Return 0
    End Function

    '=============================================================
    'Sub Name      : AddLoadArrays
    'Input         : NA
    'Output        : NA
    'Purpose       : The purpose of this subroutine is to add
    '              : the forward and reverse arrays such that
    '              : they can be sent to the PLC as ONE
    '=============================================================
    Private Sub AddLoadArrays()
        ' Forward loads go to slots 0 to 14 and reverse loads to slots 15 to 29, so reverse screen
        ' n lands in slot n + 15. This only copies, so both load arrays must already be filled.
        Dim counter As Integer
        For counter = 0 To 29
            If (counter <= 14) Then
                CommonData.Loads(counter) = CommonData.FLoads(counter)
            Else
                CommonData.Loads(counter) = CommonData.RLoads(counter - 15)
            End If
        Next
    End Sub

    '=============================================================
    'Sub Name      : AddSpeedArrays
    'Input         : NA
    'Output        : NA
    'Purpose       : The purpose of this subroutine is to add
    '              : the forward and reverse arrays such that
    '              : they can be sent to the PLC as ONE
    '=============================================================
    Private Sub AddSpeedArrays()
        ' Same layout as the loads: forward speeds in slots 0 to 14, reverse speeds in slots 15 to
        ' 29.
        Dim counter As Integer
        For counter = 0 To 29
            If (counter <= 14) Then
                CommonData.Speeds(counter) = CommonData.FSpeeds(counter)
            Else
                CommonData.Speeds(counter) = CommonData.RSpeeds(counter - 15)
            End If
        Next
    End Sub

    '=============================================================
    'Sub Name      : AddEndFootageArrays
    'Input         : NA
    'Output        : NA
    'Purpose       : The purpose of this subroutine is to add
    '              : the forward and reverse arrays such that
    '              : they can be sent to the PLC as ONE
    '=============================================================
    Private Sub AddEndFootageArrays()
        ' Same layout as the loads: forward end footage in slots 0 to 14, reverse in slots 15 to
        ' 29, all already scaled by 10.
        Dim counter As Integer
        For counter = 0 To 29
            If (counter <= 14) Then
                CommonData.EndFootage(counter) = CommonData.FEndFootage(counter)
            Else
                CommonData.EndFootage(counter) = CommonData.REndFootage(counter - 15)
            End If
        Next
    End Sub

    '=============================================================
    'Sub Name      : AddStartStopArrays
    'Input         : NA
    'Output        : NA
    'Purpose       : The purpose of this subroutine is to add
    '              : the forward and reverse arrays such that
    '              : they can be sent to the PLC as ONE
    '=============================================================
    Private Sub AddStartStopArrays()
        ' Start stops use two slots per screen, so forward fills slots 0 to 29 and reverse fills
        ' 30 to 59. The start of reverse screen n is in slot 30 + 2n.
        Dim counter As Integer
        For counter = 0 To 59
            If (counter <= 29) Then
                CommonData.StartStop(counter) = CommonData.FStartStop(counter)
            Else
                CommonData.StartStop(counter) = CommonData.RStartStop(counter - 30)
            End If
        Next
    End Sub

    '=============================================================
    'Sub Name      : PopulatePatternArrays
    'Input         : NA
    'Output        : NA
    'Purpose       : This subroutine calls all the nessary functions
    '              : and subroutines such that the execution path
    '              : is all in one central spot.
    '=============================================================
    Private Sub PopulatePatternArrays()
        ' Read outside any Try, so mPattern must be set before this runs. All eight per-direction
        ' arrays are filled before any combined array, because the Add routines only copy what is
        ' already there. The return values are not used; the output is the arrays in CommonData.
        Dim ForwardCount As Integer = mPattern.Forwards.Count
        Dim ReverseCount As Integer = mPattern.Reverses.Count

        'Call Start Stops
        ForwardStartStopDMValueArray(ForwardCount)
        ReverseStartStopDMValueArray(ReverseCount)

        'Call Load Array
        ForwardLoadDMValueArray(ForwardCount)
        ReverseLoadDMValueArray(ReverseCount)

        'Call Speed Array
        ForwardSpeedDMValueArray(ForwardCount)
        ReverseSpeedDMValueArray(ReverseCount)

        'Call End Footage Array
        ForwardEndFootageDMValueArray(ForwardCount)
        ReverseEndFootageDMValueArray(ReverseCount)

        'Call Add Start Stop Array
        AddStartStopArrays()

        'Call Add Load Array
        AddLoadArrays()

        'Call Add Speed Array
        AddSpeedArrays()

        'Call Add End Footage
        AddEndFootageArrays()
    End Sub

    '=============================================================
    'Sub Name      : Ratios
    'Input         : NA
    'Output        : NA
    'Purpose       : This sub calculates all the ratios used in the
    '              : the ratio zone of the pattern design area.
    '              : The oil per board is summed for the forward
    '              : and reverse passes, then the track zone
    '              : ratios and the arrow zone averages and
    '              : ratios are shown in their grids.
    '=============================================================
    Private Sub Ratios()
        ' Holds 40 boards, indices 0 to 39. Both arrays start at zero on every call, so the
        ' figures reflect only the current pattern.
        Dim ForwardBoards(39) As Single
        Dim ReverseBoards(39) As Single
        Dim CurrentScreen As Kegel.LoadScreen
        Dim Arrow1, Arrow2, Arrow3, Arrow4, Arrow5, Arrow6, Arrow7, Arrow8 As Double
        Dim Zone1, Zone2, Zone3, Zone4, Zone5, Zone6 As Double
        Dim TrackRatio1, TrackRatio2, TrackRatio3, TrackRatio4, TrackRatio5, TrackRatio6 As Double
        Dim ArrowRatio1, ArrowRatio2, ArrowRatio3, ArrowRatio4, ArrowRatio5, ArrowRatio6, ArrowRatio7, ArrowRatio8 As Double
        Dim Board As Integer

        'Sum the oil on each board for the forward pass
        For Each CurrentScreen In mPattern.Forwards
            ' Skipping zero loads leaves the sums unchanged; it only saves running the inner loop.
            If CurrentScreen.Loads <> 0 Then
                ' Start and Stop are used directly as indices into 40-element arrays, so they must
                ' lie within 0 to 39. Anything outside that range throws here, outside any Try,
                ' and the grids are not updated. A screen with Start greater than Stop adds
                ' nothing.
                For Board = CurrentScreen.Start To CurrentScreen.Stop
                    ' A board gets FVPB times the load of every screen that covers it, so
                    ' overlapping screens add up on that board.
                    ForwardBoards(Board) += mPattern.FVPB * CurrentScreen.Loads
                Next
            End If
        Next

        'Sum the oil on each board for the reverse pass
        For Each CurrentScreen In mPattern.Reverses
            If CurrentScreen.Loads <> 0 Then
                For Board = CurrentScreen.Start To CurrentScreen.Stop
                    ReverseBoards(Board) += mPattern.FVPB * CurrentScreen.Loads
                Next
            End If
        Next

        'Arrow zone averages
        Arrow1 = (ForwardBoards(2) + ForwardBoards(3) + ForwardBoards(4) + ForwardBoards(5) + ReverseBoards(2) + ReverseBoards(3) + ReverseBoards(4) + ReverseBoards(5)) / 4
        Arrow2 = (ForwardBoards(6) + ForwardBoards(7) + ForwardBoards(8) + ForwardBoards(9) + ForwardBoards(10) + ReverseBoards(6) + ReverseBoards(7) + ReverseBoards(8) + ReverseBoards(9) + ReverseBoards(10)) / 5
        Arrow3 = (ForwardBoards(11) + ForwardBoards(12) + ForwardBoards(13) + ForwardBoards(14) + ForwardBoards(15) + ReverseBoards(11) + ReverseBoards(12) + ReverseBoards(13) + ReverseBoards(14) + ReverseBoards(15)) / 5
        ' Board 20 is split between arrow zones 4 and 5, with each taking half of it. So the
        ' divisor is 4.5 boards, four whole boards plus one half. With 1.0 on every board in each
        ' pass, Arrow4 = (4.5 + 4.5) / 4.5 = 2, the same as Arrow1 = 8 / 4 = 2. Each average is
        ' therefore per board, with both passes added together.
        Arrow4 = (ForwardBoards(16) + ForwardBoards(17) + ForwardBoards(18) + ForwardBoards(19) + ForwardBoards(20) / 2 + ReverseBoards(16) + ReverseBoards(17) + ReverseBoards(18) + ReverseBoards(19) + ReverseBoards(20) / 2) / 4.5
        ' Takes the other half of board 20. Changing the half weight or the 4.5 divisor in only
        ' one of Arrow4 and Arrow5 would make the two centre zones use different board counts.
        Arrow5 = (ForwardBoards(21) + ForwardBoards(22) + ForwardBoards(23) + ForwardBoards(24) + ForwardBoards(20) / 2 + ReverseBoards(21) + ReverseBoards(22) + ReverseBoards(23) + ReverseBoards(24) + ReverseBoards(20) / 2) / 4.5
        Arrow6 = (ForwardBoards(25) + ForwardBoards(26) + ForwardBoards(27) + ForwardBoards(28) + ForwardBoards(29) + ReverseBoards(25) + ReverseBoards(26) + ReverseBoards(27) + ReverseBoards(28) + ReverseBoards(29)) / 5
        Arrow7 = (ForwardBoards(30) + ForwardBoards(31) + ForwardBoards(32) + ForwardBoards(33) + ForwardBoards(34) + ReverseBoards(30) + ReverseBoards(31) + ReverseBoards(32) + ReverseBoards(33) + ReverseBoards(34)) / 5
        Arrow8 = (ForwardBoards(35) + ForwardBoards(36) + ForwardBoards(37) + ForwardBoards(38) + ReverseBoards(35) + ReverseBoards(36) + ReverseBoards(37) + ReverseBoards(38)) / 4

        'Track zone sums
        Dim CenterSum As Double = ForwardBoards(18) + ForwardBoards(19) + ForwardBoards(20) + ForwardBoards(21) + ForwardBoards(22) + ReverseBoards(18) + ReverseBoards(19) + ReverseBoards(20) + ReverseBoards(21) + ReverseBoards(22)
        Zone1 = ForwardBoards(3) + ForwardBoards(4) + ForwardBoards(5) + ForwardBoards(6) + ForwardBoards(7) + ReverseBoards(3) + ReverseBoards(4) + ReverseBoards(5) + ReverseBoards(6) + ReverseBoards(7)
        Zone2 = ForwardBoards(8) + ForwardBoards(9) + ForwardBoards(10) + ForwardBoards(11) + ForwardBoards(12) + ReverseBoards(8) + ReverseBoards(9) + ReverseBoards(10) + ReverseBoards(11) + ReverseBoards(12)
        Zone3 = ForwardBoards(13) + ForwardBoards(14) + ForwardBoards(15) + ForwardBoards(16) + ForwardBoards(17) + ReverseBoards(13) + ReverseBoards(14) + ReverseBoards(15) + ReverseBoards(16) + ReverseBoards(17)
        Zone4 = ForwardBoards(23) + ForwardBoards(24) + ForwardBoards(25) + ForwardBoards(26) + ForwardBoards(27) + ReverseBoards(23) + ReverseBoards(24) + ReverseBoards(25) + ReverseBoards(26) + ReverseBoards(27)
        Zone5 = ForwardBoards(28) + ForwardBoards(29) + ForwardBoards(30) + ForwardBoards(31) + ForwardBoards(32) + ReverseBoards(28) + ReverseBoards(29) + ReverseBoards(30) + ReverseBoards(31) + ReverseBoards(32)
        Zone6 = ForwardBoards(33) + ForwardBoards(34) + ForwardBoards(35) + ForwardBoards(36) + ForwardBoards(37) + ReverseBoards(33) + ReverseBoards(34) + ReverseBoards(35) + ReverseBoards(36) + ReverseBoards(37)

        'Track zone ratios
        TrackRatio1 = CenterSum / Zone1
        TrackRatio2 = CenterSum / Zone2
        TrackRatio3 = CenterSum / Zone3
        TrackRatio4 = CenterSum / Zone4
        TrackRatio5 = CenterSum / Zone5
        TrackRatio6 = CenterSum / Zone6

        ' Row 1, columns 1 to 6, one column per track zone, each rounded to two decimal places.
        grdTrackZone.Sheets(0).SetText(1, 1, FormatNumber(TrackRatio1, 2))
        grdTrackZone.Sheets(0).SetText(1, 2, FormatNumber(TrackRatio2, 2))
        grdTrackZone.Sheets(0).SetText(1, 3, FormatNumber(TrackRatio3, 2))
        grdTrackZone.Sheets(0).SetText(1, 4, FormatNumber(TrackRatio4, 2))
        grdTrackZone.Sheets(0).SetText(1, 5, FormatNumber(TrackRatio5, 2))
        grdTrackZone.Sheets(0).SetText(1, 6, FormatNumber(TrackRatio6, 2))

        ' Row 0 holds the averages and row 1 the ratios; the column number matches the arrow zone
        ' number.
        grdArrowZone.Sheets(0).SetText(0, 1, Arrow1.ToString())
        grdArrowZone.Sheets(0).SetText(0, 2, Arrow2.ToString())
        grdArrowZone.Sheets(0).SetText(0, 3, Arrow3.ToString())
        grdArrowZone.Sheets(0).SetText(0, 4, Arrow4.ToString())
        grdArrowZone.Sheets(0).SetText(0, 5, Arrow5.ToString())
        grdArrowZone.Sheets(0).SetText(0, 6, Arrow6.ToString())
        grdArrowZone.Sheets(0).SetText(0, 7, Arrow7.ToString())
        grdArrowZone.Sheets(0).SetText(0, 8, Arrow8.ToString())

        'Arrow zone ratios
        ArrowRatio1 = Arrow4 / Arrow1
        ArrowRatio2 = Arrow4 / Arrow2
        ArrowRatio3 = Arrow4 / Arrow3
        ArrowRatio4 = Arrow4 / Arrow5
        ArrowRatio5 = Arrow5 / Arrow4
        ArrowRatio6 = Arrow5 / Arrow6
        ArrowRatio7 = Arrow5 / Arrow7
        ArrowRatio8 = Arrow5 / Arrow8

        ' The ratio is turned into a string and read back by FormatNumber, which relies on Option
        ' Strict Off and the current culture. The averages are shown unrounded, while the ratios
        ' are rounded to two places.
        grdArrowZone.Sheets(0).SetText(1, 1, FormatNumber(ArrowRatio1.ToString(), 2))
        grdArrowZone.Sheets(0).SetText(1, 2, FormatNumber(ArrowRatio2.ToString(), 2))
        grdArrowZone.Sheets(0).SetText(1, 3, FormatNumber(ArrowRatio3.ToString(), 2))
        grdArrowZone.Sheets(0).SetText(1, 4, FormatNumber(ArrowRatio4.ToString(), 2))
        grdArrowZone.Sheets(0).SetText(1, 5, FormatNumber(ArrowRatio5.ToString(), 2))
        grdArrowZone.Sheets(0).SetText(1, 6, FormatNumber(ArrowRatio6.ToString(), 2))
        grdArrowZone.Sheets(0).SetText(1, 7, FormatNumber(ArrowRatio7.ToString(), 2))
        grdArrowZone.Sheets(0).SetText(1, 8, FormatNumber(ArrowRatio8.ToString(), 2))
    End Sub

#End Region

End Class
