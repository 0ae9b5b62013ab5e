' Fills the W-4 withholding PDF templates for one employee with iTextSharp and writes the results
' under the W4 subfolder of strPathPDF: one federal file and, for a few states, a state file. Both
' methods follow the same path. They resolve the template folder from the running assembly, load
' the W-4, I-9 and employee records for the same ID, set the form fields, and swap the signature
' field for an image button. They then close the stamper and record the output path in form-level
' variables and the audit trail. Both write to strCombineFilesPath(0), so whichever method runs
' last leaves its file there, while strFileW4 and strFileW4State keep each path separately.
' Company, setting and parameter data and cmbDate are read from the form, so they must be loaded
' before either method is called.
Imports BadgeEntry.ClsReturnParam
Imports BadgeEntry.GlobaClass
Imports System.IO
Imports Microsoft.Office.Interop
Imports BadgeEntry.MsFieldName
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsApplicant
Imports BadgeEntry.MsFormI9
Imports BadgeEntry.MsFormW4
Imports BadgeEntry.MsSendMailSetting
Imports System.Net.Mail
Imports BadgeEntry.MsCompanyInformation
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports BadgeEntry.MsSettingPreparerAndEmployer
Imports BadgeEntry.MsSettingParameter
Imports System.Data.SqlClient
Imports System.Reflection
Imports BadgeEntry.MsW9
Imports BadgeEntry.MsOptionalWorkstateW4
Imports System.Net.Mime.MediaTypeNames

