' Fills the fields of a fillable I-9 template PDF for one employee and writes the result to a
' dated file in an I9 output folder. The work runs in a fixed order: build and clear the output
' path, find the template next to the running assembly, open a reader, output stream and stamper,
' pick a preparer profile from cmbPreparer, load the form and employee records by the same ID, and
' then set the text fields section by section. After the text fields, image placeholder fields are
' swapped for signature and barcode buttons, and the Section 3 settings clear the end-of-form
' line. Only after the stamper closes is the file opened, its path stored in strFileI9 and the
' export logged. Any failure before that point closes the open objects, deletes the partial file
' and rethrows.
Imports System.IO
Imports iTextSharp.text.pdf
Imports BadgeEntry.MsFormI9
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsFarm

Partial Public Class frmSendEmployeeDocuments
    Inherits Form

#Region "Renders"


#Region "ShowReport I9"
    ''' <summary>
    ''' Show Report I9
    ''' </summary>
    ''' <param name="strID">ID</param>
    ''' <param name="strEmployeeNo">Employee Number</param>
    ''' <param name="strName">Employee Name</param>
    ''' <param name="bolOpen">Open the PDF when done</param>
    Private Sub RenderReportI9New(strID As String, strEmployeeNo As String, strName As String, bolOpen As Boolean)
        ' The output goes into an I9 subfolder of strPathPDF, which is created on first use so the
        ' FileStream below can always create its file.
        Dim strFinalPDF As String = strPathPDF + "I9\"
        If (Not Directory.Exists(strFinalPDF)) Then Directory.CreateDirectory(strFinalPDF)
        ' The file name is the employee number, the name and today's date joined by " - ", in the
        ' form "No - Name - dd_MM_yyyy.PDF". The name goes in unchanged, so renders on the same
        ' day for the same employee share one file.
        Dim strFinalPDF2 As String = strFinalPDF + strEmployeeNo + " - " + strName + " - " + Today.Date.ToString("dd_MM_yyyy") + ".PDF"
        ' If today's file already exists it is deleted, so a second render on the same day
        ' refills it with the current data.
        If System.IO.File.Exists(strFinalPDF2) Then
            System.IO.File.Delete(strFinalPDF2)
        End If

        'Open template PDF document.
        Dim strPath As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().CodeBase)
        strPath = strPath.Replace("file:\", "").Replace("file:", "")
        ' A remainder with no drive colon and no leading "/" is treated as a network share and
        ' gets the leading "\\" it lost when the URI prefix was stripped.
        If (Not strPath.Contains(":") And Not strPath.StartsWith("/")) Then
            strPath = "\\" + strPath
        End If

        ' These are declared outside the Try so the Catch can release whichever of them was
        ' created before a failure.
        Dim stamper As PdfStamper = Nothing
        Dim objPdfReader As PdfReader = Nothing
        Dim fsOutput As FileStream = Nothing
        ' bolWritten turns True only after the stamper has closed normally. The Catch uses it to
        ' tell a finished file, which must be kept, from a partial one, which is deleted.
        Dim bolWritten As Boolean = False
        ' The template must sit beside the executable under this fixed name. If it is missing, the
        ' PdfReader constructor throws before any output file exists.
        Dim filesFolder As String = strPath + "\TemplateI9.pdf"
        Try
        objPdfReader = New PdfReader(filesFolder)
        fsOutput = New FileStream(strFinalPDF2, FileMode.Create)
        ' The final True opens the stamper in append mode, so the template's original bytes are
        ' kept and the field changes are written as an incremental update after them.
        stamper = New PdfStamper(objPdfReader, fsOutput, "\"c, True)
        ' This AcroFields object serves every SetField call and the GetField checks below. The
        ' image swaps reach the same fields through stamper.AcroFields.
        Dim acroForm As AcroFields = stamper.AcroFields


        ' These start empty and are then filled by the Select Case. The address values may be
        ' replaced again by the employer override further down.
        Dim strEmployeeSignature As String = String.Empty
        Dim strSignaturePreparer As String = String.Empty
        Dim strSignatureEmployer As String = String.Empty
        Dim strPrintTitle As String = String.Empty
        Dim strStreetNameAndNo As String = String.Empty
        Dim strPrintName As String = String.Empty
        Dim strPrintNameFirst As String = String.Empty
        Dim strCity As String = String.Empty
        Dim strState As String = String.Empty
        Dim strZipCode As String = String.Empty
        ' The combo's selected value is used as a text key from "1" to "15" that selects a
        ' numbered preparer profile in objSettingData.
        Dim strPreparerNo As String = cmbPreparer.SelectedValue

        ' Each case copies the same eight settings from one numbered profile. Profile "1" uses the
        ' properties with no number suffix.
        Select Case strPreparerNo
            Case "1"
                strSignaturePreparer = objSettingData.PreparerSignature
                strPrintTitle = objSettingData.PreparerPrintTitle
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo
                strPrintName = objSettingData.PreparerPrintName
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst
                strCity = objSettingData.PreparerCity

                strState = objSettingData.PreparerState
                strZipCode = objSettingData.PreparerZipCode
            Case "2"
                strSignaturePreparer = objSettingData.PreparerSignature2
                strPrintTitle = objSettingData.PreparerPrintTitle2
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo2
                strPrintName = objSettingData.PreparerPrintName2
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst2
                strCity = objSettingData.PreparerCity2
                strState = objSettingData.PreparerState2
                strZipCode = objSettingData.PreparerZipCode2
            Case "3"
                strSignaturePreparer = objSettingData.PreparerSignature3
                strPrintTitle = objSettingData.PreparerPrintTitle3
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo3
                strPrintName = objSettingData.PreparerPrintName3
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst3
                strCity = objSettingData.PreparerCity3
                strState = objSettingData.PreparerState3
                strZipCode = objSettingData.PreparerZipCode3
            Case "4"
                strSignaturePreparer = objSettingData.PreparerSignature4
                strPrintTitle = objSettingData.PreparerPrintTitle4
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo4
                strPrintName = objSettingData.PreparerPrintName4
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst4
                strCity = objSettingData.PreparerCity4
                strState = objSettingData.PreparerState4
                strZipCode = objSettingData.PreparerZipCode4
            Case "5"
                strSignaturePreparer = objSettingData.PreparerSignature5
                strPrintTitle = objSettingData.PreparerPrintTitle5
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo5
                strPrintName = objSettingData.PreparerPrintName5
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst5
                strCity = objSettingData.PreparerCity5
                strState = objSettingData.PreparerState5
                strZipCode = objSettingData.PreparerZipCode5
            Case "6"
                strSignaturePreparer = objSettingData.PreparerSignature6
                strPrintTitle = objSettingData.PreparerPrintTitle6
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo6
                strPrintName = objSettingData.PreparerPrintName6
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst6
                strCity = objSettingData.PreparerCity6
                strState = objSettingData.PreparerState6
                strZipCode = objSettingData.PreparerZipCode6
            Case "7"
                strSignaturePreparer = objSettingData.PreparerSignature7
                strPrintTitle = objSettingData.PreparerPrintTitle7
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo7
                strPrintName = objSettingData.PreparerPrintName7
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst7
                strCity = objSettingData.PreparerCity7
                strState = objSettingData.PreparerState7
                strZipCode = objSettingData.PreparerZipCode7
            Case "8"
                strSignaturePreparer = objSettingData.PreparerSignature8
                strPrintTitle = objSettingData.PreparerPrintTitle8
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo8
                strPrintName = objSettingData.PreparerPrintName8
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst8
                strCity = objSettingData.PreparerCity8
                strState = objSettingData.PreparerState8
                strZipCode = objSettingData.PreparerZipCode8
            Case "9"
                strSignaturePreparer = objSettingData.PreparerSignature9
                strPrintTitle = objSettingData.PreparerPrintTitle9
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo9
                strPrintName = objSettingData.PreparerPrintName9
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst9
                strCity = objSettingData.PreparerCity9
                strState = objSettingData.PreparerState9
                strZipCode = objSettingData.PreparerZipCode9
            Case "10"
                strSignaturePreparer = objSettingData.PreparerSignature10
                strPrintTitle = objSettingData.PreparerPrintTitle10
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo10
                strPrintName = objSettingData.PreparerPrintName10
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst10
                strCity = objSettingData.PreparerCity10
                strState = objSettingData.PreparerState10
                strZipCode = objSettingData.PreparerZipCode10
            Case "11"
                strSignaturePreparer = objSettingData.PreparerSignature11
                strPrintTitle = objSettingData.PreparerPrintTitle11
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo11
                strPrintName = objSettingData.PreparerPrintName11
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst11
                strCity = objSettingData.PreparerCity11
                strState = objSettingData.PreparerState11
                strZipCode = objSettingData.PreparerZipCode11
            Case "12"
                strSignaturePreparer = objSettingData.PreparerSignature12
                strPrintTitle = objSettingData.PreparerPrintTitle12
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo12
                strPrintName = objSettingData.PreparerPrintName12
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst12
                strCity = objSettingData.PreparerCity12
                strState = objSettingData.PreparerState12
                strZipCode = objSettingData.PreparerZipCode12
            Case "13"
                strSignaturePreparer = objSettingData.PreparerSignature13
                strPrintTitle = objSettingData.PreparerPrintTitle13
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo13
                strPrintName = objSettingData.PreparerPrintName13
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst13
                strCity = objSettingData.PreparerCity13
                strState = objSettingData.PreparerState13
                strZipCode = objSettingData.PreparerZipCode13
            Case "14"
                strSignaturePreparer = objSettingData.PreparerSignature14
                strPrintTitle = objSettingData.PreparerPrintTitle14
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo14
                strPrintName = objSettingData.PreparerPrintName14
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst14
                strCity = objSettingData.PreparerCity14
                strState = objSettingData.PreparerState14
                strZipCode = objSettingData.PreparerZipCode14
            Case "15"
                strSignaturePreparer = objSettingData.PreparerSignature15
                strPrintTitle = objSettingData.PreparerPrintTitle15
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo15
                strPrintName = objSettingData.PreparerPrintName15
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst15
                strCity = objSettingData.PreparerCity15
                strState = objSettingData.PreparerState15
                strZipCode = objSettingData.PreparerZipCode15
            ' Any other key, including an empty or missing selection, falls back to the unnumbered
            ' profile, the same one that "1" picks.
            Case Else
                strSignaturePreparer = objSettingData.PreparerSignature
                strPrintTitle = objSettingData.PreparerPrintTitle
                strStreetNameAndNo = objSettingData.PreparerStreetNameAndNo
                strPrintName = objSettingData.PreparerPrintName
                strPrintNameFirst = objSettingData.PreparerPrintNameFirst
                strCity = objSettingData.PreparerCity
                strState = objSettingData.PreparerState
                strZipCode = objSettingData.PreparerZipCode
        End Select
        'Fill I9
        Dim data As FormI9Data = objFormI9.getDatByID(strID)
        Dim dataEmployee As EmployeesData = objEmployee.getDatByID(strID)
        ' The signature settings hold file names relative to the assembly folder. Each one is
        ' turned into a full path here, and the later File.Exists checks decide whether an image
        ' is placed at all.
        strSignaturePreparer = strPath + "\" + strSignaturePreparer
        ' This employer path can be replaced below by strCompanyEmployerSignature when that value
        ' is not empty.
        strSignatureEmployer = strPath + "\" + objSettingData.EmployerSignature
        strEmployeeSignature = strPath + "\" + dataEmployee.EmployeeSignature

        ' Each text field is addressed by its name in the template. The names must match
        ' TemplateI9.pdf exactly, and a name the template lacks is not filled.
        acroForm.SetField("txtLastName", data.LastName)
        acroForm.SetField("txtFirstName", data.FirstName)
        ' Optional Section 1 values that are blank after trimming print as "N/A". Trim is called
        ' on the property itself, so these values must not be Nothing.
        acroForm.SetField("txtMiddleName", IIf(data.MiddleName.Trim = String.Empty, "N/A", data.MiddleName.Trim))
        acroForm.SetField("txtOtherLastName", IIf(data.MaidenName.Trim = String.Empty, "N/A", data.MaidenName.Trim))

        acroForm.SetField("txtAddress", data.Address)
        acroForm.SetField("txtAptNo", IIf(data.S1AptNo.Trim = String.Empty, "N/A", data.S1AptNo.Trim))
        acroForm.SetField("txtCity", data.City)
        acroForm.SetField("txtState", data.State)
        acroForm.SetField("txtZipCode", data.PostalCode)

        ' 01/01/1900 serves throughout as the "no date" marker. A birth date equal to it leaves
        ' the field blank instead of printing the marker.
        acroForm.SetField("txtBirthday", IIf(data.dtmBOD.ToString("MM/dd/yyyy") = "01/01/1900", "", data.dtmBOD.ToString("MM/dd/yyyy")))


        Dim strSocialSecurityNo As String = data.SocialSecurityNo.Replace("-", "").Trim
        Dim strSocialSecurityNoNew As String = String.Empty
        ' Dashes are removed before the split. It needs at least five characters; a shorter value
        ' prints as is. For example "123456789" becomes "123-45-6789".
        If Not strSocialSecurityNo = String.Empty AndAlso strSocialSecurityNo.Length >= 5 Then
            ' Substring(5) takes everything after the fifth character. With exactly five
            ' characters the last group is empty, so "12345" prints as "123-45-".
            strSocialSecurityNoNew =
                String.Format("{0}-{1}-{2}", strSocialSecurityNo.Substring(0, 3),
                              strSocialSecurityNo.Substring(3, 2),
                              strSocialSecurityNo.Substring(5))
        Else
            strSocialSecurityNoNew = strSocialSecurityNo
        End If
        acroForm.SetField("txtSocialSecurityNo", strSocialSecurityNoNew)
        acroForm.SetField("txtEmailAddress", IIf(data.Email.Trim = String.Empty, "N/A", data.Email.Trim))
        acroForm.SetField("txtTelephoneNo", IIf(data.PhoneNo.Trim = String.Empty, "N/A", data.PhoneNo.Trim))

        ' Status "1" to "4" selects one of the four export values of the chkCitizen button group.
        ' Any other value leaves the group as it is in the template.
        If data.ImigrationStatus = "1" Then
            acroForm.SetField("chkCitizen", "chk1")
        ElseIf data.ImigrationStatus = "2" Then
            acroForm.SetField("chkCitizen", "chk2")
        ElseIf data.ImigrationStatus = "3" Then
            acroForm.SetField("chkCitizen", "chk3")
        ElseIf data.ImigrationStatus = "4" Then
            acroForm.SetField("chkCitizen", "chk4")

        End If

        ' The alien number is printed only for status "3" and the expiration date only for status
        ' "4"; every other status gets "N/A" in both fields.
        acroForm.SetField("txtAlienNo", IIf(data.ImigrationStatus.Trim = "3", data.S1AlienNo.Trim, "N/A"))
        acroForm.SetField("txtAlienExpirationDate",
                      IIf(data.ImigrationStatus.Trim = "4",
                          IIf(data.S1dtmAlienExpDate.ToString("dd/MM/yyyy") = "01/01/1900", "N/A",
                              data.S1dtmAlienExpDate.ToString("MM/dd/yyyy")), "N/A"))
        ' chkAlienAuthorizedToWork "1" repeats the alien number in the second field. "2" fills the
        ' I-94 number, the foreign passport number and the country of issuance instead. Any other
        ' value leaves all four as "N/A".
        acroForm.SetField("txtAlienNo2", IIf(data.chkAlienAuthorizedToWork = "1", data.S1AlienNo, "N/A"))
        acroForm.SetField("txtI94AdmissionNo", IIf(data.chkAlienAuthorizedToWork = "2", data.S1I94AdmissionNumber, "N/A"))
        acroForm.SetField("txtForeignPassportNo",
                      IIf(data.chkAlienAuthorizedToWork = "2", data.S1ForeignPassportNo, "N/A"))
        acroForm.SetField("txtCountryIssuance", IIf(data.chkAlienAuthorizedToWork = "2", data.S1CountryOfIssuance, "N/A"))

        Dim strCreatedDate As String = String.Empty
        ' This default prefers the stored hire-date text and falls back to the record's creation
        ' date. The cmbDate choice below then decides which one is used.
        If dataEmployee.DateHire = "" Then 'If A
            strCreatedDate = dataEmployee.dtmCreatedDate.ToString("MM/dd/yyyy")
        Else 'If A
            strCreatedDate = dataEmployee.DateHire
        End If 'If A

        ' The cmbDate text picks the date source. "Creation Date" always uses the record's
        ' creation date. Any text other than the two named options, including an empty one, uses
        ' today's date.
        If (cmbDate.Text = "Creation Date") Then
            strCreatedDate = dataEmployee.dtmCreatedDate.ToString("MM/dd/yyyy")
        ElseIf (cmbDate.Text = "Date Hire") Then
            ' An empty DateHire keeps the creation date set above; any other must parse as a date.
            strCreatedDate = If(dataEmployee.DateHire = "", strCreatedDate, Convert.ToDateTime(dataEmployee.DateHire).ToString("MM/dd/yyyy"))
        Else
            strCreatedDate = Today.Date.ToString("MM/dd/yyyy")
        End If

        ' strCreatedDate is also printed in txtDateEnd below. txtCreatedDate alone may later be
        ' cleared by chkRemoveI9Dates.
        acroForm.SetField("txtCreatedDate",
                      IIf(strCreatedDate = "01/01/1900", "", strCreatedDate))

        ' This test compares the DateTime value itself with the marker, whereas the other date
        ' fields compare formatted text.
        acroForm.SetField("txtFirstDate",
                      IIf(data.S2dtmCertificationBeganEmploymentDate = CDate("01/01/1900"), "",
                          data.S2dtmCertificationBeganEmploymentDate.ToString("MM/dd/yyyy")))

        ' chkPreparer is a two-state group: "chk2" is chosen when chkUseTranslator is checked and
        ' "chk1" otherwise.
        If chkUseTranslator.Checked Then
            acroForm.SetField("chkPreparer", "chk2")
        Else
            acroForm.SetField("chkPreparer", "chk1")
        End If

        ' When strEmployerID is neither empty nor "0", the preparer's street, city, state and ZIP
        ' are replaced. The preparer's names still come from the profile.
        If (strEmployerID <> "") And (strEmployerID <> "0") Then
            ' The text returned by frmMainMenu.GetFarmID is used as the name passed to
            ' objFarm.getDatByName. It is fetched even when the company address branch is taken.
            Dim strFarmName As String = frmMainMenu.GetFarmID()
            If bolCompanyEmployerUseFarmInI9Page1 = True Then
                Dim dataFarm As FarmData = objFarm.getDatByName(strFarmName)
                strStreetNameAndNo = dataFarm.strLocation
                strCity = dataFarm.strCity
                strState = dataFarm.strState
                strZipCode = dataFarm.strZipCode
            Else
                strStreetNameAndNo = strCompanyEmployerAddress
                strCity = strCompanyEmployerCity
                strState = strCompanyEmployerState
                strZipCode = strCompanyEmployerZipCode
            End If
        End If

        ' The preparer names always come from the selected profile. The address comes from the
        ' profile or from the farm or company override set just above.
        acroForm.SetField("txtPreparerLastName", strPrintName)
        acroForm.SetField("txtPreparerFirstName", strPrintNameFirst)
        acroForm.SetField("txtPreparerAddress", strStreetNameAndNo)
        acroForm.SetField("txtPreparerCity", strCity)
        acroForm.SetField("txtPreparerState", strState)
        acroForm.SetField("txtPreparerZipCode", strZipCode)

        ' This hidden or auxiliary field receives the raw status code, separately from the
        ' chkCitizen selection.
        acroForm.SetField("txtImmigrationStatus", data.ImigrationStatus)

        ' strNA is the filler for empty Section 2 document fields: "N/A" by default, or blank when
        ' bolNotUseNAForSection2 is set.
        Dim strNA As String = "N/A"
        If objSettingParameterData.bolNotUseNAForSection2 = True Then
            strNA = ""
        End If
        ' Three List A slots follow, then one List B and one List C. Each has a title, an issuing
        ' authority, a number and an expiration date, and empty or marker values get strNA.
        acroForm.SetField("txtListADocumentTitle",
                      IIf(data.R_S2ListADocTitle.Trim = String.Empty, strNA, data.R_S2ListADocTitle.Trim))
        acroForm.SetField("txtListAIssuingAuthority",
                      IIf(data.S2ListAIssuingAuthority.Trim = String.Empty, strNA, data.S2ListAIssuingAuthority.Trim))
        acroForm.SetField("txtListADocumentNo", IIf(data.S2ListADocNo1.Trim = String.Empty, strNA, data.S2ListADocNo1.Trim))
        acroForm.SetField("txtListAExpirationDate",
                      IIf(data.S2ListADocExpirationDate1.ToString("MM/dd/yyyy") = "01/01/1900", strNA,
                          data.S2ListADocExpirationDate1.ToString("MM/dd/yyyy")))
        acroForm.SetField("txtListADocumentTitle2",
                      IIf(data.R_S2ListADocTitle2.Trim = String.Empty, strNA, data.R_S2ListADocTitle2.Trim))
        acroForm.SetField("txtListAIssuingAuthority2",
                      IIf(data.S2ListAIssuingAuthority2.Trim = String.Empty, strNA, data.S2ListAIssuingAuthority2.Trim))
        acroForm.SetField("txtListADocumentNo2",
                      IIf(data.S2ListADocNo2.Trim = String.Empty, strNA, data.S2ListADocNo2.Trim))
        acroForm.SetField("txtListAExpirationDate2",
                      IIf(data.S2ListADocExpirationDate2.ToString("MM/dd/yyyy") = "01/01/1900", strNA,
                          data.S2ListADocExpirationDate2.ToString("MM/dd/yyyy")))
        acroForm.SetField("txtListADocumentTitle3",
                      IIf(data.R_S2ListADocTitle3.Trim = String.Empty, strNA, data.R_S2ListADocTitle3.Trim))
        acroForm.SetField("txtListAIssuingAuthority3",
                      IIf(data.S2ListAIssuingAuthority3.Trim = String.Empty, strNA, data.S2ListAIssuingAuthority3.Trim))
        acroForm.SetField("txtListADocumentNo3",
                      IIf(data.S2ListADocNo3.Trim = String.Empty, strNA, data.S2ListADocNo3.Trim))
        acroForm.SetField("txtListAExpirationDate3",
                      IIf(data.S2ListADocExpirationDate3.ToString("MM/dd/yyyy") = "01/01/1900", strNA,
                          data.S2ListADocExpirationDate3.ToString("MM/dd/yyyy")))
        acroForm.SetField("txtListBDocumentTitle",
                      IIf(data.R_S2ListBDocTitle.Trim = String.Empty, strNA, data.R_S2ListBDocTitle.Trim))
        acroForm.SetField("txtListBIssuingAuthority",
                      IIf(data.S2ListBIssuingAuthority.Trim = String.Empty, strNA, data.S2ListBIssuingAuthority.Trim))
        acroForm.SetField("txtListBDocumentNo", IIf(data.S2ListBDocNo.Trim = String.Empty, strNA, data.S2ListBDocNo.Trim))
        acroForm.SetField("txtListBExpirationDate",
                      IIf(data.S2ListBDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", strNA,
                          data.S2ListBDocExpirationDate.ToString("MM/dd/yyyy")))
        acroForm.SetField("txtListCDocumentTitle",
                      IIf(data.R_S2ListCDocTitle.Trim = String.Empty, strNA, data.R_S2ListCDocTitle.Trim))
        acroForm.SetField("txtListCIssuingAuthority",
                      IIf(data.S2ListCIssuingAuthority.Trim = String.Empty, strNA, data.S2ListCIssuingAuthority.Trim))
        acroForm.SetField("txtListCExpirationDate",
                      IIf(data.S2ListCDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", strNA,
                          data.S2ListCDocExpirationDate.ToString("MM/dd/yyyy")))
        ' If any of the three List A titles is filled in, the List C document number is forced to
        ' the filler whatever is stored. The List C title, authority and expiration date above are
        ' still printed from the data.
        If data.R_S2ListADocTitle.Trim <> String.Empty Or data.R_S2ListADocTitle2.Trim <> String.Empty Or
           data.R_S2ListADocTitle3.Trim <> String.Empty Then
            acroForm.SetField("txtListCDocumentNo", strNA)
        Else
            acroForm.SetField("txtListCDocumentNo", IIf(data.S2ListCDocNo.Trim = String.Empty, strNA, data.S2ListCDocNo.Trim))

        End If

        'Section 3
        Dim strEmployerPrintTitle As String = objSettingData.EmployerPrintTitle
        Dim strEmployerPrintFirstName As String = objSettingData.EmployerPrintNameFirst
        Dim strEmployerPrintLastName As String = objSettingData.EmployerPrintName
        ' With chkPreparer checked, the employer certification shows the selected preparer's title
        ' and names. Otherwise the settings values are used, each replaced by its company value
        ' only when that value is not empty.
        If chkPreparer.Checked Then
            strEmployerPrintTitle = strPrintTitle
            strEmployerPrintFirstName = strPrintNameFirst
            strEmployerPrintLastName = strPrintName
        Else
            If strCompanyEmployerPrintTitle <> String.Empty Then
                strEmployerPrintTitle = strCompanyEmployerPrintTitle
            End If
            If strCompanyEmployerFirstName <> String.Empty Then
                strEmployerPrintFirstName = strCompanyEmployerFirstName
            End If
            If strCompanyEmployerLastName <> String.Empty Then
                strEmployerPrintLastName = strCompanyEmployerLastName
            End If
        End If
        acroForm.SetField("txtEmployerPrintTitle", strEmployerPrintTitle)
        acroForm.SetField("txtEmployerLastName", strEmployerPrintLastName)
        acroForm.SetField("txtEmployerFirstName", strEmployerPrintFirstName)

        ' Each employer business field follows the same rule: start from the settings value and
        ' take the company value if it is not empty. For example, an empty strCompanyEmployerCity
        ' keeps objSettingData.EmployerCity.
        Dim strEmployerBusinessOrganizationName As String = objSettingData.EmployerBusinessOrganizationName
        If strCompanyEmployerName <> String.Empty Then
            strEmployerBusinessOrganizationName = strCompanyEmployerName
        End If


        Dim strEmployerStreetNameAndNo As String = objSettingData.EmployerStreetNameAndNo
        If strCompanyEmployerAddress <> String.Empty Then
            strEmployerStreetNameAndNo = strCompanyEmployerAddress
        End If


        Dim strEmployerCity As String = objSettingData.EmployerCity
        If strCompanyEmployerCity <> String.Empty Then
            strEmployerCity = strCompanyEmployerCity
        End If

        Dim strEmployerState As String = objSettingData.EmployerState
        If strCompanyEmployerState <> String.Empty Then
            strEmployerState = strCompanyEmployerState
        End If

        Dim strEmployerZipCode As String = objSettingData.EmployerZipCode
        If strCompanyEmployerZipCode <> String.Empty Then
            strEmployerZipCode = strCompanyEmployerZipCode
        End If

        acroForm.SetField("txtEmployerBusinessName", strEmployerBusinessOrganizationName)
        acroForm.SetField("txtEmployerAddress", strEmployerStreetNameAndNo)
        acroForm.SetField("txtEmployerCity", strEmployerCity)
        acroForm.SetField("txtEmployerState", strEmployerState)
        acroForm.SetField("txtEmployerZipCode", strEmployerZipCode)

        ' A non-empty company signature file name replaces the settings signature for both the
        ' Section 2 and the end-of-form employer images.
        If strCompanyEmployerSignature <> String.Empty Then
            strSignatureEmployer = strPath + "\" + strCompanyEmployerSignature
        End If

        ' strNaSection3 is the filler for empty Section 3 fields: "N/A" by default, or blank when
        ' bolUseBlankForSection3 is set.
        Dim strNaSection3 As String = "N/A"
        If objSettingParameterData.bolUseBlankForSection3 = True Then
            strNaSection3 = ""
        End If

        acroForm.SetField("txtNewLastName", IIf(data.S3NewName.Trim = String.Empty, strNaSection3, data.S3NewName.Trim))
        acroForm.SetField("txtNewFirstName",
                      IIf(data.S3NewNameFirst.Trim = String.Empty, strNaSection3, data.S3NewNameFirst.Trim))
        acroForm.SetField("txtNewMiddleName",
                      IIf(data.S3NewNameMiddle.Trim = String.Empty, strNaSection3, data.S3NewNameMiddle.Trim))
        acroForm.SetField("txtDateOfRehire",
                      IIf(data.S3dtmDateOfRehire.ToString("MM/dd/yyyy") = "01/01/1900", strNaSection3,
                          data.S3dtmDateOfRehire.ToString("MM/dd/yyyy")))
        acroForm.SetField("txtNewDocumentTitle",
                      IIf(data.S3DocTitle.Trim = String.Empty, strNaSection3, data.S3DocTitle.Trim))
        acroForm.SetField("txtNewDocumentNo", IIf(data.S3DocNo.Trim = String.Empty, strNaSection3, data.S3DocNo.Trim))
        acroForm.SetField("txtNewExpirationDate",
                      IIf(data.S3dtmExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", strNaSection3,
                          data.S3dtmExpirationDate.ToString("MM/dd/yyyy")))

        ' The last line prints the settings employer as "Last, First" together with the same date
        ' as txtCreatedDate. Either Section 3 setting below runs later and overwrites both fields.
        If chkEmptyLastLine.Checked = False Then
            acroForm.SetField("txtEmployerNameEnd", objSettingData.EmployerPrintName + ", " + objSettingData.EmployerPrintNameFirst)
            acroForm.SetField("txtDateEnd",
                          IIf(strCreatedDate = "01/01/1900", "", strCreatedDate))

        End If

        ' This runs after txtDateEnd has been filled, so only the first date is cleared and the
        ' end date stays.
        If chkRemoveI9Dates.Checked = True Then
            acroForm.SetField("txtCreatedDate", "")
        End If

        ' When enabled, the footer field shows the employee number with a prefix, for example "Emp
        ' # : 1001".
        If objSettingParameterData.bolEmployeeNoOnForms = True Then
            Dim strEmployeeNoBottom As String = "Emp # : " + dataEmployee.EmployeeNo
            acroForm.SetField("txtEmployeeNoBottom", strEmployeeNoBottom)
        End If

        ' Each image uses the same swap. The position of the placeholder's first widget is read as
        ' page, llx, lly, urx, ury. A read-only, icon-only button with that rectangle and the
        ' placeholder's rotation is created, the placeholder is removed, and the button is added
        ' on the same page. SCALE_ICON_ALWAYS with ProportionalIcon False stretches the image to
        ' fill the box.
        If File.Exists(strEmployeeSignature) Then 'If B
            Dim strEmployeeSignatureOld As String = "imgEmployeeSignature"
            Dim strEmployeeSignatureNew As String = "imgEmployeeSignature_new"

            Dim strField As String = acroForm.GetField(strEmployeeSignatureOld)

            ' The swap is skipped when GetField returns Nothing or the text "Nothing". Because And
            ' evaluates both sides, the comparison also runs on Nothing, which VB compares as an
            ' empty string without throwing.
            If Not strField Is Nothing And strField <> "Nothing" Then 'If C
                Dim employeeSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strEmployeeSignatureOld)
                Dim fieldPosition As Single() =
                        stamper.AcroFields.GetFieldPositions(strEmployeeSignatureOld)
                ' The new button gets a different name from the placeholder, so both names can be
                ' handled independently when the placeholder is removed and the button is added.
                Dim newButton = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), strEmployeeSignatureNew)
                newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                newButton.Image = iTextSharp.text.Image.GetInstance(strEmployeeSignature)
                newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newButton.ProportionalIcon = False
                newButton.Options = iTextSharp.text.pdf.BaseField.READ_ONLY
                newButton.Rotation = employeeSignature.Rotation

                stamper.AcroFields.RemoveField(strEmployeeSignatureOld)
                stamper.AddAnnotation(newButton.Field, CInt(fieldPosition(0)))
            End If 'If C
        End If 'If B

        ' The preparer's signature is placed only when the file built from the selected profile
        ' exists; otherwise the placeholder field stays.
        If File.Exists(strSignaturePreparer) Then 'If B
            Dim strPreparerSignatureOld As String = "imgPreparerSignature"
            Dim strPreparerSignatureNew As String = "imgPreparerSignature_new"

            Dim strField As String = acroForm.GetField(strPreparerSignatureOld)

            If Not strField Is Nothing And strField <> "Nothing" Then 'If C
                Dim preparerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strPreparerSignatureOld)

                Dim fieldPosition As Single() =
                        stamper.AcroFields.GetFieldPositions(strPreparerSignatureOld)
                Dim newButton = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), strPreparerSignatureNew)
                newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                newButton.Image = iTextSharp.text.Image.GetInstance(strSignaturePreparer)
                newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newButton.ProportionalIcon = False
                newButton.Options = iTextSharp.text.pdf.BaseField.READ_ONLY
                newButton.Rotation = preparerSignature.Rotation

                stamper.AcroFields.RemoveField(strPreparerSignatureOld)
                stamper.AddAnnotation(newButton.Field, CInt(fieldPosition(0)))
            End If 'If C
        End If 'If B

        ' The Section 2 employer signature follows the same choice as the printed names. With
        ' chkPreparer checked it uses the preparer's image; otherwise it uses the employer image,
        ' which may be the company override.
        If chkPreparer.Checked = True Then 'Check Preparer If B
            If File.Exists(strSignaturePreparer) Then 'If B
                Dim strEmployerSignatureOld As String = "imgEmployerSignature"
                Dim strEmployerSignatureNew As String = "imgEmployerSignature_new"

                Dim strField As String = acroForm.GetField(strEmployerSignatureOld)

                If Not strField Is Nothing And strField <> "Nothing" Then 'If C
                    Dim employerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strEmployerSignatureOld)

                    Dim fieldPosition As Single() =
                            stamper.AcroFields.GetFieldPositions(strEmployerSignatureOld)
                    Dim newButton = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), strEmployerSignatureNew)
                    newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    newButton.Image = iTextSharp.text.Image.GetInstance(strSignaturePreparer)
                    newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    newButton.ProportionalIcon = False
                    newButton.Options = iTextSharp.text.pdf.BaseField.READ_ONLY
                    newButton.Rotation = employerSignature.Rotation

                    stamper.AcroFields.RemoveField(strEmployerSignatureOld)
                    stamper.AddAnnotation(newButton.Field, CInt(fieldPosition(0)))
                End If 'If C
            End If 'If B
        Else 'Check Preparer
            If File.Exists(strSignatureEmployer) Then 'If B
                Dim strEmployerSignatureOld As String = "imgEmployerSignature"
                Dim strEmployerSignatureNew As String = "imgEmployerSignature_new"

                Dim strField As String = acroForm.GetField(strEmployerSignatureOld)

                If Not strField Is Nothing And strField <> "Nothing" Then 'If C
                    Dim employerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strEmployerSignatureOld)

                    Dim fieldPosition As Single() =
                            stamper.AcroFields.GetFieldPositions(strEmployerSignatureOld)
                    Dim newButton = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), strEmployerSignatureNew)
                    newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                    newButton.Image = iTextSharp.text.Image.GetInstance(strSignatureEmployer)
                    newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                    newButton.ProportionalIcon = False
                    newButton.Options = iTextSharp.text.pdf.BaseField.READ_ONLY
                    newButton.Rotation = employerSignature.Rotation

                    stamper.AcroFields.RemoveField(strEmployerSignatureOld)
                    stamper.AddAnnotation(newButton.Field, CInt(fieldPosition(0)))
                End If 'If C
            End If 'If B
        End If



        ' The end-of-form signature is placed only when the last line is kept and bolNaForSection3
        ' is off. In those cases bolNaForSection3 would otherwise remove the image again.
        If chkEmptyLastLine.Checked = False Then
            If objSettingParameterData.bolNaForSection3 = False Then
                If File.Exists(strSignatureEmployer) Then 'If B
                    Dim strEmployerSignatureOld As String = "imgEmployerSignatureEnd"
                    Dim strEmployerSignatureNew As String = "imgEmployerSignatureEnd_new"

                    Dim strField As String = acroForm.GetField(strEmployerSignatureOld)

                    If Not strField Is Nothing And strField <> "Nothing" Then 'If C
                        Dim employerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strEmployerSignatureOld)

                        Dim fieldPosition As Single() =
                                stamper.AcroFields.GetFieldPositions(strEmployerSignatureOld)
                        Dim newButton = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), strEmployerSignatureNew)
                        newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                        newButton.Image = iTextSharp.text.Image.GetInstance(strSignatureEmployer)
                        newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                        newButton.ProportionalIcon = False
                        newButton.Options = iTextSharp.text.pdf.BaseField.READ_ONLY
                        newButton.Rotation = employerSignature.Rotation

                        stamper.AcroFields.RemoveField(strEmployerSignatureOld)
                        stamper.AddAnnotation(newButton.Field, CInt(fieldPosition(0)))
                    End If 'If C
                End If 'If B
            End If 'bolNaForSection3
        Else
            ' With the last line emptied, the placeholder is removed without a replacement, so the
            ' end signature box prints empty.
            Dim strEmployerSignatureOld As String = "imgEmployerSignatureEnd"
            Dim strField As String = acroForm.GetField(strEmployerSignatureOld)

            If Not strField Is Nothing And strField <> "Nothing" Then 'If C
                Dim employerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strEmployerSignatureOld)

                Dim fieldPosition As Single() =
                        stamper.AcroFields.GetFieldPositions(strEmployerSignatureOld)

                stamper.AcroFields.RemoveField(strEmployerSignatureOld)
            End If 'If C
        End If
        'End Section 3


        If (True) Then
            Dim strBarcodeOld As String = "imgBarcode1"
            Dim strBarcodeNew As String = "imgBarcode1_new"

            Dim strField As String = acroForm.GetField(strBarcodeOld)

            If Not strField Is Nothing And strField <> "Nothing" Then
                Dim employerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strBarcodeOld)

                Dim fieldPosition As Single() =
                            stamper.AcroFields.GetFieldPositions(strBarcodeOld)
                Dim newButton = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), strBarcodeNew)
                newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                newButton.Image = frmFormI9New.getBarcode2D_Page1(strID, cmbPreparer.SelectedValue)
                newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newButton.ProportionalIcon = False
                newButton.Options = iTextSharp.text.pdf.BaseField.READ_ONLY
                newButton.Rotation = employerSignature.Rotation

                stamper.AcroFields.RemoveField(strBarcodeOld)
                stamper.AddAnnotation(newButton.Field, CInt(fieldPosition(0)))
            End If
        End If


        ' This is the same always-run swap for the second barcode, with its image taken from
        ' getBarcode2D_Page2.
        If (True) Then
            Dim strBarcodeOld As String = "imgBarcode2"
            Dim strBarcodeNew As String = "imgBarcode2_new"

            Dim strField As String = acroForm.GetField(strBarcodeOld)

            If Not strField Is Nothing And strField <> "Nothing" Then
                Dim employerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strBarcodeOld)

                Dim fieldPosition As Single() =
                            stamper.AcroFields.GetFieldPositions(strBarcodeOld)
                Dim newButton = New PushbuttonField(stamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), strBarcodeNew)
                newButton.Layout = PushbuttonField.LAYOUT_ICON_ONLY
                newButton.Image = frmFormI9New.getBarcode2D_Page2(strID, cmbPreparer.SelectedValue)
                newButton.ScaleIcon = PushbuttonField.SCALE_ICON_ALWAYS
                newButton.ProportionalIcon = False
                newButton.Options = iTextSharp.text.pdf.BaseField.READ_ONLY
                newButton.Rotation = employerSignature.Rotation

                stamper.AcroFields.RemoveField(strBarcodeOld)
                stamper.AddAnnotation(newButton.Field, CInt(fieldPosition(0)))
            End If
        End If

        ' This runs after the image swaps and the last-line text, so it overrides
        ' txtEmployerNameEnd and txtDateEnd with "N/A". It checks both the placeholder name and
        ' the replacement name, removing each one the form still reports.
        If objSettingParameterData.bolNaForSection3 = True Then
            acroForm.SetField("txtEmployerNameEnd", "N/A")
            acroForm.SetField("txtDateEnd", "N/A")
            acroForm.SetField("txtSection3NA", "N/A")

            Dim strEmployerSignatureOld As String = "imgEmployerSignatureEnd"
            Dim strField As String = acroForm.GetField(strEmployerSignatureOld)

            If Not strField Is Nothing And strField <> "Nothing" Then 'If C
                Dim employerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strEmployerSignatureOld)

                Dim fieldPosition As Single() =
                        stamper.AcroFields.GetFieldPositions(strEmployerSignatureOld)

                stamper.AcroFields.RemoveField(strEmployerSignatureOld)
            End If 'If C

            strEmployerSignatureOld = "imgEmployerSignatureEnd_new"
            strField = acroForm.GetField(strEmployerSignatureOld)

            If Not strField Is Nothing And strField <> "Nothing" Then 'If C
                Dim employerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strEmployerSignatureOld)

                Dim fieldPosition As Single() =
                        stamper.AcroFields.GetFieldPositions(strEmployerSignatureOld)

                stamper.AcroFields.RemoveField(strEmployerSignatureOld)
            End If 'If C
        End If

        ' This runs after the "N/A" block, so when both settings are on, the blank values win.
        ' With bolNaForSection3 off and the last line kept, the check on the "_new" name targets
        ' the signature button added at 593.
        If objSettingParameterData.bolUseBlankForSection3 = True Then
            acroForm.SetField("txtEmployerNameEnd", "")
            acroForm.SetField("txtDateEnd", "")
            acroForm.SetField("txtSection3NA", "")

            Dim strEmployerSignatureOld As String = "imgEmployerSignatureEnd"
            Dim strField As String = acroForm.GetField(strEmployerSignatureOld)

            If Not strField Is Nothing And strField <> "Nothing" Then 'If C
                Dim employerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strEmployerSignatureOld)

                Dim fieldPosition As Single() =
                        stamper.AcroFields.GetFieldPositions(strEmployerSignatureOld)
                stamper.AcroFields.RemoveField(strEmployerSignatureOld)
            End If 'If C

            strEmployerSignatureOld = "imgEmployerSignatureEnd_new"
            strField = acroForm.GetField(strEmployerSignatureOld)

            If Not strField Is Nothing And strField <> "Nothing" Then 'If C
                Dim employerSignature As PushbuttonField = acroForm.GetNewPushbuttonFromField(strEmployerSignatureOld)

                Dim fieldPosition As Single() =
                        stamper.AcroFields.GetFieldPositions(strEmployerSignatureOld)
                stamper.AcroFields.RemoveField(strEmployerSignatureOld)
            End If 'If C
        End If


        ' Leaving flattening off keeps the fields editable in the output. Closing the stamper
        ' finishes writing the file through fsOutput, and only then is the render marked as
        ' written.
        stamper.FormFlattening = False
        stamper.Close()
        objPdfReader.Close()
        ' Everything after this point, such as opening the file or the audit call, can still
        ' throw. The Catch then rethrows but keeps the finished file.
        bolWritten = True

        ' The file is opened through WinFunction.OpenFile. Closing the returned Process object
        ' only releases the handle and leaves the viewer running.
        If (bolOpen = True) Then
            If System.IO.File.Exists(strFinalPDF2) Then
                Dim objProcess As New Process
                objProcess = WinFunction.OpenFile(strFinalPDF2)
                If objProcess IsNot Nothing Then
                    objProcess.Close()
                End If
            End If
        End If
        ' strFileI9 receives the path only after a successful write, and the export is then
        ' recorded in the audit trail under the employee's number and name.
        strFileI9 = strFinalPDF2
        InsertToAuditTrail("PDF I9", "Export to PDF", "", "", "", dataEmployee.EmployeeNo, strName)
        Catch
            ' Before bolWritten is set, the stamper is closed inside its own Try, because closing
            ' a half-built document can itself throw. The stream and reader are then released so
            ' the partial file can be deleted.
            If Not bolWritten Then
                If stamper IsNot Nothing Then
                    Try
                        stamper.Close()
                    Catch
                    End Try
                End If
                If fsOutput IsNot Nothing Then fsOutput.Dispose()
                If objPdfReader IsNot Nothing Then objPdfReader.Close()
                If File.Exists(strFinalPDF2) Then File.Delete(strFinalPDF2)
            End If
            ' The bare Throw rethrows the original exception with its stack trace after the
            ' cleanup.
            Throw
        End Try
    End Sub
#End Region
#End Region

End Class
