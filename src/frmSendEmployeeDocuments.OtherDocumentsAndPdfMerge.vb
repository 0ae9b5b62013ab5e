' Builds per-employee PDF files and joins them into one document. RenderReportEWAC fills the form
' fields of an EWAC.pdf template kept beside the executable, using the employee, W-4 and I-9
' records and the employer settings. The two questionnaire methods export an RDLC local report to
' PDF and store their output paths in slots 1 and 2 of the shared strCombineFilesPath array, which
' the merge methods can then join. RenderCustomPDF only resolves a template path into the shared
' strFilePDF field. The render and merge methods can open their result through
' WinFunction.OpenFile, and the three renderers that write a file log the export through
' InsertToAuditTrail.
Imports System.IO
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Partial Public Class frmSendEmployeeDocuments
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Output goes to strPathPDF plus "EWAC\", so strPathPDF must end with a path separator. Fields
    ''' are filled in a Try so that the stamper and reader are closed before the file is opened or
    ''' logged.
    ''' </summary>
    Private Sub RenderReportEWAC(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String, ByVal bolOpen As Boolean)
        'Create Folder
        Dim strOutputPath, strOutputPathEWAC, strPathFieldPDFTemplate, strPathFieldPDF As String
        Dim strOutputFolder As String = strPathPDF & "EWAC\"
        If Not Directory.Exists(strOutputFolder) Then
            Directory.CreateDirectory(strOutputFolder)
        End If
        ' The name follows the pattern "<EmployeeNo> - <Name> - dd_MM_yyyy.PDF", so a second
        ' render on the same day reuses the earlier file name.
        strOutputPath = strOutputFolder & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        If File.Exists(strOutputPath) = True Then
            File.Delete(strOutputPath)
        End If

        strPathFieldPDFTemplate = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        strPathFieldPDFTemplate = strPathFieldPDFTemplate.Replace("file:\", "").Replace("file:", "")
        If strPathFieldPDFTemplate.Contains(":") = False And Not strPathFieldPDFTemplate.StartsWith("/") Then
            strPathFieldPDFTemplate = "\\" & strPathFieldPDFTemplate
        End If
        ' The template has to sit in the same folder as the running assembly. The signature image
        ' file is looked up in that folder too.
        strOutputPathEWAC = strPathFieldPDFTemplate & "\EWAC.pdf"
        strPathFieldPDF = strOutputPath
        ' All three records are read with the same strID, so the W-4 and I-9 rows are matched to
        ' the employee by that ID.
        Dim DefaultData As MsEmployees.EmployeesData = objEmployee.getDatByID(strID)
        Dim W4Data As MsFormW4.FormW4Data = objFormW4.getDatByID(strID)
        Dim I9Data As MsFormI9.FormI9Data = objFormI9.getDatByID(strID)
        'Fill Field Template
        Dim pdfTemplate As String = strOutputPathEWAC
        Dim newFile As String = strPathFieldPDF
        Dim pdfReader As New iTextSharp.text.pdf.PdfReader(pdfTemplate)
        ' The last argument opens the stamper in append mode, so the template's content is kept
        ' and the filled values are written as an incremental update. FileMode.Create truncates
        ' any existing file.
        Dim pdfStamper As New iTextSharp.text.pdf.PdfStamper(pdfReader, New FileStream(newFile, FileMode.Create), CChar("\"), True)
        Try
        Dim pdfFormFields As AcroFields = pdfStamper.AcroFields

        Dim strEmployeeName, strSSN, strAddress, strAptNo, strCityStateZipCode As String
        Dim strEmployerNameAddress, strEmployerAccountNumber, strDate, strFirstNameLastName As String
        ' For example, "Doe", "John" and "Q" give "Doe, John Q" here and "John, Q, Doe" on the
        ' next line.
        strEmployeeName = DefaultData.LastName + ", " + DefaultData.FirstName + " " + DefaultData.MiddleName
        strFirstNameLastName = DefaultData.FirstName + ", " + DefaultData.MiddleName + ", " + DefaultData.LastName
        pdfFormFields.SetField("txtFullName", strEmployeeName)
        pdfFormFields.SetField("txtFirstMiddleLastName", strFirstNameLastName)
        strSSN = DefaultData.SocialSecurityNo.Replace("-", "").Trim
        Dim strFormatSSN As String = String.Empty
        ' Stored dashes are removed first, e.g. "123456789" and "123-45-6789" become
        ' "123-45-6789". A value of fewer than five characters is left out.
        If strSSN <> String.Empty AndAlso strSSN.Length >= 5 Then
            strFormatSSN = String.Format("{0}-{1}-{2}", strSSN.Substring(0, 3), strSSN.Substring(3, 2), strSSN.Substring(5))
        End If
        pdfFormFields.SetField("txtSSN", strFormatSSN)

        ' An apartment value such as "4B" is appended to the street as " Apt 4B". An empty value
        ' or the literal "N\A" adds nothing.
        strAptNo = I9Data.S1AptNo.Trim
        If strAptNo.Trim() <> String.Empty And strAptNo.Trim() <> "N\A" Then
            strAptNo = " Apt " & strAptNo
        Else
            strAptNo = ""
        End If
        strAddress = DefaultData.Address + strAptNo
        pdfFormFields.SetField("txtAddress", strAddress)

        strCityStateZipCode = DefaultData.City + ", " + DefaultData.State + ", " + DefaultData.PostalCode
        pdfFormFields.SetField("txtCityStateZipCode", strCityStateZipCode)
        ' Fields A and C both receive the W-4 total allowance, and field B is fixed at zero.
        pdfFormFields.SetField("txtAllowanceA", W4Data.TotalNumberAllowance)
        pdfFormFields.SetField("txtAllowanceB", 0)     'Say 0
        pdfFormFields.SetField("txtAllowanceC", W4Data.TotalNumberAllowance)
        pdfFormFields.SetField("txtAdditionalAmount", W4Data.AdditionalAmount)
        ' Codes "1", "2" and "3" select the matching export value of the radio group. Any other
        ' code leaves the group as the template has it.
        If W4Data.MaritalStatus = "1" Then
            pdfFormFields.SetField("groupMaritalStatus", "chkSingle")
        ElseIf W4Data.MaritalStatus = "2" Then
            pdfFormFields.SetField("groupMaritalStatus", "chkMarried")
        ElseIf W4Data.MaritalStatus = "3" Then
            pdfFormFields.SetField("groupMaritalStatus", "chkHeadOfHousehold")
        End If


        ' The employer line is the company name followed by street, city, state and ZIP from the
        ' settings, joined with ", ".
        strEmployerNameAddress = objCompanyInformationData.CompanyName & ", " & objSettingData.EmployerStreetNameAndNo & ", " & objSettingData.EmployerCity & ", " & objSettingData.EmployerState & ", " & objSettingData.EmployerZipCode
        strEmployerAccountNumber = objSettingData.EmployerIdentificationNumber
        pdfFormFields.SetField("txtEmployerNameAddress", strEmployerNameAddress)
        pdfFormFields.SetField("txtEmployerAccountNumber", strEmployerAccountNumber)

        strDate = String.Empty
        ' The combo text picks the date source. "Creation Date" formats the record's creation date
        ' as MM/dd/yyyy, "Date Hire" uses DateHire exactly as stored, and any other text uses
        ' today's date.
        If cmbDate.Text = "Creation Date" Then
            strDate = DefaultData.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf cmbDate.Text = "Date Hire" Then
            strDate = DefaultData.DateHire
        Else
            strDate = Today.Date.ToString("MM/dd/yyyy")
        End If
        pdfFormFields.SetField("txtDate", strDate)

        ' The signature is replaced only when a file name is stored, that file exists beside the
        ' executable, and the template field returns a value other than Nothing or the text
        ' "Nothing".
        If DefaultData.EmployeeSignature <> String.Empty Then
            Dim strPathImgClaim As String = strPathFieldPDFTemplate & "\" & DefaultData.EmployeeSignature
            If File.Exists(strPathImgClaim) = True Then
                Dim strSignatureField As String = "imgSignature"
                Dim strNewPdButtonField As String = "imgSignatureNew"
                Dim strImgSignature As String = pdfFormFields.GetField(strSignatureField)
                If Not strImgSignature Is Nothing And strImgSignature <> "Nothing" Then

                    ' The original field is read here only so that its rotation can be copied onto
                    ' the new button.
                    Dim pushb As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField("imgSignature")

                    ' find the current position of the sig field
                    ' it might be better to do this once and save the result
                    ' in a static variable so you only have to do this once
                    Dim pos As Single() = pdfStamper. _
                        AcroFields.GetFieldPositions(strSignatureField)

                    ' create a new form field (button)
                    Dim button As PushbuttonField = New PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(pos(1), pos(2), pos(3), pos(4)), strNewPdButtonField)

                    ' this must be set, else LayoutLT errors with IndexOutOfRangeException
                    button.Layout = 2

                    ' The image is scaled to fill the whole field rectangle without keeping its
                    ' proportions.
                    button.Image = iTextSharp.text.Image.GetInstance(strPathImgClaim)
                    button.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    button.ProportionalIcon = False
                    button.Options = 1
                    button.Rotation = pushb.Rotation

                    ' GetFieldPositions returns the page number first and then the corners. The
                    ' old field is removed before the new button is added, on that page and with
                    ' those corners.
                    pdfStamper.AcroFields.RemoveField(strSignatureField)
                    pdfStamper.AddAnnotation(button.Field, CInt(pos(0)))

                End If

            End If
        End If
        ' The fields are left editable in the output rather than flattened.
        pdfStamper.FormFlattening = False
        Finally
        pdfStamper.Close()
        pdfReader.Close()
        End Try

        ' Opening happens only after the stamper has closed the file. The process handle is
        ' released at once, and the code does not wait for the viewer.
        If bolOpen = True Then
            If File.Exists(strOutputPath) Then
                Dim p1 As New Diagnostics.Process
                p1 = WinFunction.OpenFile(strOutputPath)
                If p1 IsNot Nothing Then p1.Close()
            End If
        End If
        Call InsertToAuditTrail("PDF EWAC", "Export to PDF", "", "", "", DefaultData.EmployeeNo, strName)

    End Sub
    ''' <summary>
    ''' Produces no file. When a non-blank name matches a file under "CustomPDF\" beside the
    ''' executable, that path is stored in the shared strFilePDF. Otherwise strFilePDF keeps its
    ''' previous value.
    ''' </summary>
    Private Sub RenderCustomPDF(ByVal strFileName As String, ByVal strImgSignature As String, ByVal objData As MsEmployees.EmployeesData, ByVal bolOpen As Boolean)
        Dim strTemplatePath, strFieldPDFTemplate, strOutputFileName As String

        If strFileName.Trim = String.Empty Then
            Exit Sub
        End If


        strOutputFileName = String.Empty
        strFieldPDFTemplate = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        strFieldPDFTemplate = strFieldPDFTemplate.Replace("file:\", "").Replace("file:", "")
        If strFieldPDFTemplate.Contains(":") = False And Not strFieldPDFTemplate.StartsWith("/") Then
            strFieldPDFTemplate = "\\" & strFieldPDFTemplate
        End If


        strOutputFileName = objData.EmployeeNo & " - " & objData.LastName & ", " & objData.MiddleName & " " & objData.FirstName & ".PDF"

        strTemplatePath = strFieldPDFTemplate & "\CustomPDF\" & strFileName

        If IO.File.Exists(strTemplatePath) = True Then

            strFilePDF = strTemplatePath

            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The path is placed in slot 1 of strCombineFilesPath before rendering, so a later merge sees
    ''' it even if the render below throws.
    ''' </summary>
    Private Sub RenderReportQuestionaireEnglish(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String, ByVal strBadgeNo As String, ByVal bolOpen As Boolean)
        Dim strOutputPath As String
        Dim strOutputFolder As String = strPathPDF & "Q&A - English\"
        If Not Directory.Exists(strOutputFolder) Then
            Directory.CreateDirectory(strOutputFolder)
        End If
        strOutputPath = strOutputFolder & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        If File.Exists(strOutputPath) = True Then
            File.Delete(strOutputPath)
        End If
        strCombineFilesPath(1) = strOutputPath

        Dim dtForm As New DataTable
        dtForm = objFormQuestionaire.GetDataTableForReport(strID.Trim())
        ' Create ReportViewer
        Dim ReportViewer1 As New Microsoft.Reporting.WinForms.ReportViewer()
        ReportViewer1.LocalReport.Refresh()
        ' The report's dataset must be named "dsReport_dtQuestionaire" for the data source added
        ' below to bind to it.
        ReportViewer1.LocalReport.ReportPath = "FormQuestionaireEnglish.rdlc"
        ' External images must be enabled for the report to show pictures referenced by path.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsReport_dtQuestionaire", dtForm))
        ' Export the Report to PDF file
        Dim mimeType As String = String.Empty
        Dim encoding As String = String.Empty
        Dim extension As String = String.Empty
        Dim streamids As String()
        Dim warnings As Microsoft.Reporting.WinForms.Warning()
        ' Render returns the whole PDF as one byte array and fills the out parameters. Only the
        ' bytes are used.
        Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streamids, warnings)
        ' FileMode.Create truncates an existing file, and the stream is closed before the file is
        ' opened for viewing.
        Dim fs As New FileStream(strOutputPath, FileMode.Create)
        fs.Write(bytes, 0, bytes.Length)
        fs.Close()
        If bolOpen = True Then
            If File.Exists(strOutputPath) Then
                Dim p As New Diagnostics.Process
                p = WinFunction.OpenFile(strOutputPath)
                If p IsNot Nothing Then p.Close()
            End If
        End If

        Call InsertToAuditTrail("PDF Q&A ENGLISH", "Export to PDF", "", "", "", strEmployeeNo, strName)

    End Sub
    ''' <summary>
    ''' Works like the English version but uses the Spanish report layout and records its path in
    ''' slot 2 of strCombineFilesPath.
    ''' </summary>
    Private Sub RenderReportQuestionaireSpanish(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String, ByVal strBadgeNo As String, ByVal bolOpen As Boolean)
        Dim strOutputPath As String
        Dim strOutputFolder As String = strPathPDF & "Q&A - Spanish\"
        If Not Directory.Exists(strOutputFolder) Then
            Directory.CreateDirectory(strOutputFolder)
        End If
        strOutputPath = strOutputFolder & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        If File.Exists(strOutputPath) = True Then
            File.Delete(strOutputPath)
        End If
        strCombineFilesPath(2) = strOutputPath
        Dim dtForm As DataTable = objFormQuestionaire.GetDataTableForReport(strID.Trim())
        ' Create ReportViewer
        Dim ReportViewer1 As New Microsoft.Reporting.WinForms.ReportViewer()
        ReportViewer1.LocalReport.Refresh()
        ReportViewer1.LocalReport.ReportPath = "FormQuestionaireSpanish.rdlc"
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsReport_dtQuestionaire", dtForm))
        ' Export the Report to PDF file
        Dim mimeType As String = String.Empty
        Dim encoding As String = String.Empty
        Dim extension As String = String.Empty
        Dim streamids As String()
        Dim warnings As Microsoft.Reporting.WinForms.Warning()
        Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streamids, warnings)
        Dim fs As New FileStream(strOutputPath, FileMode.Create)
        fs.Write(bytes, 0, bytes.Length)
        fs.Close()
        If bolOpen = True Then
            If File.Exists(strOutputPath) Then
                Dim p As New Diagnostics.Process
                p = WinFunction.OpenFile(strOutputPath)
                If p IsNot Nothing Then p.Close()
            End If
        End If

        Call InsertToAuditTrail("PDF Q&A SPANISH", "Export to PDF", "", "", "", strEmployeeNo, strName)
    End Sub

    ''' <summary>
    ''' Joins the named PDFs in array order by drawing each source page onto a new document. It
    ''' returns True only when the document was closed without error, and a failure is rethrown as a
    ''' plain Exception that carries only the message.
    ''' </summary>
    Public Function MergePdfFiles(ByVal ParampdfFiles() As String, ByVal outputPath As String) As Boolean
        Dim intCountFile As Integer = 0
        Dim strArr() As String
        ' Only slots 1 to 3 are counted here, and Nothing compares equal to an empty string. The
        ' later loop copies every non-blank entry.
        If ParampdfFiles(1) <> String.Empty Then
            intCountFile += 1
        End If
        If ParampdfFiles(2) <> String.Empty Then
            intCountFile += 1
        End If
        If ParampdfFiles(3) <> String.Empty Then
            intCountFile += 1
        End If
        ' ReDim takes an upper bound, so the array gets count+1 entries. For example, {a, b, "",
        ' c} gives a count of 2 and three entries: a, b and c.
        ReDim strArr(intCountFile)
        Dim intIndex As Integer = -1
        For i As Integer = 0 To ParampdfFiles.Length - 1
            If ParampdfFiles(i).Trim() <> String.Empty Then
                intIndex += 1
                strArr(intIndex) = ParampdfFiles(i)
            End If
        Next

        Dim bReturn As Boolean = False

        'The example shows how to merge rotated PDFs into one document using iTextSharp PDF library
        Dim pdfCount As Integer = 0
        Dim fileIndex As Integer = 0
        Dim filename As String = String.Empty

        Dim reader As PdfReader = Nothing
        Dim pageCount As Integer = 0

        Dim doc As Document = Nothing
        Dim writer As PdfWriter = Nothing
        Dim fs As FileStream = Nothing

        Dim cb As PdfContentByte = Nothing
        Dim page As PdfImportedPage = Nothing
        Dim rotation As Integer = 0

        Dim myFont As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 12, iTextSharp.text.Font.BOLD, BaseColor.BLACK)

        Try

            pdfCount = strArr.Length
            If pdfCount > 0 Then
                'creating reader from the first PDF file
                filename = strArr(fileIndex)
                ' The first reader is opened before the loop. Each pass then reuses reader and
                ' pageCount and loads the next file at the end of the pass.
                reader = New PdfReader(filename)

                'Get number of pages to loop in the file
                pageCount = reader.NumberOfPages

                'creating the iTextSharp Document object based on the 1st page size
                doc = New Document(reader.GetPageSizeWithRotation(1), 18.0F, 18.0F, 18.0F, 18.0F)

                'Creating the PdfWriter
                fs = New FileStream(outputPath, FileMode.Create)
                ' The writer must exist before doc.Open so that the metadata set below reaches the
                ' output.
                writer = PdfWriter.GetInstance(doc, fs)

                With doc
                    .AddAuthor("GARVOVAN")
                    .AddCreationDate()
                    .AddCreator("GARVOVAN File Registration")
                    .AddSubject("Form W4 - Combine")
                    ' The title and keywords are taken from the output file name.
                    .AddTitle(Path.GetFileNameWithoutExtension(outputPath))
                    .AddKeywords("Report, Merged PDF, " & Path.GetFileName(outputPath))
                    'Opening the Document before adding any page
                    .Open()
                End With

                'Creating PDFContentByte object that provides graphical methods to populate the Document object
                cb = writer.DirectContent

                'Looping through PDF files
                While fileIndex < pdfCount

                    ' Page numbers in the reader start at 1, so i is incremented before it is
                    ' used.
                    Dim i As Integer = 0
                    ' Looping through pages and rotating them as per their rotation angle
                    While i < pageCount
                        i += 1
                        ' The size is set before NewPage, so each output page takes its source
                        ' page's rotated size.
                        doc.SetPageSize(reader.GetPageSizeWithRotation(i))
                        doc.NewPage()
                        'Getting the page from the PDF and setting its rotation
                        page = writer.GetImportedPage(reader, i)
                        ' At 90 degrees the page is rotated back and shifted up by the page
                        ' height. At 270 degrees fixed offsets are used. Any other angle,
                        ' including 180, is drawn unchanged.
                        rotation = reader.GetPageRotation(i)
                        'rotating its as required
                        If rotation = 90 Then
                            cb.AddTemplate(page, 0, -1.0F, 1.0F, 0, 0, reader.GetPageSizeWithRotation(i).Height)
                        ElseIf rotation = 270 Then
                            cb.AddTemplate(page, 0, 1.0F, -1.0F, 0, reader.GetPageSizeWithRotation(i).Width + 60, -30)
                        Else
                            cb.AddTemplate(page, 1.0F, 0, 0, 1.0F, 0, 0)
                        End If
                    End While

                    fileIndex += 1

                    ' FreeReader lets the writer flush what it imported from the old reader before
                    ' that reader is closed and replaced.
                    If fileIndex < pdfCount Then
                        filename = strArr(fileIndex)
                        writer.FreeReader(reader)
                        reader.Close()
                        reader = New PdfReader(filename)
                        pageCount = reader.NumberOfPages
                    End If

                End While

                'Close document
                doc.Close()
                bReturn = True
            End If
        Catch ex As System.Exception
            ' The stream is closed here so that the output file is not left locked. On success,
            ' doc.Close has already closed it.
            If fs IsNot Nothing Then fs.Close()
            Throw New System.Exception(ex.Message)
        Finally
            ' The reader that is current is closed whether the merge succeeded or failed.
            If reader IsNot Nothing Then reader.Close()
        End Try
        Return bReturn

    End Function
    ''' <summary>
    ''' Copies pages unchanged with PdfCopy, so page rotation is kept as it is. Blank entries are
    ''' skipped, but entry 0 must name a file, because only that pass creates the document and the
    ''' copier. It returns True whenever no exception occurs.
    ''' </summary>
    Public Function MergePdfFilesNew(ByVal ParampdfFiles() As String, ByVal outputPath As String, ByVal bolOpen As Boolean) As Boolean
        Dim document As Document = Nothing
        Dim pdf As PdfCopy = Nothing

        Dim reader As PdfReader
        For x As Integer = 0 To ParampdfFiles.Length - 1
            If ParampdfFiles(x).Trim = String.Empty Then Continue For
            reader = New PdfReader(ParampdfFiles(x))
            If x = 0 Then
                document = New Document(reader.GetPageSizeWithRotation(1))
                pdf = New PdfCopy(document, New FileStream(outputPath, FileMode.Create))
                document.Open()
            End If
            For i As Integer = 1 To reader.NumberOfPages
                pdf.AddPage(pdf.GetImportedPage(reader, i))
            Next
            ' FreeReader writes out what was copied from this reader before it is closed.
            pdf.FreeReader(reader)
            reader.Close()

        Next
        ' Closing the copier also finishes the document and writes the file.
        pdf.Close()

        If bolOpen = True Then
            If File.Exists(outputPath) Then
                Dim p As New Diagnostics.Process
                p = WinFunction.OpenFile(outputPath)
                If p IsNot Nothing Then p.Close()
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Shows the field setup form without blocking this form.
    ''' </summary>
    Private Sub btnCustomField_Click(sender As Object, e As EventArgs)
        frmSetupField.Show()
    End Sub

    Private Sub btnPrint_Click_1(sender As Object, e As EventArgs)
        Try
            ' Any error from the export is caught and shown to the user through p_ShowEx rather
            ' than propagated.
            ExportToPDF(True)
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
End Class
