' Merges several PDF files into one output file with iTextSharp and also handles two buttons on
' the export form. MergePdfFiles packs the non-blank paths into a new array, then redraws each
' source page onto the output's direct content, turning rotated pages upright. MergePdfFilesNew
' copies pages unchanged through PdfCopy and can hand the result to WinFunction.OpenFile. Each
' reader is freed from the writer before it is closed.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports DevExpress.XtraReports
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports BadgeEntry.ComponentLibConstant
Imports BadgeEntry.ConfigurationConstant
Imports DevExpress.XtraReports.UI
Imports BarcodeLib.Barcode

Partial Public Class frmExportToPDF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller must pass at least four entries, because indices 1 to 3 are read directly to size
    ''' the packed array.
    ''' </summary>
    Public Function MergePdfFiles(ByVal ParampdfFiles() As String, ByVal outputPath As String) As Boolean

        Dim font As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 12, 1, iTextSharp.text.BaseColor.BLACK)

        Dim lnIntMerge As Integer = 0

        If Not (ParampdfFiles(1) = String.Empty) Then
            lnIntMerge += 1
        End If
        If Not (ParampdfFiles(2) = String.Empty) Then
            lnIntMerge += 1
        End If
        If Not (ParampdfFiles(3) = String.Empty) Then
            lnIntMerge += 1
        End If

        ' A VB array bound is the upper index, so this gives lnIntMerge + 1 slots. For ("a", "",
        ' "b", "") the count is 1, giving two slots, and the loop below fills them with "a" and
        ' "b".
        Dim pdfFilesMerge(lnIntMerge) As String
        ' Starting at -1 puts the first kept path at index 0, and input order is preserved.
        Dim intSTMerge = -1
        For j = 0 To ((ParampdfFiles.Length) - 1)
            If Not (ParampdfFiles(j).Trim = String.Empty) Then
                intSTMerge = intSTMerge + 1
                pdfFilesMerge(intSTMerge) = ParampdfFiles(j)
            End If
        Next

        Dim bolSuccess As Boolean = False
        Dim reader As PdfReader = Nothing
        Dim fs As FileStream = Nothing
        Try
            Dim lnPdfFileSize As Integer = 0
            Dim startPage As Integer = 0
            Dim strPdfName As String = String.Empty
            Dim pageCount As Integer = 0
            Dim document As iTextSharp.text.Document = Nothing
            Dim writer As PdfWriter = Nothing
            Dim cb As PdfContentByte = Nothing
            Dim page As PdfImportedPage = Nothing
            Dim rotation As Integer = 0
            lnPdfFileSize = pdfFilesMerge.Length

            If lnPdfFileSize > 0 Then
                strPdfName = pdfFilesMerge(startPage)
                reader = New PdfReader(strPdfName)
                pageCount = reader.NumberOfPages
                ' The first page's rotated size sets the initial page size. The 18-point margins
                ' do not move templates, which are drawn at absolute coordinates.
                document = New iTextSharp.text.Document(reader.GetPageSizeWithRotation(1), 18, 18, 18, 18)
                fs = New FileStream(outputPath, FileMode.Create)
                writer = PdfWriter.GetInstance(document, fs)
                With document
                    .AddAuthor("GARVOVAN")
                    .AddCreationDate()
                    .AddCreator("GARVOVAN File Registration")
                    .AddSubject("Form W4 - Combine")
                    .AddTitle(System.IO.Path.GetFileNameWithoutExtension(outputPath))
                    .AddKeywords("Report, Merged PDF, " & System.IO.Path.GetFileName(outputPath))
                    .Open()
                End With
                cb = writer.DirectContent

                ' The outer loop walks the files and the inner loop walks the pages. p is raised
                ' before use because iText page numbers start at 1.
                While startPage < lnPdfFileSize
                    Dim p As Integer = 0
                    While p < pageCount
                        p = p + 1
                        ' The size has to be set before NewPage, since only the next page takes
                        ' it.
                        document.SetPageSize(reader.GetPageSizeWithRotation(p))
                        document.NewPage()
                        page = writer.GetImportedPage(reader, p)
                        rotation = reader.GetPageRotation(p)

                        ' For a 612x792 page with rotation 90, the rotated size is 792x612. The
                        ' matrix maps (x, y) to (y, height - x), so the template turns and shifts
                        ' up by 612, filling the 792x612 page upright. Rotation 270 mirrors this
                        ' with a shift by the width.
                        If rotation = 90 Then
                            cb.AddTemplate(page, 0, -1.0F, 1.0F, 0, 0, reader.GetPageSizeWithRotation(p).Height)
                        ElseIf rotation = 270 Then
                            cb.AddTemplate(page, 0, 1.0F, -1.0F, 0, reader.GetPageSizeWithRotation(p).Width, 0)
                        Else
                            cb.AddTemplate(page, 1.0F, 0, 0, 1.0F, 0, 0)
                        End If
                    End While
                    startPage = startPage + 1
                    If startPage < lnPdfFileSize Then
                        strPdfName = pdfFilesMerge(startPage)
                        ' FreeReader drops the writer's cached data for this reader before it is
                        ' closed and replaced. The last reader is closed in Finally.
                        writer.FreeReader(reader)
                        reader.Close()
                        reader = Nothing
                        reader = New PdfReader(strPdfName)
                        pageCount = reader.NumberOfPages
                    End If
                End While
                document.Close()
                bolSuccess = True
            End If
        Catch ex As Exception
            If fs IsNot Nothing Then fs.Close()
            ' Only the message is carried into the new exception, after the output stream is
            ' closed.
            Throw New Exception(ex.Message.ToString)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
        Return bolSuccess
    End Function

    ''' <summary>
    ''' The output document is created only when index 0 is reached, so the first entry must name a
    ''' file. Later blank entries are skipped.
    ''' </summary>
    Public Function MergePdfFilesNew(ByVal ParampdfFiles() As String, ByVal outputPath As String, ByVal bolOpen As Boolean) As Boolean
        Dim document As iTextSharp.text.Document = Nothing
        Dim pdfCopy As iTextSharp.text.pdf.PdfCopy = Nothing
        For lnIntPDF As Integer = 0 To ((ParampdfFiles.Length) - 1)
            If (ParampdfFiles(lnIntPDF).Trim = String.Empty) Then

            Else
                Dim reader As New PdfReader(ParampdfFiles(lnIntPDF))
                If lnIntPDF = 0 Then
                    document = New iTextSharp.text.Document(reader.GetPageSizeWithRotation(1))
                    pdfCopy = New PdfCopy(document, New FileStream(outputPath, FileMode.Create))
                    document.Open()
                End If
                For lnIntPDFPage As Integer = 1 To reader.NumberOfPages
                    pdfCopy.AddPage(pdfCopy.GetImportedPage(reader, lnIntPDFPage))
                Next
                ' The reader is released from the copy before closing, so each source is finished
                ' before the next one opens.
                pdfCopy.FreeReader(reader)
                reader.Close()

            End If
        Next

        ' Closing the copy finishes the document and writes it to outputPath.
        pdfCopy.Close()

        If bolOpen = True Then
            If System.IO.File.Exists(outputPath) Then
                Dim pdfProcess As New Process()
                pdfProcess = WinFunction.OpenFile(outputPath)
                If pdfProcess IsNot Nothing Then
                    ' Process.Close releases only this component's handle and leaves the opened
                    ' program running.
                    pdfProcess.Close()
                End If
            End If
        End If
        ' This always returns True, and failures surface as exceptions.
        Return True

    End Function

    Private Sub btnCustomField_Click(sender As System.Object, e As System.EventArgs) Handles btnCustomField.Click
        frmSetupField.Show()
    End Sub

    Private Sub btnPrint_Click_1(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Try
            ExportToPDF(True)
        Catch ex As Exception
            ' Export errors are passed to p_ShowEx rather than escaping the click handler.
            p_ShowEx(ex)
        End Try
    End Sub

End Class
