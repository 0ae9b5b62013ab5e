' Part of the DevExpress reporting stand-in: writes a report's pages to a PDF file. Each page is
' a 300 dpi picture (zlib-compressed RGB) with the label texts laid over it as invisible text, so
' the file can be searched and its text extracted.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.IO.Compression
Imports System.Text

Namespace DevExpress.XtraReports.UI

    Friend NotInheritable Class PdfPageWriter

        Private Const sngDpi As Single = 300.0F

        Private Sub New()
        End Sub

        Public Shared Sub Write(ByVal report As XtraReport, ByVal strPath As String)
            Dim intPages As Integer = report.PageCount
            Dim sngW As Single = report.PageWidth * 72.0F / 100.0F
            Dim sngH As Single = report.PageHeight * 72.0F / 100.0F
            Using fs As New FileStream(strPath, FileMode.Create, FileAccess.Write)
                Dim offsets As New List(Of Long)()
                Dim latin As Encoding = Encoding.GetEncoding(28591)
                Dim writeText As Action(Of String) = Sub(s As String)
                                                         Dim bytes As Byte() = latin.GetBytes(s)
                                                         fs.Write(bytes, 0, bytes.Length)
                                                     End Sub
                Dim beginObject As Action(Of Integer) = Sub(n As Integer)
                                                            While offsets.Count < n
                                                                offsets.Add(0)
                                                            End While
                                                            offsets(n - 1) = fs.Position
                                                            writeText(n & " 0 obj" & vbLf)
                                                        End Sub
                Dim writeStream As Action(Of String, Byte()) = Sub(strDict As String, data As Byte())
                                                                   writeText("<< " & strDict & " /Length " & data.Length & " >>" & vbLf & "stream" & vbLf)
                                                                   fs.Write(data, 0, data.Length)
                                                                   writeText(vbLf & "endstream" & vbLf & "endobj" & vbLf)
                                                               End Sub
                writeText("%PDF-1.4" & vbLf)
                ' Objects: 1 catalog, 2 page tree, 3 font, then per page: page, contents, picture.
                Dim kids As New StringBuilder()
                For i As Integer = 0 To intPages - 1
                    kids.Append(4 + i * 3).Append(" 0 R ")
                Next
                beginObject(1)
                writeText("<< /Type /Catalog /Pages 2 0 R >>" & vbLf & "endobj" & vbLf)
                beginObject(2)
                writeText("<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & intPages & " >>" & vbLf & "endobj" & vbLf)
                beginObject(3)
                writeText("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>" & vbLf & "endobj" & vbLf)
                For i As Integer = 0 To intPages - 1
                    Dim intObj As Integer = 4 + i * 3
                    Dim intWidth As Integer, intHeight As Integer
                    Dim pixels As Byte()
                    Using bmp As Bitmap = report.RenderPage(i, sngDpi)
                        intWidth = bmp.Width
                        intHeight = bmp.Height
                        pixels = RgbBytes(bmp)
                    End Using
                    beginObject(intObj)
                    writeText(String.Format(Globalization.CultureInfo.InvariantCulture,
                        "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0:0.##} {1:0.##}] /Resources << /XObject << /Im0 {2} 0 R >> /Font << /F1 3 0 R >> >> /Contents {3} 0 R >>" & vbLf & "endobj" & vbLf,
                        sngW, sngH, intObj + 2, intObj + 1))
                    beginObject(intObj + 1)
                    writeStream("", latin.GetBytes(PageContent(report, i, sngW, sngH)))
                    beginObject(intObj + 2)
                    writeStream("/Type /XObject /Subtype /Image /Width " & intWidth & " /Height " & intHeight &
                                " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /FlateDecode", Zlib(pixels))
                Next
                Dim lngXref As Long = fs.Position
                Dim xref As New StringBuilder()
                xref.Append("xref" & vbLf & "0 " & (offsets.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each lngOffset As Long In offsets
                    xref.Append(lngOffset.ToString("0000000000")).Append(" 00000 n " & vbLf)
                Next
                xref.Append("trailer" & vbLf & "<< /Size " & (offsets.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & lngXref & vbLf & "%%EOF" & vbLf)
                writeText(xref.ToString())
            End Using
        End Sub

        ''' <summary>Draws the page picture over the whole page, then the texts in render mode 3 (invisible).</summary>
        Private Shared Function PageContent(ByVal report As XtraReport, ByVal intPage As Integer, ByVal sngW As Single, ByVal sngH As Single) As String
            Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            Dim sb As New StringBuilder()
            sb.AppendFormat(inv, "q {0:0.##} 0 0 {1:0.##} 0 0 cm /Im0 Do Q" & vbLf, sngW, sngH)
            For Each item As PrintedItem In report.PageTexts(intPage)
                Dim sngSize As Single = item.Control.Font.SizeInPoints
                Dim sngX As Single = item.Bounds.X * 0.72F
                Dim sngY As Single = sngH - item.Bounds.Y * 0.72F - sngSize
                sb.AppendFormat(inv, "BT 3 Tr /F1 {0:0.##} Tf {1:0.##} {2:0.##} Td (", sngSize, sngX, sngY)
                For Each c As Char In item.Text.Replace(vbCr, " ").Replace(vbLf, " ")
                    If c = "("c OrElse c = ")"c OrElse c = "\"c Then sb.Append("\"c)
                    sb.Append(If(AscW(c) > 255, "?"c, c))
                Next
                sb.Append(") Tj ET" & vbLf)
            Next
            Return sb.ToString()
        End Function

        Private Shared Function RgbBytes(ByVal bmp As Bitmap) As Byte()
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            Try
                Dim row(data.Stride - 1) As Byte
                Dim result(bmp.Width * bmp.Height * 3 - 1) As Byte
                For y As Integer = 0 To bmp.Height - 1
                    Runtime.InteropServices.Marshal.Copy(IntPtr.Add(data.Scan0, y * data.Stride), row, 0, data.Stride)
                    Dim intBase As Integer = y * bmp.Width * 3
                    For x As Integer = 0 To bmp.Width - 1
                        result(intBase + x * 3) = row(x * 3 + 2)
                        result(intBase + x * 3 + 1) = row(x * 3 + 1)
                        result(intBase + x * 3 + 2) = row(x * 3)
                    Next
                Next
                Return result
            Finally
                bmp.UnlockBits(data)
            End Try
        End Function

        ''' <summary>zlib stream (header, deflate data, Adler-32) as /FlateDecode expects.</summary>
        Private Shared Function Zlib(ByVal data As Byte()) As Byte()
            Using ms As New MemoryStream()
                ms.WriteByte(&H78)
                ms.WriteByte(&H9C)
                Using deflate As New DeflateStream(ms, CompressionMode.Compress, True)
                    deflate.Write(data, 0, data.Length)
                End Using
                Dim a As UInteger = 1, b As UInteger = 0
                For Each v As Byte In data
                    a = (a + v) Mod 65521UI
                    b = (b + a) Mod 65521UI
                Next
                Dim adler As UInteger = (b << 16) Or a
                ms.WriteByte(CByte(adler >> 24))
                ms.WriteByte(CByte((adler >> 16) And &HFFUI))
                ms.WriteByte(CByte((adler >> 8) And &HFFUI))
                ms.WriteByte(CByte(adler And &HFFUI))
                Return ms.ToArray()
            End Using
        End Function

    End Class

End Namespace
