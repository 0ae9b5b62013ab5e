' Fills a PDF form template with one employee record and the employer's details, saves it to the
' CustomPDF folder beside the executable, records the file name on the employee, opens the file
' and closes the form. The caller sets strID and strFileName, and optionally strAuto, before the
' form loads. On load, InitData stores the selected employer's name, address and EIN in form-level
' strings and applies the packet-disable flags. Both language buttons call CopyFileCustom, which
' uses those employer strings and falls back to company and setting data where they are empty. In
' auto mode InitData clicks one button itself, so the document is produced during Load.
Imports BadgeEntry.Cls
Imports BadgeEntry.MsEmployees
Imports DataAccessManager.ConnectionClass
Imports BadgeEntry.GlobalData
Imports System.Data.SqlClient
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Reflection
Imports BadgeEntry.MsSetup
Imports BadgeEntry.MsEmployer
Imports BadgeEntry.MsCrew
Imports BadgeEntry.MsCompanyInformation
Imports BadgeEntry.MsSettingParameter
Imports BadgeEntry.MsSettingPreparerAndEmployer
Imports GARVOVAN.ComponentLib
Public Class frmShowCustomOption

#Region "Define"

    ''' <summary>
    ''' Compared to "AUTO" without regard to case; when it matches, InitData generates the document
    ''' without waiting for a click.
    ''' </summary>
    Public strAuto As String = ""
    ''' <summary>
    ''' Name of the output file inside CustomPDF, also saved against the employee by
    ''' UpdatePDFFileName; it must be set before a language button runs.
    ''' </summary>
    Public strFileName As String = ""
    ''' <summary>
    ''' Employee key used both to load the record and to store the generated file name.
    ''' </summary>
    Public strID As String = ""

    Dim objEmployee As New Employees()
    Dim objSetupData As New SetupData
    Dim objSetup As New Setup
    Dim objEmployer As New Employer
    Dim objCrew As New Crew
    ''' <summary>
    ''' Filled only by InitData from the selected employer; an empty value makes CopyFileCustom use
    ''' the company-information or setting value instead.
    ''' </summary>
    Dim strCompanyEmployerName As String = ""
    Dim strCompanyEmployerAddress As String = ""
    Dim strCompanyEmployerEIN As String = ""
    Dim objCompanyInformation As New CompanyInformation()
    Dim objCompanyInformationData As New CompanyInformationData()
    Dim objSetting As New SettingPreparerAndEmployer()
    Dim objSettingData As New SettingPreparerAndEmployerData()
    Dim objSettingParameter As New SettingParameter()
    Dim objSettingParameterData As New SettingParameterData()


#End Region

#Region "Method"

    ''' <summary>
    ''' Any exception from InitData is shown in a message box, including one raised by auto-mode
    ''' generation.
    ''' </summary>
    Private Sub frmEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            InitData()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads employer and settings data before any document can be built, because CopyFileCustom
    ''' depends on the employer strings and the enabled state of the buttons.
    ''' </summary>
    Private Sub InitData()
        Dim strEmployerID As String = frmMainMenu.GetEmployerID()
        ' An empty ID or "0" means no employer is selected, so the three employer strings stay
        ' empty and the fallbacks apply later.
        If strEmployerID <> "" And strEmployerID <> "0" Then
            Dim datEmployer As MsEmployer.EmployerData
            datEmployer = objEmployer.getDatByID(strEmployerID)
            If datEmployer.EmployerBusinessOrganizationName <> String.Empty Then
                strCompanyEmployerName = datEmployer.EmployerBusinessOrganizationName
            End If
            If datEmployer.EmployerStreetNameAndNo <> String.Empty Then
                strCompanyEmployerAddress = datEmployer.EmployerStreetNameAndNo
            End If
            If datEmployer.EmployerCity <> String.Empty Then
                ' A separator is added only when text is already present; street "12 Main St", no
                ' city, state "IL", zip "62701" gives "12 Main St, IL, 62701".
                strCompanyEmployerAddress = strCompanyEmployerAddress + If(strCompanyEmployerAddress = String.Empty, "", ", ") + datEmployer.EmployerCity
            End If
            If datEmployer.EmployerState <> String.Empty Then
                strCompanyEmployerAddress = strCompanyEmployerAddress + If(strCompanyEmployerAddress = String.Empty, "", ", ") + datEmployer.EmployerState
            End If
            If datEmployer.EmployerZipCode <> String.Empty Then
                strCompanyEmployerAddress = strCompanyEmployerAddress + If(strCompanyEmployerAddress = String.Empty, "", ", ") + datEmployer.EmployerZipCode
            End If
            If datEmployer.EmployerIdentificationNumber <> String.Empty Then
                strCompanyEmployerEIN = datEmployer.EmployerIdentificationNumber
            End If
        End If

        objSettingParameterData = objSettingParameter.getData()
        If objSettingParameterData.bolDisableEnglishPacket Then
            btnLanguageEnglish.Enabled = False
        End If

        If objSettingParameterData.bolDisableSpanishPacket Then
            btnLanguageEspanol.Enabled = False
        End If
        ' In auto mode the document is produced here, after the employer values are read and the
        ' disable flags are applied; a disabled button does not respond to PerformClick.
        If strAuto.ToUpper = "AUTO" Then
            ' A strDefaultPDFDoc value of "1" selects English; any other value, including an empty
            ' one, selects Spanish.
            objSetupData = objSetup.getDatByID
            If objSetupData.strDefaultPDFDoc = "1" Then
                btnLanguageEnglish.PerformClick()
            Else
                btnLanguageEspanol.PerformClick()
            End If
        End If
    End Sub
    Private Sub btnLanguageEspanol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLanguageEspanol.Click
        CopyFileCustom("Spanish")
    End Sub
    Private Sub btnLanguageEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLanguageEnglish.Click
        CopyFileCustom("English")
    End Sub
    ''' <summary>
    ''' Order matters: template lookup, field filling, writing, closing the reader, saving the file
    ''' name, opening the file, then closing the form. An exception during writing stops the
    ''' sequence before the file name is saved.
    ''' </summary>
    Protected Sub CopyFileCustom(ByVal strLanguage As String)
        ' CodeBase is a URI, so the directory name still carries a "file:" prefix that is stripped
        ' next; "file:\C:\App" becomes "C:\App".
        Dim sourcefile As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        sourcefile = sourcefile.Replace("file:\", "").Replace("file:", "")
        ' A path with no drive colon that is not Unix-style is taken as a network share, so
        ' "server\share" becomes "\\server\share".
        If (sourcefile.Contains(":") = False And Not sourcefile.StartsWith("/")) Then
            sourcefile = "\\" + sourcefile
        End If
        'Find Template PDF
        Dim strPdfFormFile As String = sourcefile + "\" + "TemplatePDF" + "\" + IIf(strLanguage = "English", "CustomDocumentEng", "CustomDocumentSpa") + ".pdf"
        Dim strEmployerID = frmMainMenu.GetEmployerID()
        ' A non-blank template name stored on the employer replaces the default template for that
        ' language, with ".pdf" appended to the trimmed name.
        If strEmployerID <> "" And strEmployerID <> "0" Then
            Dim datEmployer As MsEmployer.EmployerData
            datEmployer = objEmployer.getDatByID(strEmployerID)
            If strLanguage = "English" Then
                If datEmployer.strNewHireEnglishFilename.Trim <> String.Empty Then
                    strPdfFormFile = sourcefile + "\TemplatePDF\" + datEmployer.strNewHireEnglishFilename.Trim + ".pdf"
                End If
            Else
                If datEmployer.strNewHireSpanishFilename.Trim <> String.Empty Then
                    strPdfFormFile = sourcefile + "\TemplatePDF\" + datEmployer.strNewHireSpanishFilename.Trim + ".pdf"
                End If
            End If
        End If
        ' When the template is missing the method returns before any output file is created, so
        ' nothing is written or recorded.
        If (System.IO.File.Exists(strPdfFormFile) = False) Then
            Notification.ShowMessage("Template PDF isn't exist! Please check the template PDF in folder Exe/TemplatePDF!", MessageBoxIcon.Error)
            Return
        End If
        'Find Custom Folder
        Dim strNewPdfFormFile As String = sourcefile + "\CustomPDF\" + strFileName

        'get employee record info.
        Dim datEmployee As MsEmployees.EmployeesData
        datEmployee = objEmployee.getDatByID(strID)

        Dim strTemplateFile As String = strPdfFormFile
        Dim strOutputFile As String = strNewPdfFormFile
        ' The reader is opened outside the Try, so both the failure path and the normal path close
        ' it.
        Dim reader As New PdfReader(strTemplateFile)
        Dim outputStream As System.IO.FileStream = Nothing
        Try
        outputStream = New System.IO.FileStream(strOutputFile, System.IO.FileMode.Create)
        ' With append set to True the stamper writes the changes as an incremental update after
        ' the template's original content.
        Dim stamper As New PdfStamper(reader, outputStream, "\"c, True)
        Dim formFields As AcroFields = stamper.AcroFields

        'Employee name
        formFields.SetField("txtFirstName", datEmployee.FirstName)
        formFields.SetField("txtMiddleName", datEmployee.MiddleName)
        formFields.SetField("txtLastName", datEmployee.LastName)
        ' With last "Doe", first "Jane" and no middle name this gives "Doe, Jane " with a trailing
        ' space, while the variant below skips empty parts and gives "Jane Doe".
        Dim strEmployeeName As String = datEmployee.LastName + ", " + datEmployee.FirstName + " " + datEmployee.MiddleName
        Dim strEmployeeNameWithoutComma As String = datEmployee.FirstName
        If datEmployee.MiddleName <> String.Empty Then
            strEmployeeNameWithoutComma = strEmployeeNameWithoutComma + " " + datEmployee.MiddleName
        End If
        If datEmployee.LastName <> String.Empty Then
            strEmployeeNameWithoutComma = strEmployeeNameWithoutComma + " " + datEmployee.LastName
        End If
        formFields.SetField("txtEmployeeNameWithoutComma", strEmployeeNameWithoutComma)
        formFields.SetField("txtEmployeeName", strEmployeeName)
        formFields.SetField("txtEmployeeNo", datEmployee.EmployeeNo)
        formFields.SetField("txtBadgeNo", datEmployee.BadgeNo)
        formFields.SetField("txtSocialSecurityNo", datEmployee.SocialSecurityNo)
        ' Example: "Doe, Jane, 1001".
        Dim strLastNameFirstNameEmployeeNo As String = datEmployee.LastName + ", " + datEmployee.FirstName + ", " + datEmployee.EmployeeNo
        formFields.SetField("txtLastNameFirstNameEmployeeNo", strLastNameFirstNameEmployeeNo)

        'Birthday
        formFields.SetField("txtBirthday", CStr(datEmployee.dtmBOD))
        formFields.SetField("txtBirthdayYear", CStr(datEmployee.dtmBOD.Year))
        formFields.SetField("txtBirthdayMonth", CStr(datEmployee.dtmBOD.Month))
        formFields.SetField("txtBirthdayDay", CStr(datEmployee.dtmBOD.Day))

        'Gender
        If datEmployee.Gender = "F" Then
            formFields.SetField("groupGender", "chkGenderFemale")
            formFields.SetField("groupGender1", "chkGenderFemale")
            formFields.SetField("groupGender2", "chkGenderFemale")
            formFields.SetField("groupGender3", "chkGenderFemale")
            formFields.SetField("groupGender4", "chkGenderFemale")
        Else
            formFields.SetField("groupGender", "chkGenderMale")
            formFields.SetField("groupGender1", "chkGenderMale")
            formFields.SetField("groupGender2", "chkGenderMale")
            formFields.SetField("groupGender3", "chkGenderMale")
            formFields.SetField("groupGender4", "chkGenderMale")
        End If

        'Address
        formFields.SetField("txtAddress", datEmployee.Address)
        formFields.SetField("txtCity", datEmployee.City)
        formFields.SetField("txtState", datEmployee.State)
        formFields.SetField("txtZip", datEmployee.PostalCode)
        ' Example: "Springfield / IL / 62701"; empty parts still leave their separators.
        Dim strCityStateZip As String = datEmployee.City + " / " + datEmployee.State + " / " + datEmployee.PostalCode
        formFields.SetField("txtCityStateZip", strCityStateZip)
        formFields.SetField("txtTelephone", datEmployee.PhoneNo)
        formFields.SetField("txtEmail", datEmployee.Email)

        'Crew
        formFields.SetField("txtCrew", datEmployee.strCrew)
        ' The crew description is looked up only for a non-blank code; otherwise
        ' txtCrewDescription keeps the template's value.
        If datEmployee.strCrew.Trim <> String.Empty Then
            Dim strCrewDescription As String = objCrew.getDatByID(datEmployee.strCrew.Trim).strDescription
            formFields.SetField("txtCrewDescription", strCrewDescription)
        End If

        'New hire
        formFields.SetField("txtNewHire", IIf(datEmployee.NewHire = 1, "Yes", "No"))
        ' The checkbox is set only for a new hire; otherwise it is left as it is in the template.
        If datEmployee.NewHire = 1 Then
            formFields.SetField("chkNewHire", "Yes")
        End If
        Dim strFullAddress As String = datEmployee.Address + " " + datEmployee.City + " " + datEmployee.State + " " + datEmployee.PostalCode
        formFields.SetField("txtFullAddress", strFullAddress)

        'Dates
        Dim strDate As String = Today.Date.ToString("MM/dd/yyyy")
        If datEmployee.DateHire.Trim <> "" Then
            strDate = Convert.ToDateTime(datEmployee.DateHire).ToString("MM/dd/yyyy")
            formFields.SetField("txtDateHire", strDate)
        End If
        formFields.SetField("txtDate", strDate)

        'Employer
        objCompanyInformationData = objCompanyInformation.getData()
        objSettingData = objSetting.getData()
        Dim strEmployerAddress As String = ""
        Dim strEmployerName As String = ""
        strEmployerName = objCompanyInformationData.CompanyName
        If strCompanyEmployerName <> String.Empty Then
            strEmployerName = strCompanyEmployerName
        End If
        strEmployerAddress = objSettingData.EmployerStreetNameAndNo + ", " + objSettingData.EmployerCity + ", " + objSettingData.EmployerState + ", " + objSettingData.EmployerZipCode
        If strCompanyEmployerAddress <> String.Empty Then
            strEmployerAddress = strCompanyEmployerAddress
        End If
        formFields.SetField("txtEmployerName", strEmployerName)
        formFields.SetField("txtEmployerAddress", strEmployerAddress)
        Dim strEmployerEIN As String = objSettingData.EmployerIdentificationNumber
        If strCompanyEmployerEIN <> String.Empty Then
            strEmployerEIN = strCompanyEmployerEIN
        End If
        formFields.SetField("txtEmployerIdentificationNumber", strEmployerEIN)

        'Employee signature
        Dim strSignatureFile As String = System.IO.Path.Combine(sourcefile, If(datEmployee.EmployeeSignature, ""))
        If System.IO.File.Exists(strSignatureFile) Then
            ' Each of imgSignature1 to imgSignature27 found in the template is replaced by a
            ' read-only, icon-only button at the same rectangle and page. GetFieldPositions
            ' returns the page first and then the corners. The image is stretched to fill the box
            ' and ignores its aspect ratio.
            For intIndex As Integer = 1 To 27
                Dim strFieldName As String = "imgSignature" + intIndex.ToString()
                Dim strNewFieldName As String = "imgSignature" + intIndex.ToString() + "New"
                Dim strFieldValue As String = formFields.GetField(strFieldName)
                If strFieldValue IsNot Nothing And strFieldValue <> "Nothing" Then
                    Dim oldButton As PushbuttonField = formFields.GetNewPushbuttonFromField(strFieldName)
                    Dim signaturePosition As Single() = stamper.AcroFields.GetFieldPositions(strFieldName)
                    Dim imageButton As New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(signaturePosition(1), signaturePosition(2), signaturePosition(3), signaturePosition(4)), strNewFieldName)
                    imageButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    imageButton.Image = iTextSharp.text.Image.GetInstance(strSignatureFile)
                    imageButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    imageButton.ProportionalIcon = False
                    imageButton.Options = BaseField.READ_ONLY
                    imageButton.Rotation = oldButton.Rotation
                    ' The old field is removed before the annotation is added; the new name ends
                    ' in "New" so it cannot collide with the removed field.
                    stamper.AcroFields.RemoveField(strFieldName)
                    stamper.AddAnnotation(imageButton.Field, CInt(signaturePosition(0)))
                End If
            Next
        End If

        'Employer signature
        Dim strEmployerSignatureFile As String = System.IO.Path.Combine(sourcefile, If(objSettingData.EmployerSignature, ""))
        If System.IO.File.Exists(strEmployerSignatureFile) Then
            ' Uses the same replacement as the employee signature, applied to the two employer
            ' signature fields with the setting's signature image.
            For intIndex As Integer = 1 To 2
                Dim strFieldName As String = "imgEmployerSignature" + intIndex.ToString()
                Dim strNewFieldName As String = "imgEmployerSignature" + intIndex.ToString() + "New"
                Dim strFieldValue As String = formFields.GetField(strFieldName)
                If strFieldValue IsNot Nothing And strFieldValue <> "Nothing" Then
                    Dim oldButton As PushbuttonField = formFields.GetNewPushbuttonFromField(strFieldName)
                    Dim signaturePosition As Single() = stamper.AcroFields.GetFieldPositions(strFieldName)
                    Dim imageButton As New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(signaturePosition(1), signaturePosition(2), signaturePosition(3), signaturePosition(4)), strNewFieldName)
                    imageButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    imageButton.Image = iTextSharp.text.Image.GetInstance(strEmployerSignatureFile)
                    imageButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    imageButton.ProportionalIcon = False
                    imageButton.Options = BaseField.READ_ONLY
                    imageButton.Rotation = oldButton.Rotation
                    stamper.AcroFields.RemoveField(strFieldName)
                    stamper.AddAnnotation(imageButton.Field, CInt(signaturePosition(0)))
                End If
            Next
        End If

        ' The fields stay editable in the saved PDF; Close writes the document and closes the
        ' output stream.
        stamper.FormFlattening = False
        stamper.Close()
        Catch
            ' On failure a partly written output file is closed and deleted and the reader is
            ' closed, then the exception is rethrown; in auto mode the Load handler shows it.
            If outputStream IsNot Nothing Then
                outputStream.Close()
                System.IO.File.Delete(strOutputFile)
            End If
            reader.Close()
            Throw
        End Try
        reader.Close()
        ' The file name is recorded only after the PDF has been written successfully.
        objEmployee.UpdatePDFFileName(strID, strFileName)

        'Open the new document
        Dim objProcess As New System.Diagnostics.Process()
        objProcess = WinFunction.OpenFile(strOutputFile)
        ' Close on the returned Process only releases its handle and leaves the opened viewer
        ' running.
        If objProcess IsNot Nothing Then
            objProcess.Close()
        End If
        ' The form closes after one document, so each instance produces at most one file.
        Me.Close()
    End Sub

#End Region


End Class
