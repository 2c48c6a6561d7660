''' <summary>
''' The Seven Day Planner page: a page with the header, whose Back returns to the start page and
''' whose Exit closes the program, as the Kosi Settings page does.
''' </summary>
Public Class SevenDayPlanner
    Inherits KosiSettings

    Public Sub New()
        Header.Title = "SEVEN DAY PLANNER"
        Name = "SevenDayPlanner"
    End Sub
End Class
