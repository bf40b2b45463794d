' Part of the report engine stand-in (CrystalDecisions): writes a rendered report as a PDF of A4
' pages, its text lines and pictures one below the other, through the PDFsharp package.
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace CrystalDecisions.CrystalReports.Engine

    Friend Class PdfFile
        Private Const Margin As Double = 40, Leading As Double = 14, MaxChars As Integer = 95

        ''' <summary>
        ''' Pages hold plain text lines, cut at 95 characters, and stacked pictures; the PDF export
        ''' in Crystal Reports keeps the report's layout and positions.
        ''' </summary>
        Friend Shared Sub Write(ByVal items As List(Of Object), ByVal fileName As String)
            ' No fonts are installed for PDFsharp here: it takes its fail-safe font for every family.
            If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then
                PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
            End If
            Dim font As New XFont("Arial", 10)
            Using doc As New PdfDocument
                Dim g As XGraphics = Nothing
                Dim page As PdfPage = Nothing
                Dim y As Double = Double.MaxValue
                For Each item As Object In items
                    If TypeOf item Is Byte() Then
                        Using img As XImage = XImage.FromStream(New System.IO.MemoryStream(CType(item, Byte())))
                            Dim w As Double = Math.Min(515, img.PixelWidth / 2)
                            Dim h As Double = img.PixelHeight * w / Math.Max(1, img.PixelWidth)
                            If page Is Nothing OrElse y + h > page.Height.Point - Margin Then g = NewPage(doc, g, page, y)
                            g.DrawImage(img, Margin, y, w, h)
                            y += h + 6
                        End Using
                    Else
                        Dim text As String = CStr(item)
                        Do
                            If page Is Nothing OrElse y + Leading > page.Height.Point - Margin Then g = NewPage(doc, g, page, y)
                            Dim part As String = If(text.Length > MaxChars, text.Substring(0, MaxChars), text)
                            text = text.Substring(part.Length)
                            g.DrawString(part, font, XBrushes.Black, Margin, y + 10)
                            y += Leading
                        Loop While text.Length > 0
                    End If
                Next
                If page Is Nothing Then g = NewPage(doc, g, page, y)
                g.Dispose()
                doc.Save(fileName)
            End Using
        End Sub

        Private Shared Function NewPage(ByVal doc As PdfDocument, ByVal g As XGraphics, ByRef page As PdfPage, ByRef y As Double) As XGraphics
            If g IsNot Nothing Then g.Dispose()
            page = doc.AddPage()
            page.Size = PdfSharp.PageSize.A4
            y = Margin
            Return XGraphics.FromPdfPage(page)
        End Function
    End Class

End Namespace
