' Stand-in for DevExpress.XtraPrinting.BarCode: the barcode symbologies the badge layouts use.
' Code 39 bars are drawn here; QR code matrices come from the QRCoder package.
Imports System.Drawing
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraPrinting.BarCode

    Public MustInherit Class BarCodeGeneratorBase

        ''' <summary>Draws the symbol for text inside area (hundredths of an inch).</summary>
        Friend MustOverride Sub Draw(ByVal g As Graphics, ByVal area As RectangleF, ByVal text As String, ByVal brush As Brush,
                                     ByVal autoModule As Boolean, ByVal moduleSize As Single, ByVal alignment As TextAlignment)

        Friend Shared Function AlignX(ByVal area As RectangleF, ByVal width As Single, ByVal alignment As TextAlignment) As Single
            Select Case alignment
                Case TextAlignment.TopCenter, TextAlignment.MiddleCenter, TextAlignment.BottomCenter
                    Return area.X + (area.Width - width) / 2
                Case TextAlignment.TopRight, TextAlignment.MiddleRight, TextAlignment.BottomRight
                    Return area.Right - width
                Case Else
                    Return area.X
            End Select
        End Function

        Friend Shared Function AlignY(ByVal area As RectangleF, ByVal height As Single, ByVal alignment As TextAlignment) As Single
            Select Case alignment
                Case TextAlignment.MiddleLeft, TextAlignment.MiddleCenter, TextAlignment.MiddleRight
                    Return area.Y + (area.Height - height) / 2
                Case TextAlignment.BottomLeft, TextAlignment.BottomCenter, TextAlignment.BottomRight
                    Return area.Bottom - height
                Case Else
                    Return area.Y
            End Select
        End Function
    End Class

    ''' <summary>Code 39: each character is 5 bars and 4 spaces, 3 of them wide, framed by "*".</summary>
    Public Class Code39Generator
        Inherits BarCodeGeneratorBase

        Private Const strChars As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. $/+%*"
        ' Bar/space widths of each character above, bar first; "1" = wide.
        Private Shared ReadOnly arrPatterns As String() = {
            "000110100", "100100001", "001100001", "101100000", "000110001", "100110000", "001110000", "000100101", "100100100", "001100100",
            "100001001", "001001001", "101001000", "000011001", "100011000", "001011000", "000001101", "100001100", "001001100", "000011100",
            "100000011", "001000011", "101000010", "000010011", "100010010", "001010010", "000000111", "100000110", "001000110", "000010110",
            "110000001", "011000001", "111000000", "010010001", "110010000", "011010000", "010000101", "110000100", "011000100",
            "010101000", "010100010", "010001010", "000101010", "010010100"}

        Public Property CalcCheckSum As Boolean = True
        Public Property WideNarrowRatio As Single = 3.0F

        ''' <summary>The characters to draw, start and stop included; Nothing when there is nothing to encode.</summary>
        Friend Function Encode(ByVal text As String) As String
            Dim sbData As New System.Text.StringBuilder()
            For Each c As Char In If(text, "").ToUpperInvariant()
                If c <> "*"c AndAlso strChars.IndexOf(c) >= 0 Then sbData.Append(c)
            Next
            If sbData.Length = 0 Then Return Nothing
            If CalcCheckSum Then
                Dim intSum As Integer = 0
                For Each c As Char In sbData.ToString()
                    intSum += strChars.IndexOf(c)
                Next
                sbData.Append(strChars(intSum Mod 43))
            End If
            Return "*" & sbData.ToString() & "*"
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal area As RectangleF, ByVal text As String, ByVal brush As Brush,
                                  ByVal autoModule As Boolean, ByVal moduleSize As Single, ByVal alignment As TextAlignment)
            Dim strCode As String = Encode(text)
            If strCode Is Nothing Then Return
            Dim sngRatio As Single = Math.Max(2.0F, Math.Min(3.0F, WideNarrowRatio))
            Dim sngUnits As Single = strCode.Length * (6 + 3 * sngRatio) + (strCode.Length - 1)
            Dim sngModule As Single = If(autoModule OrElse moduleSize <= 0, area.Width / sngUnits, moduleSize)
            Dim x As Single = AlignX(area, sngUnits * sngModule, alignment)
            For Each c As Char In strCode
                Dim strPattern As String = arrPatterns(strChars.IndexOf(c))
                For j As Integer = 0 To 8
                    Dim w As Single = If(strPattern(j) = "1"c, sngRatio * sngModule, sngModule)
                    If j Mod 2 = 0 Then g.FillRectangle(brush, x, area.Y, w, area.Height)
                    x += w
                Next
                x += sngModule
            Next
        End Sub
    End Class

    ''' <summary>QR code; the module matrix is made by the QRCoder package.</summary>
    Public Class QRCodeGenerator
        Inherits BarCodeGeneratorBase

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal area As RectangleF, ByVal text As String, ByVal brush As Brush,
                                  ByVal autoModule As Boolean, ByVal moduleSize As Single, ByVal alignment As TextAlignment)
            If String.IsNullOrEmpty(text) Then Return
            Using gen As New Global.QRCoder.QRCodeGenerator()
                ' Error correction is fixed at level M with no property to change it, unlike
                ' DevExpress's QRCodeGenerator, which has an ErrorCorrectionLevel property.
                Using data As Global.QRCoder.QRCodeData = gen.CreateQrCode(text, Global.QRCoder.QRCodeGenerator.ECCLevel.M)
                    Dim intCount As Integer = data.ModuleMatrix.Count
                    Dim sngModule As Single = If(autoModule OrElse moduleSize <= 0, Math.Min(area.Width, area.Height) / intCount, moduleSize)
                    Dim x0 As Single = AlignX(area, sngModule * intCount, alignment)
                    Dim y0 As Single = AlignY(area, sngModule * intCount, alignment)
                    For r As Integer = 0 To intCount - 1
                        For c As Integer = 0 To intCount - 1
                            If data.ModuleMatrix(r)(c) Then g.FillRectangle(brush, x0 + c * sngModule, y0 + r * sngModule, sngModule, sngModule)
                        Next
                    Next
                End Using
            End Using
        End Sub
    End Class

End Namespace
