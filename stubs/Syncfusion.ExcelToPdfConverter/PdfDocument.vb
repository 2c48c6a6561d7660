' Stand-in for the outside library Syncfusion.Pdf: a PDF document held by PDFsharp.
Namespace Syncfusion.Pdf

    Public Class PdfDocument

        Friend ReadOnly Document As New PdfSharp.Pdf.PdfDocument

        Public Sub Save(path As String)
            Document.Save(path)
        End Sub

    End Class

End Namespace
