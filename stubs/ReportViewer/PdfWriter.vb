' Stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms): writes laid-out report pages
' as a plain PDF 1.4 file (Helvetica text, boxes, lines, Flate-compressed RGB images).
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Microsoft.Reporting.WinForms

    Friend NotInheritable Class PdfWriter

        Public Shared Function Write(ByVal lstPages As List(Of RdlPage)) As Byte()
            Dim lstObjs As New List(Of Byte()) From {Nothing, Nothing}
            ' The report's FontFamily is dropped here: every text run is set in one of these four
            ' standard Helvetica faces, picked by bold and italic, while ReportViewer's PDF output
            ' uses the fonts the report names.
            For Each strFont As String In {"Helvetica", "Helvetica-Bold", "Helvetica-Oblique", "Helvetica-BoldOblique"}
                lstObjs.Add(Latin("<< /Type /Font /Subtype /Type1 /BaseFont /" & strFont & " /Encoding /WinAnsiEncoding >>"))
            Next
            Dim sbKids As New StringBuilder()
            For Each objPage As RdlPage In lstPages
                Dim intPageObj As Integer = lstObjs.Count + 1
                lstObjs.Add(Nothing)
                Dim sb As New StringBuilder(), sbImages As New StringBuilder()
                Dim H As Single = objPage.Height
                For Each op As RdlOp In objPage.Ops
                    Select Case op.Kind
                        Case "Text"
                            Dim intFont As Integer = 1 + If(op.Bold, 1, 0) + If(op.Italic, 2, 0)
                            sb.AppendLine(F("BT /F{0} {1} Tf {2} rg {3} {4} Td ({5}) Tj ET", intFont, op.FontSize, Rgb(op.Color), op.X, H - op.Y - op.FontSize * 0.9F, Escape(op.Text)))
                        Case "Rect"
                            If Not op.Fill.IsEmpty Then sb.AppendLine(F("{0} rg {1} {2} {3} {4} re f", Rgb(op.Fill), op.X, H - op.Y - op.H, op.W, op.H))
                            If op.LineWidth > 0 Then sb.AppendLine(F("{0} RG {1} w {2} {3} {4} {5} re S", Rgb(op.Color), op.LineWidth, op.X, H - op.Y - op.H, op.W, op.H))
                        Case "Line"
                            sb.AppendLine(F("{0} RG {1} w {2} {3} m {4} {5} l S", Rgb(op.Color), op.LineWidth, op.X, H - op.Y, op.X + op.W, H - op.Y - op.H))
                        Case "Image"
                            lstObjs.Add(ImageObject(op))
                            sbImages.Append(F("/Im{0} {0} 0 R ", lstObjs.Count))
                            sb.AppendLine(F("q {0} 0 0 {1} {2} {3} cm /Im{4} Do Q", op.W, op.H, op.X, H - op.Y - op.H, lstObjs.Count))
                    End Select
                Next
                lstObjs.Add(StreamObject("", Latin(sb.ToString())))
                lstObjs(intPageObj - 1) = Latin(F("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0} {1}] /Resources << /Font << /F1 3 0 R /F2 4 0 R /F3 5 0 R /F4 6 0 R >> /XObject << {2}>> >> /Contents {3} 0 R >>",
                    objPage.Width, objPage.Height, sbImages, lstObjs.Count))
                sbKids.Append(intPageObj & " 0 R ")
            Next
            lstObjs(0) = Latin("<< /Type /Catalog /Pages 2 0 R >>")
            lstObjs(1) = Latin("<< /Type /Pages /Kids [" & sbKids.ToString() & "] /Count " & lstPages.Count & " >>")

            Using ms As New MemoryStream()
                Put(ms, "%PDF-1.4" & vbLf & "%" & ChrW(226) & ChrW(227) & ChrW(207) & ChrW(211) & vbLf)
                Dim arrOffsets(lstObjs.Count - 1) As Long
                For i As Integer = 0 To lstObjs.Count - 1
                    arrOffsets(i) = ms.Position
                    Put(ms, (i + 1) & " 0 obj" & vbLf)
                    ms.Write(lstObjs(i), 0, lstObjs(i).Length)
                    Put(ms, vbLf & "endobj" & vbLf)
                Next
                Dim lngXref As Long = ms.Position
                Dim sbXref As New StringBuilder("xref" & vbLf & "0 " & (lstObjs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each lngOffset As Long In arrOffsets
                    sbXref.Append(lngOffset.ToString("D10") & " 00000 n " & vbLf)
                Next
                sbXref.Append("trailer" & vbLf & "<< /Size " & (lstObjs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & lngXref & vbLf & "%%EOF" & vbLf)
                Put(ms, sbXref.ToString())
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>The picture as RGB pixels, at most 200 dpi of its drawn size, on white.</summary>
        Private Shared Function ImageObject(ByVal op As RdlOp) As Byte()
            Dim intW As Integer = Math.Max(1, Math.Min(op.Picture.Width, CInt(Math.Ceiling(op.W / 72 * 200))))
            Dim intH As Integer = Math.Max(1, Math.Min(op.Picture.Height, CInt(Math.Ceiling(op.H / 72 * 200))))
            Dim arrRgb(intW * intH * 3 - 1) As Byte
            Using bmp As New Bitmap(intW, intH, PixelFormat.Format24bppRgb)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.DrawImage(op.Picture, 0, 0, intW, intH)
                End Using
                Dim objData As BitmapData = bmp.LockBits(New Rectangle(0, 0, intW, intH), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
                Dim arrRow(objData.Stride - 1) As Byte
                For y As Integer = 0 To intH - 1
                    Marshal.Copy(IntPtr.Add(objData.Scan0, y * objData.Stride), arrRow, 0, objData.Stride)
                    For x As Integer = 0 To intW - 1
                        Dim i As Integer = (y * intW + x) * 3
                        arrRgb(i) = arrRow(x * 3 + 2)
                        arrRgb(i + 1) = arrRow(x * 3 + 1)
                        arrRgb(i + 2) = arrRow(x * 3)
                    Next
                Next
                bmp.UnlockBits(objData)
            End Using
            Return StreamObject(F("/Type /XObject /Subtype /Image /Width {0} /Height {1} /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /FlateDecode ", intW, intH), Zlib(arrRgb))
        End Function

        Private Shared Function StreamObject(ByVal strDict As String, ByVal arrData As Byte()) As Byte()
            Using ms As New MemoryStream()
                Put(ms, "<< " & strDict & "/Length " & arrData.Length & " >>" & vbLf & "stream" & vbLf)
                ms.Write(arrData, 0, arrData.Length)
                Put(ms, vbLf & "endstream")
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>Deflate data with the zlib header and Adler-32 trailer that FlateDecode expects.</summary>
        Private Shared Function Zlib(ByVal arrData As Byte()) As Byte()
            Using ms As New MemoryStream()
                ms.WriteByte(&H78)
                ms.WriteByte(&H9C)
                Using ds As New DeflateStream(ms, CompressionMode.Compress, True)
                    ds.Write(arrData, 0, arrData.Length)
                End Using
                Dim a As UInteger = 1, b As UInteger = 0
                For Each x As Byte In arrData
                    a = (a + x) Mod 65521UI
                    b = (b + a) Mod 65521UI
                Next
                Dim uintAdler As UInteger = (b << 16) Or a
                For intShift As Integer = 24 To 0 Step -8
                    ms.WriteByte(CByte((uintAdler >> intShift) And &HFFUI))
                Next
                Return ms.ToArray()
            End Using
        End Function

        Private Shared Function F(ByVal strFormat As String, ParamArray arrArgs As Object()) As String
            For i As Integer = 0 To arrArgs.Length - 1
                If TypeOf arrArgs(i) Is Single Then arrArgs(i) = CSng(arrArgs(i)).ToString("0.###", CultureInfo.InvariantCulture)
            Next
            Return String.Format(CultureInfo.InvariantCulture, strFormat, arrArgs)
        End Function

        Private Shared Function Rgb(ByVal c As Color) As String
            Return String.Format(CultureInfo.InvariantCulture, "{0:0.###} {1:0.###} {2:0.###}", c.R / 255, c.G / 255, c.B / 255)
        End Function

        Private Shared Function Escape(ByVal s As String) As String
            Return s.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
        End Function

        ''' <summary>One byte per character (WinAnsi for Latin-1 text); others become "?".</summary>
        Private Shared Function Latin(ByVal s As String) As Byte()
            Dim arr(s.Length - 1) As Byte
            For i As Integer = 0 To s.Length - 1
                arr(i) = If(AscW(s(i)) < 256, CByte(AscW(s(i))), CByte(63))
            Next
            Return arr
        End Function

        Private Shared Sub Put(ByVal ms As MemoryStream, ByVal s As String)
            Dim arr As Byte() = Latin(s)
            ms.Write(arr, 0, arr.Length)
        End Sub
    End Class

End Namespace
