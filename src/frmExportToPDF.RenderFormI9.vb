' Fills a PDF I-9 template with one person's stored data and writes it to a dated file in an "I9"
' subfolder of the PDF export path, then optionally opens it. RenderReportI9New loads the I-9
' record and the employee record with the same ID. It picks one of fifteen numbered preparer
' profiles from objSettingData using the preparer combo, then writes AcroFields text and checkbox
' values section by section. Flags in objSettingParameterData choose "N/A" or blank placeholders.
' Signature and barcode images replace named template buttons with new icon-only buttons at the
' same spot. Only a successful export reaches the audit trail entry at the end, because any
' failure is rethrown.
Imports DataAccessManager
Imports itextsharp.text
Imports itextsharp.text.pdf
Imports ConfigurationConstant
Imports System.IO

Partial Public Class frmExportToPDF
    Inherits System.Windows.Forms.Form

#Region "I9"


    ''' <summary>
    ''' strID is the key for both the I-9 record and the employee record, and it is passed to the
    ''' barcode generators. strEmployeeNo and strName only shape the output file name, and strName
    ''' also goes to the audit trail. bolOpen controls whether the finished file is launched.
    ''' TemplateI9.pdf must sit in the application folder, and its field names must match the ones
    ''' used here.
    ''' </summary>
    Private Sub RenderReportI9New(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String, ByVal bolOpen As Boolean)
        Dim strFileName As String
        Dim datFormI9 As MsFormI9.FormI9Data
        Dim datEmployee As MsEmployees.EmployeesData

        ' "I9\" is appended directly, so strPathPDF is expected to end with a path separator. The
        ' folder is created on the first export.
        Dim strFolderPath As String = strPathPDF & "I9\"
        If Not System.IO.Directory.Exists(strFolderPath) Then
            System.IO.Directory.CreateDirectory(strFolderPath)
        End If

        ' The name is employee number, name and today's date in day_month_year order, for example
        ' "1001 - Smith - dd_MM_yyyy.PDF". Exporting the same person twice on one day replaces the
        ' earlier file, which is deleted first.
        strFileName = strFolderPath & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        If System.IO.File.Exists(strFileName) = True Then
            System.IO.File.Delete(strFileName)
        End If

        ' CodeBase is a URI-style string, so the folder comes back with a "file:" prefix that is
        ' stripped next. Template and signature images are all resolved against this folder.
        Dim pdfFileName As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        pdfFileName = pdfFileName.Replace("file:\", "").Replace("file:", "")
        ' A result with no drive colon and no leading slash is treated as a network share. For
        ' example, "server\share\App" becomes "\\server\share\App".
        If pdfFileName.Contains(":") = False And Not pdfFileName.StartsWith("/") Then
            pdfFileName = "\\" & pdfFileName
        End If

        Dim pdfTemplate As String = pdfFileName & "\TemplateI9.pdf"

        ' The reader opens before the Try. A missing or unreadable template therefore throws
        ' before any output file is created.
        Dim reader As New PdfReader(pdfTemplate)
        Dim fsOut As System.IO.FileStream = Nothing
        Try
        ' The stamper opens in append mode (last argument True), so every change is written as an
        ' incremental update after the template's own bytes. The FileStream is owned by the
        ' stamper and is flushed and released by stamper.Close below, or closed directly if the
        ' export fails.
        fsOut = New System.IO.FileStream(strFileName, FileMode.Create)
        Dim stamper As New PdfStamper(reader, fsOut, "\"c, True)

        ' Field values set through this object are written into the output when the stamper
        ' closes. SetField returns False for a name the template lacks, and that result is ignored
        ' here, so a renamed template field is silently left unfilled.
        Dim pdfFormFields As AcroFields = stamper.AcroFields
        ' strEmployerSign ends up holding the employee's own signature from the employee record.
        ' strImagePath1 holds the chosen preparer's signature, and strImagePath2 holds the
        ' employer's signature.
        Dim strEmployerSign As String = String.Empty
        Dim strImagePath1 As String = String.Empty
        Dim strImagePath2 As String = String.Empty

        ' These values all come from the selected preparer profile. strPreparerSuite receives the
        ' profile's zip code and is later written to the preparer zip field.
        Dim strPreparerTitle As String = String.Empty
        Dim strPreparerStreet As String = String.Empty
        Dim strPreparerLastName As String = String.Empty
        Dim strPreparerFirstName As String = String.Empty
        Dim strPreparerCity As String = String.Empty
        Dim strPrepareState As String = String.Empty
        Dim strPreparerSuite As String = String.Empty

        ' The combo's SelectedValue is matched as text. For example, "7" reads every setting
        ' suffixed with 7. Any other value, including no selection, falls to Case Else, which
        ' reads the unsuffixed profile just as "1" does. The same value is passed again to both
        ' barcode generators.
        Dim numOfPreparer As String = cmbPreparer.SelectedValue
        Select Case numOfPreparer
            Case "1"
                strImagePath1 = objSettingData.PreparerSignature
                strPreparerTitle = objSettingData.PreparerPrintTitle
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo
                strPreparerLastName = objSettingData.PreparerPrintName
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst
                strPreparerCity = objSettingData.PreparerCity
                strPrepareState = objSettingData.PreparerState
                strPreparerSuite = objSettingData.PreparerZipCode
            Case "2"
                strImagePath1 = objSettingData.PreparerSignature2
                strPreparerTitle = objSettingData.PreparerPrintTitle2
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo2
                strPreparerLastName = objSettingData.PreparerPrintName2
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst2
                strPreparerCity = objSettingData.PreparerCity2
                strPrepareState = objSettingData.PreparerState2
                strPreparerSuite = objSettingData.PreparerZipCode2
            Case "3"
                strImagePath1 = objSettingData.PreparerSignature3
                strPreparerTitle = objSettingData.PreparerPrintTitle3
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo3
                strPreparerLastName = objSettingData.PreparerPrintName3
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst3
                strPreparerCity = objSettingData.PreparerCity3
                strPrepareState = objSettingData.PreparerState3
                strPreparerSuite = objSettingData.PreparerZipCode3
            Case "4"
                strImagePath1 = objSettingData.PreparerSignature4
                strPreparerTitle = objSettingData.PreparerPrintTitle4
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo4
                strPreparerLastName = objSettingData.PreparerPrintName4
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst4
                strPreparerCity = objSettingData.PreparerCity4
                strPrepareState = objSettingData.PreparerState4
                strPreparerSuite = objSettingData.PreparerZipCode4
            Case "5"
                strImagePath1 = objSettingData.PreparerSignature5
                strPreparerTitle = objSettingData.PreparerPrintTitle5
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo5
                strPreparerLastName = objSettingData.PreparerPrintName5
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst5
                strPreparerCity = objSettingData.PreparerCity5
                strPrepareState = objSettingData.PreparerState5
                strPreparerSuite = objSettingData.PreparerZipCode5
            Case "6"
                strImagePath1 = objSettingData.PreparerSignature6
                strPreparerTitle = objSettingData.PreparerPrintTitle6
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo6
                strPreparerLastName = objSettingData.PreparerPrintName6
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst6
                strPreparerCity = objSettingData.PreparerCity6
                strPrepareState = objSettingData.PreparerState6
                strPreparerSuite = objSettingData.PreparerZipCode6
            Case "7"
                strImagePath1 = objSettingData.PreparerSignature7
                strPreparerTitle = objSettingData.PreparerPrintTitle7
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo7
                strPreparerLastName = objSettingData.PreparerPrintName7
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst7
                strPreparerCity = objSettingData.PreparerCity7
                strPrepareState = objSettingData.PreparerState7
                strPreparerSuite = objSettingData.PreparerZipCode7
            Case "8"
                strImagePath1 = objSettingData.PreparerSignature8
                strPreparerTitle = objSettingData.PreparerPrintTitle8
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo8
                strPreparerLastName = objSettingData.PreparerPrintName8
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst8
                strPreparerCity = objSettingData.PreparerCity8
                strPrepareState = objSettingData.PreparerState8
                strPreparerSuite = objSettingData.PreparerZipCode8
            Case "9"
                strImagePath1 = objSettingData.PreparerSignature9
                strPreparerTitle = objSettingData.PreparerPrintTitle9
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo9
                strPreparerLastName = objSettingData.PreparerPrintName9
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst9
                strPreparerCity = objSettingData.PreparerCity9
                strPrepareState = objSettingData.PreparerState9
                strPreparerSuite = objSettingData.PreparerZipCode9
            Case "10"
                strImagePath1 = objSettingData.PreparerSignature10
                strPreparerTitle = objSettingData.PreparerPrintTitle10
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo10
                strPreparerLastName = objSettingData.PreparerPrintName10
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst10
                strPreparerCity = objSettingData.PreparerCity10
                strPrepareState = objSettingData.PreparerState10
                strPreparerSuite = objSettingData.PreparerZipCode10
            Case "11"
                strImagePath1 = objSettingData.PreparerSignature11
                strPreparerTitle = objSettingData.PreparerPrintTitle11
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo11
                strPreparerLastName = objSettingData.PreparerPrintName11
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst11
                strPreparerCity = objSettingData.PreparerCity11
                strPrepareState = objSettingData.PreparerState11
                strPreparerSuite = objSettingData.PreparerZipCode11
            Case "12"
                strImagePath1 = objSettingData.PreparerSignature12
                strPreparerTitle = objSettingData.PreparerPrintTitle12
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo12
                strPreparerLastName = objSettingData.PreparerPrintName12
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst12
                strPreparerCity = objSettingData.PreparerCity12
                strPrepareState = objSettingData.PreparerState12
                strPreparerSuite = objSettingData.PreparerZipCode12
            Case "13"
                strImagePath1 = objSettingData.PreparerSignature13
                strPreparerTitle = objSettingData.PreparerPrintTitle13
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo13
                strPreparerLastName = objSettingData.PreparerPrintName13
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst13
                strPreparerCity = objSettingData.PreparerCity13
                strPrepareState = objSettingData.PreparerState13
                strPreparerSuite = objSettingData.PreparerZipCode13
            Case "14"
                strImagePath1 = objSettingData.PreparerSignature14
                strPreparerTitle = objSettingData.PreparerPrintTitle14
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo14
                strPreparerLastName = objSettingData.PreparerPrintName14
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst14
                strPreparerCity = objSettingData.PreparerCity14
                strPrepareState = objSettingData.PreparerState14
                strPreparerSuite = objSettingData.PreparerZipCode14
            Case "15"
                strImagePath1 = objSettingData.PreparerSignature15
                strPreparerTitle = objSettingData.PreparerPrintTitle15
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo15
                strPreparerLastName = objSettingData.PreparerPrintName15
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst15
                strPreparerCity = objSettingData.PreparerCity15
                strPrepareState = objSettingData.PreparerState15
                strPreparerSuite = objSettingData.PreparerZipCode15
            ' This branch reads the same settings as Case "1", so an unmatched selection behaves
            ' like the first preparer.
            Case Else
                strImagePath1 = objSettingData.PreparerSignature
                strPreparerTitle = objSettingData.PreparerPrintTitle
                strPreparerStreet = objSettingData.PreparerStreetNameAndNo
                strPreparerLastName = objSettingData.PreparerPrintName
                strPreparerFirstName = objSettingData.PreparerPrintNameFirst
                strPreparerCity = objSettingData.PreparerCity
                strPrepareState = objSettingData.PreparerState
                strPreparerSuite = objSettingData.PreparerZipCode
        End Select

        ' Neither record is checked before use. datEmployee supplies the employee signature, the
        ' hire and creation dates and the employee number used further down.
        datFormI9 = objFormI9.getDatByID(strID)
        datEmployee = objEmployee.getDatByID(strID)

        ' Settings store image paths relative to the application folder. Each combined path is
        ' used later only if File.Exists finds it; otherwise the template's placeholder button for
        ' that image stays as it is.
        strImagePath1 = pdfFileName & "\" & strImagePath1

        strImagePath2 = pdfFileName & "\" & objSettingData.EmployerSignature
        strEmployerSign = pdfFileName & "\" & datEmployee.EmployeeSignature

        'section 1
        'edit "N/A" yang ada di sectin 1 if no
        Dim strNa As String = "N/A"
        ' strNa is the placeholder for empty optional Section 1 fields. The setting turns it into
        ' a blank. It applies to middle name, other last name, apartment, email, phone, the alien
        ' expiration date and the unselected alien/I-94/passport fields.
        If objSettingParameterData.bolNotUseNAForSection1 = True Then
            strNa = ""
        End If


        ' Last and first name, street, city, state and zip are written exactly as stored, with no
        ' trimming or placeholder.
        pdfFormFields.SetField("txtLastName", datFormI9.LastName)
        pdfFormFields.SetField("txtFirstName", datFormI9.FirstName)

        ' A value that trims to empty gets the placeholder; anything else is written trimmed. For
        ' example, "  B " prints "B" and "   " prints "N/A" unless the setting blanks it.
        pdfFormFields.SetField("txtMiddleName", IIf(datFormI9.MiddleName.Trim = String.Empty, strNa, datFormI9.MiddleName.Trim))
        pdfFormFields.SetField("txtOtherLastName", IIf(datFormI9.MaidenName.Trim = String.Empty, strNa, datFormI9.MaidenName.Trim))
        pdfFormFields.SetField("txtAddress", datFormI9.Address)
        pdfFormFields.SetField("txtAptNo", IIf(datFormI9.S1AptNo.Trim = String.Empty, strNa, datFormI9.S1AptNo.Trim))
        pdfFormFields.SetField("txtCity", datFormI9.City)
        pdfFormFields.SetField("txtState", datFormI9.State)
        pdfFormFields.SetField("txtZipCode", datFormI9.PostalCode)
        ' 01/01/1900 is the stored "no date" value throughout this method. For the birth date it
        ' always prints blank, independent of the N/A setting.
        pdfFormFields.SetField("txtBirthday", IIf(datFormI9.dtmBOD.ToString("MM/dd/yyyy") = "01/01/1900", "", datFormI9.dtmBOD.ToString("MM/dd/yyyy")))

        'format ssn : --
        Dim strSSN As String = datFormI9.SocialSecurityNo.Replace("-", "").Trim
        ' "N/A" is the default and stays when the cleaned number is empty or shorter than five
        ' characters.
        Dim strFinalSSN As String = "N/A"

        ' Stored dashes are removed before the split, so "123456789" and "123-45-6789" both
        ' become "123-45-6789"; a value shorter than five characters is not split. An empty value
        ' prints "N/A" regardless of the Section 1 N/A setting.
        If strSSN <> String.Empty AndAlso strSSN.Length >= 5 Then
            ' For "123456789" the parts are Substring(0,3) = "123", Substring(3,2) = "45" and
            ' Substring(5) = "6789". A five-character value such as "12345" prints "123-45-" with
            ' an empty last group.
            strFinalSSN = String.Format("{0}-{1}-{2}",
                                (strSSN.Substring(0, 3)),
                                (strSSN.Substring(3, 2)),
                                (strSSN.Substring(5)))
        End If

        pdfFormFields.SetField("txtSocialSecurityNo", strFinalSSN)
        pdfFormFields.SetField("txtEmailAddress", IIf(datFormI9.Email.Trim = String.Empty, strNa, datFormI9.Email.Trim))
        pdfFormFields.SetField("txtTelephoneNo", IIf(datFormI9.PhoneNo.Trim = String.Empty, strNa, datFormI9.PhoneNo.Trim))

        ' Status "1" to "4" sets the citizenship checkbox to the matching export state chk1 to
        ' chk4, and these states must exist in the template. Any other status leaves the checkbox
        ' as the template has it.
        If datFormI9.ImigrationStatus = "1" Then 'US ciT
            pdfFormFields.SetField("chkCitizen", "chk1")
        ElseIf datFormI9.ImigrationStatus = "2" Then 'Non cit US national
            pdfFormFields.SetField("chkCitizen", "chk2")
        ElseIf datFormI9.ImigrationStatus = "3" Then 'Lawful Perm Res
            pdfFormFields.SetField("chkCitizen", "chk3")
        ElseIf datFormI9.ImigrationStatus = "4" Then
            pdfFormFields.SetField("chkCitizen", "chk4")
        End If

        ' This placeholder fills the alien number field whenever the status is not "3". It has its
        ' own blank setting, separate from strNa.
        Dim strNA1Section1 As String = "N/A"
        If objSettingParameterData.bolBlankOnSection1No3 = True Then
            strNA1Section1 = ""
        End If

        ' Only status "3" prints the stored alien number, trimmed. Every other status gets
        ' strNA1Section1.
        pdfFormFields.SetField("txtAlienNo", IIf(datFormI9.ImigrationStatus.Trim = "3", datFormI9.S1AlienNo.Trim, strNA1Section1))
        ' The expiration date prints only for status "4". The sentinel test formats day first,
        ' which still matches because day and month are both 01, while a real date prints month
        ' first.
        pdfFormFields.SetField("txtAlienExpirationDate", IIf(datFormI9.ImigrationStatus.Trim = "4", IIf(datFormI9.S1dtmAlienExpDate.ToString("dd/MM/yyyy") = "01/01/1900", strNa, datFormI9.S1dtmAlienExpDate.ToString("MM/dd/yyyy")), strNa))

        ' With the blank setting on, both fields are emptied regardless of data. Otherwise
        ' chkAlienAuthorizedToWork "1" shows the alien number in the second field, "2" shows the
        ' I-94 number, and the unused one gets strNa.
        If objSettingParameterData.bolBlankOnSection1No1No2 = True Then
            pdfFormFields.SetField("txtAlienNo2", "")
            pdfFormFields.SetField("txtI94AdmissionNo", "")
        Else
            pdfFormFields.SetField("txtAlienNo2", IIf(datFormI9.chkAlienAuthorizedToWork = "1", datFormI9.S1AlienNo, strNa))
            pdfFormFields.SetField("txtI94AdmissionNo", IIf(datFormI9.chkAlienAuthorizedToWork = "2", datFormI9.S1I94AdmissionNumber, strNa))
        End If



        ' Passport number and issuing country only print for authorization "2". With bolUseFarm
        ' set they are blank even then, while other authorization values still receive strNa.
        If objSettingParameterData.bolUseFarm = False Then
            pdfFormFields.SetField("txtForeignPassportNo", IIf(datFormI9.chkAlienAuthorizedToWork = "2", datFormI9.S1ForeignPassportNo, strNa))
            pdfFormFields.SetField("txtCountryIssuance", IIf(datFormI9.chkAlienAuthorizedToWork = "2", datFormI9.S1CountryOfIssuance, strNa))
        Else
            pdfFormFields.SetField("txtForeignPassportNo", IIf(datFormI9.chkAlienAuthorizedToWork = "2", "", strNa))
            pdfFormFields.SetField("txtCountryIssuance", IIf(datFormI9.chkAlienAuthorizedToWork = "2", "", strNa))
        End If


        ' The hire date is kept as text. When it is empty, the record's creation date, formatted
        ' month first, is the fallback.
        Dim strDateCreated As String = String.Empty
        If datEmployee.DateHire = "" Then
            strDateCreated = datEmployee.dtmCreatedDate.ToString("MM/dd/yyyy")
        Else
            strDateCreated = datEmployee.DateHire
        End If

        ' The combo choice decides the printed date. Any text other than the two listed gives
        ' today's date. "Date Hire" converts DateHire from text, so a non-empty DateHire must hold
        ' a parseable date; an empty one keeps the creation date set above.
        If cmbDate.Text = "Creation Date" Then
            strDateCreated = datEmployee.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf cmbDate.Text = "Date Hire" Then
            strDateCreated = If(datEmployee.DateHire = "", strDateCreated, Convert.ToDateTime(datEmployee.DateHire).ToString("MM/dd/yyyy"))
        Else
            strDateCreated = Date.Today.Date.ToString("MM/dd/yyyy")
        End If

        ' txtCreatedDate is blank if the chosen date formats to the 01/01/1900 sentinel.
        pdfFormFields.SetField("txtCreatedDate", IIf(strDateCreated = "01/01/1900", "", strDateCreated))
        ' Here the first-day date is compared as a Date against the sentinel rather than as text,
        ' and the sentinel prints blank.
        pdfFormFields.SetField("txtFirstDate", IIf(datFormI9.S2dtmCertificationBeganEmploymentDate = CDate("01/01/1900"), "", datFormI9.S2dtmCertificationBeganEmploymentDate.ToString("MM/dd/yyyy")))

        ' The translator checkbox selects the "chk2" state of the preparer checkbox; otherwise
        ' "chk1" is set. Both states must exist in the template.
        If chkUseTranslator.Checked = True Then
            pdfFormFields.SetField("chkPreparer", "chk2")
        Else
            pdfFormFields.SetField("chkPreparer", "chk1")
        End If


        ' The preparer name and address are written as read from the profile, with no placeholder
        ' when empty.
        pdfFormFields.SetField("txtPreparerLastName", strPreparerLastName)
        pdfFormFields.SetField("txtPreparerFirstName", strPreparerFirstName)
        pdfFormFields.SetField("txtPreparerAddress", strPreparerStreet)
        pdfFormFields.SetField("txtPreparerCity", strPreparerCity)
        pdfFormFields.SetField("txtPreparerState", strPrepareState)
        pdfFormFields.SetField("txtPreparerZipCode", strPreparerSuite)

        ' The raw status code is also written as text into its own field.
        pdfFormFields.SetField("txtImmigrationStatus", datFormI9.ImigrationStatus)
        'list a and b and c
        'edit N/A yang ada di list a and b and c, if no

        Dim str3NACheckList As String = "N/A"
        ' str3NACheckList is the placeholder for every empty Section 2 document field. It is
        ' independent of the Section 1 and Section 3 settings.
        If objSettingParameterData.bolNotUseNAForSection2 = True Then
            str3NACheckList = ""
        End If

        ' Three List A documents, one List B and one List C are filled. Text is trimmed, empty
        ' text gets the placeholder, and dates equal to the sentinel also get the placeholder
        ' instead of printing.
        pdfFormFields.SetField("txtListADocumentTitle", IIf(datFormI9.S2ListADocTitle.Trim = String.Empty, str3NACheckList, datFormI9.S2ListADocTitle.Trim))
        pdfFormFields.SetField("txtListAIssuingAuthority", IIf(datFormI9.S2ListAIssuingAuthority.Trim = String.Empty, str3NACheckList, datFormI9.S2ListAIssuingAuthority.Trim))
        pdfFormFields.SetField("txtListADocumentNo", IIf(datFormI9.S2ListADocNo1.Trim = String.Empty, str3NACheckList, datFormI9.S2ListADocNo1.Trim))
        pdfFormFields.SetField("txtListAExpirationDate", IIf(datFormI9.S2ListADocExpirationDate1.ToString("MM/dd/yyyy") = "01/01/1900", str3NACheckList, datFormI9.S2ListADocExpirationDate1.ToString("MM/dd/yyyy")))

        pdfFormFields.SetField("txtListADocumentTitle2", IIf(datFormI9.S2ListADocTitle2.Trim = String.Empty, str3NACheckList, datFormI9.S2ListADocTitle2.Trim))
        pdfFormFields.SetField("txtListAIssuingAuthority2", IIf(datFormI9.S2ListAIssuingAuthority2.Trim = String.Empty, str3NACheckList, datFormI9.S2ListAIssuingAuthority2.Trim))
        pdfFormFields.SetField("txtListADocumentNo2", IIf(datFormI9.S2ListADocNo2.Trim = String.Empty, str3NACheckList, datFormI9.S2ListADocNo2.Trim))
        pdfFormFields.SetField("txtListAExpirationDate2", IIf(datFormI9.S2ListADocExpirationDate2.ToString("MM/dd/yyyy") = "01/01/1900", str3NACheckList, datFormI9.S2ListADocExpirationDate2.ToString("MM/dd/yyyy")))

        pdfFormFields.SetField("txtListADocumentTitle3", IIf(datFormI9.S2ListADocTitle3.Trim = String.Empty, str3NACheckList, datFormI9.S2ListADocTitle3.Trim))
        pdfFormFields.SetField("txtListAIssuingAuthority3", IIf(datFormI9.S2ListAIssuingAuthority3.Trim = String.Empty, str3NACheckList, datFormI9.S2ListAIssuingAuthority3.Trim))
        pdfFormFields.SetField("txtListADocumentNo3", IIf(datFormI9.S2ListADocNo3.Trim = String.Empty, str3NACheckList, datFormI9.S2ListADocNo3.Trim))
        pdfFormFields.SetField("txtListAExpirationDate3", IIf(datFormI9.S2ListADocExpirationDate3.ToString("MM/dd/yyyy") = "01/01/1900", str3NACheckList, datFormI9.S2ListADocExpirationDate3.ToString("MM/dd/yyyy")))

        pdfFormFields.SetField("txtListBDocumentTitle", IIf(datFormI9.S2ListBDocTitle.Trim = String.Empty, str3NACheckList, datFormI9.S2ListBDocTitle.Trim))
        pdfFormFields.SetField("txtListBIssuingAuthority", IIf(datFormI9.S2ListBIssuingAuthority.Trim = String.Empty, str3NACheckList, datFormI9.S2ListBIssuingAuthority.Trim))
        pdfFormFields.SetField("txtListBDocumentNo", IIf(datFormI9.S2ListBDocNo.Trim = String.Empty, str3NACheckList, datFormI9.S2ListBDocNo.Trim))
        pdfFormFields.SetField("txtListBExpirationDate", IIf(datFormI9.S2ListBDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", str3NACheckList, datFormI9.S2ListBDocExpirationDate.ToString("MM/dd/yyyy")))

        pdfFormFields.SetField("txtListCDocumentTitle", IIf(datFormI9.S2ListCDocTitle.Trim = String.Empty, str3NACheckList, datFormI9.S2ListCDocTitle.Trim))
        pdfFormFields.SetField("txtListCIssuingAuthority", IIf(datFormI9.S2ListCIssuingAuthority.Trim = String.Empty, str3NACheckList, datFormI9.S2ListCIssuingAuthority.Trim))
        pdfFormFields.SetField("txtListCExpirationDate", IIf(datFormI9.S2ListCDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", str3NACheckList, datFormI9.S2ListCDocExpirationDate.ToString("MM/dd/yyyy")))


        ' If any of the three List A titles is filled, the List C document number is forced to the
        ' placeholder even when one is stored. The other List C fields still print as stored.
        If datFormI9.S2ListADocTitle.Trim <> String.Empty Or datFormI9.S2ListADocTitle2.Trim <> String.Empty Or datFormI9.S2ListADocTitle3.Trim <> String.Empty Then
            pdfFormFields.SetField("txtListCDocumentNo", str3NACheckList)
        Else
            pdfFormFields.SetField("txtListCDocumentNo", IIf(datFormI9.S2ListCDocNo.Trim = String.Empty, str3NACheckList, datFormI9.S2ListCDocNo.Trim))
        End If


        ' The employer name defaults to the settings values. With chkPreparer checked, the
        ' selected preparer's title and names replace them. Otherwise each non-empty
        ' strCompanyEmployer value overrides only its own part; for example, a company first name
        ' alone changes the first name and keeps the title and last name from settings.
        Dim strEmpTitle As String = objSettingData.EmployerPrintTitle
        Dim strEmpfirstName As String = objSettingData.EmployerPrintNameFirst
        Dim strEmpLastName As String = objSettingData.EmployerPrintName

        If chkPreparer.Checked = True Then
            strEmpTitle = strPreparerTitle
            strEmpfirstName = strPreparerFirstName
            strEmpLastName = strPreparerLastName
        Else
            If strCompanyEmployerPrintTitle <> String.Empty Then strEmpTitle = strCompanyEmployerPrintTitle
            If strCompanyEmployerFirstName <> String.Empty Then strEmpfirstName = strCompanyEmployerFirstName
            If strCompanyEmployerLastName <> String.Empty Then strEmpLastName = strCompanyEmployerLastName
        End If

        pdfFormFields.SetField("txtEmployerPrintTitle", strEmpTitle)
        pdfFormFields.SetField("txtEmployerLastName", strEmpLastName)
        pdfFormFields.SetField("txtEmployerFirstName", strEmpfirstName)

        ' Business name and address follow the same per-field override, applied whether or not
        ' chkPreparer is checked.
        Dim strComName As String = objSettingData.EmployerBusinessOrganizationName
        If strCompanyEmployerName <> String.Empty Then strComName = strCompanyEmployerName
        Dim strComAddress As String = objSettingData.EmployerStreetNameAndNo
        If strCompanyEmployerAddress <> String.Empty Then strComAddress = strCompanyEmployerAddress
        Dim strComCity As String = objSettingData.EmployerCity
        If strCompanyEmployerCity <> String.Empty Then strComCity = strCompanyEmployerCity
        Dim strComState As String = objSettingData.EmployerState
        If strCompanyEmployerState <> String.Empty Then strComState = strCompanyEmployerState
        Dim strComZipCode As String = objSettingData.EmployerZipCode
        If strCompanyEmployerZipCode <> String.Empty Then strComZipCode = strCompanyEmployerZipCode

        pdfFormFields.SetField("txtEmployerBusinessName", strComName)
        pdfFormFields.SetField("txtEmployerAddress", strComAddress)
        pdfFormFields.SetField("txtEmployerCity", strComCity)
        pdfFormFields.SetField("txtEmployerState", strComState)
        pdfFormFields.SetField("txtEmployerZipCode", strComZipCode)

        ' A non-empty company signature replaces the settings employer signature, resolved against
        ' the application folder. strImagePath2 feeds both the employer signature box and the
        ' Section 3 end signature.
        If strCompanyEmployerSignature <> String.Empty Then strImagePath2 = pdfFileName & "\" & strCompanyEmployerSignature

        'section 3 eidt N/A if no
        Dim strNA3 As String = "N/A"
        ' bolUseBlankForSection3 makes the Section 3 placeholders blank here. It also clears the
        ' end-of-form fields near the bottom of the method.
        If objSettingParameterData.bolUseBlankForSection3 = True Then
            strNA3 = ""
        End If

        ' Each rehire field prints trimmed stored text or a formatted date. Empty text or the
        ' sentinel date prints strNA3.
        pdfFormFields.SetField("txtNewLastName", IIf(datFormI9.S3NewName.Trim = String.Empty, strNA3, datFormI9.S3NewName.Trim))
        pdfFormFields.SetField("txtNewFirstName", IIf(datFormI9.S3NewNameFirst.Trim = String.Empty, strNA3, datFormI9.S3NewNameFirst.Trim))
        pdfFormFields.SetField("txtNewMiddleName", IIf(datFormI9.S3NewNameMiddle.Trim = String.Empty, strNA3, datFormI9.S3NewNameMiddle.Trim))
        pdfFormFields.SetField("txtDateOfRehire", IIf(datFormI9.S3dtmDateOfRehire.ToString("MM/dd/yyyy") = "01/01/1900", strNA3, datFormI9.S3dtmDateOfRehire.ToString("MM/dd/yyyy")))
        pdfFormFields.SetField("txtNewDocumentTitle", IIf(datFormI9.S3DocTitle.Trim = String.Empty, strNA3, datFormI9.S3DocTitle.Trim))
        pdfFormFields.SetField("txtNewDocumentNo", IIf(datFormI9.S3DocNo.Trim = String.Empty, strNA3, datFormI9.S3DocNo.Trim))
        pdfFormFields.SetField("txtNewExpirationDate", IIf(datFormI9.S3dtmExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", strNA3, datFormI9.S3dtmExpirationDate.ToString("MM/dd/yyyy")))

        ' The end line always uses the settings employer name as "last, first", ignoring the
        ' company and preparer overrides. It reuses the same date chosen for txtCreatedDate.
        If chkEmptyLastLine.Checked = False Then
            pdfFormFields.SetField("txtEmployerNameEnd", objSettingData.EmployerPrintName & ", " & objSettingData.EmployerPrintNameFirst)
            pdfFormFields.SetField("txtDateEnd", IIf(strDateCreated = "01/01/1900", "", strDateCreated))

        End If

        ' This runs after txtCreatedDate was set, so clearing it wins. txtDateEnd keeps its date.
        If chkRemoveI9Dates.Checked = True Then
            pdfFormFields.SetField("txtCreatedDate", "")
        End If

        If objSettingParameterData.bolEmployeeNoOnForms = True Then
            Dim strEmployeeNoBottom As String = "Emp # : " & datEmployee.EmployeeNo
            pdfFormFields.SetField("txtEmployeeNoBottom", strEmployeeNoBottom)
        End If


        ' Every image uses the same replacement steps. The named button must exist in the
        ' template. GetFieldPositions gives page, left, bottom, right and top for the first
        ' widget. A new read-only, icon-only button with the "_new" name is made at that
        ' rectangle, with the image stretched to fill it and the old button's rotation kept. The
        ' old field is removed before the new annotation is added to the same page.
        If System.IO.File.Exists(strEmployerSign) Then
            '------------------------------------------------------------------------
            Dim nameImage As String = "imgEmployeeSignature"
            Dim nameImage_new As String = "imgEmployeeSignature_new"
            Dim valueField As String = pdfFormFields.GetField(nameImage)
            If IsNothing(valueField) = False And valueField <> "Nothing" Then
                Dim pb As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage)
                Dim position As Single() = stamper.AcroFields.GetFieldPositions(nameImage)
                Dim newPb As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(position(1), position(2), position(3), position(4)), nameImage_new)
                newPb.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                Dim img As Image = Image.GetInstance(strEmployerSign)
                newPb.Image = img
                newPb.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newPb.ProportionalIcon = False
                newPb.Options = BaseField.READ_ONLY
                newPb.Rotation = pb.Rotation
                stamper.AcroFields.RemoveField(nameImage)
                stamper.AddAnnotation(newPb.Field, CInt(position(0)))
            End If
        End If

        ' The selected preparer's signature goes into the preparer box only if its image file
        ' exists.
        If System.IO.File.Exists(strImagePath1) Then
            '------------------------------------------------------------------------
            Dim nameImage As String = "imgPreparerSignature"
            Dim nameImage_new As String = "imgPreparerSignature_new"
            Dim valueField As String = pdfFormFields.GetField(nameImage)
            If IsNothing(valueField) = False And valueField <> "Nothing" Then
                Dim pb As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage)
                Dim position As Single() = stamper.AcroFields.GetFieldPositions(nameImage)
                Dim newPb As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(position(1), position(2), position(3), position(4)), nameImage_new)
                newPb.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                Dim img As Image = Image.GetInstance(strImagePath1)
                newPb.Image = img
                newPb.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newPb.ProportionalIcon = False
                newPb.Options = BaseField.READ_ONLY
                newPb.Rotation = pb.Rotation
                stamper.AcroFields.RemoveField(nameImage)
                stamper.AddAnnotation(newPb.Field, CInt(position(0)))
            End If
        End If

        ' With chkPreparer checked, the preparer signs as employer, so the preparer image fills
        ' the employer box. Otherwise the employer or company signature in strImagePath2 is used.
        If chkPreparer.Checked = True Then 'mean image preparer same with employer
            If System.IO.File.Exists(strImagePath1) Then
                '------------------------------------------------------------------------
                Dim nameImage As String = "imgEmployerSignature"
                Dim nameImage_new As String = "imgEmployerSignature_new"
                Dim valueField As String = pdfFormFields.GetField(nameImage)
                If IsNothing(valueField) = False And valueField <> "Nothing" Then
                    Dim pb As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage)
                    Dim position As Single() = stamper.AcroFields.GetFieldPositions(nameImage)
                    Dim newPb As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(position(1), position(2), position(3), position(4)), nameImage_new)
                    newPb.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    Dim img As Image = Image.GetInstance(strImagePath1)
                    newPb.Image = img
                    newPb.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    newPb.ProportionalIcon = False
                    newPb.Options = BaseField.READ_ONLY
                    newPb.Rotation = pb.Rotation
                    stamper.AcroFields.RemoveField(nameImage)
                    stamper.AddAnnotation(newPb.Field, CInt(position(0)))
                End If
            End If
        Else
            If System.IO.File.Exists(strImagePath2) Then
                '------------------------------------------------------------------------
                Dim nameImage As String = "imgEmployerSignature"
                Dim nameImage_new As String = "imgEmployerSignature_new"
                Dim valueField As String = pdfFormFields.GetField(nameImage)
                If IsNothing(valueField) = False And valueField <> "Nothing" Then
                    Dim pb As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage)
                    Dim position As Single() = stamper.AcroFields.GetFieldPositions(nameImage)
                    Dim newPb As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(position(1), position(2), position(3), position(4)), nameImage_new)
                    newPb.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    Dim img As Image = Image.GetInstance(strImagePath2)
                    newPb.Image = img
                    newPb.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    newPb.ProportionalIcon = False
                    newPb.Options = BaseField.READ_ONLY
                    newPb.Rotation = pb.Rotation
                    stamper.AcroFields.RemoveField(nameImage)
                    stamper.AddAnnotation(newPb.Field, CInt(position(0)))
                End If
            End If
        End If

        ' The end signature is placed only when the last line is kept and bolNaForSection3 is off.
        If chkEmptyLastLine.Checked = False Then
            If objSettingParameterData.bolNaForSection3 = False Then
                If System.IO.File.Exists(strImagePath2) Then
                    '------------------------------------------------------------------------
                    Dim nameImage As String = "imgEmployerSignatureEnd"
                    Dim nameImage_new As String = "imgEmployerSignatureEnd_new"
                    Dim valueField As String = pdfFormFields.GetField(nameImage)
                    If IsNothing(valueField) = False And valueField <> "Nothing" Then
                        Dim pb As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage)
                        Dim position As Single() = stamper.AcroFields.GetFieldPositions(nameImage)
                        Dim newPb As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(position(1), position(2), position(3), position(4)), nameImage_new)
                        newPb.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                        Dim img As Image = Image.GetInstance(strImagePath2)
                        newPb.Image = img
                        newPb.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                        newPb.ProportionalIcon = False
                        newPb.Options = BaseField.READ_ONLY
                        newPb.Rotation = pb.Rotation
                        stamper.AcroFields.RemoveField(nameImage)
                        stamper.AddAnnotation(newPb.Field, CInt(position(0)))
                    End If
                End If
            End If

        Else
            ' With the last line emptied, the end signature button is removed outright, so neither
            ' an image nor the empty button appears.
            Dim nameImage_clear As String = "imgEmployerSignatureEnd"
            Dim valueField_clear As String = pdfFormFields.GetField(nameImage_clear)
            If IsNothing(valueField_clear) = False And valueField_clear <> "Nothing" Then
                Dim pb_clear As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage_clear)
                Dim position_clear As Single() = stamper.AcroFields.GetFieldPositions(nameImage_clear)
                stamper.AcroFields.RemoveField(nameImage_clear)

            End If

        End If

        ' The first barcode image is generated in memory from the record ID and preparer
        ' selection, so no file check applies. It is placed with the same button replacement as
        ' the signatures.
        If 1 = 1 Then
            '-------------------------------barcode 1
            Dim nameImage As String = "imgBarcode1"
            Dim nameImage_new As String = "imgBarcode1_new"
            Dim valueField As String = pdfFormFields.GetField(nameImage)
            If IsNothing(valueField) = False And valueField <> "Nothing" Then
                Dim pb As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage)
                Dim position As Single() = stamper.AcroFields.GetFieldPositions(nameImage)
                Dim newPb As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(position(1), position(2), position(3), position(4)), nameImage_new)
                newPb.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                Dim img As Image = frmFormI9New.getBarcode2D_Page1(strID, cmbPreparer.SelectedValue)
                newPb.Image = img

                newPb.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newPb.ProportionalIcon = False
                newPb.Options = BaseField.READ_ONLY
                newPb.Rotation = pb.Rotation
                stamper.AcroFields.RemoveField(nameImage)
                stamper.AddAnnotation(newPb.Field, CInt(position(0)))
            End If
        End If


        ' The second barcode uses the same ID and preparer value with the page-two generator.
        If 1 = 1 Then
            '-------------------------------barcode 2
            Dim nameImage As String = "imgBarcode2"
            Dim nameImage_new As String = "imgBarcode2_new"
            Dim valueField As String = pdfFormFields.GetField(nameImage)
            If IsNothing(valueField) = False And valueField <> "Nothing" Then
                Dim pb As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage)
                Dim position As Single() = stamper.AcroFields.GetFieldPositions(nameImage)
                Dim newPb As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(position(1), position(2), position(3), position(4)), nameImage_new)
                newPb.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                Dim img As Image = frmFormI9New.getBarcode2D_Page2(strID, cmbPreparer.SelectedValue)
                newPb.Image = img

                newPb.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newPb.ProportionalIcon = False
                newPb.Options = BaseField.READ_ONLY
                newPb.Rotation = pb.Rotation
                stamper.AcroFields.RemoveField(nameImage)
                stamper.AddAnnotation(newPb.Field, CInt(position(0)))
            End If
        End If

        ' This runs after the end fields and signature were set, so "N/A" overrides them. The
        ' original end signature button is removed. The "_new" name is removed only if a field by
        ' that name exists; when this flag is on, the replacement step above was skipped.
        If objSettingParameterData.bolNaForSection3 = True Then
            pdfFormFields.SetField("txtEmployerNameEnd", "N/A")
            pdfFormFields.SetField("txtDateEnd", "N/A")
            pdfFormFields.SetField("txtSection3NA", "N/A")

            Dim nameImage_clear As String = "imgEmployerSignatureEnd"
            Dim valueField_clear As String = pdfFormFields.GetField(nameImage_clear)
            If IsNothing(valueField_clear) = False And valueField_clear <> "Nothing" Then
                Dim pb_clear As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage_clear)
                Dim position_clear As Single() = stamper.AcroFields.GetFieldPositions(nameImage_clear)
                stamper.AcroFields.RemoveField(nameImage_clear)

            End If

            nameImage_clear = "imgEmployerSignatureEnd_new"
            valueField_clear = pdfFormFields.GetField(nameImage_clear)
            If IsNothing(valueField_clear) = False And valueField_clear <> "Nothing" Then
                Dim pb_clear As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage_clear)
                Dim position_clear As Single() = stamper.AcroFields.GetFieldPositions(nameImage_clear)
                stamper.AcroFields.RemoveField(nameImage_clear)

            End If
        End If

        ' This runs after the N/A step, so when both settings are on, the end fields end up blank.
        ' Both signature button names are removed again, each only if present.
        If objSettingParameterData.bolUseBlankForSection3 = True Then
            pdfFormFields.SetField("txtEmployerNameEnd", "")
            pdfFormFields.SetField("txtDateEnd", "")
            pdfFormFields.SetField("txtSection3NA", "")

            Dim nameImage_clear As String = "imgEmployerSignatureEnd"
            Dim valueField_clear As String = pdfFormFields.GetField(nameImage_clear)
            If IsNothing(valueField_clear) = False And valueField_clear <> "Nothing" Then
                Dim pb_clear As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage_clear)
                Dim position_clear As Single() = stamper.AcroFields.GetFieldPositions(nameImage_clear)
                stamper.AcroFields.RemoveField(nameImage_clear)

            End If

            nameImage_clear = "imgEmployerSignatureEnd_new"
            valueField_clear = pdfFormFields.GetField(nameImage_clear)
            If IsNothing(valueField_clear) = False And valueField_clear <> "Nothing" Then
                Dim pb_clear As PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(nameImage_clear)
                Dim position_clear As Single() = stamper.AcroFields.GetFieldPositions(nameImage_clear)
                stamper.AcroFields.RemoveField(nameImage_clear)

            End If
        End If


        ' Fields stay interactive in the output, so values and images remain editable form fields
        ' rather than flattened page content.
        stamper.FormFlattening = False

        ' Closing the stamper writes the filled form and the incremental update to the file before
        ' the reader is released.
        stamper.Close()
        reader.Close()
        Catch
            ' The stamper is not closed on failure; the stream and reader are closed directly. The
            ' exception is rethrown, so the file is not opened and no audit entry is written.
            If fsOut IsNot Nothing Then fsOut.Close()
            reader.Close()
            Throw
        End Try


        ' The file is launched only when it exists after export. Closing the returned Process
        ' object releases its handle without ending the viewer.
        If bolOpen = True Then
            If System.IO.File.Exists(strFileName) = True Then
                Dim ps As New System.Diagnostics.Process
                ps = WinFunction.OpenFile(strFileName)
                If ps IsNot Nothing Then ps.Close()
            End If
        End If

        ' The audit entry records the employee number from the loaded record and the name passed
        ' in by the caller.
        InsertToAuditTrail("PDF I9", "Export to PDF", "", "", "", datEmployee.EmployeeNo, strName)


    End Sub

#End Region

End Class
