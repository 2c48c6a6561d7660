' Stand-in for the outside library Syncfusion.XlsIO: opens, fills and saves a workbook through ClosedXML.
' The real library's interfaces are plain classes here, under the same names.
Imports System.IO
Imports ClosedXML.Excel

Namespace Syncfusion.XlsIO

    Public Enum ExcelShapeLineStyle
        Line_Single = 1
    End Enum

    Public Class ExcelEngine
        Public ReadOnly Property Excel As New IApplication
    End Class

    Public Class IApplication
        Public ReadOnly Property Workbooks As New IWorkbooks
    End Class

    Public Class IWorkbooks
        Public Function Open(path As String) As IWorkbook
            Return New IWorkbook(New XLWorkbook(path))
        End Function
    End Class

    Public Class IWorkbook

        Private ReadOnly mBook As XLWorkbook

        Public ReadOnly Property Worksheets As New List(Of IWorksheet)

        Friend Sub New(book As XLWorkbook)
            mBook = book
            For Each ws In book.Worksheets
                Worksheets.Add(New IWorksheet(ws))
            Next
        End Sub

        ''' <summary>
        ''' Places the pictures added since the last save, each at its cell with its size (and a
        ''' one-pixel black frame for Line_Single), then writes the workbook to path.
        ''' </summary>
        Public Sub SaveAs(path As String)
            For Each Sheet In Worksheets
                For Each p In Sheet.Pictures.Added
                    Dim img As Image = p.Image
                    If p.Line.Style = ExcelShapeLineStyle.Line_Single Then
                        img = New Bitmap(p.Image)
                        Using g = Graphics.FromImage(img)
                            g.DrawRectangle(Pens.Black, 0, 0, img.Width - 1, img.Height - 1)
                        End Using
                    End If
                    Dim ms As New MemoryStream
                    img.Save(ms, Imaging.ImageFormat.Png)
                    ms.Position = 0
                    Sheet.Sheet.AddPicture(ms, Drawings.XLPictureFormat.Png).MoveTo(Sheet.Sheet.Cell(p.Row, p.Column)).WithSize(p.Width, p.Height)
                Next
                Sheet.Pictures.Added.Clear()
            Next
            mBook.SaveAs(path)
        End Sub

    End Class

    Public Class IWorksheet

        Friend ReadOnly Sheet As IXLWorksheet

        Public ReadOnly Property Pictures As New IPictures

        Friend Sub New(ws As IXLWorksheet)
            Sheet = ws
        End Sub

        ''' <summary>Writes value into the cell at a 1-based row and column.</summary>
        Public Sub SetValue(row As Integer, column As Integer, value As String)
            Sheet.Cell(row, column).Value = value
        End Sub

    End Class

    Public Class IPictures

        Friend ReadOnly Added As New List(Of IPictureShape)

        Public Function AddPicture(row As Integer, column As Integer, file As String) As IPictureShape
            ' Read through memory so the image file stays free to be written again.
            Return AddPicture(row, column, Image.FromStream(New MemoryStream(IO.File.ReadAllBytes(file))))
        End Function

        ''' <summary>Anchors img at the 1-based row and column, at its own size until Width/Height are set.</summary>
        Public Function AddPicture(row As Integer, column As Integer, img As Image) As IPictureShape
            Dim p As New IPictureShape With {.Row = row, .Column = column, .Image = img, .Width = img.Width, .Height = img.Height}
            Added.Add(p)
            Return p
        End Function

    End Class

    Public Class IPictureShape
        Friend Row, Column As Integer
        Friend Image As Image
        Public Property Width As Integer
        Public Property Height As Integer
        Public ReadOnly Property Line As New IShapeLineFormat
    End Class

    Public Class IShapeLineFormat
        Public Property Style As ExcelShapeLineStyle
    End Class

End Namespace