Partial Public Class frmSendEmployeeDocuments
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the federal W-4 for the record strID and, when bolOpen is set, opens it in the
    ''' default viewer. If an exception occurs after the output stream opens, the partial file is
    ''' deleted and the exception is rethrown, so no half-written PDF stays on disk.
    ''' </summary>
    Private Sub RenderReportW4New(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String, ByVal bolOpen As Boolean, ByVal strState As String)
        Dim strPathPDFW4 = strPathPDF + "W4\"
        If Not System.IO.Directory.Exists(strPathPDFW4) Then
            System.IO.Directory.CreateDirectory(strPathPDFW4)
        End If
        ' The file name is "employee no - name - day_month_year.PDF", so the same employee on a
        ' different day gets a new file rather than overwriting the earlier one.
        Dim strPathPDFFile As String = strPathPDFW4 & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        ' Only one federal file is kept per employee per day. A second call on the same day deletes
        ' it and fills it again with the current data.
        If System.IO.File.Exists(strPathPDFFile) Then
            System.IO.File.Delete(strPathPDFFile)
        End If
        ' Only the path of a combined file is computed here and kept in strW4Combine; this method
        ' writes nothing to that path.
        strW4Combine = strPathPDFW4 & strEmployeeNo & " - " & strName & " - COMBINE - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        Dim strFolder = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        strFolder = strFolder.Replace("file:\", "").Replace("file:", "")
        If strFolder.Contains(":") = False And Not strFolder.StartsWith("/") Then
            strFolder = "\\" & strFolder
        End If
        Dim strFolderTemplate As String = strFolder
        Dim FileToOpen As String = "TemplateW4"
        Dim originalpdf As String = strFolderTemplate + "\" + FileToOpen + ".pdf"
        Dim newfile As String = strPathPDFFile ''path pdf formatedted
        Dim reader As New PdfReader(originalpdf)  'Declare read original file
        ' FileMode.Create truncates any existing file. The stream is handed to the stamper, which
        ' closes it when the stamper is closed.
        Dim fs As New FileStream(newfile, FileMode.Create)
        Try
        ' Append mode True makes the stamper keep the template's bytes and add the filled fields
        ' as an incremental update.
        Dim stamper As New PdfStamper(reader, fs, "\"c, True) 'Declare write file
        Dim form As AcroFields = stamper.AcroFields
        Dim strAddress As String
        Dim strCityStateZipCode As String
        Dim strSocialSecurityNo As String
        Dim strAptNo As String
        'SSN
        Dim strSSN As String = ""
        Dim strFullName As String
        Dim strEmployeeSignature As String = String.Empty
        Dim strFirstName As String
        Dim objEmployeeData As EmployeesData
        Dim objW4Data As FormW4Data
        Dim objI9Data As FormI9Data

        ''''''''''''''W4
        objW4Data = objFormW4.getDatByID(strID)
        ' All three records are fetched with the same strID, so the W-4, I-9 and employee rows
        ' must share that key and must exist for the field reads below.
        objI9Data = objFormI9.getDatByID(strID)
        objEmployeeData = objEmployee.getDatByID(strID)

        ' The stored signature is a file name relative to the application folder. The image is
        ' placed only if this path exists.
        strEmployeeSignature = strFolder + "\" + objEmployeeData.EmployeeSignature

        strFirstName = objW4Data.FirstName
        ' A middle name is joined with a comma, so "Ann" and "B" give "Ann, B" in txtFirstName.
        If objW4Data.MiddleName.Trim <> "" Then
            strFirstName = strFirstName & ", " & objW4Data.MiddleName
        End If

        If FileToOpen = "TemplateW4" Then
            ' SetField returns False rather than failing when a template lacks the named field, so
            ' the same list of fields can be sent to templates with different layouts.
            form.SetField("txtFirstName", strFirstName)
            form.SetField("txtLastName", objW4Data.LastName)
        Else
            form.SetField("txtFirstName", objW4Data.FirstName)
            form.SetField("txtLastName", objW4Data.LastName)
            form.SetField("txtMiddleName", objW4Data.MiddleName)
            strFullName = objW4Data.LastName & ", " & objW4Data.FirstName & " " & objW4Data.MiddleName 'strName
            form.SetField("txtFullName", strFullName)
        End If
        strSSN = objW4Data.SocialSecurityNo.Replace("-", "").Trim
        strSocialSecurityNo = String.Empty
        ' An SSN of only dashes or spaces is left blank. Otherwise the dashes are rebuilt from the
        ' digits, so 123456789 and 123-45-6789 print as 123-45-6789.
        If strSSN <> String.Empty AndAlso strSSN.Length >= 5 Then
            ' For 5 or more digits, the first three and the next two are split off and the rest
            ' forms the last group. Fewer than 5 digits leave the field blank, and "12345" prints
            ' as "123-45-".
            strSocialSecurityNo = String.Format("{0}-{1}-{2}", strSSN.Substring(0, 3), strSSN.Substring(3, 2), strSSN.Substring(5))
        End If
        form.SetField("txtSocialSecurityNo", strSocialSecurityNo)
        'Marital status
        If objW4Data.MaritalStatus = "1" Then
            ' MaritalStatus codes "1", "2" and "3" select the checkbox export values chk1 to chk3.
            ' Any other code leaves the box unchecked.
            form.SetField("chkMaritalStatus", "chk1")
        ElseIf objW4Data.MaritalStatus = "2" Then
            form.SetField("chkMaritalStatus", "chk2")
        ElseIf objW4Data.MaritalStatus = "3" Then
            If FileToOpen = "TemplateW4" Then
                form.SetField("chkMaritalStatus", "chk3")
            End If
        End If


        ' The apartment number comes from the I-9 record, while the street address comes from the
        ' employee record. "4B" with "12 Main St" gives "12 Main St Apt 4B", and a blank or "N/A"
        ' apartment adds nothing.
        strAptNo = objI9Data.S1AptNo.Trim
        If strAptNo.Trim <> String.Empty And strAptNo.Trim <> "N/A" Then
            strAptNo = " Apt " & strAptNo
        Else
            strAptNo = ""
        End If
        strAddress = objEmployeeData.Address & strAptNo
        form.SetField("txtAddress", strAddress)

        ' The federal template has a single line for city, state and ZIP, so they are joined with
        ' commas, e.g. "Austin, TX, 78701".
        strCityStateZipCode = objEmployeeData.City & ", " & objEmployeeData.State & ", " & objEmployeeData.PostalCode
        If FileToOpen = "TemplateW4" Then
            form.SetField("txtCity", strCityStateZipCode)
        Else
            form.SetField("txtCity", objEmployeeData.City)
        End If


        form.SetField("txtTotalNumberAllowance", objW4Data.TotalNumberAllowance)
        form.SetField("txtAdditionalAmount", objW4Data.AdditionalAmount)
        ' Any non-blank additional amount also ticks the extra-amount checkbox. The amount text
        ' itself is copied unchanged.
        If objW4Data.AdditionalAmount.Trim <> String.Empty Then
            form.SetField("chkExtraAmount", "Yes")
        End If

        form.SetField("txtExemption", objW4Data.Exemption)

        ' The integer year is converted implicitly to a string; txtYear2 shows all four digits in
        ' parentheses.
        Dim strYears As String = Date.Today.Year
        Dim strYear As String = strYears.Replace("20", "")
        Dim strYear2 As String = "(" & strYears & ")"
        form.SetField("txtYear", strYear)
        form.SetField("txtYear2", strYear2)

        ''' Date
        Dim strDate As String = String.Empty
        ' cmbDate picks which date is printed: the record's creation date, its hire date, or
        ' today. Each is in MM/dd/yyyy except the hire date, which is copied as stored text.
        If cmbDate.Text = "Creation Date" Then
            strDate = objEmployeeData.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf cmbDate.Text = "Date Hire" Then
            strDate = objEmployeeData.DateHire
        Else
            strDate = Today.Date.ToString("MM/dd/yyyy")
        End If
        ' The stored value 01/01/1900 means no date and prints as blank.
        form.SetField("txtDate", IIf(strDate = "01/01/1900", "", strDate)) ''Due 06/06/2018

        'Company Information information
        Dim strNameAddressCompanyEmployer As String = ""

        ' The default employer line is the company name plus street, city, state and ZIP from
        ' settings, joined by ", ". A non-empty strCompanyEmployerNameAddress replaces it
        ' entirely.
        strNameAddressCompanyEmployer = objCompanyInformationData.CompanyName & ", " & objSettingData.EmployerStreetNameAndNo & ", " & objSettingData.EmployerCity & ", " & objSettingData.EmployerState & ", " & objSettingData.EmployerZipCode
        If strCompanyEmployerNameAddress <> String.Empty Then
            strNameAddressCompanyEmployer = strCompanyEmployerNameAddress
        End If
        form.SetField("txtEmployerNameAndAddress", strNameAddressCompanyEmployer)
        ' The office code field receives the same chosen date string, without the 1900 blanking
        ' applied to txtDate.
        form.SetField("txtEmployerOfficeCode", strDate)


        Dim strEIN As String
        strEIN = objSettingData.EmployerIdentificationNumber
        ' The same override rule applies as for the name and address: a non-empty
        ' strCompanyEmployerEIN wins over the settings value.
        If strCompanyEmployerEIN <> String.Empty Then
            strEIN = strCompanyEmployerEIN
        End If
        form.SetField("txtEmployerIdentificationNumber", strEIN)

        form.SetField("txtDependentsNumberChildren", objW4Data.strDependentsNumberChildren)
        form.SetField("txtDependentsOther", objW4Data.strDependentsOther)
        form.SetField("txtOtherIncome", objW4Data.strOtherIncome)
        form.SetField("txtDeduction", objW4Data.strDeduction)
        form.SetField("txtExtraWithholding", objW4Data.strExtraWithholding)

        'Dive quatity number childre must be x2000
        Dim intNumberChildren As Integer = 0
        If objW4Data.strDependentsNumberChildren.Trim <> "" Then
            ' CInt on a non-numeric count throws, which sends control to the Catch block and
            ' deletes the output file.
            intNumberChildren = CInt(objW4Data.strDependentsNumberChildren.Trim) * 2000
        End If

        'Dive quatity number OTHER must be x500
        Dim intNumberOther As Integer = 0
        If objW4Data.strDependentsOther.Trim <> "" Then
            intNumberOther = CInt(objW4Data.strDependentsOther.Trim) * 500
        End If
        'Then total sum of two cell it into cell Total Dependents
        Dim intTotalDependents As Integer = 0
        ' The total is the children count times 2000 plus other dependents times 500, so 2
        ' children and 1 other give 4000 + 500 = 4500. A total of zero prints blank instead of
        ' "0".
        intTotalDependents = intNumberChildren + intNumberOther
        If intTotalDependents <> 0 Then
            form.SetField("txtTotalDependents", intTotalDependents)
        Else
            form.SetField("txtTotalDependents", "")
        End If

        ' When the setting is on, the footer shows "Emp # : " followed by the employee number.
        If objSettingParameterData.bolEmployeeNoOnForms = True Then
            Dim strEmployeeNoBottom = "Emp # : " & objEmployeeData.EmployeeNo
            form.SetField("txtEmployeeNoBottom", strEmployeeNoBottom)
        End If

        ''''nHAN CHU KY
        If System.IO.File.Exists(strEmployeeSignature) Then
            ' The signature is placed only when the image file exists and the template has a field
            ' imgSignature with a value. GetField yields Nothing for a missing field.
            Dim strSignatureName As String = "imgSignature"
            Dim strNewSignatureName = "imgSignature_new"
            Dim existingValue = form.GetField(strSignatureName)
            If existingValue IsNot Nothing And existingValue <> "Nothing" Then
                Dim pb = form.GetNewPushbuttonFromField(strSignatureName)
                ' GetFieldPositions returns, for each widget, the page number followed by the
                ' lower-left and upper-right corners. Indexes 0 to 4 therefore give the page and
                ' rectangle of the first widget.
                Dim positions = stamper.AcroFields.GetFieldPositions(strSignatureName)
                ' add a button with a new name in the same position:
                Dim newButton As New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(positions(1), positions(2), positions(3), positions(4)), strNewSignatureName)
                ' The image is stretched to fill the original field's box without keeping its
                ' aspect ratio. It is read-only and inherits the old field's rotation, so it sits
                ' the same way on the page.
                newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                newButton.Image = iTextSharp.text.Image.GetInstance(strEmployeeSignature)
                newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newButton.ProportionalIcon = False
                newButton.Options = PushbuttonField.READ_ONLY
                newButton.Rotation = pb.Rotation

                ' remove the old field (widgets):
                stamper.AcroFields.RemoveField(strSignatureName)
                ' append the pushbutton to the page    
                stamper.AddAnnotation(newButton.Field, CInt(positions(0)))
            End If
        End If

        ' Fields stay editable in the output instead of being flattened into page content.
        stamper.FormFlattening = False

        ' Closing the stamper writes the PDF and closes fs. The reader is closed only afterwards
        ' because the stamper still uses it during Close.
        stamper.Close()
        reader.Close()

        ' Slot 0 of strCombineFilesPath and strFileW4 are set only after a successful write, so
        ' callers see the path of a complete file.
        strCombineFilesPath(0) = strPathPDFFile
        strFileW4 = strPathPDFFile
        If bolOpen = True Then
            If System.IO.File.Exists(strPathPDFFile) = True Then
                Dim newProcess As New System.Diagnostics.Process
                ' The returned process handle is released with Close, which does not close the
                ' viewer window.
                newProcess = WinFunction.OpenFile(strPathPDFFile)
                If newProcess IsNot Nothing Then
                    newProcess.Close()
                End If
            End If
        End If

        ' The audit entry is written only on success; a failure skips it and rethrows from the
        ' Catch block.
        InsertToAuditTrail("PDF W4", "Export to PDF", "", "", "", objEmployeeData.EmployeeNo, strName)
        Catch
            ' Closing the stream and reader first lets the file be deleted. The original exception
            ' is then rethrown to the caller.
            fs.Close()
            reader.Close()
            System.IO.File.Delete(newfile)
            Throw
        End Try
    End Sub

    'Name Address Office Code Company Information PDF W4 
    Private Sub RenderReportW4State(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String, ByVal bolOpen As Boolean, ByVal strState As String)
        ''' w4_Arizona
        Dim FileToOpen As String = "TemplateW4"
        ' Only Arizona, New Jersey, North Carolina and Michigan have a state template. Any other
        ' code returns before creating a file, leaving strFileW4State and strCombineFilesPath(0)
        ' as they were.
        If strState = "AZ" Then
            FileToOpen = "TemplateW4Arizona"
        ElseIf strState = "NJ" Then
            FileToOpen = "TemplateW4NewJersey"
        ElseIf strState = "NC" Then
            FileToOpen = "TemplateW4NorthCarolina"
        ElseIf strState = "MI" Then
            FileToOpen = "TemplateW4Michigan"
        Else
            Exit Sub
        End If
        Dim strPathPDFW4 = strPathPDF + "W4\"
        If Not System.IO.Directory.Exists(strPathPDFW4) Then
            System.IO.Directory.CreateDirectory(strPathPDFW4)
        End If
        ' The state code is appended to the name, so the state file does not replace the federal
        ' file written for the same day.
        Dim strPathPDFFile As String = strPathPDFW4 & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & " - " & strState & ".PDF"
        If System.IO.File.Exists(strPathPDFFile) Then System.IO.File.Delete(strPathPDFFile)
        Dim strFolder = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        strFolder = strFolder.Replace("file:\", "").Replace("file:", "")
        If strFolder.Contains(":") = False And Not strFolder.StartsWith("/") Then
            strFolder = "\\" & strFolder
        End If

        Dim strFolderTemplate As String = strFolder

        Dim originalpdf As String = strFolderTemplate + "\" + FileToOpen + ".pdf"
        Dim newfile As String = strPathPDFFile ''path pdf formatedted
        Dim reader As New PdfReader(originalpdf)  'Declare read original file
        Dim fs As New FileStream(newfile, FileMode.Create)
        ' From here the flow matches RenderReportW4New, including the Catch that deletes the
        ' partial file, with extra fields for the state layouts.
        Try
        Dim stamper As New PdfStamper(reader, fs, "\"c, True) 'Declare write file
        Dim form As AcroFields = stamper.AcroFields
        Dim strAddress As String
        Dim strCityStateZipCode As String
        Dim strSocialSecurityNo As String
        Dim strAptNo As String
        'SSN
        Dim strSSN As String = ""
        Dim strFullName As String
        Dim strEmployeeSignature As String = String.Empty
        Dim strFirstName As String
        Dim objEmployeeData As EmployeesData
        Dim objW4Data As FormW4Data
        Dim objI9Data As FormI9Data

        ''''''''''''''W4
        objW4Data = objFormW4.getDatByID(strID)
        objI9Data = objFormI9.getDatByID(strID)
        objEmployeeData = objEmployee.getDatByID(strID)

        strEmployeeSignature = strFolder + "\" + objEmployeeData.EmployeeSignature

        strFirstName = objW4Data.FirstName
        If objW4Data.MiddleName.Trim <> "" Then
            strFirstName = strFirstName & ", " & objW4Data.MiddleName
        End If

        If FileToOpen = "TemplateW4" Then
            form.SetField("txtFirstName", strFirstName)
            form.SetField("txtLastName", objW4Data.LastName)
        Else
            ' State templates take first, middle and last name in separate fields, plus a full
            ' name in the form "Last, First Middle".
            form.SetField("txtFirstName", objW4Data.FirstName)
            form.SetField("txtLastName", objW4Data.LastName)
            form.SetField("txtMiddleName", objW4Data.MiddleName)
            strFullName = objW4Data.LastName & ", " & objW4Data.FirstName & " " & objW4Data.MiddleName 'strName
            form.SetField("txtFullName", strFullName)
            ' Builds "First Middle Last" while skipping empty parts, so "Ann", "", "Cole" gives
            ' "Ann Cole". Unlike the federal first name, the middle name here is tested without
            ' trimming.
            Dim strFirstMiddleLastName = objW4Data.FirstName
            If objW4Data.MiddleName <> String.Empty Then
                strFirstMiddleLastName += " " + objW4Data.MiddleName
            End If
            If objW4Data.LastName <> String.Empty Then
                strFirstMiddleLastName += " " + objW4Data.LastName
            End If
            form.SetField("txtFirstMiddleLastName", strFirstMiddleLastName)
        End If
        strSSN = objW4Data.SocialSecurityNo.Replace("-", "").Trim
        strSocialSecurityNo = String.Empty
        If strSSN <> String.Empty AndAlso strSSN.Length >= 5 Then
            strSocialSecurityNo = String.Format("{0}-{1}-{2}", strSSN.Substring(0, 3), strSSN.Substring(3, 2), strSSN.Substring(5))
        End If
        form.SetField("txtSocialSecurityNo", strSocialSecurityNo)
        'Marital status
        If objW4Data.MaritalStatus = "1" Then
            form.SetField("chkMaritalStatus", "chk1")
        ElseIf objW4Data.MaritalStatus = "2" Then
            form.SetField("chkMaritalStatus", "chk2")
        ElseIf objW4Data.MaritalStatus = "3" Then
            ' Code "3" maps to chk3 for every state template.
            form.SetField("chkMaritalStatus", "chk3")
        End If

        strAptNo = objI9Data.S1AptNo.Trim
        If strAptNo.Trim <> String.Empty And strAptNo.Trim <> "N/A" Then
            strAptNo = " Apt " & strAptNo
        Else
            strAptNo = ""
        End If
        strAddress = objEmployeeData.Address & strAptNo
        form.SetField("txtAddress", strAddress)

        strCityStateZipCode = objEmployeeData.City & ", " & objEmployeeData.State & ", " & objEmployeeData.PostalCode
        If FileToOpen = "TemplateW4" Then
            form.SetField("txtCity", strCityStateZipCode)
        Else
            ' State templates take city, state and ZIP in separate fields, set on this line and
            ' the next two.
            form.SetField("txtCity", objEmployeeData.City)
        End If
        form.SetField("txtState", objEmployeeData.State)
        form.SetField("txtZipCode", objEmployeeData.PostalCode)


        form.SetField("txtTotalNumberAllowance", objW4Data.TotalNumberAllowance)
        form.SetField("txtAdditionalAmount", objW4Data.AdditionalAmount)
        If objW4Data.AdditionalAmount.Trim <> String.Empty Then
            form.SetField("chkExtraAmount", "Yes")
        End If

        form.SetField("txtExemption", objW4Data.Exemption)

        Dim strYears As String = Date.Today.Year
        Dim strYear As String = strYears.Replace("20", "")
        Dim strYear2 As String = "(" & strYears & ")"
        form.SetField("txtYear", strYear)
        form.SetField("txtYear2", strYear2)

        ''' Date
        Dim strDate As String = String.Empty
        If cmbDate.Text = "Creation Date" Then
            strDate = objEmployeeData.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf cmbDate.Text = "Date Hire" Then
            strDate = objEmployeeData.DateHire
        Else
            strDate = Today.Date.ToString("MM/dd/yyyy")
        End If
        ' As in the federal form, the 1900 placeholder date prints as blank.
        form.SetField("txtDate", IIf(strDate = "01/01/1900", "", strDate)) ''Due 06/06/2018

        'Company Information information
        Dim strNameAddressCompanyEmployer As String = ""

        strNameAddressCompanyEmployer = objCompanyInformationData.CompanyName & ", " & objSettingData.EmployerStreetNameAndNo & ", " & objSettingData.EmployerCity & ", " & objSettingData.EmployerState & ", " & objSettingData.EmployerZipCode
        If strCompanyEmployerNameAddress <> String.Empty Then
            strNameAddressCompanyEmployer = strCompanyEmployerNameAddress
        End If
        form.SetField("txtEmployerNameAndAddress", strNameAddressCompanyEmployer)
        form.SetField("txtEmployerOfficeCode", strDate)


        Dim strEIN As String
        strEIN = objSettingData.EmployerIdentificationNumber
        If strCompanyEmployerEIN <> String.Empty Then
            strEIN = strCompanyEmployerEIN
        End If
        form.SetField("txtEmployerIdentificationNumber", strEIN)

        form.SetField("txtDependentsNumberChildren", objW4Data.strDependentsNumberChildren)
        form.SetField("txtDependentsOther", objW4Data.strDependentsOther)
        form.SetField("txtOtherIncome", objW4Data.strOtherIncome)
        form.SetField("txtDeduction", objW4Data.strDeduction)
        form.SetField("txtExtraWithholding", objW4Data.strExtraWithholding)

        'Dive quatity number childre must be x2000
        Dim intNumberChildren As Integer = 0
        If objW4Data.strDependentsNumberChildren.Trim <> "" Then
            ' The total is children times 2000 plus others times 500, so 3 and 0 give 6000.
            intNumberChildren = CInt(objW4Data.strDependentsNumberChildren.Trim) * 2000
        End If

        'Dive quatity number OTHER must be x500
        Dim intNumberOther As Integer = 0
        If objW4Data.strDependentsOther.Trim <> "" Then
            intNumberOther = CInt(objW4Data.strDependentsOther.Trim) * 500
        End If
        'Then total sum of two cell it into cell Total Dependents
        Dim intTotalDependents As Integer = 0
        intTotalDependents = intNumberChildren + intNumberOther
        If intTotalDependents <> 0 Then
            form.SetField("txtTotalDependents", intTotalDependents)
        Else
            form.SetField("txtTotalDependents", "")
        End If

        If objSettingParameterData.bolEmployeeNoOnForms = True Then
            Dim strEmployeeNoBottom = "Emp # : " & objEmployeeData.EmployeeNo
            form.SetField("txtEmployeeNoBottom", strEmployeeNoBottom)
        End If

        ' These are additional employee and employer details for the state layouts. The hire date
        ' is copied as stored text, while the birth date is formatted MM/dd/yyyy.
        form.SetField("txtDateHire", objEmployeeData.DateHire)
        form.SetField("txtBirthday", objEmployeeData.dtmBOD.ToString("MM/dd/yyyy"))
        ' These split employer fields come from company and settings data only. The
        ' strCompanyEmployer overrides apply to the combined line and the EIN above, not to these
        ' fields.
        form.SetField("txtEmployerName", objCompanyInformationData.CompanyName)
        form.SetField("txtEmployerAddress", objSettingData.EmployerStreetNameAndNo)
        form.SetField("txtEmployerCity", objSettingData.EmployerCity)
        form.SetField("txtEmployerState", objSettingData.EmployerState)
        form.SetField("txtEmployerZipCode", objSettingData.EmployerZipCode)

        ''''nHAN CHU KY
        If System.IO.File.Exists(strEmployeeSignature) Then
            ' The same signature swap as the federal form is used: the image button
            ' imgSignature_new replaces imgSignature at its first widget's page and rectangle.
            Dim strSignatureName As String = "imgSignature"
            Dim strNewSignatureName = "imgSignature_new"
            Dim existingValue = form.GetField(strSignatureName)
            If existingValue IsNot Nothing And existingValue <> "Nothing" Then
                Dim pb = form.GetNewPushbuttonFromField(strSignatureName)
                Dim positions = stamper.AcroFields.GetFieldPositions(strSignatureName)
                ' add a button with a new name in the same position:
                Dim newButton As New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(positions(1), positions(2), positions(3), positions(4)), strNewSignatureName)
                newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                newButton.Image = iTextSharp.text.Image.GetInstance(strEmployeeSignature)
                newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newButton.ProportionalIcon = False
                newButton.Options = PushbuttonField.READ_ONLY
                newButton.Rotation = pb.Rotation

                ' remove the old field (widgets):
                stamper.AcroFields.RemoveField(strSignatureName)
                ' append the pushbutton to the page    
                stamper.AddAnnotation(newButton.Field, CInt(positions(0)))
            End If
        End If

        stamper.FormFlattening = False

        stamper.Close()
        reader.Close()

        ' The state file also takes slot 0 of strCombineFilesPath, replacing a federal path set
        ' earlier.
        strCombineFilesPath(0) = strPathPDFFile
        strFileW4State = strPathPDFFile
        If bolOpen = True Then
            If System.IO.File.Exists(strPathPDFFile) = True Then
                Dim newProcess As New System.Diagnostics.Process
                newProcess = WinFunction.OpenFile(strPathPDFFile)
                If newProcess IsNot Nothing Then
                    newProcess.Close()
                End If
            End If
        End If

        ' This is logged as "PDF W4 State", so audit entries distinguish it from the federal
        ' export.
        InsertToAuditTrail("PDF W4 State", "Export to PDF", "", "", "", objEmployeeData.EmployeeNo, strName)
        Catch
            fs.Close()
            reader.Close()
            System.IO.File.Delete(newfile)
            Throw
        End Try
    End Sub

End Class
