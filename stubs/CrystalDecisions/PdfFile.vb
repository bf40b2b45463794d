' Part of the report engine stand-in (CrystalDecisions): writes a rendered report as a plain PDF,
' A4 pages of Helvetica text lines and JPEG pictures.
Namespace CrystalDecisions.CrystalReports.Engine

    Friend Class PdfFile
        Private Const Top As Integer = 800, Bottom As Integer = 40, Left As Integer = 40, Leading As Integer = 14, MaxChars As Integer = 95

        Friend Shared Sub Write(ByVal items As List(Of Object), ByVal fileName As String)
            Dim pages As New List(Of Text.StringBuilder)
            Dim pageImages As New List(Of List(Of Integer))
            Dim images As New List(Of Byte())
            Dim imageSizes As New List(Of Size)
            Dim y As Integer = Bottom - 1
            For Each item As Object In items
                If TypeOf item Is Byte() Then
                    Dim jpeg As Byte() = CType(item, Byte())
                    Dim px As Size
                    Using ms As New IO.MemoryStream(jpeg), img As Image = Image.FromStream(ms)
                        px = img.Size
                        If Not img.RawFormat.Equals(Imaging.ImageFormat.Jpeg) Then
                            Using outStream As New IO.MemoryStream
                                img.Save(outStream, Imaging.ImageFormat.Jpeg)
                                jpeg = outStream.ToArray
                            End Using
                        End If
                    End Using
                    Dim w As Integer = Math.Min(515, px.Width \ 2)
                    Dim h As Integer = CInt(px.Height * w / Math.Max(1, px.Width))
                    If y - h < Bottom Then y = NewPage(pages, pageImages)
                    images.Add(jpeg)
                    imageSizes.Add(px)
                    pageImages(pageImages.Count - 1).Add(images.Count)
                    pages(pages.Count - 1).AppendFormat("q {0} 0 0 {1} {2} {3} cm /Im{4} Do Q" & vbLf, w, h, Left, y - h, images.Count)
                    y -= h + 6
                Else
                    Dim text As String = CStr(item)
                    Do
                        If y < Bottom Then y = NewPage(pages, pageImages)
                        Dim part As String = If(text.Length > MaxChars, text.Substring(0, MaxChars), text)
                        text = text.Substring(part.Length)
                        pages(pages.Count - 1).AppendFormat("BT /F1 10 Tf {0} {1} Td ({2}) Tj ET" & vbLf, Left, y - 10, Escape(part))
                        y -= Leading
                    Loop While text.Length > 0
                End If
            Next
            If pages.Count = 0 Then NewPage(pages, pageImages)

            ' Objects: 1 catalog, 2 page tree, 3 font, then the pictures, then a page and its
            ' contents for each page.
            Dim enc As Text.Encoding = Text.Encoding.GetEncoding(1252)
            Dim offsets As New List(Of Long)
            Using out As New IO.FileStream(fileName, IO.FileMode.Create)
                Dim put As Action(Of String) = Sub(s As String)
                                                   Dim b As Byte() = enc.GetBytes(s)
                                                   out.Write(b, 0, b.Length)
                                               End Sub
                Dim firstPage As Integer = 4 + images.Count
                put("%PDF-1.4" & vbLf)
                offsets.Add(out.Position) : put("1 0 obj << /Type /Catalog /Pages 2 0 R >> endobj" & vbLf)
                Dim kids As New Text.StringBuilder
                For i As Integer = 0 To pages.Count - 1
                    kids.AppendFormat("{0} 0 R ", firstPage + 2 * i)
                Next
                offsets.Add(out.Position) : put("2 0 obj << /Type /Pages /Kids [" & kids.ToString & "] /Count " & pages.Count & " >> endobj" & vbLf)
                offsets.Add(out.Position) : put("3 0 obj << /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >> endobj" & vbLf)
                For i As Integer = 0 To images.Count - 1
                    offsets.Add(out.Position)
                    put(String.Format("{0} 0 obj << /Type /XObject /Subtype /Image /Width {1} /Height {2} /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length {3} >> stream" & vbLf, 4 + i, imageSizes(i).Width, imageSizes(i).Height, images(i).Length))
                    out.Write(images(i), 0, images(i).Length)
                    put(vbLf & "endstream endobj" & vbLf)
                Next
                For i As Integer = 0 To pages.Count - 1
                    Dim xobjects As New Text.StringBuilder
                    For Each n As Integer In pageImages(i)
                        xobjects.AppendFormat("/Im{0} {1} 0 R ", n, 3 + n)
                    Next
                    offsets.Add(out.Position)
                    put(String.Format("{0} 0 obj << /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> /XObject << {1}>> >> /Contents {2} 0 R >> endobj" & vbLf, firstPage + 2 * i, xobjects, firstPage + 2 * i + 1))
                    Dim content As Byte() = enc.GetBytes(pages(i).ToString)
                    offsets.Add(out.Position)
                    put(String.Format("{0} 0 obj << /Length {1} >> stream" & vbLf, firstPage + 2 * i + 1, content.Length))
                    out.Write(content, 0, content.Length)
                    put(vbLf & "endstream endobj" & vbLf)
                Next
                Dim xref As Long = out.Position
                put("xref" & vbLf & "0 " & (offsets.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    put(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                put("trailer << /Size " & (offsets.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub

        Private Shared Function NewPage(ByVal pages As List(Of Text.StringBuilder), ByVal pageImages As List(Of List(Of Integer))) As Integer
            pages.Add(New Text.StringBuilder)
            pageImages.Add(New List(Of Integer))
            Return Top
        End Function

        Private Shared Function Escape(ByVal s As String) As String
            Return s.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function
    End Class

End Namespace
