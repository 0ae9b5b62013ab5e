' Stand-in for BarcodeLib's QRCode class (namespace BarcodeLib.Barcode.QRCode): encodes Data as a QR
' code and returns it as PNG bytes, drawn by QRCoder.

Namespace BarcodeLib.Barcode.QRCode

    Public Class QRCode
        Private Const PIXELS_PER_MODULE As Integer = 5

        ''' <summary>The text to encode.</summary>
        Public Property Data As String = ""

        ''' <summary>The QR code of Data as a PNG image.</summary>
        Public Function drawBarcodeAsBytes() As Byte()
            Using objGenerator As New QRCoder.QRCodeGenerator()
                Using objData As QRCoder.QRCodeData = objGenerator.CreateQrCode(If(Data, ""), QRCoder.QRCodeGenerator.ECCLevel.M)
                    Return New QRCoder.PngByteQRCode(objData).GetGraphic(PIXELS_PER_MODULE)
                End Using
            End Using
        End Function
    End Class

End Namespace
