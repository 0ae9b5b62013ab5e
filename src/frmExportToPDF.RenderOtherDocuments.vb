' Turns one employee's records into PDF files in subfolders of strPathPDF. The EWAC export fills
' the EWAC.pdf form in the application folder using the employee, W-4 and I-9 records plus the
' employer settings. The custom export fills a chosen template from the CustomPDF folder with
' employee data, setup-field values and signature images. The two questionnaire exports render
' English and Spanish RDLC reports through a ReportViewer. Each export can open its result through
' WinFunction.OpenFile and writes an audit-trail entry, and the custom and questionnaire exports
' store their output path in strCombineFilesPath slots 3, 1 and 2.
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsFormI9
Imports BadgeEntry.MsQuestionaire
Imports BadgeEntry.MsFormW4
Imports BadgeEntry.MsCompanyInformation
Imports BadgeEntry.MsSettingPreparerAndEmployer
Imports System.Reflection
Imports BadgeEntry.MsSettingTerminationReason
Imports BadgeEntry.MsSetupField
Imports DevExpress.Data.Filtering.Helpers

Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.pdf.codec

Imports Microsoft.Reporting.WinForms

Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices

Partial Public Class frmExportToPDF
    Inherits System.Windows.Forms.Form

#Region "Export Report to PDF EWAC"
    ''' <summary>
    ''' Writes EWAC\&lt;employee no&gt; - &lt;name&gt; - &lt;today as dd_MM_yyyy&gt;.PDF, so a
    ''' second export on the same day replaces the first.
    ''' </summary>
    Private Sub RenderReportEWAC(strID As String, strEmployeeNo As String, strName As String, bolOpen As Boolean)
        ' strPathPDF is joined directly with the subfolder name, so it must already end with a
        ' separator.
        Dim strPathPDF_EWAC As String = strPathPDF & "EWAC\"
        If Directory.Exists(strPathPDF_EWAC) = False Then
            System.IO.Directory.CreateDirectory(strPathPDF_EWAC)
        End If
        Dim f As String = strPathPDF_EWAC & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        If File.Exists(f) Then
            File.Delete(f)
        End If

        Dim pdfTemplate = Path.GetDirectoryName([Assembly].GetExecutingAssembly().CodeBase)
        pdfTemplate = pdfTemplate.Replace("file:\", "").Replace("file:", "")
        If pdfTemplate.Contains(":") = False And Not pdfTemplate.StartsWith("/") Then
            pdfTemplate = "\\" & pdfTemplate
        End If
        ' The template must sit beside the executable, and signature images are looked up relative
        ' to that same folder.
        Dim strEWACTemplate As String = pdfTemplate & "\EWAC.pdf"
        Dim newFile As String = f

        ' All three records are read by the same ID, and their properties are used below without
        ' further checks.
        Dim objEmployee As MsEmployees.EmployeesData = Me.objEmployee.getDatByID(strID)
        Dim objFormW4 As MsFormW4.FormW4Data = Me.objFormW4.getDatByID(strID)
        Dim objI9 As MsFormI9.FormI9Data = Me.objFormI9.getDatByID(strID)

        Dim pdfReader As PdfReader = New PdfReader(strEWACTemplate)
        ' The True argument opens the stamper in append mode, so the filled values are written as
        ' an incremental update after the template's original bytes.
        Dim pdfStamper As PdfStamper = New PdfStamper(pdfReader, New FileStream(newFile, FileMode.Create), "\"c, True)
        ' The Finally block closes the stamper, which writes the output file, and releases the
        ' reader even when filling throws.
        Try
        Dim pdfFormFields As AcroFields = pdfStamper.AcroFields
        ' For John Q Doe the first line gives "Doe, John Q" and the second gives "John, Q, Doe".
        Dim strFullName As String = objEmployee.LastName & ", " & objEmployee.FirstName & " " & objEmployee.MiddleName
        Dim strFirstMiddleLastName As String = objEmployee.FirstName & ", " & objEmployee.MiddleName & ", " & objEmployee.LastName
        pdfFormFields.SetField("txtFullName", strFullName)
        pdfFormFields.SetField("txtFirstMiddleLastName", strFirstMiddleLastName)

        Dim strSSN As String = objEmployee.SocialSecurityNo.Replace("-", "").Trim()
        Dim strSSNFormat As String = String.Empty
        ' A number made only of dashes or blanks leaves the field empty. Otherwise it is split
        ' 3-2-rest without its stored dashes, so "123456789" prints as "123-45-6789". Fewer
        ' than five characters leave the field empty.
        If strSSN <> String.Empty AndAlso strSSN.Length >= 5 Then
            strSSNFormat = String.Format("{0}-{1}-{2}", strSSN.Substring(0, 3), strSSN.Substring(3, 2), strSSN.Substring(5))
        End If
        pdfFormFields.SetField("txtSSN", strSSNFormat)

        ' The apartment comes from Section 1 of the I-9 record, so "12 Main St" with apartment
        ' "4B" becomes "12 Main St Apt 4B".
        Dim strAptNo As String = objI9.S1AptNo.Trim
        If strAptNo.Trim <> String.Empty And strAptNo.Trim() <> "N\A" Then
            strAptNo = " Apt " & strAptNo
        Else
            strAptNo = ""
        End If

        Dim strAddress As String = objEmployee.Address & strAptNo
        pdfFormFields.SetField("txtAddress", strAddress)

        Dim strCityStateZip As String = objEmployee.City & ", " & objEmployee.State & ", " & objEmployee.PostalCode
        pdfFormFields.SetField("txtCityStateZipCode", strCityStateZip)
        ' Allowances A and C both receive the W-4 total and B is fixed at 0.
        pdfFormFields.SetField("txtAllowanceA", objFormW4.TotalNumberAllowance)
        pdfFormFields.SetField("txtAllowanceB", 0)
        pdfFormFields.SetField("txtAllowanceC", objFormW4.TotalNumberAllowance)
        pdfFormFields.SetField("txtAdditionalAmount", objFormW4.AdditionalAmount)
        ' Codes 1, 2 and 3 select the matching radio export value, and any other code leaves the
        ' marital status group unset.
        If objFormW4.MaritalStatus = "1" Then
            pdfFormFields.SetField("groupMaritalStatus", "chkSingle")
        ElseIf objFormW4.MaritalStatus = "2" Then
            pdfFormFields.SetField("groupMaritalStatus", "chkMarried")
        ElseIf objFormW4.MaritalStatus = "3" Then
            pdfFormFields.SetField("groupMaritalStatus", "chkHeadOfHousehold")
        End If

        ' Company name, street, city, state and zip are joined with ", " into one employer line.
        Dim strEmployerNameAddress As String = objCompanyInformationData.CompanyName & ", " & objSettingData.EmployerStreetNameAndNo & ", " & objSettingData.EmployerCity & ", " & objSettingData.EmployerState & ", " & objSettingData.EmployerZipCode
        Dim strEmployerAccountNumber As String = objSettingData.EmployerIdentificationNumber
        pdfFormFields.SetField("txtEmployerNameAddress", strEmployerNameAddress)
        pdfFormFields.SetField("txtEmployerAccountNumber", strEmployerAccountNumber)

        Dim strDate As String = String.Empty
        ' The combo text chooses the date source: creation date as MM/dd/yyyy, the hire date
        ' exactly as stored, or otherwise today's date.
        If cmbDate.Text = "Creation Date" Then
            strDate = objEmployee.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf cmbDate.Text = "Date Hire" Then
            strDate = objEmployee.DateHire
        Else
            strDate = Today.Date.ToString("MM/dd/yyyy")
        End If
        pdfFormFields.SetField("txtDate", strDate)

        ' The signature file name is relative to the application folder, and the image step is
        ' skipped when the name is blank or no such file exists.
        If objEmployee.EmployeeSignature <> String.Empty Then
            Dim strImgSignature As String = pdfTemplate & "\" & objEmployee.EmployeeSignature
            If File.Exists(strImgSignature) Then
                Dim fieldName As String = "imgSignature"
                Dim newfieldName As String = "imgSignatureNew"

                ' GetField returns Nothing when the template has no field with this name, and in
                ' that case no image is placed.
                Dim fieldKey As String = pdfFormFields.GetField(fieldName)
                If fieldKey IsNot Nothing And fieldKey <> "Nothing" Then
                    Dim pushbutton As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField("imgSignature")
                    ' The first entry of the positions array is the page number, and the next four
                    ' are the lower-left and upper-right corners of the field's first widget.
                    Dim fd As Single() = pdfStamper.AcroFields.GetFieldPositions(fieldName)
                    Dim newPB As PushbuttonField = New PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fd(1), fd(2), fd(3), fd(4)), newfieldName)
                    ' The image fills the whole box and is stretched without keeping its aspect
                    ' ratio; the button is read-only, so the image cannot be replaced in a viewer.
                    newPB.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    newPB.Image = iTextSharp.text.Image.GetInstance(strImgSignature)
                    newPB.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    newPB.ProportionalIcon = False
                    newPB.Options = BaseField.READ_ONLY
                    newPB.Rotation = pushbutton.Rotation
                    ' The old field is removed so that only the image button is left at that spot,
                    ' and the new button has a different name so the two cannot clash.
                    pdfStamper.AcroFields.RemoveField(fieldName)
                    pdfStamper.AddAnnotation(newPB.Field, CInt(fd(0)))
                End If
            End If
        End If

        ' The form is not flattened, so the remaining fields stay editable in the output.
        pdfStamper.FormFlattening = False
        Finally
        pdfStamper.Close()
        pdfReader.Close()
        End Try

        ' The file is opened only after the stamper has been closed, so the viewer sees the
        ' complete document.
        If bolOpen = True Then
            If File.Exists(f) Then
                Dim proc As System.Diagnostics.Process = New System.Diagnostics.Process()
                ' The Process created above is replaced by the result of OpenFile; Close frees the
                ' local handle and leaves the viewer running.
                proc = WinFunction.OpenFile(f)
                If proc IsNot Nothing Then proc.Close()
            End If
        End If

        InsertToAuditTrail("PDF EWAC", "Export to PDF", "", "", "", objEmployee.EmployeeNo, strName)
    End Sub
