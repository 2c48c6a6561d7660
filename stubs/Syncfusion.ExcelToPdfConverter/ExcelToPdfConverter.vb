' Stand-in for the outside library Syncfusion.ExcelToPdfConverter: reads the saved workbook with ClosedXML and
' draws the first sheet's cells (text and borders) and pictures onto PDF pages with PDFsharp.
Imports ClosedXML.Excel
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Fonts

Namespace Syncfusion.ExcelToPdfConverter

    ''' <summary>
    ''' Unlike Syncfusion's converter, which renders every sheet of the workbook and applies the
    ''' chosen LayoutOptions, this stub draws only the first sheet, unscaled, and ignores
    ''' LayoutOptions, DisplayGridLines and ExportQualityImage.
    ''' </summary>
    Public Enum LayoutOptions
        NoScaling
    End Enum

    Public Enum GridLinesDisplayStyle
        Invisible
    End Enum

    Public Class ExcelToPdfConverterSettings
        Public Property LayoutOptions As LayoutOptions
        Public Property TemplateDocument As Syncfusion.Pdf.PdfDocument
        Public Property DisplayGridLines As GridLinesDisplayStyle
        Public Property ExportQualityImage As Boolean
    End Class

    Public Class ExcelToPdfConverter

        ' A4 portrait in points, with a half-inch margin.
        Private Const PageHeight As Double = 842, Margin As Double = 36

        Private ReadOnly mPath As String

        Public Sub New(path As String)
            mPath = path
        End Sub

        ''' <summary>
        ''' Draws the first sheet unscaled (column widths at 7 pixels a character, 0.75 point a
        ''' pixel) onto A4 pages added to the settings' TemplateDocument, or to a new document. A
        ''' row that would overrun a page, with the pictures anchored on it, starts the next one.
        ''' </summary>
        Public Function Convert(settings As ExcelToPdfConverterSettings) As Syncfusion.Pdf.PdfDocument
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New DejaVuFontResolver
            Dim pdf = If(settings.TemplateDocument, New Syncfusion.Pdf.PdfDocument)
            Using book As New XLWorkbook(mPath)
                Dim ws = book.Worksheet(1)
                Dim colX = Function(c As Integer) Margin + Enumerable.Range(1, c - 1).Sum(Function(i) ws.Column(i).Width * 5.25)
                Dim rowY = Function(r As Integer) Enumerable.Range(1, r - 1).Sum(Function(i) ws.Row(i).Height)
                Dim pics = ws.Pictures.ToList()
                Dim lastRow = Math.Max(If(ws.LastRowUsed(XLCellsUsedOptions.All)?.RowNumber, 1), pics.Select(Function(p) p.TopLeftCell.Address.RowNumber).DefaultIfEmpty(1).Max())

                ' The page each row lands on, and the sheet's y (from row 1) where each page starts.
                Dim rowPage(lastRow) As Integer, pageTop As New List(Of Double) From {0}
                For r = 1 To lastRow
                    Dim row = r
                    Dim extent = pics.Where(Function(p) p.TopLeftCell.Address.RowNumber = row).Select(Function(p) (p.GetOffset(Drawings.XLMarkerPosition.TopLeft).Y + p.Height) * 0.75).DefaultIfEmpty(0).Max()
                    Dim y = rowY(r)
                    If y > pageTop.Last() AndAlso y - pageTop.Last() + Math.Max(extent, ws.Row(r).Height) > PageHeight - 2 * Margin Then pageTop.Add(y)
                    rowPage(r) = pageTop.Count - 1
                Next
                Dim pages = pageTop.Select(Function(t) XGraphics.FromPdfPage(pdf.Document.AddPage())).ToList()
                Dim rect = Function(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer) New XRect(colX(c1), Margin + rowY(r1) - pageTop(rowPage(r1)), colX(c2 + 1) - colX(c1), rowY(r2 + 1) - rowY(r1))

                Dim pen As New XPen(XColors.Black, 0.75)
                For Each cell In ws.CellsUsed(XLCellsUsedOptions.All)
                    Dim r = cell.Address.RowNumber, c = cell.Address.ColumnNumber
                    If r > lastRow Then Continue For
                    Dim g = pages(rowPage(r))
                    Dim rc = rect(r, c, r, c)
                    Dim b = cell.Style.Border
                    If b.TopBorder <> XLBorderStyleValues.None Then g.DrawLine(pen, rc.TopLeft, rc.TopRight)
                    If b.BottomBorder <> XLBorderStyleValues.None Then g.DrawLine(pen, rc.BottomLeft, rc.BottomRight)
                    If b.LeftBorder <> XLBorderStyleValues.None Then g.DrawLine(pen, rc.TopLeft, rc.BottomLeft)
                    If b.RightBorder <> XLBorderStyleValues.None Then g.DrawLine(pen, rc.TopRight, rc.BottomRight)

                    Dim text = cell.GetFormattedString()
                    If text = "" Then Continue For
                    If cell.IsMerged Then
                        Dim m = cell.MergedRange.RangeAddress
                        rc = rect(r, c, m.LastAddress.RowNumber, m.LastAddress.ColumnNumber)
                    End If
                    Dim a = cell.Style.Alignment
                    ' Only bold is kept and every font name resolves to DejaVu Sans, so italic and
                    ' the cell's own font are lost, unlike the real converter, which renders with
                    ' the fonts the cells name.
                    Dim font As New XFont(cell.Style.Font.FontName, cell.Style.Font.FontSize, If(cell.Style.Font.Bold, XFontStyleEx.Bold, XFontStyleEx.Regular))
                    If a.WrapText OrElse text.Contains(vbLf) Then
                        Dim tf As New XTextFormatter(g)
                        tf.DrawString(text.Replace(vbCr, ""), font, XBrushes.Black, rc, XStringFormats.TopLeft)
                    Else
                        Dim f As New XStringFormat With {
                            .Alignment = If(a.Horizontal = XLAlignmentHorizontalValues.Center OrElse a.Horizontal = XLAlignmentHorizontalValues.CenterContinuous, XStringAlignment.Center, If(a.Horizontal = XLAlignmentHorizontalValues.Right, XStringAlignment.Far, XStringAlignment.Near)),
                            .LineAlignment = If(a.Vertical = XLAlignmentVerticalValues.Top, XLineAlignment.Near, If(a.Vertical = XLAlignmentVerticalValues.Center, XLineAlignment.Center, XLineAlignment.Far))}
                        ' Text is always drawn black and cell fills are never painted, while the
                        ' real converter keeps the cells' font and fill colours.
                        g.DrawString(text, font, XBrushes.Black, rc, f)
                    End If
                Next

                For Each p In pics
                    Dim at = p.TopLeftCell.Address, offset = p.GetOffset(Drawings.XLMarkerPosition.TopLeft)
                    Dim rc = rect(at.RowNumber, at.ColumnNumber, at.RowNumber, at.ColumnNumber)
                    pages(rowPage(at.RowNumber)).DrawImage(XImage.FromStream(p.ImageStream), rc.X + offset.X * 0.75, rc.Y + offset.Y * 0.75, p.Width * 0.75, p.Height * 0.75)
                Next
                pages.ForEach(Sub(g) g.Dispose())
            End Using
            Return pdf
        End Function

    End Class

    ''' <summary>Gives PDFsharp Debian's DejaVu Sans for every font the sheet names.</summary>
    Friend Class DejaVuFontResolver
        Implements IFontResolver

        Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(isBold, "DejaVuSans-Bold", "DejaVuSans"))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Return IO.File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/" & faceName & ".ttf")
        End Function

    End Class

End Namespace
