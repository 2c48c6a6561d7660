Imports ManageAllPatterns

Public Class mMain

    ''' <summary>
    ''' The values are fixed integers that LoadPage dispatches on. None ends the program instead of
    ''' showing a page.
    ''' </summary>
    Public Enum States
        None = 0
        StartPage = 1
        KosiSettings = 2
        PatternDesigner = 3
        SystemSettings = 4
        SevenDayPlanner = 5
        ProductCalculator = 6
        PLCDATA = 7
        ReadWriteAllPatterns = 8
        PatternLibrary = 9
        WalkSettings = 10
        StandardSkipping = 11
        CustomSkipping = 12
        AdvancedLaneToLane = 13
        GlobalLaneToLaneAdjustments = 14
    End Enum

    ''' <summary>
    ''' Forces en-US on the current thread only, and only when the machine's culture differs. Number
    ''' parsing and formatting on this thread then use a period as the decimal separator.
    ''' </summary>
    Private Sub IsComma()
        If System.Globalization.CultureInfo.CurrentCulture.Name <> "en-US" Then
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        End If
    End Sub

    ''' <summary>
    ''' Replaces the whole client area with one newly built page that fills the window. A state with
    ''' no case leaves the current page in place.
    ''' </summary>
    Public Sub LoadPage(state As States)

        Dim c As Control = Nothing
        Select Case state
            Case States.None
                End
            Case States.StartPage
                c = New Home
                c.Dock = DockStyle.Fill
            Case States.KosiSettings
                c = New KosiSettings
                c.Dock = DockStyle.Fill
            Case States.PatternDesigner
                c = New PatternDesign
                c.Dock = DockStyle.Fill
            Case States.SevenDayPlanner
                c = New SevenDayPlanner
                c.Dock = DockStyle.Fill
            Case States.ProductCalculator
                c = New pProductCalculator
                c.Dock = DockStyle.Fill
            Case States.PLCDATA
                c = New PLCData
                c.Dock = DockStyle.Fill
            Case States.ReadWriteAllPatterns
                c = New ReadWriteAllPatterns
                c.Dock = DockStyle.Fill
            Case States.PatternLibrary
                c = New PatternLibrary
                c.Dock = DockStyle.Fill
            Case States.WalkSettings
                c = New WalkSettings
                c.Dock = DockStyle.Fill
            Case States.StandardSkipping
                c = New StandardSkipping
                c.Dock = DockStyle.Fill
            Case States.CustomSkipping
                c = New CustomSkipping
                c.Dock = DockStyle.Fill
            Case States.GlobalLaneToLaneAdjustments
                c = New GlbalLaneToLaneAdjustments
                c.Dock = DockStyle.Fill
            Case States.AdvancedLaneToLane
                c = New AdvancedLaneToLane
                c.Dock = DockStyle.Fill
            Case States.SystemSettings
                c = New SystemSettings
                c.Dock = DockStyle.Fill
        End Select

        If Not c Is Nothing Then
            Dim oldControls(Controls.Count - 1) As Control
            Controls.CopyTo(oldControls, 0)
            Controls.Clear()
            Controls.Add(c)
            For Each oldControl As Control In oldControls
                oldControl.Dispose()
            Next
        End If

    End Sub

    Private Sub ChangeScreen()
        ' Passing through Normal makes Windows recompute the maximized bounds. Setting Maximized
        ' again while already maximized would change nothing.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub mMain_Load(sender As Object, e As EventArgs) Handles Me.Load

        LoadPage(States.StartPage)
        ' This runs after the start page is built, so that page's constructor still sees the
        ' machine's culture.
        IsComma()

    End Sub

End Class