#End Region

#Region "Export Custom PDF"

    ''' <summary>
    ''' Returns without output, path slot or audit entry when strFileName is blank or the template
    ''' is missing from the CustomPDF folder.
    ''' </summary>
    Private Sub RenderCustomPDF(strFileName As String, strImgSignature As String, objData As EmployeesData, bolOpen As Boolean)
        If strFileName.Trim = String.Empty Then
            Exit Sub
        End If

        Dim strPreparer = String.Empty

        Dim pdfTemplate = Path.GetDirectoryName([Assembly].GetExecutingAssembly().CodeBase)
        pdfTemplate = pdfTemplate.Replace("file:\", "").Replace("file:", "")
        If pdfTemplate.Contains(":") = False And Not pdfTemplate.StartsWith("/") Then
            pdfTemplate = "\\" & pdfTemplate
        End If

        ' The name has no date and is ordered Last, Middle First, e.g. "E100 - Doe, Q John.PDF",
        ' so every export for the same employee overwrites the previous one.
        Dim strFileNew As String = objData.EmployeeNo & " - " & objData.LastName & ", " & objData.MiddleName & " " & objData.FirstName & ".PDF"
        Dim strCustomPDFSource As String = pdfTemplate & "\CustomPDF\" & strFileName
        If File.Exists(strCustomPDFSource) = False Then
            Exit Sub
        End If

        Dim strPathPDF_CustomPDF As String = strPathPDF & "CustomPDF\"
        If Directory.Exists(strPathPDF_CustomPDF) = False Then
            System.IO.Directory.CreateDirectory(strPathPDF_CustomPDF)
        End If

        Dim strCustomPDFNew = strPathPDF_CustomPDF & strFileNew

        Dim newFile As String = strCustomPDFNew
        Dim pdfReader As PdfReader = New PdfReader(strCustomPDFSource)
        ' As with EWAC, the stamper appends an incremental update rather than rewriting the
        ' template.
        Dim pdfStamper As PdfStamper = New PdfStamper(pdfReader, New FileStream(newFile, FileMode.Create), "\"c, True)
        ' strName is declared outside the Try because the audit call after Finally uses it; it is
        ' filled in once the name fields are written.
        Dim strName As String = String.Empty
        Try
        Dim pdfFormFields As AcroFields = pdfStamper.AcroFields

        Dim strPreparerSignature = String.Empty
        Dim strEmployerSignature = String.Empty
        strPreparer = CStr(cmbPreparer.SelectedValue)

        ' SelectedValue "1" to "15" selects the matching preparer signature setting, and any other
        ' value falls back to the first.
        Select Case strPreparer
            Case "1"
                strPreparerSignature = objSettingData.PreparerSignature
            Case "2"
                strPreparerSignature = objSettingData.PreparerSignature2
            Case "3"
                strPreparerSignature = objSettingData.PreparerSignature3
            Case "4"
                strPreparerSignature = objSettingData.PreparerSignature4
            Case "5"
                strPreparerSignature = objSettingData.PreparerSignature5
            Case "6"
                strPreparerSignature = objSettingData.PreparerSignature6
            Case "7"
                strPreparerSignature = objSettingData.PreparerSignature7
            Case "8"
                strPreparerSignature = objSettingData.PreparerSignature8
            Case "9"
                strPreparerSignature = objSettingData.PreparerSignature9
            Case "10"
                strPreparerSignature = objSettingData.PreparerSignature10
            Case "11"
                strPreparerSignature = objSettingData.PreparerSignature11
            Case "12"
                strPreparerSignature = objSettingData.PreparerSignature12
            Case "13"
                strPreparerSignature = objSettingData.PreparerSignature13
            Case "14"
                strPreparerSignature = objSettingData.PreparerSignature14
            Case "15"
                strPreparerSignature = objSettingData.PreparerSignature15
            Case Else
                strPreparerSignature = objSettingData.PreparerSignature
        End Select

        ' Both signature settings hold file names relative to the application folder.
        strPreparerSignature = pdfTemplate & "\" & strPreparerSignature
        strEmployerSignature = pdfTemplate & "\" & objSettingData.EmployerSignature

        ' Every "- " in the combo text is removed before the text is used as the preparer name.
        pdfFormFields.SetField("txtPreparerName", cmbPreparer.Text.Replace("- ", ""))

        If File.Exists(strPreparerSignature) Then
            ' Templates may hold up to ten preparer slots, imgPreparerSignature1 to
            ' imgPreparerSignature10; each slot that exists is replaced with the image and missing
            ' slots are skipped.
            For i As Integer = 1 To 10
                Dim fieldName As String = "imgPreparerSignature" & i.ToString()
                Dim newfieldName As String = "imgPreparerSignature" & i.ToString() & "New"

                Dim fieldKey As String = pdfFormFields.GetField(fieldName)
                If fieldKey IsNot Nothing And fieldKey <> "Nothing" Then
                    Dim pushbutton As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(fieldName)
                    Dim fd As Single() = pdfStamper.AcroFields.GetFieldPositions(fieldName)
                    Dim newPB As PushbuttonField = New PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fd(1), fd(2), fd(3), fd(4)), newfieldName)
                    newPB.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    newPB.Image = iTextSharp.text.Image.GetInstance(strPreparerSignature)
                    newPB.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    newPB.ProportionalIcon = False
                    newPB.Options = BaseField.READ_ONLY
                    newPB.Rotation = pushbutton.Rotation
                    pdfStamper.AcroFields.RemoveField(fieldName)
                    pdfStamper.AddAnnotation(newPB.Field, CInt(fd(0)))
                End If
            Next
        End If

        ' Employer slots are handled the same way, from imgEmployerSignature1 to
        ' imgEmployerSignature10.
        If File.Exists(strEmployerSignature) Then
            For i As Integer = 1 To 10
                Dim fieldName As String = "imgEmployerSignature" & i.ToString()
                Dim newfieldName As String = "imgEmployerSignature" & i.ToString() & "New"

                Dim fieldKey As String = pdfFormFields.GetField(fieldName)
                If fieldKey IsNot Nothing And fieldKey <> "Nothing" Then
                    Dim pushbutton As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(fieldName)
                    Dim fd As Single() = pdfStamper.AcroFields.GetFieldPositions(fieldName)
                    Dim newPB As PushbuttonField = New PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fd(1), fd(2), fd(3), fd(4)), newfieldName)
                    newPB.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    newPB.Image = iTextSharp.text.Image.GetInstance(strEmployerSignature)
                    newPB.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    newPB.ProportionalIcon = False
                    newPB.Options = BaseField.READ_ONLY
                    newPB.Rotation = pushbutton.Rotation
                    pdfStamper.AcroFields.RemoveField(fieldName)
                    pdfStamper.AddAnnotation(newPB.Field, CInt(fd(0)))
                End If
            Next
        End If

        ' Only when the overwrite option is ticked, the employee's image replaces fields
        ' imgSignature1New to imgSignature20New, which carry the "New" suffix used for replacement
        ' buttons, and the new buttons are named with "NewNew".
        If chkOverwriteSignaturePDF.Checked = True Then
            If strImgSignature.Trim() <> String.Empty Then
                If File.Exists(pdfTemplate & "\" & strImgSignature) Then
                    Dim strImgSource As String = pdfTemplate & "\" & strImgSignature
                    For i As Integer = 1 To 20
                        Dim fieldName As String = "imgSignature" & i.ToString() & "New"
                        Dim newfieldName As String = "imgSignature" & i.ToString() & "NewNew"

                        Dim fieldKey As String = pdfFormFields.GetField(fieldName)
                        If fieldKey IsNot Nothing And fieldKey <> "Nothing" Then
                            Dim pushbutton As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(fieldName)
                            Dim fd As Single() = pdfStamper.AcroFields.GetFieldPositions(fieldName)
                            Dim newPB As PushbuttonField = New PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fd(1), fd(2), fd(3), fd(4)), newfieldName)
                            newPB.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                            newPB.Image = iTextSharp.text.Image.GetInstance(strImgSource)
                            newPB.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                            newPB.ProportionalIcon = False
                            newPB.Options = BaseField.READ_ONLY
                            newPB.Rotation = pushbutton.Rotation
                            pdfStamper.AcroFields.RemoveField(fieldName)
                            pdfStamper.AddAnnotation(newPB.Field, CInt(fd(0)))
                        End If
                    Next
                End If
            End If
        End If

        ' Setup rows are mapped in table order, so the third row's strValue goes to txtField3.
        Dim dtField As DataTable = objSetupField.GetDataTable()
        Dim iIndex As Integer = 0
        For Each dtRow As DataRow In dtField.Rows
            iIndex = iIndex + 1
            Dim strFieldName As String = "txtField" & iIndex
            pdfFormFields.SetField(strFieldName, CStr(dtRow("strValue")))
        Next

        pdfFormFields.SetField("txtFirstName", objData.FirstName)
        pdfFormFields.SetField("txtMiddleName", objData.MiddleName)
        pdfFormFields.SetField("txtLastName", objData.LastName)

        strName = objData.LastName & ", " & objData.FirstName & " " & objData.MiddleName
        pdfFormFields.SetField("txtEmployeeName", strName)
        ' A blank middle name is left out, so the result is "John, Doe"; otherwise it is "John Q,
        ' Doe".
        Dim strReverseName As String = CStr(objData.FirstName + IIf(objData.MiddleName.Trim() = "", "", " " & objData.MiddleName) + ", " + objData.LastName)
        pdfFormFields.SetField("txtEmployeeNameReverse", strReverseName)
        pdfFormFields.SetField("txtEmployeeNo", objData.EmployeeNo)
        ' The SSN uses the same 3-2-rest split as the EWAC export and is written to
        ' txtSocialSecurityNo.
        Dim strSSN As String = objData.SocialSecurityNo.Replace("-", "").Trim
        Dim strSSNFormatCustomPDF As String = String.Empty
        If strSSN <> String.Empty AndAlso strSSN.Length >= 5 Then
            strSSNFormatCustomPDF = String.Format("{0}-{1}-{2}", strSSN.Substring(0, 3), strSSN.Substring(3, 2), strSSN.Substring(5))
        End If
        pdfFormFields.SetField("txtSocialSecurityNo", strSSNFormatCustomPDF)
        'birthday
        pdfFormFields.SetField("txtBirthday", CStr(objData.dtmBOD))
        pdfFormFields.SetField("txtBirthdayYear", objData.dtmBOD.Year)
        pdfFormFields.SetField("txtBirthdayMonth", objData.dtmBOD.Month)
        pdfFormFields.SetField("txtBirthdayDay", objData.dtmBOD.Day)
        ' Only "M" selects male, and any other value selects female; the choice is written to five
        ' group names so a template can use any of them.
        If objData.Gender = "M" Then
            pdfFormFields.SetField("groupGender", "chkGenderMale")
            pdfFormFields.SetField("groupGender1", "chkGenderMale")
            pdfFormFields.SetField("groupGender2", "chkGenderMale")
            pdfFormFields.SetField("groupGender3", "chkGenderMale")
            pdfFormFields.SetField("groupGender4", "chkGenderMale")
        Else
            pdfFormFields.SetField("groupGender", "chkGenderFemale")
            pdfFormFields.SetField("groupGender1", "chkGenderFemale")
            pdfFormFields.SetField("groupGender2", "chkGenderFemale")
            pdfFormFields.SetField("groupGender3", "chkGenderFemale")
            pdfFormFields.SetField("groupGender4", "chkGenderFemale")
        End If

        pdfFormFields.SetField("txtAddress", objData.Address)
        pdfFormFields.SetField("txtCity", objData.City)
        pdfFormFields.SetField("txtState", objData.State)
        pdfFormFields.SetField("txtZip", objData.PostalCode)

        ' The mailing fields get a copy of the home address only when the box is checked;
        ' otherwise they keep the template's values.
        If chkMailingAddress.Checked = True Then
            pdfFormFields.SetField("txtAddress2", objData.Address)
            pdfFormFields.SetField("txtCity2", objData.City)
            pdfFormFields.SetField("txtState2", objData.State)
            pdfFormFields.SetField("txtZip2", objData.PostalCode)
        End If

        pdfFormFields.SetField("txtTelephone", objData.PhoneNo)
        pdfFormFields.SetField("txtEmail", objData.Email)
        Dim strFullAddress As String = objData.Address & " " & objData.City & " " & objData.State & " " & objData.PostalCode
        pdfFormFields.SetField("txtFullAddress", strFullAddress)

        Dim strEmployer As String = String.Empty
        ' The employer name is the first print name, a space and the print name.
        strEmployer = objSettingData.EmployerPrintNameFirst & " " & objSettingData.EmployerPrintName

        pdfFormFields.SetField("txtEmployerName", strEmployer)

        pdfFormFields.SetField("txtDateHire", objData.DateHire)

        pdfFormFields.SetField("txtCompanyName", objCompanyInformationData.CompanyName)

        pdfStamper.FormFlattening = False
        Finally
        pdfStamper.Close()
        pdfReader.Close()
        End Try

        ' Slot 3 is set only after the Finally block, so it is not set when filling throws.
        strCombineFilesPath(3) = strCustomPDFNew

        If bolOpen = True Then
            If File.Exists(strCustomPDFNew) Then
                Dim proc As System.Diagnostics.Process = New System.Diagnostics.Process()
                proc = WinFunction.OpenFile(strCustomPDFNew)
                If proc IsNot Nothing Then proc.Close()
            End If
        End If

        InsertToAuditTrail("CUSTOM PDF", "Export to PDF", "", "", "", objData.EmployeeNo, strName)

    End Sub
