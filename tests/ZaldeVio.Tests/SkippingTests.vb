Imports System.IO
Imports System.Windows.Forms
Imports OmronDriver131.Omron
Imports Xunit
Imports ZaldeVio

''' <summary>
''' Walk Settings and its four lane-to-lane pages, driven through their own handlers against the PLC stand-in.
''' Every message box that opens is answered OK and its text kept in Said.
''' </summary>
<Collection("PLC")>
Public Class SkippingTests
    Implements IDisposable

    Private ReadOnly Said As New List(Of String)
    Private ReadOnly Boxes As New Timer With {.Interval = 50}
    Private ReadOnly Plc As New FINSHostLinkCom With {.PortName = "127.0.0.1", .TreatDataAsHex = True}

    Public Sub New()
        ZaldeVio.My.MySettings.Default.MachineIndex = MachineFunctions.MachineAndModel.IKON70
        AddHandler Boxes.Tick, Sub()
                                   For Each b In Application.OpenForms.OfType(Of MyMessageBox)().Where(Function(f) f.Visible).ToList()
                                       Said.Add(b.lblAlert.Text)
                                       b.btnOK.PerformClick()
                                   Next
                               End Sub
        Boxes.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Boxes.Dispose()
        Plc.Dispose()
    End Sub

    Private Sub Put(address As String, ParamArray values As Integer())
        Plc.WriteData(New OmronPlcAddress(address, values.Length), values.Select(Function(v) v.ToString()).ToArray())
    End Sub

    Private Function Words(address As String, count As Integer) As Integer()
        Return Plc.ReadAny(address, count).Select(Function(v) CInt(v)).ToArray()
    End Function

    ''' <summary>The program's writes go out after its message; waits for them.</summary>
    Private Sub AssertWords(address As String, ParamArray expected As Integer())
        Wait(Function() Words(address, expected.Length).SequenceEqual(expected))
        Assert.Equal(expected, Words(address, expected.Length))
    End Sub

    ''' <summary>Picks the entry named name in the next open/delete list; cancels the list if none is.</summary>
    Private Shared Sub Pick(name As String)
        Answer(Of PatternList)(Sub(l)
                                   l.lstPatterns.SelectedIndex = l.lstPatterns.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = name)
                                   Click(If(l.lstPatterns.SelectedIndex < 0, l.btnCancel, l.btnOpen))
                               End Sub)
    End Sub

    Private Shared Sub SaveAs(name As String)
        Answer(Of SaveBox)(Sub(b)
                               b.txtFileName.Text = name
                               Click(b.btnOK)
                           End Sub)
    End Sub

    Private Shared Sub Back(page As Control)
        Run(CType(page.Controls.Find("Header", True)(0), Header), "bBack_Click", Nothing, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub WalkSettings_TilesOpenTheirPages_BackReturnsHome_AdvancedNeedsPassword300()
        Dim main = ZaldeVio.My.MyProject.Forms.mMain
        Try
            main.Show()
            Click(CType(main.Controls(0), Home).btnWalkSettings)
            Dim walk = CType(main.Controls(0), WalkSettings)
            Click(walk.lblStandardSkipping)
            Back(Assert.IsType(Of StandardSkipping)(main.Controls(0)))
            Click(CType(main.Controls(0), WalkSettings).lblCustomSkipping)
            Back(Assert.IsType(Of CustomSkipping)(main.Controls(0)))
            Click(CType(main.Controls(0), WalkSettings).lblGlobalSkippingAdjustments)
            Back(Assert.IsType(Of GlbalLaneToLaneAdjustments)(main.Controls(0)))
            Answer(Of PasswordBox)(Sub(p)
                                       p.txtResult.Text = "301"
                                       p.btnOK.PerformClick()
                                   End Sub)
            walk = CType(main.Controls(0), WalkSettings)
            Click(walk.btnAdvancedAdjustments)
            Assert.Contains("Invalid Password", Said)
            Assert.Same(walk, main.Controls(0))
            Answer(Of PasswordBox)(Sub(p)
                                       p.txtResult.Text = "300"
                                       p.btnOK.PerformClick()
                                   End Sub)
            Click(walk.btnAdvancedAdjustments)
            Back(Assert.IsType(Of AdvancedLaneToLane)(main.Controls(0)))
            Back(main.Controls(0))
            Assert.IsType(Of Home)(main.Controls(0))
        Finally
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub StandardSkipping_ReadAdjustWithinLimitsSendSaveOpenDelete_WrongFileIsRefused()
        Put("D23304", 5)
        Put("D7800", 395, 101, 102, 103)
        Put("D7980", 200, 201, 202, 203)
        Put("D8880", 300, 301, 302, 303)
        Put("D9060", 400, 401, 402, 403)
        Dim folder = Path.Combine(Application.StartupPath, "LaneToLaneLR")
        Dim page As New StandardSkipping
        Using Host(page)
            Click(page.btnLeftToRight)
            Pick("none")   ' the list closed without a pattern leaves the empty grid shut
            page.mnuOpenLeftToRightFile.PerformClick()
            Assert.False(page.grdLeftToRight.Enabled)
            page.mnuReadLeftToRight.PerformClick()
            Assert.True(Wait(Function() Said.Contains("Read Complete!")))
            Assert.Equal({"1", "2", "395"}, {page.lblStartLane.Text, page.lblEndLane.Text, page.lblStep1Value.Text})
            Click(page.lblStep1)
            Click(page.btnPlus10)   ' 405 is above step 1's 400: ignored
            Click(page.btnPlus1)
            page.rdAllStep2.Checked = True
            Click(page.lblStep2)
            Click(page.btnMinus1)
            Click(page.btnNext)
            Assert.Equal({"2", "101", "199"}, {page.lblStartLane.Text, page.lblStep1Value.Text, page.lblStep2Value.Text})
            page.mnuSendLeftToRight.PerformClick()
            Assert.True(Wait(Function() Said.Contains("Send Left To Right Complete!")))
            AssertWords("D7800", 396, 101, 102, 103)
            AssertWords("D7980", 199, 199, 199, 199)
            AssertWords("D9060", 400, 401, 402, 403)

            SaveAs("tskip")
            page.mnuSaveLeftToRight.PerformClick()
            Assert.True(File.Exists(Path.Combine(folder, "tskip_LR.xml")))
            Click(page.btnMinus1)
            Pick("tskip_LR.xml")
            page.mnuOpenLeftToRightFile.PerformClick()
            Assert.Equal({"199", "396"}, {page.grdLeftToRight.ActiveSheet.GetText(1, 2), page.lblStep1Value.Text})

            File.WriteAllText(Path.Combine(folder, "tskipwrong_LR.xml"), "<NewDataSet><System><Lanes>1-2</Lanes><Value>211</Value></System></NewDataSet>")
            Pick("tskipwrong_LR.xml")
            page.mnuOpenLeftToRightFile.PerformClick()
            Assert.Contains("This is Not a Lane To  Lane File!", Said)
            Pick("tskip_LR.xml")
            page.mnuDeleteLeftToRight.PerformClick()
            Assert.False(File.Exists(Path.Combine(folder, "tskip_LR.xml")))
            File.Delete(Path.Combine(folder, "tskipwrong_LR.xml"))
        End Using
    End Sub

    <Fact>
    Public Sub StandardSkipping_RightToLeft_LanesCountDown_BlockIsReadAndSentReversed()
        Put("D23304", 5)
        For Each block In {"D7889", "D8069", "D8969", "D9149"}
            Put(block, Enumerable.Range(40, 90).ToArray())   ' word k holds 40 + k
        Next
        Dim page As New StandardSkipping
        Using Host(page)
            Click(page.btnRightToLeft)
            page.mnuReadRightToLeft.PerformClick()
            Assert.True(Wait(Function() Said.Contains("Read Complete!")))
            Dim sheet = page.grdRightToLeft.ActiveSheet
            Assert.Equal({"5-4", "129", "2-1", "126"}, {sheet.GetText(0, 0), sheet.GetText(0, 1), sheet.GetText(3, 0), sheet.GetText(3, 1)})
            Click(page.btnNext)
            Click(page.lblStep8)
            Click(page.btnPlus1)
            page.mnuSendRightToLeft.PerformClick()
            Assert.True(Wait(Function() Said.Contains("Send Right To Left Complete!")))
            AssertWords("D9235", 126, 127, 129, 129)
            AssertWords("D7975", 126, 127, 128, 129)
            AssertWords("D7889", 100)
        End Using
    End Sub

    <Fact>
    Public Sub CustomSkipping_GenerateAdjustWithinLimitsSendSaveOpenDelete()
        Put("D23304", 24)
        Dim file = Path.Combine(Application.StartupPath, "SkipLaneToLaneLR", "tskip_LR.xml")
        Dim page As New CustomSkipping
        Using Host(page)
            Assert.True(Wait(Function() page.lblNumberOfLanesInSkipPatternValue.Text = "12"))
            Click(page.btnLeftToRight)
            Click(page.btnSkip1Lane)
            Click(page.btnMinusSkip)
            Click(page.btnSkip1Lane)
            Dim sheet = page.grdLefttoRight.ActiveSheet
            Assert.Equal(10, sheet.RowCount)
            Assert.Equal({"10-11", "211", "19", "21"}, {sheet.GetText(9, 0), sheet.GetText(9, 1), sheet.GetText(9, 4), sheet.GetText(9, 5)})
            Click(page.lblStep7)
            For i = 1 To 20
                Click(page.btnMinus10)   ' stops at 41: 31 is below the limit of 40
            Next
            Click(page.btnMinus1)
            Click(page.btnMinus1)
            Click(page.btnPlus1All)
            Assert.Equal({"41", "212"}, {sheet.GetText(0, 1), sheet.GetText(9, 1)})
            page.mnuSendLeftToRight.PerformClick()
            Assert.True(Wait(Function() Said.Contains("Send Left To Right Custom Skipping Complete!")))
            AssertWords("D23308", 11)
            AssertWords("D23306", 1)
            AssertWords("D8880", 41, 212, 212, 212, 212, 212, 212, 212, 212, 212)

            SaveAs("tskip")
            page.mnuSaveLeftToRight.PerformClick()
            Assert.True(IO.File.Exists(file))
            Click(page.btnSkip1Pair)
            Pick("tskip_LR.xml")
            page.mnuOpenLeftToRightFile.PerformClick()
            Assert.Equal({"41", "10"}, {page.lblStep7Value.Text, page.grdLefttoRight.ActiveSheet.RowCount.ToString})
            Assert.Equal("Condition Every Other Lane", page.lblSkipping.Text)
            Click(page.btnLeftToRight)
            Assert.Equal("Condition Every Other Lane", page.lblSkipping.Text)
            Pick("tskip_LR.xml")
            page.mnuDeleteLeftToRight.PerformClick()
            Assert.False(IO.File.Exists(file))
        End Using
    End Sub

    <Fact>
    Public Sub GlobalAdjustments_ReadAdjustCappingAndRailSendSaveOpenDelete()
        Put("D23304", 6)
        Put("D8880", 360, 200, 101, 201, 102)
        Dim file = Path.Combine(Application.StartupPath, "GlobalSkipLaneToLaneLR", "tskip_LR.xml")
        Dim page As New GlbalLaneToLaneAdjustments
        Using Host(page)
            Assert.True(Wait(Function() page.grdLefttoRight.ActiveSheet.RowCount = 5))
            Click(page.btnLeftToRight)
            page.mnuReadLeftToRight.PerformClick()
            Assert.True(Wait(Function() Said.Contains("Read Complete!")))
            Assert.Equal({"1", "2", "360"}, {page.lblStartLane.Text, page.lblEndLane.Text, page.lblStep7Value.Text})
            Click(page.btnAdjustCapping)
            Click(page.btnPlus10)   ' 370 is above the limit of 365: ignored
            Click(page.btnPlus1)
            Click(page.btnAdjustRail)
            Click(page.btnMinus1)
            page.mnuSendLeftToRight.PerformClick()
            Assert.True(Wait(Function() Said.Contains("Send Left To Right Complete!")))
            AssertWords("D8880", 361, 199, 361, 199, 361)

            SaveAs("tskip")
            page.mnuSaveLeftToRight.PerformClick()
            Click(page.btnPlus1)
            Pick("tskip_LR.xml")
            page.mnuOpenLeftToRightFile.PerformClick()
            Assert.Equal("199", page.grdLefttoRight.ActiveSheet.GetText(3, 1))
            Pick("tskip_LR.xml")
            page.mnuDeleteLeftToRight.PerformClick()
            Assert.False(IO.File.Exists(file))
        End Using
    End Sub

    <Fact>
    Public Sub GlobalAdjustments_RightToLeftSend_WritesTheLanesReversed_KeepsTheOtherWords()
        Put("D23304", 6)
        Put("D8969", Enumerable.Range(40, 90).ToArray())   ' word k holds 40 + k
        Dim page As New GlbalLaneToLaneAdjustments
        Using Host(page)
            Assert.True(Wait(Function() page.grdRightToLeft.ActiveSheet.RowCount = 5))
            Click(page.btnRightToLeft)
            page.mnuReadRightToLeft.PerformClick()
            Assert.True(Wait(Function() Said.Contains("Read Complete!")))
            Assert.Equal({"6-5", "129"}, {page.grdRightToLeft.ActiveSheet.GetText(0, 0), page.lblStep7Value.Text})
            Click(page.btnAdjustCapping)
            Click(page.btnPlus1)
            page.mnuSendRightToLeft.PerformClick()
            Assert.True(Wait(Function() Said.Contains("Send Right To Left Complete!")))
            AssertWords("D9053", 124, 130, 126, 130, 128, 130)
            AssertWords("D8969", 40, 41)
        End Using
    End Sub

    <Fact>
    Public Sub AdvancedLaneToLane_DirectionBit_NextAndLastLanePulse_StepAdjustReachesThePlc()
        Put("D23291", 3, 4)
        Put("D23111", 100, 101, 102, 103, 104, 105, 106, 107)
        Put("20", 0)
        Dim page As New AdvancedLaneToLane
        Using Host(page)
            Click(page.btnLeftToRight)
            Assert.True(Wait(Function() Val(page.lblStep3Value.Text) = 102))
            AssertWords("20", 1)   ' 20.00 alone
            Put("D23291", 4, 5)
            Put("20", 11)   ' 20.00 and 20.04 on: Next Lane must leave 20.04 off
            Click(page.btnNextLane)
            Assert.True(Wait(Function() Val(page.lblStartLane.Text) = 4))
            Put("20", 21)
            Click(page.btnLastLane)
            AssertWords("20", 1)
            Click(page.lblStep3)
            Click(page.btnPlus10)
            Assert.True(Wait(Function() Val(page.lblStep3Value.Text) = 112))
            AssertWords("D23113", 112)
            ' Two presses before the controller's reply both count.
            Run(page, "btnPlus10_Click", page.btnPlus10, EventArgs.Empty)
            Run(page, "btnPlus10_Click", page.btnPlus10, EventArgs.Empty)
            AssertWords("D23113", 132)
            Click(page.btnRightToLeft)
            AssertWords("20", 2)
        End Using
    End Sub
End Class
