' Fills PDF form templates with employee, W-4 and I-9 data and writes a one-record badge file for
' an external time system. Both W-4 routines follow the same path: pick a template beside the
' executable, stamp field values into a dated copy under strPathPDF\W4, optionally swap the
' signature field for an image button, open the result and log an audit entry. The export routine
' builds a semicolon-delimited record, writes it to the first configured folder and copies it to
' any further folders in the same list. All three read form-level objects (objSettingData,
' objCompanyInformationData, cmbDate2, objSettingParameterData) that must already be loaded before
' they are called.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net.Mail
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

#Region "W4"
    ''' <summary>
    ''' Render Report W4 New
    ''' </summary>
    Private Sub RenderReportW4New(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String, ByVal strState As String)
        ' Output goes to a W4 subfolder of the form's PDF path, which is created on demand so the
        ' FileStream below cannot fail on a missing directory.
        Dim strPathPDF As String = Me.strPathPDF & "W4\"
        Dim bolIsExistDirectory As Boolean = IO.Directory.Exists(strPathPDF)
        If bolIsExistDirectory = False Then
            IO.Directory.CreateDirectory(strPathPDF)
        End If
        ' The name combines employee number, name and today's date, e.g. "1042 - Smith John -
        ' 05_03_2024.PDF", so a second export on the same day deletes and replaces the first.
        Dim strFilename As String = strPathPDF & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        Dim bolIsExist As Boolean = IO.File.Exists(strFilename)
        If bolIsExist = True Then
            File.Delete(strFilename)
        End If
        ' CodeBase is a URI, so its directory comes back with a "file:" prefix that is stripped to
        ' get a plain filesystem path where the templates and signature images live.
        Dim strExecutingPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.CodeBase)
        strExecutingPath = strExecutingPath.Replace("file:\", "").Replace("file:", "")
        ' A result with no drive colon and no leading slash is treated as a network share and
        ' given a leading "\\" so it becomes a UNC path.
        If strExecutingPath.Contains(":") = False And Not strExecutingPath.StartsWith("/") Then strExecutingPath = "\\" & strExecutingPath
        Dim strFileSourceName As String
        ' The federal form always uses TemplateW4.pdf from the executable folder.
        strFileSourceName = "TemplateW4" 'For Default, Just Create Follow the Format of Template Name
        Dim sourceW4 As String = strExecutingPath & "\" & strFileSourceName & ".pdf"
        ' The reader is opened before the Try and the output file is created with FileMode.Create;
        ' the Catch below closes both so a failed render does not leave them locked.
        Dim reader As PdfReader = New PdfReader(sourceW4)
        Dim fs As FileStream = New FileStream(strFilename, FileMode.Create)
        Try
        ' The final True opens the stamper in append mode, so field changes are written as an
        ' incremental update after the template's original bytes.
        Dim stamper As PdfStamper = New PdfStamper(reader, fs, "\"c, True)
        Dim form As AcroFields = stamper.AcroFields

        Dim SourceRT1 As String = String.Empty
        ' All three records are fetched by the same ID, so the W-4, I-9 and employee rows must
        ' share that key.
        Dim datFormW4 As MsFormW4.FormW4Data = objFormW4.getDatByID(strID)
        Dim datFormI9 As MsFormI9.FormI9Data = objFormI9.getDatByID(strID)
        Dim datEmployee As MsEmployees.EmployeesData = objEmployee.getDatByID(strID)
        ' The signature path is relative to the executable folder; it is only used later if the
        ' file actually exists.
        SourceRT1 = strExecutingPath & "\" & datEmployee.EmployeeSignature
        Dim strValue As String
        Dim strAptNo As String

        'Textbox
        'txtFirstName, txtLastName, txtMiddleName -> Textbox
        'txtFullName -> full Name dibedakan (untuk template janga di ubah-ubah, outputnya akan berbeda)
        Dim strName1 As String
        strName1 = datFormW4.FirstName
        ' A middle name is joined to the first name with a comma, e.g. "John" and "Paul" give
        ' "John, Paul"; a blank middle name leaves just the first name.
        If datFormW4.MiddleName.Trim <> "" Then strName1 = strName1 & ", " & datFormW4.MiddleName

        If strFileSourceName = "TemplateW4" Then
            form.SetField("txtFirstName", strName1)
            form.SetField("txtLastName", datFormW4.LastName)
        Else
            form.SetField("txtFirstName", datFormW4.FirstName)
            form.SetField("txtLastName", datFormW4.LastName)
            form.SetField("txtMiddleName", datFormW4.MiddleName)
            form.SetField("txtFullName", datFormW4.LastName & ", " & datFormW4.FirstName & " " & datFormW4.MiddleName)
        End If

        'txtSocialSecurityNo -> Textbox
        strValue = datFormW4.SocialSecurityNo.Trim
        Dim strSSN As String = String.Empty
        ' Input with at least one non-dash character is reformatted as 3-2-rest, e.g. "123456789"
        ' becomes "123-45-6789"; Substring needs at least five characters, and fewer throws
        ' ArgumentOutOfRangeException.
        If strValue.Replace("-", "").Trim <> String.Empty Then
            strSSN = String.Format("{0}-{1}-{2}", strValue.Substring(0, 3), strValue.Substring(3, 2), strValue.Substring(5))
        End If
        form.SetField("txtSocialSecurityNo", strSSN)

        'chkMaritalStatus -> Checkbox (1-> Single, 2 ->Married, 3-> Married, but withheld at higher Single rate)
        If datFormW4.MaritalStatus = "1" Then
            ' Status codes "1", "2" and "3" map to the checkbox export values chk1, chk2 and chk3;
            ' any other value leaves the box unchecked.
            form.SetField("chkMaritalStatus", "chk1")
        ElseIf datFormW4.MaritalStatus = "2" Then
            form.SetField("chkMaritalStatus", "chk2")
        ElseIf datFormW4.MaritalStatus = "3" Then
            If strFileSourceName = "TemplateW4" Then
                form.SetField("chkMaritalStatus", "chk3")
            End If
        End If

        'txtAddress, txtCity, txtState, txtZipCode -> Textbox
        strAptNo = datFormI9.S1AptNo.Trim
        ' The apartment number comes from the I-9 record and is appended only when it is non-blank
        ' and not "N/A", e.g. "12B" turns "10 Main St" into "10 Main St Apt 12B".
        If strAptNo.Trim <> String.Empty And strAptNo.Trim <> "N/A" Then
            strAptNo = " Apt " & strAptNo
        Else
            strAptNo = ""
        End If
        Dim strAddress As String = datEmployee.Address & strAptNo
        form.SetField("txtAddress", strAddress)

        ' City, state and postal code are packed into one field, e.g. "Austin, TX, 73301".
        Dim strCity As String = datEmployee.City & ", " & datEmployee.State & ", " & datEmployee.PostalCode
        If strFileSourceName = "TemplateW4" Then
            form.SetField("txtCity", strCity)
        Else
            form.SetField("txtCity", datEmployee.City)
        End If

        ' State and zip are also set on their own fields.
        form.SetField("txtState", datEmployee.State)
        form.SetField("txtZipCode", datEmployee.PostalCode)

        'txtTotalNumberAllowance -> Textbox
        form.SetField("txtTotalNumberAllowance", datFormW4.TotalNumberAllowance)

        'txtAdditionalAmount -> Textbox
        form.SetField("txtAdditionalAmount", datFormW4.AdditionalAmount)

        'chkExtraAmount -> Checkbox
        'AdditionalAmount -> tulisin yes (if not empty)
        If datFormW4.AdditionalAmount.Trim <> String.Empty Then
            ' The extra-amount box is ticked whenever any additional amount text is present, even
            ' if it is zero.
            form.SetField("chkExtraAmount", "Yes")
        End If

        'txtExemption -> Textbox
        form.SetField("txtExemption", datFormW4.Exemption)

        'txtYear, Textbox
        Dim strTemp As String = Date.Today.Year
        ' The two-digit year is made by removing "20" from the year text, e.g. 2024 gives "24",
        ' while txtYear2 gets "(2024)".
        Dim strYear2 As String = strTemp.Replace("20", "")
        Dim strYear As String = "(" & strTemp & ")"
        form.SetField("txtYear", strYear2)
        form.SetField("txtYear2", strYear)


        'txtEmployerOfficeCode -> Textbox
        'txtCompanyCreatedDate -> Textbox
        Dim expDate As String = String.Empty
        ' The date shown is picked by the cmbDate2 text: employee creation date, hire date as
        ' stored, or today for any other selection.
        If cmbDate2.Text = "Creation Date" Then
            expDate = datEmployee.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf cmbDate2.Text = "Date Hire" Then
            expDate = datEmployee.DateHire
        Else
            expDate = Today.Date.ToString("MM/dd/yyyy")
        End If
        ' "01/01/1900" is treated as "no date" and shown blank.
        form.SetField("txtDate", IIf(expDate = "01/01/1900", "", expDate))

        'employer
        Dim strEmployer As String = ""
        ' The default employer line joins company name and employer street, city, state and zip
        ' with commas.
        strEmployer = objCompanyInformationData.CompanyName & ", " & objSettingData.EmployerStreetNameAndNo & ", " & _
                        objSettingData.EmployerCity & ", " & objSettingData.EmployerState & ", " & objSettingData.EmployerZipCode
        ' A non-empty strCompanyEmployerNameAddress replaces the composed employer line entirely.
        If Not strCompanyEmployerNameAddress = String.Empty Then
            strEmployer = strCompanyEmployerNameAddress
        End If
        form.SetField("txtEmployerNameAndAddress", strEmployer)

        ' The office-code field receives the same expDate string, taken directly rather than
        ' through the 1900 blanking used for txtDate.
        form.SetField("txtEmployerOfficeCode", expDate)

        'txtEmployerIdentificationNumber -> Textbox
        Dim strEIN As String = objSettingData.EmployerIdentificationNumber
        ' The EIN follows the same override rule: strCompanyEmployerEIN wins whenever it is
        ' non-empty.
        If Not strCompanyEmployerEIN = String.Empty Then
            strEIN = strCompanyEmployerEIN
        End If
        form.SetField("txtEmployerIdentificationNumber", strEIN)


        'txtDependentsNumberChildren -> textbox, 
        'txtDependentsOther -> textbox,
        'txtOtherIncome -> textbox,         
        'txtDeduction -> textbox,         
        'txtExtraWithholding -> Textbox

        form.SetField("txtDependentsNumberChildren", datFormW4.strDependentsNumberChildren)
        ' Dependents, other income, deduction and extra withholding are copied as stored text,
        ' without reformatting.
        form.SetField("txtDependentsOther", datFormW4.strDependentsOther)
        form.SetField("txtOtherIncome", datFormW4.strOtherIncome)
        form.SetField("txtDeduction", datFormW4.strDeduction)
        form.SetField("txtExtraWithholding", datFormW4.strExtraWithholding)

        'txtTotalDependents-> Textbox (Angka childnumber * 2000) + (angka other * 500), bila bernilai 0 maka text di kosongkan                        
        Dim dblTotal As Integer = 0
        ' Each child counts 2000 and each other dependent 500, e.g. 2 children and 1 other give
        ' 4000 + 500 = 4500; a non-numeric entry makes CInt throw.
        Dim dblTotalChildren As Integer = 0
        If datFormW4.strDependentsNumberChildren.Trim <> "" Then
            dblTotalChildren = CInt(datFormW4.strDependentsNumberChildren.Trim) * 2000
        End If
        Dim dblTotalOther As Integer = 0
        If datFormW4.strDependentsOther.Trim <> "" Then
            dblTotalOther = CInt(datFormW4.strDependentsOther.Trim) * 500
        End If
        dblTotal = dblTotalChildren + dblTotalOther
        ' A zero total is written as an empty string rather than "0".
        If Not dblTotal = 0 Then
            form.SetField("txtTotalDependents", dblTotal)
        Else
            form.SetField("txtTotalDependents", "")
        End If

        ' The employee number footer is only stamped when the setting flag is on; otherwise the
        ' template's own value stays.
        If objSettingParameterData.bolEmployeeNoOnForms = True Then
            Dim strEmployeeNo2 As String = "Emp # : " & datEmployee.EmployeeNo
            form.SetField("txtEmployeeNoBottom", strEmployeeNo2)
        End If

        ' The signature is placed only when the image file exists and the template has an
        ' imgSignature field.
        If IO.File.Exists(SourceRT1) Then
            Dim strFieldSignature, strFieldSignature_New As String
            strFieldSignature = "imgSignature"
            strFieldSignature_New = "imgSignature_new"
            Dim type As String = form.GetField(strFieldSignature)
            If type IsNot Nothing And type <> "Nothing" Then
                ' The existing field is read as a pushbutton only to copy its rotation to the
                ' replacement.
                Dim pb As PushbuttonField = form.GetNewPushbuttonFromField(strFieldSignature)
                ' GetFieldPositions returns page, then lower-left x and y, then upper-right x and
                ' y for each widget; only the first widget's five values are used.
                Dim position As Single() = stamper.AcroFields.GetFieldPositions(strFieldSignature)
                Dim newButton As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(position(1), position(2), position(3), position(4)), strFieldSignature_New)
                ' The image fills the button rectangle and is stretched without keeping its aspect
                ' ratio; the button is read-only so it cannot be clicked away.
                newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                newButton.Image = iTextSharp.text.Image.GetInstance(SourceRT1)
                newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newButton.ProportionalIcon = False
                newButton.Options = BaseField.READ_ONLY
                newButton.Rotation = pb.Rotation
                ' The old field is removed before the new annotation is added at the recorded
                ' page, so the page ends up with one signature button named imgSignature_new.
                stamper.AcroFields.RemoveField(strFieldSignature)
                stamper.AddAnnotation(newButton.Field, CInt(position(0)))
            End If
        End If

        ' Fields stay editable in the output because flattening is off.
        stamper.FormFlattening = False
        ' Closing the stamper writes the PDF and also closes the output stream; the reader is then
        ' released.
        stamper.Close()
        reader.Close()
        Dim bolIsExisting As Boolean = IO.File.Exists(strFilename)
        If bolIsExisting = True Then
            Dim myProcess As Process = New Process
            ' The file is opened in its associated viewer; Close on the returned process only
            ' frees the handle and leaves the viewer running.
            myProcess = WinFunction.OpenFile(strFilename) 'chrome blocking
            If myProcess IsNot Nothing Then myProcess.Close()
        End If
        ' The audit entry is written only after a successful render and open.
        InsertToAuditTrail("Export", "PDF W4", "Export to PDF", "", "", "", datEmployee.EmployeeNo, strName)
        Catch
            ' On failure both handles are closed and the original exception is rethrown unchanged
            ' to the caller.
            fs.Close()
            reader.Close()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Render Report W4 State
    ''' </summary>
    Private Sub RenderReportW4State(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String, ByVal strState As String)

        Dim strFileSourceName As String
        strFileSourceName = "TemplateW4" 'For Default, Just Create Follow the Format of Template Name
        ' Only AZ, NJ, NC and MI have state templates; for any other state code the method returns
        ' before creating any folder or file.
        If strState = "AZ" Then
            strFileSourceName = "TemplateW4Arizona"
        ElseIf strState = "NJ" Then
            strFileSourceName = "TemplateW4NewJersey"
        ElseIf strState = "NC" Then
            strFileSourceName = "TemplateW4NorthCarolina"
        ElseIf strState = "MI" Then
            strFileSourceName = "TemplateW4Michigan"
        Else
            Exit Sub
        End If

        Dim strPathPDF As String = Me.strPathPDF & "W4\"
        Dim bolIsExistDirectory As Boolean = IO.Directory.Exists(strPathPDF)
        If bolIsExistDirectory = False Then
            IO.Directory.CreateDirectory(strPathPDF)
        End If
        ' The state code is appended to the file name, so the state copy does not overwrite the
        ' federal one from the same day.
        Dim strFilename As String = strPathPDF & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & " - " & strState & ".PDF"
        Dim bolIsExist As Boolean = IO.File.Exists(strFilename)
        If bolIsExist = True Then
            File.Delete(strFilename)
        End If
        Dim strExecutingPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.CodeBase)
        strExecutingPath = strExecutingPath.Replace("file:\", "").Replace("file:", "")
        If strExecutingPath.Contains(":") = False And Not strExecutingPath.StartsWith("/") Then strExecutingPath = "\\" & strExecutingPath
        Dim sourceW4 As String = strExecutingPath & "\" & strFileSourceName & ".pdf"
        Dim reader As PdfReader = New PdfReader(sourceW4)
        Dim fs As FileStream = New FileStream(strFilename, FileMode.Create)
        Try
        ' As in the federal form, the template is stamped in append mode.
        Dim stamper As PdfStamper = New PdfStamper(reader, fs, "\"c, True)
        Dim form As AcroFields = stamper.AcroFields


        Dim SourceRT1 As String = String.Empty
        Dim datFormW4 As MsFormW4.FormW4Data = objFormW4.getDatByID(strID)
        Dim datFormI9 As MsFormI9.FormI9Data = objFormI9.getDatByID(strID)
        Dim datEmployee As MsEmployees.EmployeesData = objEmployee.getDatByID(strID)
        SourceRT1 = strExecutingPath & "\" & datEmployee.EmployeeSignature
        Dim strValue As String
        Dim strAptNo As String

        'Textbox
        'txtFirstName, txtLastName, txtMiddleName -> Textbox
        'txtFullName -> full Name dibedakan (untuk template janga di ubah-ubah, outputnya akan berbeda)
        Dim strName1 As String
        strName1 = datFormW4.FirstName
        If datFormW4.MiddleName.Trim <> "" Then strName1 = strName1 & ", " & datFormW4.MiddleName

        If strFileSourceName = "TemplateW4" Then
            form.SetField("txtFirstName", strName1)
            form.SetField("txtLastName", datFormW4.LastName)
        Else
            form.SetField("txtFirstName", datFormW4.FirstName)
            form.SetField("txtLastName", datFormW4.LastName)
            form.SetField("txtMiddleName", datFormW4.MiddleName)
            form.SetField("txtFullName", datFormW4.LastName & ", " & datFormW4.FirstName & " " & datFormW4.MiddleName)

            ' For state templates a plain "First Middle Last" name is also stamped, skipping empty
            ' parts, e.g. "John Paul Smith" or "John Smith".
            Dim strFirstMiddleLastName As String = datFormW4.FirstName
            If Not datFormW4.MiddleName = String.Empty Then
                strFirstMiddleLastName &= " " & datFormW4.MiddleName
            End If
            If Not datFormW4.LastName = String.Empty Then
                strFirstMiddleLastName &= " " & datFormW4.LastName
            End If
            form.SetField("txtFirstMiddleLastName", strFirstMiddleLastName)
        End If

        'txtSocialSecurityNo -> Textbox
        strValue = datFormW4.SocialSecurityNo.Trim
        Dim strSSN As String = String.Empty
        If strValue.Replace("-", "").Trim <> String.Empty Then
            strSSN = String.Format("{0}-{1}-{2}", strValue.Substring(0, 3), strValue.Substring(3, 2), strValue.Substring(5))
        End If
        form.SetField("txtSocialSecurityNo", strSSN)

        'chkMaritalStatus -> Checkbox (1-> Single, 2 ->Married, 3-> Married, but withheld at higher Single rate)
        If datFormW4.MaritalStatus = "1" Then
            form.SetField("chkMaritalStatus", "chk1")
        ElseIf datFormW4.MaritalStatus = "2" Then
            form.SetField("chkMaritalStatus", "chk2")
        ElseIf datFormW4.MaritalStatus = "3" Then
            ' Unlike the federal method, status "3" is set for every state template.
            form.SetField("chkMaritalStatus", "chk3")
        End If

        'txtAddress, txtCity, txtState, txtZipCode -> Textbox
        strAptNo = datFormI9.S1AptNo.Trim
        If strAptNo.Trim <> String.Empty And strAptNo.Trim <> "N/A" Then
            strAptNo = " Apt " & strAptNo
        Else
            strAptNo = ""
        End If
        Dim strAddress As String = datEmployee.Address & strAptNo
        form.SetField("txtAddress", strAddress)

        Dim strCity As String = datEmployee.City & ", " & datEmployee.State & ", " & datEmployee.PostalCode
        If strFileSourceName = "TemplateW4" Then
            form.SetField("txtCity", strCity)
        Else
            form.SetField("txtCity", datEmployee.City)
        End If

        form.SetField("txtState", datEmployee.State)
        form.SetField("txtZipCode", datEmployee.PostalCode)

        'txtTotalNumberAllowance -> Textbox
        form.SetField("txtTotalNumberAllowance", datFormW4.TotalNumberAllowance)

        'txtAdditionalAmount -> Textbox
        form.SetField("txtAdditionalAmount", datFormW4.AdditionalAmount)

        'chkExtraAmount -> Checkbox
        'AdditionalAmount -> tulisin yes (if not empty)
        If datFormW4.AdditionalAmount.Trim <> String.Empty Then
            form.SetField("chkExtraAmount", "Yes")
        End If

        'txtExemption -> Textbox
        form.SetField("txtExemption", datFormW4.Exemption)

        'txtYear, Textbox
        Dim strTemp As String = Date.Today.Year
        Dim strYear2 As String = strTemp.Replace("20", "")
        Dim strYear As String = "(" & strTemp & ")"
        form.SetField("txtYear", strYear2)
        form.SetField("txtYear2", strYear)


        'txtEmployerOfficeCode -> Textbox
        'txtCompanyCreatedDate -> Textbox
        Dim expDate As String = String.Empty
        If cmbDate2.Text = "Creation Date" Then
            expDate = datEmployee.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf cmbDate2.Text = "Date Hire" Then
            expDate = datEmployee.DateHire
        Else
            expDate = Today.Date.ToString("MM/dd/yyyy")
        End If
        ' The same date choice and 1900 blanking as the federal form apply here.
        form.SetField("txtDate", IIf(expDate = "01/01/1900", "", expDate))

        'Employer Name and Address(company) 
        Dim strEmployer As String = ""
        strEmployer = objCompanyInformationData.CompanyName & ", " & objSettingData.EmployerStreetNameAndNo & ", " & _
                        objSettingData.EmployerCity & ", " & objSettingData.EmployerState & ", " & objSettingData.EmployerZipCode
        If Not strCompanyEmployerNameAddress = String.Empty Then
            strEmployer = strCompanyEmployerNameAddress
        End If
        form.SetField("txtEmployerNameAndAddress", strEmployer)

        'Employer Office Code = Set Date(textbox)
        form.SetField("txtEmployerOfficeCode", expDate)


        'Employer Identification Number -> Textbox
        Dim strEIN As String = objSettingData.EmployerIdentificationNumber
        If Not strCompanyEmployerEIN = String.Empty Then
            strEIN = strCompanyEmployerEIN
        End If
        form.SetField("txtEmployerIdentificationNumber", strEIN)


        'txtDependentsNumberChildren -> textbox, 
        'txtDependentsOther -> textbox,
        'txtOtherIncome -> textbox,         
        'txtDeduction -> textbox,         
        'txtExtraWithholding -> Textbox

        form.SetField("txtDependentsNumberChildren", datFormW4.strDependentsNumberChildren)
        form.SetField("txtDependentsOther", datFormW4.strDependentsOther)
        form.SetField("txtOtherIncome", datFormW4.strOtherIncome)
        form.SetField("txtDeduction", datFormW4.strDeduction)
        form.SetField("txtExtraWithholding", datFormW4.strExtraWithholding)

        'txtTotalDependents-> Textbox (Angka childnumber * 2000) + (angka other * 500), bila bernilai 0 maka text di kosongkan                        
        Dim dblTotal As Integer = 0
        Dim dblTotalChildren As Integer = 0
        If datFormW4.strDependentsNumberChildren.Trim <> "" Then
            dblTotalChildren = CInt(datFormW4.strDependentsNumberChildren.Trim) * 2000
        End If
        Dim dblTotalOther As Integer = 0
        If datFormW4.strDependentsOther.Trim <> "" Then
            dblTotalOther = CInt(datFormW4.strDependentsOther.Trim) * 500
        End If
        dblTotal = dblTotalChildren + dblTotalOther
        If Not dblTotal = 0 Then
            form.SetField("txtTotalDependents", dblTotal)
        Else
            form.SetField("txtTotalDependents", "")
        End If

        If objSettingParameterData.bolEmployeeNoOnForms = True Then
            Dim strEmployeeNo2 As String = "Emp # : " & datEmployee.EmployeeNo
            form.SetField("txtEmployeeNoBottom", strEmployeeNo2)
        End If

        'ARIZONA ONLY
        form.SetField("txtDateHire", datEmployee.DateHire)
        ' Hire date, birth date and the separate employer parts are stamped on every state
        ' template; templates lacking these fields simply ignore them because SetField returns
        ' false for an unknown name.
        form.SetField("txtBirthday", datEmployee.dtmBOD.ToString("MM/dd/yyyy"))

        form.SetField("txtEmployerName", objCompanyInformationData.CompanyName)
        form.SetField("txtEmployerAddress", objSettingData.EmployerStreetNameAndNo)
        form.SetField("txtEmployerCity", objSettingData.EmployerCity)
        form.SetField("txtEmployerState", objSettingData.EmployerState)
        form.SetField("txtEmployerZipCode", objSettingData.EmployerZipCode)

        ' The signature swap follows the same steps as in the federal method.
        If IO.File.Exists(SourceRT1) Then
            Dim strFieldSignature, strFieldSignature_New As String
            strFieldSignature = "imgSignature"
            strFieldSignature_New = "imgSignature_new"
            Dim type As String = form.GetField(strFieldSignature)
            If type IsNot Nothing And type <> "Nothing" Then
                Dim pb As PushbuttonField = form.GetNewPushbuttonFromField(strFieldSignature)
                Dim position As Single() = stamper.AcroFields.GetFieldPositions(strFieldSignature)
                Dim newButton As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(position(1), position(2), position(3), position(4)), strFieldSignature_New)
                newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                newButton.Image = iTextSharp.text.Image.GetInstance(SourceRT1)
                newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newButton.ProportionalIcon = False
                newButton.Options = BaseField.READ_ONLY
                newButton.Rotation = pb.Rotation
                stamper.AcroFields.RemoveField(strFieldSignature)
                stamper.AddAnnotation(newButton.Field, CInt(position(0)))
            End If
        End If

        stamper.FormFlattening = False
        stamper.Close()
        reader.Close()
        Dim bolIsExisting As Boolean = IO.File.Exists(strFilename)
        If bolIsExisting = True Then
            Dim myProcess As Process = New Process
            myProcess = WinFunction.OpenFile(strFilename) 'chrome blocking
            If myProcess IsNot Nothing Then myProcess.Close()
        End If
        ' The audit entry is labelled "PDF W4 State" to tell it apart from the federal export.
        InsertToAuditTrail("Export", "PDF W4 State", "Export to PDF", "", "", "", datEmployee.EmployeeNo, strName)
        Catch
            ' On failure both handles are closed before rethrowing, matching the federal method.
            fs.Close()
            reader.Close()
            Throw
        End Try
    End Sub

#End Region
#Region "Badge Entry"


    ''' <summary>
    ''' Builds one badge record for the employee with this ID and writes it to every export folder
    ''' configured for the employee's company.
    ''' </summary>
    Private Sub ExportToDatatrack(ByVal strID As String)
        Dim sdat As New MsEmployees.EmployeesData
        Dim strFilename As String
        sdat = objEmployee.getDatByID(strID)
        objCompanyInformationData = objCompanyInformation.getData()
        Dim strFilePath As String
        Dim tEmpNumber As String = String.Empty
        Dim tRandomNumbers As Long
        Dim strLine As String
        Dim Count As Integer
        Dim strName As String = String.Empty
        Dim strEncriptName As String = String.Empty
        strFilename = String.Empty
        ' Each file name gets a timestamp prefix, so repeated exports never collide unless made
        ' within the same second.
        strFilename = "Badge Entry.mrg"
        ' The timestamp prefix gives each export its own file, e.g. "yyyyMMdd_HHmmss_Badge
        ' Entry.mrg".
        Dim strNewFileName = Now.ToString("yyyyMMdd_HHmmss_") + strFilename
        Dim xPath As String
        Dim strCompanyNamePath As String = String.Empty
        ' The export folder list comes from the employee's company name record; if no such record
        ' is found, the company information path is used instead.
        objCompanyNameData = objCompanyName.getDatByID(sdat.strCompanyName)
        If objCompanyNameData Is Nothing Then
            strCompanyNamePath = objCompanyInformationData.ExportToDatatrackPath
        Else
            strCompanyNamePath = objCompanyNameData.strExportToDatatrackPath
            ' A single path without ";" gets a trailing ";" so the Split below always yields at
            ' least two entries, e.g. "C:\DT" becomes {"C:\DT", ""}.
            If Not strCompanyNamePath.Contains(";") Then
                strCompanyNamePath = objCompanyNameData.strExportToDatatrackPath & ";"
            End If
        End If
        ' The first entry is the primary folder where the file is written; later entries receive
        ' copies.
        Dim str() As String = strCompanyNamePath.Split(";"c)
        If Not IO.Directory.Exists(str(0)) Then IO.Directory.CreateDirectory(str(0))
        ' A forward slash separates folder and file name here.
        strFilePath = str(0) & "/" & strNewFileName
        If IO.File.Exists(strFilePath) Then
            FileSystem.Kill(strFilePath)
            System.IO.File.Delete(strFilePath)
        End If

        ' The two header lines are written before the Try, so only failures while building the
        ' record line trigger the cleanup below.
        Dim objstreamwriter As System.IO.StreamWriter = New IO.StreamWriter(strFilePath)
        objstreamwriter.WriteLine("This file is encoded and must not be edited!")
        Randomize()
        ' Rnd times 30000 rounded by CLng gives a number from 0 to 30000, stored as the second
        ' line and also fed into the checksum.
        tRandomNumbers = CLng(Rnd() * 30000)
        objstreamwriter.WriteLine(tRandomNumbers.ToString)
        Try
            strName = sdat.LastName & ", " & sdat.FirstName & " " & sdat.MiddleName
            ' The badge number is left-padded to six digits, e.g. "123" becomes "000123".
            tEmpNumber = sdat.BadgeNo.PadLeft(6, "0"c)

            strEncriptName = tEmpNumber
            tEmpNumber = strEncriptName
            Dim tTandem As String = String.Empty
            ' The tandem value comes from the employee's position; a missing position or a Nothing
            ' value becomes an empty string.
            Dim datPos As MsPosition.PositionData = objPosition.getDatByID(sdat.Position)
            If datPos IsNot Nothing Then tTandem = datPos.Tandem
            If tTandem Is Nothing Then
                tTandem = String.Empty
            End If
            Dim tFIN As String = String.Empty
            ' The 12-digit form pads the same number further, e.g. "000123" becomes
            ' "000000000123".
            tFIN = tEmpNumber.PadLeft(12, "0"c)
            Dim strEmployeeCurrentlyEmployed As String = "0"
            ' The currently-employed flag is "1" only when Active is exactly "1", otherwise "0".
            If sdat.Active = "1" Then
                strEmployeeCurrentlyEmployed = "1"
            End If
            ' The checksum is whatever Equation returns for the badge number, its 12-digit form,
            ' the form name and the random number, converted to Long.
            Dim strTotalChecksum As Long = CLng(Equation(tEmpNumber, tFIN, strFormName, tRandomNumbers))
            strLine = String.Empty
            ' Field order in the record is date, checksum, "Employee", an empty field, badge
            ' number, "1", 12-digit badge, name, employee number, crew/tandem, five custom field
            ' name/value pairs, nine empty fields, active flag and sequence.
            strLine = strLine & Format(Now, "yyyyMMdd") & ";"
            strLine = strLine & strTotalChecksum & ";"
            strLine &= "Employee;;" 'Ganti Jadi Employee
            strLine = strLine & tEmpNumber & ";" '================================================================FINGER 1 --> EMP 1
            strLine &= "1;" '=================================================================================POSITION 1 --> FINGER 1
            strLine = strLine & tEmpNumber.PadLeft(12, "0"c) & ";" '==========================================EMP 1 -->L1
            strLine = strLine & strName & ";" '==============================================================ENTER EMP NAME
            strLine = strLine & sdat.EmployeeNo & ";"
            ' When strParam4 is "1" the crew and tandem share one field separated by a comma, e.g.
            ' "A,2"; otherwise only the tandem is written.
            If objSettingParameterData.strParam4 = "1" Then
                strLine = strLine & sdat.strCrew & "," & tTandem & ";"
            Else
                strLine = strLine & tTandem & ";"
            End If
            strLine = strLine & sdat.strCustomField1 & ";" & sdat.strCustomFieldValue1 & ";"
            strLine = strLine & sdat.strCustomField2 & ";" & sdat.strCustomFieldValue2 & ";"
            strLine = strLine & sdat.strCustomField3 & ";" & sdat.strCustomFieldValue3 & ";"
            strLine = strLine & sdat.strCustomField4 & ";" & sdat.strCustomFieldValue4 & ";"
            strLine = strLine & sdat.strCustomField5 & ";" & sdat.strCustomFieldValue5
            ' Eight empty fields plus the separator before the flag keep the active flag and
            ' sequence at fixed positions.
            strLine = strLine & ";;;;;;;;;" & strEmployeeCurrentlyEmployed & ";" & sdat.strSequence
            objstreamwriter.WriteLine(strLine)
        Catch ex As Exception
            ' A failure while building the record shows the error, closes and deletes the partial
            ' file, and returns without copying or auditing.
            p_ShowEx(ex)
            objstreamwriter.Close()
            System.IO.File.Delete(strFilePath)
            Exit Sub
        End Try
        ' The writer must be closed before the copies below so the file is fully flushed and not
        ' locked.
        objstreamwriter.Close()

        Try
            ' Copies are made only when more entries follow the primary folder; blank entries,
            ' such as the one added after a single path, are skipped.
            If str.Length > 1 Then
                ProgressBar1.Maximum = str.Length
                ProgressBar1.Value = 0
                For Count = 1 To str.Length - 1 Step 1
                    If str(Count).Trim <> String.Empty Then
                        If Not IO.Directory.Exists(str(Count)) Then IO.Directory.CreateDirectory(str(Count))
                        xPath = str(Count) & "/" & strNewFileName
                        ' Each copy overwrites an existing file of the same name and creates the
                        ' target folder first when needed.
                        System.IO.File.Copy(strFilePath, xPath, True)
                        ProgressBar1.Increment(1)
                    End If
                Next
            End If
        Catch ex As Exception
            ' Copy errors are only shown to the user, so the audit entry below is still written.
            GARVOVAN.ComponentLib.Notification.ShowMessage(ex.ToString)
        End Try
        ' The audit entry uses the employee number from the form's text box and the name built
        ' above.
        InsertToAuditTrail("Export Barcode System", strFormName, "", "", "", "", txtEmployeeNo.Text, strName)
    End Sub
#End Region

End Class