#End Region

#Region "Export Report To PDF QuestionaireEnglish"
    ''' <summary>
    ''' Writes Q&amp;A - English\&lt;employee no&gt; - &lt;name&gt; - &lt;today&gt;.PDF from the
    ''' FormQuestionaireEnglish report; a same-day rerun replaces the earlier file.
    ''' </summary>
    Private Sub RenderReportQuestionaireEnglish(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String, ByVal strBadgeNo As String, bolOpen As Boolean)

        Dim strPathPDF_QAEnglish As String = strPathPDF & "Q&A - English\"
        If Directory.Exists(strPathPDF_QAEnglish) = False Then
            System.IO.Directory.CreateDirectory(strPathPDF_QAEnglish)
        End If

        Dim strQAEnglishNew As String = strPathPDF_QAEnglish & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        If File.Exists(strQAEnglishNew) Then
            File.Delete(strQAEnglishNew)
        End If

        ' The path is stored in slot 1 before rendering starts, so the slot is set even if the
        ' render below throws.
        strCombineFilesPath(1) = strQAEnglishNew

        Dim dt As System.Data.DataTable
        dt = New DataTable
        ' The empty table created above is replaced by the one returned for the trimmed ID.
        dt = objFormQuestionaire.GetDataTableForReport(strID.Trim)

        Dim rvQAEnglish As ReportViewer = New ReportViewer
        rvQAEnglish.LocalReport.Refresh()
        rvQAEnglish.LocalReport.ReportPath = "FormQuestionaireEnglish.rdlc"
        ' External images must be enabled for the report to show pictures referenced by path.
        rvQAEnglish.LocalReport.EnableExternalImages = True

        ' The name "dsReport_dtQuestionaire" must match the dataset name in the RDLC file, or
        ' rendering fails for lack of data.
        rvQAEnglish.LocalReport.DataSources.Add(New ReportDataSource("dsReport_dtQuestionaire", dt))

        Dim bytQAEnglish As Byte()
        Dim mimeType As String = String.Empty
        Dim encoding As String = String.Empty
        Dim extension As String = String.Empty
        Dim streams As String()
        Dim warnings As Warning()
        ' Rendering to "PDF" with no device settings returns the whole document as one byte array;
        ' the output values are not used.
        bytQAEnglish = rvQAEnglish.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streams, warnings)

        Dim streamQAEnglishNew As FileStream
        ' FileMode.Create truncates any existing file before the bytes are written.
        streamQAEnglishNew = New FileStream(strQAEnglishNew, FileMode.Create)
        streamQAEnglishNew.Write(bytQAEnglish, 0, bytQAEnglish.Length)
        '' Flush and close the FileStream...
        streamQAEnglishNew.Close()

        If bolOpen = True Then

            If File.Exists(strQAEnglishNew) Then
                Dim proc As System.Diagnostics.Process = New System.Diagnostics.Process()
                proc = WinFunction.OpenFile(strQAEnglishNew)
                If proc IsNot Nothing Then proc.Close()
            End If
        End If

        InsertToAuditTrail("PDF Q&A ENGLISH", "Export to PDF", "", "", "", strEmployeeNo, strName)
    End Sub
