' Fills W-4 withholding forms for one employee and saves each as a PDF in a W4 subfolder of the
' export path. Two methods stamp AcroForm templates read from the program folder. One uses the
' federal template; the other picks a state template from the state code and stops for any state
' it does not support. Both read the W-4, I-9 and employee records by the same ID, fill the
' fields, swap the signature field for a read-only image button when a signature file exists,
' record the output path in the form's combine list, optionally open the file and log an audit
' entry. A third method renders the federal form from an RDLC report instead of a template.
Imports System.IO
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraPrinting
Imports iTextSharp.text.pdf
Imports System.IO.Path
Partial Public Class frmExportToPDF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the federal W-4 by stamping TemplateW4.pdf with data looked up by strID and writes it
    ''' to a file named for the current day; strEmployeeNo and strName only shape the file name and
    ''' the audit entry.
    ''' </summary>
    Private Sub RenderReportW4New(strID As String, strEmployeeNo As String, strName As String, bolOpen As Boolean, strState As String)
        ' strPathPDF is the form's export root; the W4 folder is created on first use so that the
        ' FileStream below can open.
        Dim strW4PathFile As String = strPathPDF & "W4\"
        If Not Directory.Exists(strW4PathFile) Then
            Directory.CreateDirectory(strW4PathFile)
        End If
        ' The name joins employee number, name and today's date as dd_MM_yyyy, so a second export
        ' on the same day replaces the earlier file instead of adding another.
        Dim strPathFileName As String = strW4PathFile & strEmployeeNo & " - " & strName & " - " & DateAndTime.Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        If File.Exists(strPathFileName) Then
            File.Delete(strPathFileName)
        End If
        ' Only the path of the combined file is set here, in the form-level strW4Combine; this
        ' method does not write that file.
        strW4Combine = strW4PathFile & strEmployeeNo & " - " & strName & " - COMBINE - " & DateAndTime.Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        ' CodeBase is a file URI, so GetDirectoryName yields text like file:\C:\app\bin, and
        ' stripping the scheme leaves a drive path. A network location comes out as server\share
        ' with no colon, and the leading \\ restores the UNC form.
        Dim strWorkingPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        strWorkingPath = strWorkingPath.Replace("file:\", "").Replace("file:", "")
        If Not strWorkingPath.Contains(":") And Not strWorkingPath.StartsWith("/") Then
            strWorkingPath = "\\" & strWorkingPath
        End If

        Dim strTemplateFileName As String = "TemplateW4"
        Dim strOriginalFile As String = strWorkingPath & "\" & strTemplateFileName & ".pdf"

        ' The reader opens before the output stream and outside the Try, so a missing template
        ' throws before the target file is created.
        Dim objPDFReader As New PdfReader(strOriginalFile)
        Dim fs As New FileStream(strPathFileName, FileMode.Create)
        Try
        ' The final True opens the stamper in append mode, so field values are written as an
        ' incremental update after the template's original bytes.
        Dim objPDFStamper As New PdfStamper(objPDFReader, fs, "\"c, True)
        Dim objAcroFields As AcroFields = objPDFStamper.AcroFields

        Dim strPathSignatureImage As String = String.Empty
        ' All three records are fetched by the same strID; the I-9 record supplies only the
        ' apartment number.
        Dim objFormW4Data As MsFormW4.FormW4Data = objFormW4.getDatByID(strID)
        Dim objFormI9Data As MsFormI9.FormI9Data = objFormI9.getDatByID(strID)
        Dim objEmployeeData As MsEmployees.EmployeesData = objEmployee.getDatByID(strID)
        ' EmployeeSignature is joined to the program folder as a relative path; the file's
        ' existence is checked before the signature step further down.
        strPathSignatureImage = strWorkingPath & "\" & objEmployeeData.EmployeeSignature

        Dim strEmployeeFirstName As String = objFormW4Data.FirstName
        ' A middle name is added after a comma in the first-name box, so first A and middle B give
        ' "A, B".
        If objFormW4Data.MiddleName.Trim <> "" Then
            strEmployeeFirstName = strEmployeeFirstName & ", " & objFormW4Data.MiddleName
        End If

        If strTemplateFileName = "TemplateW4" Then
            objAcroFields.SetField("txtFirstName", strEmployeeFirstName)
            objAcroFields.SetField("txtLastName", objFormW4Data.LastName)
        Else
            objAcroFields.SetField("txtFirstName", objFormW4Data.FirstName)
            objAcroFields.SetField("txtLastName", objFormW4Data.LastName)
            objAcroFields.SetField("txtMiddleName", objFormW4Data.MiddleName)
            Dim strName1 As String = objFormW4Data.LastName & ", " & objFormW4Data.FirstName & " " & objFormW4Data.MiddleName
            objAcroFields.SetField("txtFullName", strName1)
        End If

        Dim strSSN As String = objFormW4Data.SocialSecurityNo.Replace("-", "").Trim
        Dim strSocialSecurityNumber As String = String.Empty
        If strSSN <> "" AndAlso strSSN.Length >= 5 Then
            ' Stored dashes are removed first, so "123456789" and "123-45-6789" both become
            ' "123-45-6789". A value shorter than five characters is left out.
            strSocialSecurityNumber = String.Format("{0}-{1}-{2}", strSSN.Substring(0, 3), strSSN.Substring(3, 2), strSSN.Substring(5))
        End If
        ' When the SSN fails the length test, the field is set to an empty string.
        objAcroFields.SetField("txtSocialSecurityNo", strSocialSecurityNumber)

        ' MaritalStatus codes 1, 2 and 3 select the export values chk1 to chk3; any other code
        ' leaves the group as the template has it.
        If objFormW4Data.MaritalStatus = "1" Then
            objAcroFields.SetField("chkMaritalStatus", "chk1")
        ElseIf objFormW4Data.MaritalStatus = "2" Then
            objAcroFields.SetField("chkMaritalStatus", "chk2")
        ElseIf objFormW4Data.MaritalStatus = "3" Then
            If strTemplateFileName = "TemplateW4" Then
                objAcroFields.SetField("chkMaritalStatus", "chk3")
            End If
        End If

        ' A blank or "N/A" apartment is dropped; otherwise "4B", for example, becomes " Apt 4B"
        ' and is appended directly to the street address.
        Dim strApt As String = objFormI9Data.S1AptNo.Trim
        If strApt.Trim <> String.Empty And strApt.Trim <> "N/A" Then
            strApt = " Apt " & strApt
        Else
            strApt = ""
        End If

        Dim strAddress As String = objEmployeeData.Address & strApt
        objAcroFields.SetField("txtAddress", strAddress)

        ' The federal form has one line for city, state and ZIP, so the three values are joined
        ' with commas into txtCity.
        Dim strCityStateZipCode As String = objEmployeeData.City & ", " & objEmployeeData.State & ", " & objEmployeeData.PostalCode
        If strTemplateFileName = "TemplateW4" Then
            objAcroFields.SetField("txtCity", strCityStateZipCode)
        Else
            objAcroFields.SetField("txtCity", objEmployeeData.City)
        End If

        objAcroFields.SetField("txtTotalNumberAllowance", objFormW4Data.TotalNumberAllowance)
        objAcroFields.SetField("txtAdditionalAmount", objFormW4Data.AdditionalAmount)
        ' chkExtraAmount is ticked whenever any additional amount text is present, including "0".
        If objFormW4Data.AdditionalAmount.Trim <> String.Empty Then
            objAcroFields.SetField("chkExtraAmount", "Yes")
        End If
        objAcroFields.SetField("txtExemption", objFormW4Data.Exemption)

        Dim strYear As String = Date.Today.Year
        Dim strYear2 As String = "(" & strYear & ")"
        Dim strYear3 As String = strYear.Replace("20", "")

        objAcroFields.SetField("txtYear", strYear3)
        objAcroFields.SetField("txtYear2", strYear2)

        Dim strDateOfIssuance As String = String.Empty
        ' cmbDate chooses the printed date: the record's creation date, the stored hire date text,
        ' or today for any other selection.
        If cmbDate.Text = "Creation Date" Then
            strDateOfIssuance = objEmployeeData.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf cmbDate.Text = "Date Hire" Then
            strDateOfIssuance = objEmployeeData.DateHire
        Else
            strDateOfIssuance = DateAndTime.Today.Date.ToString("MM/dd/yyyy")
        End If
        ' The text 01/01/1900 counts as no date and blanks txtDate; the hire date is compared as
        ' stored, so only that exact text matches.
        objAcroFields.SetField("txtDate", IIf(strDateOfIssuance = "01/01/1900", "", strDateOfIssuance))

        Dim strCompanyEmployerNameAddress As String = ""
        ' The employer line joins company name, street, city, state and ZIP, separated by commas.
        strCompanyEmployerNameAddress = objCompanyInformationData.CompanyName & ", " &
                                       objSettingData.EmployerStreetNameAndNo & ", " &
                                       objSettingData.EmployerCity & ", " &
                                       objSettingData.EmployerState & ", " &
                                       objSettingData.EmployerZipCode
        ' A non-empty form-level strCompanyEmployerNameAddress replaces the composed text
        ' entirely.
        If Not Me.strCompanyEmployerNameAddress = String.Empty Then
            strCompanyEmployerNameAddress = Me.strCompanyEmployerNameAddress
        End If

        objAcroFields.SetField("txtEmployerNameAndAddress", strCompanyEmployerNameAddress)
        ' txtEmployerOfficeCode receives the same issuance date, without the 01/01/1900 blanking
        ' that txtDate gets.
        objAcroFields.SetField("txtEmployerOfficeCode", strDateOfIssuance)

        Dim strCompanyEmployerEIN As String = objSettingData.EmployerIdentificationNumber
        ' Likewise, a non-empty form-level EIN replaces the one from settings.
        If Not Me.strCompanyEmployerEIN = String.Empty Then
            strCompanyEmployerEIN = Me.strCompanyEmployerEIN
        End If
        objAcroFields.SetField("txtEmployerIdentificationNumber", strCompanyEmployerEIN)

        objAcroFields.SetField("txtDependentsNumberChildren", objFormW4Data.strDependentsNumberChildren)
        objAcroFields.SetField("txtDependentsOther", objFormW4Data.strDependentsOther)
        objAcroFields.SetField("txtOtherIncome", objFormW4Data.strOtherIncome)
        objAcroFields.SetField("txtDeduction", objFormW4Data.strDeduction)
        objAcroFields.SetField("txtExtraWithholding", objFormW4Data.strExtraWithholding)

        ' The dependents total is children times 2000 plus others times 500, so 2 children and 1
        ' other give 4000 + 500 = 4500. A non-numeric count makes CInt throw into the Catch below.
        Dim intNumberChildren As Integer = 0
        If objFormW4Data.strDependentsNumberChildren.Trim <> "" Then intNumberChildren = CInt(objFormW4Data.strDependentsNumberChildren.Trim) * 2000
        Dim intNumberOther As Integer = 0
        If objFormW4Data.strDependentsOther.Trim <> "" Then intNumberOther = CInt(objFormW4Data.strDependentsOther.Trim) * 500
        Dim intTotalDependents As Integer = intNumberChildren + intNumberOther
        ' A zero total leaves txtTotalDependents empty instead of printing 0.
        If intTotalDependents <> 0 Then
            objAcroFields.SetField("txtTotalDependents", CStr(intTotalDependents))
        Else
            objAcroFields.SetField("txtTotalDependents", "")
        End If

        ' The employee number footer is printed only when the bolEmployeeNoOnForms setting is on.
        If objSettingParameterData.bolEmployeeNoOnForms Then
            Dim strEmployeeNoBottom As String = "Emp # : " & objEmployeeData.EmployeeNo
            objAcroFields.SetField("txtEmployeeNoBottom", strEmployeeNoBottom)
        End If

        ' The signature is drawn by replacing the template's imgSignature field with a new
        ' read-only pushbutton whose icon is the image, placed on the same rectangle.
        If File.Exists(strPathSignatureImage) Then
            Dim strOriginalSignatureFieldName As String = "imgSignature"
            Dim strNewSignatureFieldName As String = "imgSignature_new"
            Dim strValue As String = objAcroFields.GetField(strOriginalSignatureFieldName)
            ' The replacement goes ahead only when the template yields a value for imgSignature.
            If Not strValue Is Nothing And Not strValue = "Nothing" Then
                Dim pushbutton As PushbuttonField = objAcroFields.GetNewPushbuttonFromField(strOriginalSignatureFieldName)
                ' GetFieldPositions returns the page number followed by left, bottom, right and
                ' top. The four coordinates size the new button, and the page number places the
                ' annotation.
                Dim fieldPosition As Single() = objPDFStamper.AcroFields.GetFieldPositions(strOriginalSignatureFieldName)
                Dim signatureField As New PushbuttonField(objPDFStamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), strNewSignatureFieldName)
                ' Icon-only layout with forced, non-proportional scaling stretches the image to
                ' fill the whole box.
                signatureField.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                signatureField.Image = iTextSharp.text.Image.GetInstance(strPathSignatureImage)
                signatureField.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                signatureField.ProportionalIcon = False
                signatureField.Options = BaseField.READ_ONLY
                ' Rotation is copied from the old field so the image lines up the same way on the
                ' page.
                signatureField.Rotation = pushbutton.Rotation
                ' The old field is removed before the new annotation is added, so only the new
                ' button occupies that spot.
                objPDFStamper.AcroFields.RemoveField(strOriginalSignatureFieldName)
                objPDFStamper.AddAnnotation(signatureField.Field, CInt(fieldPosition(0)))
            End If
        End If

        ' Fields stay editable in the output. Close writes the stamped PDF and closes the
        ' FileStream, after which the template reader is released.
        objPDFStamper.FormFlattening = False
        objPDFStamper.Close()
        objPDFReader.Close()

        ' The output path goes into the first slot of the form's combine list.
        Me.strCombineFilesPath(0) = strPathFileName

        ' When bolOpen is set, the file is handed to WinFunction.OpenFile; Close on the returned
        ' Process frees the handle and does not end the viewer.
        If bolOpen Then
            If File.Exists(strPathFileName) Then
                Dim objStartPDF As New Process
                objStartPDF = WinFunction.OpenFile(strPathFileName)
                If objStartPDF IsNot Nothing Then objStartPDF.Close()
            End If
        End If

        ' The audit entry is logged only after the file is written, under the event name PDF W4.
        InsertToAuditTrail("PDF W4", "Export to PDF", "", "", "", objEmployeeData.EmployeeNo, strName)

        Catch
            ' On any failure the output stream and template reader are closed, and then the
            ' exception propagates to the caller.
            fs.Close()
            objPDFReader.Close()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Builds a state withholding form for the supported state codes, following the federal
    ''' method's steps with a state template and extra employee and employer fields.
    ''' </summary>
    Private Sub RenderReportW4State(strID As String, strEmployeeNo As String, strName As String, bolOpen As Boolean, strState As String)

        Dim strTemplateFileName As String = "TemplateW4"
        ' Only AZ, NJ, NC and MI have templates; any other code returns before any folder or file
        ' is touched.
        If strState = "AZ" Then
            strTemplateFileName = "TemplateW4Arizona"
        ElseIf strState = "NJ" Then
            strTemplateFileName = "TemplateW4NewJersey"
        ElseIf strState = "NC" Then
            strTemplateFileName = "TemplateW4NorthCarolina"
        ElseIf strState = "MI" Then
            strTemplateFileName = "TemplateW4Michigan"
        Else
            Exit Sub
        End If

        Dim strW4PathFile As String = strPathPDF & "W4\"
        If Not Directory.Exists(strW4PathFile) Then
            Directory.CreateDirectory(strW4PathFile)
        End If
        ' The state code is appended to the file name, so the state PDF does not replace the
        ' federal one written on the same day.
        Dim strPathFileName As String = strW4PathFile & strEmployeeNo & " - " & strName & " - " & DateAndTime.Today.Date.ToString("dd_MM_yyyy") & " - " & strState & ".PDF"
        If File.Exists(strPathFileName) Then
            File.Delete(strPathFileName)
        End If
        ' The program folder is resolved as in the federal method, because the template and the
        ' signature image are both read from there.
        Dim strWorkingPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        strWorkingPath = strWorkingPath.Replace("file:\", "").Replace("file:", "")
        If Not strWorkingPath.Contains(":") And Not strWorkingPath.StartsWith("/") Then
            strWorkingPath = "\\" & strWorkingPath
        End If

        Dim strOriginalFile As String = strWorkingPath & "\" & strTemplateFileName & ".pdf"

        Dim objPDFReader As New PdfReader(strOriginalFile)
        Dim fs As New FileStream(strPathFileName, FileMode.Create)
        Try
        Dim objPDFStamper As New PdfStamper(objPDFReader, fs, "\"c, True)
        Dim objAcroFields As AcroFields = objPDFStamper.AcroFields

        Dim strPathSignatureImage As String = String.Empty
        Dim objFormW4Data As MsFormW4.FormW4Data = objFormW4.getDatByID(strID)
        Dim objFormI9Data As MsFormI9.FormI9Data = objFormI9.getDatByID(strID)
        Dim objEmployeeData As MsEmployees.EmployeesData = objEmployee.getDatByID(strID)
        strPathSignatureImage = strWorkingPath & "\" & objEmployeeData.EmployeeSignature

        Dim strEmployeeFirstName As String = objFormW4Data.FirstName
        If objFormW4Data.MiddleName.Trim <> "" Then
            strEmployeeFirstName = strEmployeeFirstName & ", " & objFormW4Data.MiddleName
        End If

        If strTemplateFileName = "TemplateW4" Then
            objAcroFields.SetField("txtFirstName", strEmployeeFirstName)
            objAcroFields.SetField("txtLastName", objFormW4Data.LastName)
        Else
            ' State templates take the name as separate parts, plus "Last, First Middle" in
            ' txtFullName.
            objAcroFields.SetField("txtFirstName", objFormW4Data.FirstName)
            objAcroFields.SetField("txtLastName", objFormW4Data.LastName)
            objAcroFields.SetField("txtMiddleName", objFormW4Data.MiddleName)
            Dim strName1 As String = objFormW4Data.LastName & ", " & objFormW4Data.FirstName & " " & objFormW4Data.MiddleName
            objAcroFields.SetField("txtFullName", strName1)

            ' txtFirstMiddleLastName joins the non-empty parts with single spaces, so first A, an
            ' empty middle and last C give "A C".
            Dim strFirstMiddleLastName As String = objFormW4Data.FirstName
            If Not objFormW4Data.MiddleName = String.Empty Then
                strFirstMiddleLastName = strFirstMiddleLastName & " " & objFormW4Data.MiddleName
            End If
            If Not objFormW4Data.LastName = String.Empty Then
                strFirstMiddleLastName = strFirstMiddleLastName & " " & objFormW4Data.LastName
            End If
            objAcroFields.SetField("txtFirstMiddleLastName", strFirstMiddleLastName)

        End If

        Dim strSSN As String = objFormW4Data.SocialSecurityNo.Replace("-", "").Trim
        Dim strSocialSecurityNumber As String = String.Empty
        If strSSN <> "" AndAlso strSSN.Length >= 5 Then
            strSocialSecurityNumber = String.Format("{0}-{1}-{2}", strSSN.Substring(0, 3), strSSN.Substring(3, 2), strSSN.Substring(5))
        End If
        objAcroFields.SetField("txtSocialSecurityNo", strSocialSecurityNumber)

        If objFormW4Data.MaritalStatus = "1" Then
            objAcroFields.SetField("chkMaritalStatus", "chk1")
        ElseIf objFormW4Data.MaritalStatus = "2" Then
            objAcroFields.SetField("chkMaritalStatus", "chk2")
        ElseIf objFormW4Data.MaritalStatus = "3" Then
            ' Here code 3 always ticks chk3.
            objAcroFields.SetField("chkMaritalStatus", "chk3")
        End If

        Dim strApt As String = objFormI9Data.S1AptNo.Trim
        If strApt.Trim <> String.Empty And strApt.Trim <> "N/A" Then
            strApt = " Apt " & strApt
        Else
            strApt = ""
        End If

        Dim strAddress As String = objEmployeeData.Address & strApt
        objAcroFields.SetField("txtAddress", strAddress)

        Dim strCityStateZipCode As String = objEmployeeData.City & ", " & objEmployeeData.State & ", " & objEmployeeData.PostalCode
        If strTemplateFileName = "TemplateW4" Then
            objAcroFields.SetField("txtCity", strCityStateZipCode)
        Else
            ' For these templates txtCity holds only the city, and state and ZIP get their own
            ' fields just below.
            objAcroFields.SetField("txtCity", objEmployeeData.City)
        End If
        objAcroFields.SetField("txtState", objEmployeeData.State)
        objAcroFields.SetField("txtZipCode", objEmployeeData.PostalCode)

        objAcroFields.SetField("txtTotalNumberAllowance", objFormW4Data.TotalNumberAllowance)
        objAcroFields.SetField("txtAdditionalAmount", objFormW4Data.AdditionalAmount)
        If objFormW4Data.AdditionalAmount.Trim <> String.Empty Then
            objAcroFields.SetField("chkExtraAmount", "Yes")
        End If
        objAcroFields.SetField("txtExemption", objFormW4Data.Exemption)

        Dim strYear As String = Date.Today.Year
        Dim strYear2 As String = "(" & strYear & ")"
        Dim strYear3 As String = strYear.Replace("20", "")

        objAcroFields.SetField("txtYear", strYear3)
        objAcroFields.SetField("txtYear2", strYear2)

        Dim strDateOfIssuance As String = String.Empty
        If cmbDate.Text = "Creation Date" Then
            strDateOfIssuance = objEmployeeData.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf cmbDate.Text = "Date Hire" Then
            strDateOfIssuance = objEmployeeData.DateHire
        Else
            strDateOfIssuance = DateAndTime.Today.Date.ToString("MM/dd/yyyy")
        End If
        objAcroFields.SetField("txtDate", IIf(strDateOfIssuance = "01/01/1900", "", strDateOfIssuance))

        Dim strCompanyEmployerNameAddress As String = ""
        strCompanyEmployerNameAddress = objCompanyInformationData.CompanyName & ", " &
                                       objSettingData.EmployerStreetNameAndNo & ", " &
                                       objSettingData.EmployerCity & ", " &
                                       objSettingData.EmployerState & ", " &
                                       objSettingData.EmployerZipCode
        If Not Me.strCompanyEmployerNameAddress = String.Empty Then
            strCompanyEmployerNameAddress = Me.strCompanyEmployerNameAddress
        End If

        objAcroFields.SetField("txtEmployerNameAndAddress", strCompanyEmployerNameAddress)
        objAcroFields.SetField("txtEmployerOfficeCode", strDateOfIssuance)

        Dim strCompanyEmployerEIN As String = objSettingData.EmployerIdentificationNumber
        If Not Me.strCompanyEmployerEIN = String.Empty Then
            strCompanyEmployerEIN = Me.strCompanyEmployerEIN
        End If
        objAcroFields.SetField("txtEmployerIdentificationNumber", strCompanyEmployerEIN)

        objAcroFields.SetField("txtDependentsNumberChildren", objFormW4Data.strDependentsNumberChildren)
        objAcroFields.SetField("txtDependentsOther", objFormW4Data.strDependentsOther)
        objAcroFields.SetField("txtOtherIncome", objFormW4Data.strOtherIncome)
        objAcroFields.SetField("txtDeduction", objFormW4Data.strDeduction)
        objAcroFields.SetField("txtExtraWithholding", objFormW4Data.strExtraWithholding)

        Dim intNumberChildren As Integer = 0
        If objFormW4Data.strDependentsNumberChildren.Trim <> "" Then intNumberChildren = CInt(objFormW4Data.strDependentsNumberChildren.Trim) * 2000
        Dim intNumberOther As Integer = 0
        If objFormW4Data.strDependentsOther.Trim <> "" Then intNumberOther = CInt(objFormW4Data.strDependentsOther.Trim) * 500
        Dim intTotalDependents As Integer = intNumberChildren + intNumberOther
        If intTotalDependents <> 0 Then
            objAcroFields.SetField("txtTotalDependents", CStr(intTotalDependents))
        Else
            objAcroFields.SetField("txtTotalDependents", "")
        End If

        If objSettingParameterData.bolEmployeeNoOnForms Then
            Dim strEmployeeNoBottom As String = "Emp # : " & objEmployeeData.EmployeeNo
            objAcroFields.SetField("txtEmployeeNoBottom", strEmployeeNoBottom)
        End If

        ' State forms also carry the hire date, birth date and the employer's address split into
        ' parts. These come straight from the records and settings, without the form-level
        ' overrides used for the combined employer line.
        objAcroFields.SetField("txtDateHire", objEmployeeData.DateHire)
        objAcroFields.SetField("txtBirthday", objEmployeeData.dtmBOD.ToString("MM/dd/yyyy"))
        objAcroFields.SetField("txtEmployerName", objCompanyInformationData.CompanyName)
        objAcroFields.SetField("txtEmployerAddress", objSettingData.EmployerStreetNameAndNo)
        objAcroFields.SetField("txtEmployerCity", objSettingData.EmployerCity)
        objAcroFields.SetField("txtEmployerState", objSettingData.EmployerState)
        objAcroFields.SetField("txtEmployerZipCode", objSettingData.EmployerZipCode)

        ' The signature replacement works as in the federal method.
        If File.Exists(strPathSignatureImage) Then
            Dim strOriginalSignatureFieldName As String = "imgSignature"
            Dim strNewSignatureFieldName As String = "imgSignature_new"
            Dim strValue As String = objAcroFields.GetField(strOriginalSignatureFieldName)
            If Not strValue Is Nothing And Not strValue = "Nothing" Then
                Dim pushbutton As PushbuttonField = objAcroFields.GetNewPushbuttonFromField(strOriginalSignatureFieldName)
                Dim fieldPosition As Single() = objPDFStamper.AcroFields.GetFieldPositions(strOriginalSignatureFieldName)
                Dim signatureField As New PushbuttonField(objPDFStamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), strNewSignatureFieldName)
                signatureField.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                signatureField.Image = iTextSharp.text.Image.GetInstance(strPathSignatureImage)
                signatureField.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                signatureField.ProportionalIcon = False
                signatureField.Options = BaseField.READ_ONLY
                signatureField.Rotation = pushbutton.Rotation
                objPDFStamper.AcroFields.RemoveField(strOriginalSignatureFieldName)
                objPDFStamper.AddAnnotation(signatureField.Field, CInt(fieldPosition(0)))
            End If
        End If

        objPDFStamper.FormFlattening = False
        objPDFStamper.Close()
        objPDFReader.Close()

        ' The state output also takes the first slot of the combine list, replacing whatever path
        ' was stored there before.
        Me.strCombineFilesPath(0) = strPathFileName

        ' The file is opened only on request, and the Process handle is released at once.
        If bolOpen Then
            If File.Exists(strPathFileName) Then
                Dim objStartPDF As New Process
                objStartPDF = WinFunction.OpenFile(strPathFileName)
                If objStartPDF IsNot Nothing Then objStartPDF.Close()
            End If
        End If

        ' The audit entry uses the event name PDF W4 State, so state exports can be told apart
        ' from federal ones.
        InsertToAuditTrail("PDF W4 State", "Export to PDF", "", "", "", objEmployeeData.EmployeeNo, strName)
        Catch
            ' As above, the stream and reader are closed before the exception is rethrown.
            fs.Close()
            objPDFReader.Close()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Renders the federal W-4 through the FormW4.rdlc local report instead of a PDF template and
    ''' writes the bytes to the same daily file name; it neither opens the file nor logs an audit
    ''' entry.
    ''' </summary>
    Private Sub RenderReportW4(strID As String, strEmployeeNo As String, strName As String)
        Dim strW4PathFile As String = strPathPDF & "W4\"
        If Not Directory.Exists(strW4PathFile) Then
            Directory.CreateDirectory(strW4PathFile)
        End If

        Dim strPathFileName As String = strW4PathFile & strEmployeeNo & " - " & strName & " - " & DateAndTime.Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        If File.Exists(strPathFileName) Then
            File.Delete(strPathFileName)
        End If
        ' The combine path and combine list slot are set before rendering, so they hold the new
        ' names even if rendering fails.
        Me.strW4Combine = strW4PathFile & strEmployeeNo & " - " & strName & " - COMBINE - " & DateAndTime.Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        Me.strCombineFilesPath(0) = strPathFileName

        ' The trimmed employee ID and the text of cmbDate are passed along to fetch the report
        ' rows.
        Dim dtReport As DataTable = Me.objFormW4.GetReportByEmployeeID(strID.Trim, Me.cmbDate.Text)

        Dim objReportViewer As New Microsoft.Reporting.WinForms.ReportViewer
        objReportViewer.LocalReport.Refresh()
        ' ReportPath is relative, so it resolves against the process's current directory.
        objReportViewer.LocalReport.ReportPath = "FormW4.rdlc"
        objReportViewer.LocalReport.EnableExternalImages = True
        ' The data source name must match the dataset name inside the report definition for the
        ' rows to bind.
        objReportViewer.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsReport_dtFormW4", dtReport))

        Dim strMimeType As String = String.Empty
        Dim strEncoding As String = String.Empty
        Dim strExtension As String = String.Empty
        Dim strStreams As String() = Nothing
        Dim objWarnings As Microsoft.Reporting.WinForms.Warning() = Nothing

        ' Render with "PDF" and no device info returns the whole document as one byte array; the
        ' remaining arguments are out parameters filled by the call.
        Dim btBytes As Byte() = objReportViewer.LocalReport.Render("PDF", Nothing, strMimeType, strEncoding, strExtension, strStreams, objWarnings)
        ' Now that you have all the bytes representing the PDF report, buid the file and save it to disk. 
        Dim objfs As FileStream = New FileStream(strPathFileName, FileMode.Create)
        objfs.Write(btBytes, 0, btBytes.Length)
        objfs.Close()
    End Sub

End Class
