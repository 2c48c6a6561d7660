''' <summary>
''' The "please wait" box shown while a pattern is read from a slot. PatternDesign shows it on the
''' page's thread and disposes it when the read is over.
''' </summary>
Public Class WaitForm

End Class