#End Region

#Region "Export Report To PDF QuestionaireSpanish"
    ''' <summary>
    ''' Mirrors the English export, using the Spanish report, the Q&amp;A - Spanish folder and slot
    ''' 2.
    ''' </summary>
    Private Sub RenderReportQuestionaireSpanish(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String, ByVal strBadgeNo As String, bolOpen As Boolean)

        Dim strPathPDF_QASpanish As String = strPathPDF & "Q&A - Spanish\"
        If Directory.Exists(strPathPDF_QASpanish) = False Then
            System.IO.Directory.CreateDirectory(strPathPDF_QASpanish)
        End If

        Dim strQASpanishNew As String = strPathPDF_QASpanish & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        If File.Exists(strQASpanishNew) Then
            File.Delete(strQASpanishNew)
        End If

        ' As in the English export, the slot is set before rendering, so it holds the path even
        ' when rendering fails.
        strCombineFilesPath(2) = strQASpanishNew

        Dim dt As System.Data.DataTable
        dt = objFormQuestionaire.GetDataTableForReport(strID.Trim)

        Dim rvQASpanish As ReportViewer = New ReportViewer
        rvQASpanish.LocalReport.Refresh()
        rvQASpanish.LocalReport.ReportPath = "FormQuestionaireSpanish.rdlc"
        rvQASpanish.LocalReport.EnableExternalImages = True

        rvQASpanish.LocalReport.DataSources.Add(New ReportDataSource("dsReport_dtQuestionaire", dt))

        Dim bytQASpanish As Byte()
        Dim warnings As Warning()
        Dim streams As String()
        Dim mimeType As String = String.Empty
        Dim encoding As String = String.Empty
        Dim extension As String = String.Empty
        ' The same questionnaire table feeds the Spanish layout, so the two exports differ only in
        ' report file, folder, slot and audit label.
        bytQASpanish = rvQASpanish.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streams, warnings)

        Dim streamQASpanishNew As FileStream
        streamQASpanishNew = New FileStream(strQASpanishNew, FileMode.Create)
        streamQASpanishNew.Write(bytQASpanish, 0, bytQASpanish.Length)

        '' Flush and close the FileStream...
        streamQASpanishNew.Close()

        If bolOpen = True Then
            If File.Exists(strQASpanishNew) Then
                Dim proc As System.Diagnostics.Process = New System.Diagnostics.Process()
                proc = WinFunction.OpenFile(strQASpanishNew)
                If proc IsNot Nothing Then proc.Close()
            End If
        End If

        InsertToAuditTrail("PDF Q&A SPANISH", "Export to PDF", "", "", "", strEmployeeNo, strName)
    End Sub
#End Region

End Class
