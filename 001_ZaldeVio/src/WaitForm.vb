''' <summary>
''' The "please wait" box shown while a pattern is read from a slot. PatternDesign shows it with
''' ShowDialog on its own thread and ends that thread when the read is over.
''' </summary>
Public Class WaitForm

End Class
