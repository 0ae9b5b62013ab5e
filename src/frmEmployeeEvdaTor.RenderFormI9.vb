' Fills a PDF I-9 template with one employee's stored data, saves it under the I9 export folder,
' opens it and records the export in the audit trail. The method loads the template from the
' application folder and opens a PdfStamper over it. It then sets text and radio fields from
' several sources: the form-I9 record, the employee record, the chosen preparer's settings and
' company-level employer overrides. Signature images and two barcodes replace named image fields
' with read-only icon push buttons at the same place. Setting flags decide whether empty values
' print "N/A" or blank, and the Section 3 flags run last, so they override end-of-form fields set
' earlier.
Imports BadgeEntry.MsEmployees
Imports ExceptionHandler
Imports BadgeEntry.ComponentLibConstant
Imports BadgeEntry.DataAccessManager
Imports BadgeEntry.MsFormI9
Imports MsgBox
Imports Microsoft.Office.Interop
Imports BarcodeLib

Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.IO
Imports System.Drawing.Imaging
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports

Imports System.Reflection.Assembly
Imports EASendMail
Imports System.Drawing.Drawing2D
Imports BadgeEntry.MsCompanies
Imports System.Windows


Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strID selects both the form-I9 and employee records and feeds the barcode builders.
    ''' strEmployeeNo is used only in the output file name. strName is used in the file name and the
    ''' audit entry.
    ''' </summary>
    Private Sub RenderReportI9New(strID As String, strEmployeeNo As String, strName As String)

        ' The export goes to an "I9\" subfolder of strPathPDF, which is created on first use so
        ' the FileStream below can open a file in it.
        Dim strExportFileName As String = strPathPDF & "I9\"

        If System.IO.Directory.Exists(strExportFileName) = False Then
            Call IO.Directory.CreateDirectory(strExportFileName)
        End If

        ' The name joins the employee number, the name and today's date as dd_MM_yyyy. A second
        ' export for the same employee on the same day produces the same name.
        strExportFileName = strExportFileName & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"

        ' A file of that name left from an earlier export the same day is deleted here, so the new
        ' one replaces it.
        If IO.File.Exists(strExportFileName) = True Then
            Call IO.File.Delete(strExportFileName)
        End If

        ' CodeBase is a file URI, so the directory taken from it still carries a "file:" scheme
        ' prefix that the next line strips to leave a plain folder path.
        Dim strApplicationPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        strApplicationPath = strApplicationPath.Replace("file:\", "").Replace("file:", "")
        ' A path with no drive colon and no leading "/" is taken as a network location and given a
        ' leading "\\", so the template and signature paths built from it resolve as UNC paths.
        If strApplicationPath.Contains(":") = False And Not strApplicationPath.StartsWith("/") Then
            strApplicationPath = "\\" & strApplicationPath
        End If

        ' The template must sit beside the executable; every signature image path below is also
        ' built from this same folder.
        Dim strTemplateFile As String = strApplicationPath & "\TemplateI9.pdf"

        ' The reader is closed in the Finally block; the stamper works on this reader's parsed
        ' template.
        Dim reader As PdfReader = New PdfReader(strTemplateFile)
        ' The final True opens the stamper in append mode, so the filled values are written as an
        ' incremental update after the unchanged template bytes. The FileStream belongs to the
        ' stamper and is closed by stamper.Close; when filling fails, Finally closes it.
        Dim fsOutput As FileStream = New FileStream(strExportFileName, FileMode.Create)
        ' From here on, any failure still reaches the Finally block, which closes both the output
        ' stream and the reader.
        Try
        Dim stamper As PdfStamper = New PdfStamper(reader, fsOutput, "\"c, True)
        ' Every SetField below writes into this AcroFields instance; a name missing from the
        ' template is not filled.
        Dim fields As AcroFields = stamper.AcroFields

        Dim strEmployeeSignature As String = String.Empty
        Dim strPreparerSignature As String = String.Empty
        Dim strEmployerSignature As String = String.Empty

        Dim strPreparerPrintTitle As String = String.Empty
        Dim strPreparerStreetNameAndNo As String = String.Empty
        Dim strPreparerPrintName As String = String.Empty
        Dim strPreparerPrintNameFirst As String = String.Empty
        Dim strPreparerCity As String = String.Empty
        Dim strPreparerState As String = String.Empty
        Dim strPreparerZipCode As String = String.Empty

        ' The selected value picks which numbered preparer block of settings supplies signature,
        ' title, names and address.
        Dim strPreparerNo As String = cmbPreparer.SelectedValue

        ' Values "1" to "15" map to the fifteen numbered setting groups. Group "1" reads the
        ' unsuffixed settings, and any other value, including Nothing, falls to Case Else, which
        ' reads that same unsuffixed group.
        Select Case strPreparerNo
            Case "1"
                strPreparerSignature = objSettingData.PreparerSignature
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo
                strPreparerPrintName = objSettingData.PreparerPrintName
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst
                strPreparerCity = objSettingData.PreparerCity
                strPreparerState = objSettingData.PreparerState
                strPreparerZipCode = objSettingData.PreparerZipCode

            Case "2"
                strPreparerSignature = objSettingData.PreparerSignature2
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle2
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo2
                strPreparerPrintName = objSettingData.PreparerPrintName2
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst2
                strPreparerCity = objSettingData.PreparerCity2
                strPreparerState = objSettingData.PreparerState2
                strPreparerZipCode = objSettingData.PreparerZipCode2

            Case "3"
                strPreparerSignature = objSettingData.PreparerSignature3
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle3
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo3
                strPreparerPrintName = objSettingData.PreparerPrintName3
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst3
                strPreparerCity = objSettingData.PreparerCity3
                strPreparerState = objSettingData.PreparerState3
                strPreparerZipCode = objSettingData.PreparerZipCode3

            Case "4"
                strPreparerSignature = objSettingData.PreparerSignature4
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle4
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo4
                strPreparerPrintName = objSettingData.PreparerPrintName4
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst4
                strPreparerCity = objSettingData.PreparerCity4
                strPreparerState = objSettingData.PreparerState4
                strPreparerZipCode = objSettingData.PreparerZipCode4

            Case "5"
                strPreparerSignature = objSettingData.PreparerSignature5
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle5
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo5
                strPreparerPrintName = objSettingData.PreparerPrintName5
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst5
                strPreparerCity = objSettingData.PreparerCity5
                strPreparerState = objSettingData.PreparerState5
                strPreparerZipCode = objSettingData.PreparerZipCode5

            Case "6"
                strPreparerSignature = objSettingData.PreparerSignature6
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle6
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo6
                strPreparerPrintName = objSettingData.PreparerPrintName6
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst6
                strPreparerCity = objSettingData.PreparerCity6
                strPreparerState = objSettingData.PreparerState6
                strPreparerZipCode = objSettingData.PreparerZipCode6

            Case "7"
                strPreparerSignature = objSettingData.PreparerSignature7
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle7
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo7
                strPreparerPrintName = objSettingData.PreparerPrintName7
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst7
                strPreparerCity = objSettingData.PreparerCity7
                strPreparerState = objSettingData.PreparerState7
                strPreparerZipCode = objSettingData.PreparerZipCode7

            Case "8"
                strPreparerSignature = objSettingData.PreparerSignature8
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle8
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo8
                strPreparerPrintName = objSettingData.PreparerPrintName8
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst8
                strPreparerCity = objSettingData.PreparerCity8
                strPreparerState = objSettingData.PreparerState8
                strPreparerZipCode = objSettingData.PreparerZipCode8

            Case "9"
                strPreparerSignature = objSettingData.PreparerSignature9
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle9
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo9
                strPreparerPrintName = objSettingData.PreparerPrintName9
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst9
                strPreparerCity = objSettingData.PreparerCity9
                strPreparerState = objSettingData.PreparerState9
                strPreparerZipCode = objSettingData.PreparerZipCode9

            Case "10"
                strPreparerSignature = objSettingData.PreparerSignature10
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle10
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo10
                strPreparerPrintName = objSettingData.PreparerPrintName10
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst10
                strPreparerCity = objSettingData.PreparerCity10
                strPreparerState = objSettingData.PreparerState10
                strPreparerZipCode = objSettingData.PreparerZipCode10

            Case "11"
                strPreparerSignature = objSettingData.PreparerSignature11
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle11
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo11
                strPreparerPrintName = objSettingData.PreparerPrintName11
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst11
                strPreparerCity = objSettingData.PreparerCity11
                strPreparerState = objSettingData.PreparerState11
                strPreparerZipCode = objSettingData.PreparerZipCode11

            Case "12"
                strPreparerSignature = objSettingData.PreparerSignature12
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle12
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo12
                strPreparerPrintName = objSettingData.PreparerPrintName12
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst12
                strPreparerCity = objSettingData.PreparerCity12
                strPreparerState = objSettingData.PreparerState12
                strPreparerZipCode = objSettingData.PreparerZipCode12

            Case "13"
                strPreparerSignature = objSettingData.PreparerSignature13
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle13
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo13
                strPreparerPrintName = objSettingData.PreparerPrintName13
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst13
                strPreparerCity = objSettingData.PreparerCity13
                strPreparerState = objSettingData.PreparerState13
                strPreparerZipCode = objSettingData.PreparerZipCode13

            Case "14"
                strPreparerSignature = objSettingData.PreparerSignature14
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle14
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo14
                strPreparerPrintName = objSettingData.PreparerPrintName14
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst14
                strPreparerCity = objSettingData.PreparerCity14
                strPreparerState = objSettingData.PreparerState14
                strPreparerZipCode = objSettingData.PreparerZipCode14

            Case "15"
                strPreparerSignature = objSettingData.PreparerSignature15
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle15
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo15
                strPreparerPrintName = objSettingData.PreparerPrintName15
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst15
                strPreparerCity = objSettingData.PreparerCity15
                strPreparerState = objSettingData.PreparerState15
                strPreparerZipCode = objSettingData.PreparerZipCode15

            Case Else
                strPreparerSignature = objSettingData.PreparerSignature
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle
                strPreparerStreetNameAndNo = objSettingData.PreparerStreetNameAndNo
                strPreparerPrintName = objSettingData.PreparerPrintName
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst
                strPreparerCity = objSettingData.PreparerCity
                strPreparerState = objSettingData.PreparerState
                strPreparerZipCode = objSettingData.PreparerZipCode

        End Select


        ' Both records are fetched with the same strID, so the form-I9 row and the employee row
        ' must share that identifier.
        Dim objFormI9Data As MsFormI9.FormI9Data = objFormI9.getDatByID(strID)
        Dim objEmployeeData As MsEmployees.EmployeesData = objEmployee.getDatByID(strID)

        ' Stored signature entries are file names relative to the application folder. When an
        ' entry is empty, the path names the folder itself, so the File.Exists checks below return
        ' False and no image is placed.
        strPreparerSignature = strApplicationPath & "\" & strPreparerSignature
        strEmployerSignature = strApplicationPath & "\" & objSettingData.EmployerSignature
        strEmployeeSignature = strApplicationPath & "\" & objEmployeeData.EmployeeSignature

        ' strNA is the filler for empty Section 1 fields. Setting bolNotUseNAForSection1 turns it
        ' into an empty string, so those fields print blank instead.
        Dim strNA As String = "N/A"
        If objSettingParameterData.bolNotUseNAForSection1 = True Then
            strNA = ""
        End If

        fields.SetField("txtLastName", objFormI9Data.LastName)
        fields.SetField("txtFirstName", objFormI9Data.FirstName)
        ' Trimmed values are written. A middle name of only spaces counts as empty and shows
        ' strNA.
        fields.SetField("txtMiddleName", IIf(objFormI9Data.MiddleName.Trim = String.Empty, strNA, objFormI9Data.MiddleName.Trim))
        fields.SetField("txtOtherLastName", IIf(objFormI9Data.MaidenName.Trim = String.Empty, strNA, objFormI9Data.MaidenName.Trim))
        fields.SetField("txtAddress", objFormI9Data.Address)
        fields.SetField("txtAptNo", IIf(objFormI9Data.S1AptNo.Trim = String.Empty, strNA, objFormI9Data.S1AptNo.Trim))
        fields.SetField("txtCity", objFormI9Data.City)
        fields.SetField("txtState", objFormI9Data.State)
        fields.SetField("txtZipCode", objFormI9Data.PostalCode)
        ' A birth date equal to 01/01/1900 is treated as no date and printed blank, not as strNA.
        fields.SetField("txtBirthday", IIf(objFormI9Data.dtmBOD.ToString("MM/dd/yyyy") = "01/01/1900", "", objFormI9Data.dtmBOD.ToString("MM/dd/yyyy")))

        Dim strSSN As String = objFormI9Data.SocialSecurityNo.Replace("-", "").Trim
        Dim strSocialSecurityNo As String = "N/A"
        ' For example "12345" passes this check and becomes "123-45-" with an empty last group,
        ' while "1234" stays "N/A".
        If strSSN <> String.Empty AndAlso strSSN.Length >= 5 Then
            ' Stored dashes are removed first, and a value shorter than five characters is not
            ' split. For example, "123456789" becomes "123-45-6789". When empty, this
            ' field always shows "N/A", even when bolNotUseNAForSection1 would blank the other
            ' Section 1 fields.
            strSocialSecurityNo = String.Format("{0}-{1}-{2}", strSSN.Substring(0, 3), strSSN.Substring(3, 2), strSSN.Substring(5))
        End If

        fields.SetField("txtSocialSecurityNo", strSocialSecurityNo)
        fields.SetField("txtEmailAddress", IIf(objFormI9Data.Email.Trim = String.Empty, strNA, objFormI9Data.Email.Trim))
        fields.SetField("txtTelephoneNo", IIf(objFormI9Data.PhoneNo.Trim = String.Empty, strNA, objFormI9Data.PhoneNo.Trim))

        ' Status codes "1" to "4" select radio export values "chk1" to "chk4" on chkCitizen. Any
        ' other code leaves the radio unset.
        If objFormI9Data.ImigrationStatus = "1" Then
            fields.SetField("chkCitizen", "chk1")
        ElseIf objFormI9Data.ImigrationStatus = "2" Then
            fields.SetField("chkCitizen", "chk2")
        ElseIf objFormI9Data.ImigrationStatus = "3" Then
            fields.SetField("chkCitizen", "chk3")
        ElseIf objFormI9Data.ImigrationStatus = "4" Then
            fields.SetField("chkCitizen", "chk4")
        End If

        ' strNAO is a separate filler used only for the alien number, controlled by
        ' bolBlankOnSection1No3 and not by the Section 1 flag.
        Dim strNAO As String = "N/A"
        If objSettingParameterData.bolBlankOnSection1No3 = True Then
            strNAO = ""
        End If

        ' The alien number prints only for status "3". Every other status gets strNAO.
        fields.SetField("txtAlienNo", IIf(objFormI9Data.ImigrationStatus.Trim = "3", objFormI9Data.S1AlienNo.Trim, strNAO))
        ' The expiration date prints only for status "4". The sentinel check formats as dd/MM,
        ' which still works because 01/01/1900 reads the same in either order. The printed value
        ' uses MM/dd.
        fields.SetField("txtAlienExpirationDate", IIf(objFormI9Data.ImigrationStatus.Trim = "4", IIf(objFormI9Data.S1dtmAlienExpDate.ToString("dd/MM/yyyy") = "01/01/1900", strNA, objFormI9Data.S1dtmAlienExpDate.ToString("MM/dd/yyyy")), strNA))

        ' When bolBlankOnSection1No1No2 is set, both fields are blank whatever
        ' chkAlienAuthorizedToWork holds.
        If objSettingParameterData.bolBlankOnSection1No1No2 = True Then
            fields.SetField("txtAlienNo2", "")
            fields.SetField("txtI94AdmissionNo", "")
        Else
            ' chkAlienAuthorizedToWork "1" puts the alien number in the second alien field. "2"
            ' puts the I-94 number in its field. Each field gets strNA otherwise.
            fields.SetField("txtAlienNo2", IIf(objFormI9Data.chkAlienAuthorizedToWork = "1", objFormI9Data.S1AlienNo, strNA))
            fields.SetField("txtI94AdmissionNo", IIf(objFormI9Data.chkAlienAuthorizedToWork = "2", objFormI9Data.S1I94AdmissionNumber, strNA))
        End If

        ' Passport and country of issuance print only for chkAlienAuthorizedToWork "2". With
        ' bolUseFarm set, that case prints blank, while other cases still print strNA.
        If objSettingParameterData.bolUseFarm = False Then
            fields.SetField("txtForeignPassportNo", IIf(objFormI9Data.chkAlienAuthorizedToWork = "2", objFormI9Data.S1ForeignPassportNo, strNA))
            fields.SetField("txtCountryIssuance", IIf(objFormI9Data.chkAlienAuthorizedToWork = "2", objFormI9Data.S1CountryOfIssuance, strNA))
        Else
            fields.SetField("txtForeignPassportNo", IIf(objFormI9Data.chkAlienAuthorizedToWork = "2", "", strNA))
            fields.SetField("txtCountryIssuance", IIf(objFormI9Data.chkAlienAuthorizedToWork = "2", "", strNA))
        End If


        Dim dtmCreated As String = String.Empty

        ' This first choice survives only when cmbDate is "Date Hire" and DateHire is empty, where
        ' it equals the creation date. The branch below replaces it in every other case.
        If objEmployeeData.DateHire = "" Then
            dtmCreated = objEmployeeData.dtmCreatedDate.ToString("MM/dd/yyyy")
        Else
            dtmCreated = objEmployeeData.DateHire
        End If

        ' cmbDate text is matched literally. "Creation Date" ignores any stored hire date.
        If cmbDate.Text = "Creation Date" Then
            dtmCreated = objEmployeeData.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf cmbDate.Text = "Date Hire" Then
            ' A non-empty Date Hire must parse as a date under the current culture, or
            ' Convert.ToDateTime throws. An empty DateHire keeps the creation date set above. Any
            ' text other than the two options uses today's date.
            dtmCreated = If(objEmployeeData.DateHire = "", dtmCreated, Convert.ToDateTime(objEmployeeData.DateHire).ToString("MM/dd/yyyy"))
        Else
            dtmCreated = Date.Today.Date.ToString("MM/dd/yyyy")
        End If

        ' The chosen date is also reused for txtDateEnd below, so both fields share the same
        ' 01/01/1900-as-blank rule.
        fields.SetField("txtCreatedDate", IIf(dtmCreated = "01/01/1900", "", dtmCreated))
        ' The first-day field compares the date value itself with the sentinel, unlike the string
        ' comparisons used elsewhere.
        fields.SetField("txtFirstDate", IIf(objFormI9Data.S2dtmCertificationBeganEmploymentDate = CDate("01/01/1900"), "", objFormI9Data.S2dtmCertificationBeganEmploymentDate.ToString("MM/dd/yyyy")))

        ' The translator checkbox selects radio value "chk2" on chkPreparer, and unchecked selects
        ' "chk1".
        If chkUseTranslator.Checked = True Then
            fields.SetField("chkPreparer", "chk2")
        Else
            fields.SetField("chkPreparer", "chk1")
        End If


        ' The preparer block is filled from the settings group chosen by cmbPreparer, even when
        ' chkUseTranslator is unchecked.
        fields.SetField("txtPreparerLastName", strPreparerPrintName)
        fields.SetField("txtPreparerFirstName", strPreparerPrintNameFirst)
        fields.SetField("txtPreparerAddress", strPreparerStreetNameAndNo)
        fields.SetField("txtPreparerCity", strPreparerCity)
        fields.SetField("txtPreparerState", strPreparerState)
        fields.SetField("txtPreparerZipCode", strPreparerZipCode)

        ' The raw status code is also written as text, besides selecting the radio above.
        fields.SetField("txtImmigrationStatus", objFormI9Data.ImigrationStatus)

        ' strNAS2 is the Section 2 filler, blanked by bolNotUseNAForSection2. It is independent of
        ' the Section 1 setting.
        Dim strNAS2 As String = "N/A"
        If objSettingParameterData.bolNotUseNAForSection2 = True Then
            strNAS2 = ""
        End If

        ' Three List A document slots follow the same pattern: empty trimmed text or a 01/01/1900
        ' expiration prints strNAS2.
        fields.SetField("txtListADocumentTitle", IIf(objFormI9Data.S2ListADocTitle.Trim = String.Empty, strNAS2, objFormI9Data.S2ListADocTitle.Trim))
        fields.SetField("txtListAIssuingAuthority", IIf(objFormI9Data.S2ListAIssuingAuthority.Trim = String.Empty, strNAS2, objFormI9Data.S2ListAIssuingAuthority.Trim))
        fields.SetField("txtListADocumentNo", IIf(objFormI9Data.S2ListADocNo1.Trim = String.Empty, strNAS2, objFormI9Data.S2ListADocNo1.Trim))
        fields.SetField("txtListAExpirationDate", IIf(objFormI9Data.S2ListADocExpirationDate1.ToString("MM/dd/yyyy") = "01/01/1900", strNAS2, objFormI9Data.S2ListADocExpirationDate1.ToString("MM/dd/yyyy")))

        fields.SetField("txtListADocumentTitle2", IIf(objFormI9Data.S2ListADocTitle2.Trim = String.Empty, strNAS2, objFormI9Data.S2ListADocTitle2.Trim))
        fields.SetField("txtListAIssuingAuthority2", IIf(objFormI9Data.S2ListAIssuingAuthority2.Trim = String.Empty, strNAS2, objFormI9Data.S2ListAIssuingAuthority2.Trim))
        fields.SetField("txtListADocumentNo2", IIf(objFormI9Data.S2ListADocNo2.Trim = String.Empty, strNAS2, objFormI9Data.S2ListADocNo2.Trim))
        fields.SetField("txtListAExpirationDate2", IIf(objFormI9Data.S2ListADocExpirationDate2.ToString("MM/dd/yyyy") = "01/01/1900", strNAS2, objFormI9Data.S2ListADocExpirationDate2.ToString("MM/dd/yyyy")))

        fields.SetField("txtListADocumentTitle3", IIf(objFormI9Data.S2ListADocTitle3.Trim = String.Empty, strNAS2, objFormI9Data.S2ListADocTitle3.Trim))
        fields.SetField("txtListAIssuingAuthority3", IIf(objFormI9Data.S2ListAIssuingAuthority3.Trim = String.Empty, strNAS2, objFormI9Data.S2ListAIssuingAuthority3.Trim))
        fields.SetField("txtListADocumentNo3", IIf(objFormI9Data.S2ListADocNo3.Trim = String.Empty, strNAS2, objFormI9Data.S2ListADocNo3.Trim))
        fields.SetField("txtListAExpirationDate3", IIf(objFormI9Data.S2ListADocExpirationDate3.ToString("MM/dd/yyyy") = "01/01/1900", strNAS2, objFormI9Data.S2ListADocExpirationDate3.ToString("MM/dd/yyyy")))

        fields.SetField("txtListBDocumentTitle", IIf(objFormI9Data.S2ListBDocTitle.Trim = String.Empty, strNAS2, objFormI9Data.S2ListBDocTitle.Trim))
        fields.SetField("txtListBIssuingAuthority", IIf(objFormI9Data.S2ListBIssuingAuthority.Trim = String.Empty, strNAS2, objFormI9Data.S2ListBIssuingAuthority.Trim))
        fields.SetField("txtListBDocumentNo", IIf(objFormI9Data.S2ListBDocNo.Trim = String.Empty, strNAS2, objFormI9Data.S2ListBDocNo.Trim))
        fields.SetField("txtListBExpirationDate", IIf(objFormI9Data.S2ListBDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", strNAS2, objFormI9Data.S2ListBDocExpirationDate.ToString("MM/dd/yyyy")))

        ' List C title, authority and expiration are always written from the record. Only the List
        ' C document number below depends on List A.
        fields.SetField("txtListCDocumentTitle", IIf(objFormI9Data.S2ListCDocTitle.Trim = String.Empty, strNAS2, objFormI9Data.S2ListCDocTitle.Trim))
        fields.SetField("txtListCIssuingAuthority", IIf(objFormI9Data.S2ListCIssuingAuthority.Trim = String.Empty, strNAS2, objFormI9Data.S2ListCIssuingAuthority.Trim))
        fields.SetField("txtListCExpirationDate", IIf(objFormI9Data.S2ListCDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", strNAS2, objFormI9Data.S2ListCDocExpirationDate.ToString("MM/dd/yyyy")))

        ' If any of the three List A titles is filled, the List C document number is forced to
        ' strNAS2 even when a List C number is stored. Or is used, so all three titles are trimmed
        ' and checked.
        If objFormI9Data.S2ListADocTitle.Trim <> String.Empty Or objFormI9Data.S2ListADocTitle2.Trim <> String.Empty Or objFormI9Data.S2ListADocTitle3.Trim <> String.Empty Then
            fields.SetField("txtListCDocumentNo", strNAS2)
        Else
            fields.SetField("txtListCDocumentNo", IIf(objFormI9Data.S2ListCDocNo.Trim = String.Empty, strNAS2, objFormI9Data.S2ListCDocNo.Trim))
        End If

        ' Employer names start from settings. With chkPreparer checked, all three take the chosen
        ' preparer's values. Otherwise each company-level value replaces its setting only when
        ' non-empty.
        Dim strEmployerPrintTitle As String = objSettingData.EmployerPrintTitle
        Dim strEmployerPrintNameFirst As String = objSettingData.EmployerPrintNameFirst
        Dim strEmployerPrintName As String = objSettingData.EmployerPrintName

        If chkPreparer.Checked Then
            strEmployerPrintTitle = strPreparerPrintTitle
            strEmployerPrintNameFirst = strPreparerPrintNameFirst
            strEmployerPrintName = strPreparerPrintName
        Else
            If strCompanyEmployerPrintTitle <> String.Empty Then
                strEmployerPrintTitle = strCompanyEmployerPrintTitle
            End If

            If strCompanyEmployerFirstName <> String.Empty Then
                strEmployerPrintNameFirst = strCompanyEmployerFirstName
            End If

            If strCompanyEmployerLastName <> String.Empty Then
                strEmployerPrintName = strCompanyEmployerLastName
            End If
        End If

        fields.SetField("txtEmployerPrintTitle", strEmployerPrintTitle)
        fields.SetField("txtEmployerLastName", strEmployerPrintName)
        fields.SetField("txtEmployerFirstName", strEmployerPrintNameFirst)

        ' Each employer address part keeps its setting unless the matching company-level value is
        ' non-empty, so parts can mix the two sources.
        Dim strEmployerBusinessOrganizationName As String = objSettingData.EmployerBusinessOrganizationName
        Dim strEmployerStreetNameAndNo As String = objSettingData.EmployerStreetNameAndNo
        Dim strEmployerCity As String = objSettingData.EmployerCity
        Dim strEmployerState As String = objSettingData.EmployerState
        Dim strEmployerZipCode As String = objSettingData.EmployerZipCode

        If strCompanyEmployerName <> String.Empty Then
            strEmployerBusinessOrganizationName = strCompanyEmployerName
        End If

        If strCompanyEmployerAddress <> String.Empty Then
            strEmployerStreetNameAndNo = strCompanyEmployerAddress
        End If

        If strCompanyEmployerCity <> String.Empty Then
            strEmployerCity = strCompanyEmployerCity
        End If

        If strCompanyEmployerState <> String.Empty Then
            strEmployerState = strCompanyEmployerState
        End If

        If strCompanyEmployerZipCode <> String.Empty Then
            strEmployerZipCode = strCompanyEmployerZipCode
        End If


        fields.SetField("txtEmployerBusinessName", strEmployerBusinessOrganizationName)
        fields.SetField("txtEmployerAddress", strEmployerStreetNameAndNo)
        fields.SetField("txtEmployerCity", strEmployerCity)
        fields.SetField("txtEmployerState", strEmployerState)
        fields.SetField("txtEmployerZipCode", strEmployerZipCode)

        ' A company-level signature file name replaces the settings one and is likewise resolved
        ' against the application folder.
        If strCompanyEmployerSignature <> String.Empty Then
            strEmployerSignature = strApplicationPath & "\" & strCompanyEmployerSignature
        End If

        ' strNAS3 is the Section 3 filler. bolUseBlankForSection3 blanks it here and also clears
        ' the end-of-form fields further down.
        Dim strNAS3 As String = "N/A"
        If objSettingParameterData.bolUseBlankForSection3 = True Then
            strNAS3 = ""
        End If

        fields.SetField("txtNewLastName", IIf(objFormI9Data.S3NewName.Trim = String.Empty, strNAS3, objFormI9Data.S3NewName.Trim))
        fields.SetField("txtNewFirstName", IIf(objFormI9Data.S3NewNameFirst.Trim = String.Empty, strNAS3, objFormI9Data.S3NewNameFirst.Trim))
        fields.SetField("txtNewMiddleName", IIf(objFormI9Data.S3NewNameMiddle.Trim = String.Empty, strNAS3, objFormI9Data.S3NewNameMiddle.Trim))
        ' Rehire and new-expiration dates use the same 01/01/1900 sentinel, printing strNAS3 when
        ' unset.
        fields.SetField("txtDateOfRehire", IIf(objFormI9Data.S3dtmDateOfRehire.ToString("MM/dd/yyyy") = "01/01/1900", strNAS3, objFormI9Data.S3dtmDateOfRehire.ToString("MM/dd/yyyy")))
        fields.SetField("txtNewDocumentTitle", IIf(objFormI9Data.S3DocTitle.Trim = String.Empty, strNAS3, objFormI9Data.S3DocTitle.Trim))
        fields.SetField("txtNewDocumentNo", IIf(objFormI9Data.S3DocNo.Trim = String.Empty, strNAS3, objFormI9Data.S3DocNo.Trim))
        fields.SetField("txtNewExpirationDate", IIf(objFormI9Data.S3dtmExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", strNAS3, objFormI9Data.S3dtmExpirationDate.ToString("MM/dd/yyyy")))

        ' The end-line name is "last, first" from the settings. The preparer and company overrides
        ' chosen above do not apply here. When chkEmptyLastLine is checked, both end fields keep
        ' the template's values.
        If chkEmptyLastLine.Checked = False Then
            fields.SetField("txtEmployerNameEnd", objSettingData.EmployerPrintName & ", " & objSettingData.EmployerPrintNameFirst)
            fields.SetField("txtDateEnd", IIf(dtmCreated = "01/01/1900", "", dtmCreated))
        End If

        ' Only txtCreatedDate is cleared. txtDateEnd, filled from the same date above, keeps its
        ' value.
        If chkRemoveI9Dates.Checked = True Then
            fields.SetField("txtCreatedDate", "")
        End If

        ' The footer reads, for example, "Emp # : " followed by the employee number, only when
        ' bolEmployeeNoOnForms is set.
        If objSettingParameterData.bolEmployeeNoOnForms = True Then
            Dim strEmpDetails As String = "Emp # : " & objEmployeeData.EmployeeNo
            fields.SetField("txtEmployeeNoBottom", strEmpDetails)
        End If

        ' The image is placed only when the file exists, so a missing signature leaves the
        ' template's original field in place.
        If File.Exists(strEmployeeSignature) Then

            Dim fieldName As String = "imgEmployeeSignature"
            Dim newFieldName As String = "imgEmployeeSignature_new"

            ' GetField returns Nothing when the template has no field of that name. The swap runs
            ' only when the field exists and its value is not the literal text "Nothing".
            Dim radioOption As String = fields.GetField(fieldName)
            If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                ' GetFieldPositions returns page, then left, bottom, right, top for each widget.
                ' Only the first widget's five values are used to build the rectangle and pick the
                ' page.
                Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                Dim FieldPushButton As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(FieldPositions(1), FieldPositions(2), FieldPositions(3), FieldPositions(4)), newFieldName)
                ' Icon-only layout with SCALE_ICON_ALWAYS and ProportionalIcon False stretches the
                ' image to fill the whole field rectangle, ignoring its aspect ratio.
                FieldPushButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                FieldPushButton.Image = iTextSharp.text.Image.GetInstance(strEmployeeSignature)
                FieldPushButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                FieldPushButton.ProportionalIcon = False
                FieldPushButton.Options = BaseField.READ_ONLY
                ' The rotation is copied from the original field so the image lines up on rotated
                ' pages.
                FieldPushButton.Rotation = NewPushButton.Rotation
                ' The original field is removed before the new button is added on that page, so
                ' only the image button remains at that spot.
                stamper.AcroFields.RemoveField(fieldName)
                stamper.AddAnnotation(FieldPushButton.Field, CInt(FieldPositions(0)))
            End If
        End If

        ' The preparer signature goes into its own field; the same image may also be used for the
        ' employer field below.
        If File.Exists(strPreparerSignature) Then

            Dim fieldName As String = "imgPreparerSignature"
            Dim newFieldName As String = "imgPreparerSignature_new"

            Dim radioOption As String = fields.GetField(fieldName)
            If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                Dim FieldPushButton As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(FieldPositions(1), FieldPositions(2), FieldPositions(3), FieldPositions(4)), newFieldName)
                FieldPushButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                FieldPushButton.Image = iTextSharp.text.Image.GetInstance(strPreparerSignature)
                FieldPushButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                FieldPushButton.ProportionalIcon = False
                FieldPushButton.Options = BaseField.READ_ONLY
                FieldPushButton.Rotation = NewPushButton.Rotation
                stamper.AcroFields.RemoveField(fieldName)
                stamper.AddAnnotation(FieldPushButton.Field, CInt(FieldPositions(0)))
            End If
        End If


        ' With chkPreparer checked, the employer signature field shows the preparer's image,
        ' matching the preparer names written into the employer block above.
        If chkPreparer.Checked = True Then
            If File.Exists(strPreparerSignature) Then

                Dim fieldName As String = "imgEmployerSignature"
                Dim newFieldName As String = "imgEmployerSignature_new"

                Dim radioOption As String = fields.GetField(fieldName)
                If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                    Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                    Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                    Dim FieldPushButton As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(FieldPositions(1), FieldPositions(2), FieldPositions(3), FieldPositions(4)), newFieldName)
                    FieldPushButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    FieldPushButton.Image = iTextSharp.text.Image.GetInstance(strPreparerSignature)
                    FieldPushButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    FieldPushButton.ProportionalIcon = False
                    FieldPushButton.Options = BaseField.READ_ONLY
                    FieldPushButton.Rotation = NewPushButton.Rotation
                    stamper.AcroFields.RemoveField(fieldName)
                    stamper.AddAnnotation(FieldPushButton.Field, CInt(FieldPositions(0)))
                End If
            End If
        Else
            ' Otherwise the employer image path comes from settings or from the company-level
            ' override resolved earlier.
            If File.Exists(strEmployerSignature) Then

                Dim fieldName As String = "imgEmployerSignature"
                Dim newFieldName As String = "imgEmployerSignature_new"

                Dim radioOption As String = fields.GetField(fieldName)
                If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                    Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                    Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                    Dim FieldPushButton As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(FieldPositions(1), FieldPositions(2), FieldPositions(3), FieldPositions(4)), newFieldName)
                    FieldPushButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    FieldPushButton.Image = iTextSharp.text.Image.GetInstance(strEmployerSignature)
                    FieldPushButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    FieldPushButton.ProportionalIcon = False
                    FieldPushButton.Options = BaseField.READ_ONLY
                    FieldPushButton.Rotation = NewPushButton.Rotation
                    stamper.AcroFields.RemoveField(fieldName)
                    stamper.AddAnnotation(FieldPushButton.Field, CInt(FieldPositions(0)))
                End If
            End If
        End If

        If chkEmptyLastLine.Checked = False Then

            ' When bolNaForSection3 is set, no end signature image is placed here. The N/A block
            ' below removes the end field anyway.
            If objSettingParameterData.bolNaForSection3 = False Then

                If File.Exists(strEmployerSignature) Then

                    Dim fieldName As String = "imgEmployerSignatureEnd"
                    Dim newFieldName As String = "imgEmployerSignatureEnd_new"

                    Dim radioOption As String = fields.GetField(fieldName)
                    If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                        Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                        Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                        Dim FieldPushButton As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(FieldPositions(1), FieldPositions(2), FieldPositions(3), FieldPositions(4)), newFieldName)
                        FieldPushButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                        FieldPushButton.Image = iTextSharp.text.Image.GetInstance(strEmployerSignature)
                        FieldPushButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                        FieldPushButton.ProportionalIcon = False
                        FieldPushButton.Options = BaseField.READ_ONLY
                        FieldPushButton.Rotation = NewPushButton.Rotation
                        stamper.AcroFields.RemoveField(fieldName)
                        stamper.AddAnnotation(FieldPushButton.Field, CInt(FieldPositions(0)))
                    End If
                End If

            End If
        Else
            ' When chkEmptyLastLine is checked, the end signature field is removed without a
            ' replacement, so that spot stays empty.
            Dim fieldName As String = "imgEmployerSignatureEnd"
            Dim radioOption As String = fields.GetField(fieldName)
            If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                stamper.AcroFields.RemoveField(fieldName)
            End If
        End If

        ' This block always runs; it only scopes its Dim names so they can repeat in the next
        ' block.
        If True Then

            Dim fieldName As String = "imgBarcode1"
            Dim newFieldName As String = "imgBarcode1_new"

            Dim radioOption As String = fields.GetField(fieldName)
            If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                Dim FieldPushButton As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(FieldPositions(1), FieldPositions(2), FieldPositions(3), FieldPositions(4)), newFieldName)
                FieldPushButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                ' The page-one barcode image is built from the record ID and the current preparer
                ' selection, so the barcode reflects the same preparer as the printed fields.
                FieldPushButton.Image = frmFormI9New.getBarcode2D_Page1(strID, cmbPreparer.SelectedValue)
                FieldPushButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                FieldPushButton.ProportionalIcon = False
                FieldPushButton.Options = BaseField.READ_ONLY
                FieldPushButton.Rotation = NewPushButton.Rotation
                stamper.AcroFields.RemoveField(fieldName)
                stamper.AddAnnotation(FieldPushButton.Field, CInt(FieldPositions(0)))
            End If
        End If

        If True Then

            Dim fieldName As String = "imgBarcode2"
            Dim newFieldName As String = "imgBarcode2_new"

            Dim radioOption As String = fields.GetField(fieldName)
            If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                Dim FieldPushButton As PushbuttonField = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(FieldPositions(1), FieldPositions(2), FieldPositions(3), FieldPositions(4)), newFieldName)
                FieldPushButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                ' The page-two barcode follows the same pattern with its own builder and the same
                ' inputs.
                FieldPushButton.Image = frmFormI9New.getBarcode2D_Page2(strID, cmbPreparer.SelectedValue)
                FieldPushButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                FieldPushButton.ProportionalIcon = False
                FieldPushButton.Options = BaseField.READ_ONLY
                FieldPushButton.Rotation = NewPushButton.Rotation
                stamper.AcroFields.RemoveField(fieldName)
                stamper.AddAnnotation(FieldPushButton.Field, CInt(FieldPositions(0)))
            End If
        End If

        ' bolNaForSection3 replaces the end name, end date and Section 3 marker with "N/A",
        ' overriding values written earlier. It removes the end signature under either its
        ' original or its replacement name, whichever exists.
        If objSettingParameterData.bolNaForSection3 = True Then
            fields.SetField("txtEmployerNameEnd", "N/A")
            fields.SetField("txtDateEnd", "N/A")
            fields.SetField("txtSection3NA", "N/A")

            Dim fieldName As String = "imgEmployerSignatureEnd"
            Dim radioOption As String = fields.GetField(fieldName)
            If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                stamper.AcroFields.RemoveField(fieldName)
            End If

            fieldName = "imgEmployerSignatureEnd_new"
            radioOption = fields.GetField(fieldName)
            If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                stamper.AcroFields.RemoveField(fieldName)
            End If

        End If

        ' This block runs after the N/A block, so when both flags are set the end fields finish
        ' blank.
        If objSettingParameterData.bolUseBlankForSection3 = True Then
            fields.SetField("txtEmployerNameEnd", "")
            fields.SetField("txtDateEnd", "")
            fields.SetField("txtSection3NA", "")

            Dim fieldName As String = "imgEmployerSignatureEnd"
            Dim radioOption As String = fields.GetField(fieldName)
            If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                stamper.AcroFields.RemoveField(fieldName)
            End If

            fieldName = "imgEmployerSignatureEnd_new"
            radioOption = fields.GetField(fieldName)
            If Not radioOption Is Nothing And radioOption <> "Nothing" Then
                Dim NewPushButton As PushbuttonField = fields.GetNewPushbuttonFromField(fieldName)
                Dim FieldPositions As Single() = stamper.AcroFields.GetFieldPositions(fieldName)
                stamper.AcroFields.RemoveField(fieldName)
            End If

        End If

        ' Leaving flattening off keeps the filled fields editable in the saved PDF.
        stamper.FormFlattening = False

        ' Closing the stamper writes the incremental update and the file. Skipping it would leave
        ' the output incomplete.
        stamper.Close()
        Finally
            fsOutput.Close()
            reader.Close()
        End Try

        ' The file is opened only if it exists. Process.Close releases the handle without ending
        ' the viewer.
        If IO.File.Exists(strExportFileName) = True Then
            Dim proc1 As New Process
            proc1 = WinFunction.OpenFile(strExportFileName)
            If proc1 IsNot Nothing Then proc1.Close()
        End If

        ' The audit entry is written after the viewer launch and records the employee number from
        ' the loaded record together with strName.
        InsertToAuditTrail("Export", "PDF I9", "Export to PDF", "", "", "", objEmployeeData.EmployeeNo, strName)

    End Sub

End Class
