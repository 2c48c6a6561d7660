' Stand-in for the outside library C1.Win.C1Chart3D: the program only declares a C1Chart3D and never uses it.

Namespace C1.Win.C1Chart3D

    Public Class C1Chart3D
        Inherits Control
    End Class

End Namespace
