' Fills a PDF form template with one person's I-9 record, employee record and application
' settings, saves it as a dated file under the PDF output folder, and then opens it.
' RenderReportI9New works in four stages: it builds and clears the output path, picks one of
' fifteen numbered preparer profiles from the combo box, sets text and checkbox fields through
' AcroFields, and then swaps named pushbutton fields for read-only image buttons that carry
' signature images and two generated barcodes. The form controls cmbPreparer, chkUseTranslator,
' chkPreparer and chkEmptyLastLine decide which values and images go where, and the shared objects
' objSettingData, objFormI9 and objEmployee supply the data. The stamper must be closed before the
' output stream so that the stamped document is written out, and the file is passed to
' WinFunction.OpenFile only after both are closed.
Partial Public Class frmFormI9New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strID is the key for both database lookups and for both barcode images. strEmployeeNo and
    ''' strName are used only to build the output file name. The method returns nothing, and its
    ''' effects are the PDF written to disk and the viewer process started at the end. Any exception
    ''' thrown inside the Try leaves the method after Finally has closed the streams, so the open
    ''' step is skipped.
    ''' </summary>
    Private Sub RenderReportI9New(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String)
        Dim fPDF As String
        ' strPathPDF is joined to "I9\" as plain text, so it must end with a path separator for I9
        ' to become a subfolder. For example, "C:\Out\" gives "C:\Out\I9\", while "C:\Out" would
        ' give "C:\OutI9\".
        Dim folder As String = strPathPDF & "I9\"
        ' Directory.CreateDirectory also creates any missing parent folders, so the output tree
        ' can start out empty.
        If System.IO.Directory.Exists(folder) = False Then
            System.IO.Directory.CreateDirectory(folder)
        End If
        ' The name is built from the employee number, the name and today's date, so running the
        ' method twice on the same day for the same person targets the same file. For example,
        ' "100" and "Name" give "100 - Name - dd_MM_yyyy.PDF" with today's day, month and year
        ' filled in.
        fPDF = folder & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        ' An older file from the same day is deleted before it is written again. If that file is
        ' open in a viewer, Delete throws before any template work begins.
        If System.IO.File.Exists(fPDF) = True Then
            System.IO.File.Delete(fPDF)
        End If
        ' CodeBase is a URI string. GetDirectoryName turns its slashes into backslashes and leaves
        ' a "file:" prefix, which the next line removes.
        Dim rootFolder As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        rootFolder = rootFolder.Replace("file:\", "").Replace("file:", "")
        ' A result with no drive colon and no leading slash is treated as a network share and gets
        ' a leading double backslash. For example, "file:\C:\App" becomes "C:\App", while
        ' "server\share\App" becomes "\\server\share\App".
        If rootFolder.Contains(":") = False And Not rootFolder.StartsWith("/") Then
            rootFolder = "\\" & rootFolder
        End If
        ' The template is expected to sit in the same folder as the running assembly. The
        ' signature image paths below use this same rootFolder.
        Dim TemplateI9 As String = rootFolder & "\TemplateI9.pdf"
        ' The reader is opened before the Try block. If the template is missing or unreadable the
        ' constructor throws, and there is nothing yet to close.
        Dim pdfReader As iTextSharp.text.pdf.PdfReader = New iTextSharp.text.pdf.PdfReader(TemplateI9)
        Dim pdfOutput As System.IO.FileStream = Nothing
        Try
        ' FileMode.Create truncates or creates the output file. The stream stays Nothing if this
        ' line throws, which the Finally block checks for.
        pdfOutput = New System.IO.FileStream(fPDF, IO.FileMode.Create)
        ' The final True argument opens the stamper in append mode, so every change is written as
        ' an incremental update after the template's original bytes instead of rewriting the whole
        ' file.
        Dim pdfStamper As iTextSharp.text.pdf.PdfStamper = New iTextSharp.text.pdf.PdfStamper(pdfReader, pdfOutput, "\"c, True)
        ' Every text and checkbox value below goes through this AcroFields object. SetField
        ' returns False and changes nothing when the template has no field with the given name, so
        ' a misspelled field name fails silently.
        Dim pdfFormFields As iTextSharp.text.pdf.AcroFields = pdfStamper.AcroFields

        ' All of these start empty, but every branch of the Select below assigns each preparer
        ' variable, so the empty defaults never reach the form.
        Dim strSignature As String = String.Empty
        Dim strPreparerSignature As String = String.Empty
        Dim strEmployerSignature As String = String.Empty
        Dim strPreparerPrintTitle As String = String.Empty
        Dim strPreparerPrintStreetNameAndNo As String = String.Empty
        Dim strPreparerPrintName As String = String.Empty
        Dim strPreparerPrintNameFirst As String = String.Empty
        Dim strPreparerCity As String = String.Empty
        Dim strPreparerState As String = String.Empty
        Dim strPreparerZipCode As String = String.Empty

        ' The combo box value is matched as text against "1" through "15", and each case reads the
        ' settings properties with the matching numeric suffix. For example, "7" reads
        ' PreparerSignature7, PreparerCity7 and the rest of that set. Nothing, "0", "16" or any
        ' other value falls to Case Else, which reads the same unsuffixed set as "1". Adding a
        ' sixteenth profile needs both a new case here and the matching settings properties.
        Dim strPreparer As String = cmbPreparer.SelectedValue
        Select Case strPreparer
            Case "1"
                strPreparerSignature = objSettingData.PreparerSignature
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo
                strPreparerPrintName = objSettingData.PreparerPrintName
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst
                strPreparerCity = objSettingData.PreparerCity
                strPreparerState = objSettingData.PreparerState
                strPreparerZipCode = objSettingData.PreparerZipCode
            Case "2"
                strPreparerSignature = objSettingData.PreparerSignature2
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle2
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo2
                strPreparerPrintName = objSettingData.PreparerPrintName2
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst2
                strPreparerCity = objSettingData.PreparerCity2
                strPreparerState = objSettingData.PreparerState2
                strPreparerZipCode = objSettingData.PreparerZipCode2
            Case "3"
                strPreparerSignature = objSettingData.PreparerSignature3
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle3
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo3
                strPreparerPrintName = objSettingData.PreparerPrintName3
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst3
                strPreparerCity = objSettingData.PreparerCity3
                strPreparerState = objSettingData.PreparerState3
                strPreparerZipCode = objSettingData.PreparerZipCode3
            Case "4"
                strPreparerSignature = objSettingData.PreparerSignature4
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle4
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo4
                strPreparerPrintName = objSettingData.PreparerPrintName4
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst4
                strPreparerCity = objSettingData.PreparerCity4
                strPreparerState = objSettingData.PreparerState4
                strPreparerZipCode = objSettingData.PreparerZipCode4
            Case "5"
                strPreparerSignature = objSettingData.PreparerSignature5
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle5
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo5
                strPreparerPrintName = objSettingData.PreparerPrintName5
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst5
                strPreparerCity = objSettingData.PreparerCity5
                strPreparerState = objSettingData.PreparerState5
                strPreparerZipCode = objSettingData.PreparerZipCode5
            Case "6"
                strPreparerSignature = objSettingData.PreparerSignature6
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle6
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo6
                strPreparerPrintName = objSettingData.PreparerPrintName6
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst6
                strPreparerCity = objSettingData.PreparerCity6
                strPreparerState = objSettingData.PreparerState6
                strPreparerZipCode = objSettingData.PreparerZipCode6
            Case "7"
                strPreparerSignature = objSettingData.PreparerSignature7
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle7
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo7
                strPreparerPrintName = objSettingData.PreparerPrintName7
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst7
                strPreparerCity = objSettingData.PreparerCity7
                strPreparerState = objSettingData.PreparerState7
                strPreparerZipCode = objSettingData.PreparerZipCode7
            Case "8"
                strPreparerSignature = objSettingData.PreparerSignature8
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle8
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo8
                strPreparerPrintName = objSettingData.PreparerPrintName8
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst8
                strPreparerCity = objSettingData.PreparerCity8
                strPreparerState = objSettingData.PreparerState8
                strPreparerZipCode = objSettingData.PreparerZipCode8
            Case "9"
                strPreparerSignature = objSettingData.PreparerSignature9
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle9
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo9
                strPreparerPrintName = objSettingData.PreparerPrintName9
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst9
                strPreparerCity = objSettingData.PreparerCity9
                strPreparerState = objSettingData.PreparerState9
                strPreparerZipCode = objSettingData.PreparerZipCode9
            Case "10"
                strPreparerSignature = objSettingData.PreparerSignature10
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle10
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo10
                strPreparerPrintName = objSettingData.PreparerPrintName10
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst10
                strPreparerCity = objSettingData.PreparerCity10
                strPreparerState = objSettingData.PreparerState10
                strPreparerZipCode = objSettingData.PreparerZipCode10
            Case "11"
                strPreparerSignature = objSettingData.PreparerSignature11
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle11
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo11
                strPreparerPrintName = objSettingData.PreparerPrintName11
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst11
                strPreparerCity = objSettingData.PreparerCity11
                strPreparerState = objSettingData.PreparerState11
                strPreparerZipCode = objSettingData.PreparerZipCode11
            Case "12"
                strPreparerSignature = objSettingData.PreparerSignature12
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle12
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo12
                strPreparerPrintName = objSettingData.PreparerPrintName12
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst12
                strPreparerCity = objSettingData.PreparerCity12
                strPreparerState = objSettingData.PreparerState12
                strPreparerZipCode = objSettingData.PreparerZipCode12
            Case "13"
                strPreparerSignature = objSettingData.PreparerSignature13
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle13
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo13
                strPreparerPrintName = objSettingData.PreparerPrintName13
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst13
                strPreparerCity = objSettingData.PreparerCity13
                strPreparerState = objSettingData.PreparerState13
                strPreparerZipCode = objSettingData.PreparerZipCode13
            Case "14"
                strPreparerSignature = objSettingData.PreparerSignature14
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle14
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo14
                strPreparerPrintName = objSettingData.PreparerPrintName14
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst14
                strPreparerCity = objSettingData.PreparerCity14
                strPreparerState = objSettingData.PreparerState14
                strPreparerZipCode = objSettingData.PreparerZipCode14
            Case "15"
                strPreparerSignature = objSettingData.PreparerSignature15
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle15
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo15
                strPreparerPrintName = objSettingData.PreparerPrintName15
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst15
                strPreparerCity = objSettingData.PreparerCity15
                strPreparerState = objSettingData.PreparerState15
                strPreparerZipCode = objSettingData.PreparerZipCode15
            Case Else
                strPreparerSignature = objSettingData.PreparerSignature
                strPreparerPrintTitle = objSettingData.PreparerPrintTitle
                strPreparerPrintStreetNameAndNo = objSettingData.PreparerStreetNameAndNo
                strPreparerPrintName = objSettingData.PreparerPrintName
                strPreparerPrintNameFirst = objSettingData.PreparerPrintNameFirst
                strPreparerCity = objSettingData.PreparerCity
                strPreparerState = objSettingData.PreparerState
                strPreparerZipCode = objSettingData.PreparerZipCode
        End Select
        ' The form record and the employee record are both looked up with the same strID, so the
        ' two tables must share that key for the employee signature and hire date to match the
        ' form.
        Dim dtFormI9I As MsFormI9.FormI9Data = objFormI9.getDatByID(strID)
        Dim dtEmployeeInfo As MsEmployees.EmployeesData = objEmployee.getDatByID(strID)

        ' The stored signature values are treated as file names relative to the application
        ' folder. Each image is placed later only if this combined path passes File.Exists.
        strPreparerSignature = rootFolder & "\" & strPreparerSignature
        strEmployerSignature = rootFolder & "\" & objSettingData.EmployerSignature
        strSignature = rootFolder & "\" & dtEmployeeInfo.EmployeeSignature

        ' Name and address fields are copied as stored, with no trimming and no "N/A" default,
        ' unlike the optional fields further down.
        pdfFormFields.SetField("txtLastName", dtFormI9I.LastName)
        pdfFormFields.SetField("txtFirstName", dtFormI9I.FirstName)
        pdfFormFields.SetField("txtMiddleName", dtFormI9I.MiddleName)
        ' The maiden name is trimmed, and an empty or all-blank value prints "N/A". IIf evaluates
        ' both of its branches before choosing one, so both Trim calls run every time.
        pdfFormFields.SetField("txtOtherLastName", IIf(dtFormI9I.MaidenName.Trim = String.Empty, "N/A", dtFormI9I.MaidenName.Trim))
        pdfFormFields.SetField("txtAddress", dtFormI9I.Address)
        pdfFormFields.SetField("txtAptNo", dtFormI9I.S1AptNo)
        pdfFormFields.SetField("txtCity", dtFormI9I.City)
        pdfFormFields.SetField("txtState", dtFormI9I.State)
        pdfFormFields.SetField("txtZipCode", dtFormI9I.PostalCode)
        ' A birth date that formats as 01/01/1900 is treated as "no date" and printed blank. Every
        ' other date below uses the same test, but some print "N/A" instead of a blank.
        pdfFormFields.SetField("txtBirthday", IIf(dtFormI9I.dtmBOD.ToString("MM/dd/yyyy") = "01/01/1900", "", dtFormI9I.dtmBOD.ToString("MM/dd/yyyy")))
        pdfFormFields.SetField("txtSocialSecurityNo", dtFormI9I.SocialSecurityNo)
        ' Email and phone follow the same blank-to-"N/A" rule as the maiden name.
        pdfFormFields.SetField("txtEmailAddress", IIf(dtFormI9I.Email.Trim = String.Empty, "N/A", dtFormI9I.Email.Trim))
        pdfFormFields.SetField("txtTelephoneNo", IIf(dtFormI9I.PhoneNo.Trim = String.Empty, "N/A", dtFormI9I.PhoneNo.Trim))
        ' Status codes "1" to "4" choose the export values chk1 to chk4 of the citizenship
        ' checkbox group. Any other value, including one with surrounding spaces since this test
        ' does not trim, leaves every box unchecked.
        If dtFormI9I.ImigrationStatus = "1" Then
            pdfFormFields.SetField("chkCitizen", "chk1")
        ElseIf dtFormI9I.ImigrationStatus = "2" Then
            pdfFormFields.SetField("chkCitizen", "chk2")
        ElseIf dtFormI9I.ImigrationStatus = "3" Then
            pdfFormFields.SetField("chkCitizen", "chk3")
        ElseIf dtFormI9I.ImigrationStatus = "4" Then
            pdfFormFields.SetField("chkCitizen", "chk4")
        End If
        ' The alien number is printed only for status "3" and the expiration date only for status
        ' "4". For status "4" with a date of 01/01/1900, the expiration still prints "N/A".
        pdfFormFields.SetField("txtAlienNo", IIf(dtFormI9I.ImigrationStatus.Trim = "3", dtFormI9I.S1AlienNo.Trim, "N/A"))
        pdfFormFields.SetField("txtAlienExpirationDate", IIf(dtFormI9I.ImigrationStatus.Trim = "4", IIf(dtFormI9I.S1dtmAlienExpDate.ToString("MM/dd/yyyy") = "01/01/1900", "N/A", dtFormI9I.S1dtmAlienExpDate.ToString("MM/dd/yyyy")), "N/A"))
        ' chkAlienAuthorizedToWork "1" prints the alien number in the second alien number box. "2"
        ' instead fills the I-94 number, the foreign passport number and the country of issuance.
        ' Every field not chosen prints "N/A", and none of these values is trimmed.
        pdfFormFields.SetField("txtAlienNo2", IIf(dtFormI9I.chkAlienAuthorizedToWork = "1", dtFormI9I.S1AlienNo, "N/A"))
        pdfFormFields.SetField("txtI94AdmissionNo", IIf(dtFormI9I.chkAlienAuthorizedToWork = "2", dtFormI9I.S1I94AdmissionNumber, "N/A"))
        pdfFormFields.SetField("txtForeignPassportNo", IIf(dtFormI9I.chkAlienAuthorizedToWork = "2", dtFormI9I.S1ForeignPassportNo, "N/A"))
        pdfFormFields.SetField("txtCountryIssuance", IIf(dtFormI9I.chkAlienAuthorizedToWork = "2", dtFormI9I.S1CountryOfIssuance, "N/A"))
        Dim strDateHire As String = String.Empty
        ' DateHire is stored as text. When it is empty, the record's creation date is formatted as
        ' the hire date. Otherwise the text is used as it stands, so the sentinel test below
        ' matches only if that text is exactly "01/01/1900".
        If dtEmployeeInfo.DateHire = "" Then
            strDateHire = dtEmployeeInfo.dtmCreatedDate.ToString("MM/dd/yyyy")
        Else
            strDateHire = dtEmployeeInfo.DateHire
        End If

        pdfFormFields.SetField("txtCreatedDate", IIf(strDateHire = "01/01/1900", "", strDateHire))

        ' A checked translator box sets the preparer checkbox to chk2 and an unchecked one sets it
        ' to chk1. The preparer name and address below are filled in either case.
        If chkUseTranslator.Checked = True Then
            pdfFormFields.SetField("chkPreparer", "chk2")
        Else
            pdfFormFields.SetField("chkPreparer", "chk1")
        End If
        pdfFormFields.SetField("txtPreparerLastName", strPreparerPrintName)
        pdfFormFields.SetField("txtPreparerFirstName", strPreparerPrintNameFirst)
        pdfFormFields.SetField("txtPreparerAddress", strPreparerPrintStreetNameAndNo)
        pdfFormFields.SetField("txtPreparerCity", strPreparerCity)
        pdfFormFields.SetField("txtPreparerState", strPreparerState)
        pdfFormFields.SetField("txtPreparerZipCode", strPreparerZipCode)

        ' The raw status code is also written to its own field, besides the checkbox choice above.
        pdfFormFields.SetField("txtImmigrationStatus", dtFormI9I.ImigrationStatus)

        ' List A has three document sets, and Lists B and C have one each. Blank titles, issuing
        ' authorities and numbers print "N/A", while sentinel expiration dates print blank.
        pdfFormFields.SetField("txtListADocumentTitle", IIf(dtFormI9I.R_S2ListADocTitle.Trim = String.Empty, "N/A", dtFormI9I.R_S2ListADocTitle.Trim))
        pdfFormFields.SetField("txtListAIssuingAuthority", IIf(dtFormI9I.S2ListAIssuingAuthority.Trim = String.Empty, "N/A", dtFormI9I.S2ListAIssuingAuthority.Trim))
        pdfFormFields.SetField("txtListADocumentNo", IIf(dtFormI9I.S2ListADocNo1.Trim = String.Empty, "N/A", dtFormI9I.S2ListADocNo1.Trim))
        pdfFormFields.SetField("txtListAExpirationDate", IIf(dtFormI9I.S2ListADocExpirationDate1.ToString("MM/dd/yyyy") = "01/01/1900", "", dtFormI9I.S2ListADocExpirationDate1.ToString("MM/dd/yyyy")))
        pdfFormFields.SetField("txtListADocumentTitle2", IIf(dtFormI9I.R_S2ListADocTitle2.Trim = String.Empty, "N/A", dtFormI9I.R_S2ListADocTitle2.Trim))
        pdfFormFields.SetField("txtListAIssuingAuthority2", IIf(dtFormI9I.S2ListAIssuingAuthority2.Trim = String.Empty, "N/A", dtFormI9I.S2ListAIssuingAuthority2.Trim))
        pdfFormFields.SetField("txtListADocumentNo2", IIf(dtFormI9I.S2ListADocNo2.Trim = String.Empty, "N/A", dtFormI9I.S2ListADocNo2.Trim))
        pdfFormFields.SetField("txtListAExpirationDate2", IIf(dtFormI9I.S2ListADocExpirationDate2.ToString("MM/dd/yyyy") = "01/01/1900", "", dtFormI9I.S2ListADocExpirationDate2.ToString("MM/dd/yyyy")))
        pdfFormFields.SetField("txtListADocumentTitle3", IIf(dtFormI9I.R_S2ListADocTitle3.Trim = String.Empty, "N/A", dtFormI9I.R_S2ListADocTitle3.Trim))
        pdfFormFields.SetField("txtListAIssuingAuthority3", IIf(dtFormI9I.S2ListAIssuingAuthority3.Trim = String.Empty, "N/A", dtFormI9I.S2ListAIssuingAuthority3.Trim))
        pdfFormFields.SetField("txtListADocumentNo3", IIf(dtFormI9I.S2ListADocNo3.Trim = String.Empty, "N/A", dtFormI9I.S2ListADocNo3.Trim))
        pdfFormFields.SetField("txtListAExpirationDate3", IIf(dtFormI9I.S2ListADocExpirationDate3.ToString("MM/dd/yyyy") = "01/01/1900", "", dtFormI9I.S2ListADocExpirationDate3.ToString("MM/dd/yyyy")))
        pdfFormFields.SetField("txtListBDocumentTitle", IIf(dtFormI9I.R_S2ListBDocTitle.Trim = String.Empty, "N/A", dtFormI9I.R_S2ListBDocTitle.Trim))
        pdfFormFields.SetField("txtListBIssuingAuthority", IIf(dtFormI9I.S2ListBIssuingAuthority.Trim = String.Empty, "N/A", dtFormI9I.S2ListBIssuingAuthority.Trim))
        pdfFormFields.SetField("txtListBDocumentNo", IIf(dtFormI9I.S2ListBDocNo.Trim = String.Empty, "N/A", dtFormI9I.S2ListBDocNo.Trim))
        pdfFormFields.SetField("txtListBExpirationDate", IIf(dtFormI9I.S2ListBDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", "", dtFormI9I.S2ListBDocExpirationDate.ToString("MM/dd/yyyy")))
        pdfFormFields.SetField("txtListCDocumentTitle", IIf(dtFormI9I.R_S2ListCDocTitle.Trim = String.Empty, "N/A", dtFormI9I.R_S2ListCDocTitle.Trim))
        pdfFormFields.SetField("txtListCIssuingAuthority", IIf(dtFormI9I.S2ListCIssuingAuthority.Trim = String.Empty, "N/A", dtFormI9I.S2ListCIssuingAuthority.Trim))
        pdfFormFields.SetField("txtListCDocumentNo", IIf(dtFormI9I.S2ListCDocNo.Trim = String.Empty, "N/A", dtFormI9I.S2ListCDocNo.Trim))
        pdfFormFields.SetField("txtListCExpirationDate", IIf(dtFormI9I.S2ListCDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", "", dtFormI9I.S2ListCDocExpirationDate.ToString("MM/dd/yyyy")))

        ' With chkPreparer checked, the employer representative's title and name come from the
        ' selected preparer profile, and otherwise from the employer settings. The business name
        ' and address below always come from the employer settings.
        If chkPreparer.Checked = True Then
            pdfFormFields.SetField("txtEmployerPrintTitle", strPreparerPrintTitle)
            pdfFormFields.SetField("txtEmployerLastName", strPreparerPrintName)
            pdfFormFields.SetField("txtEmployerFirstName", strPreparerPrintNameFirst)
        Else
            pdfFormFields.SetField("txtEmployerPrintTitle", objSettingData.EmployerPrintTitle)
            pdfFormFields.SetField("txtEmployerLastName", objSettingData.EmployerPrintName)
            pdfFormFields.SetField("txtEmployerFirstName", objSettingData.EmployerPrintNameFirst)
        End If

        pdfFormFields.SetField("txtEmployerBusinessName", objSettingData.EmployerBusinessOrganizationName)
        pdfFormFields.SetField("txtEmployerAddress", objSettingData.EmployerStreetNameAndNo)
        pdfFormFields.SetField("txtEmployerCity", objSettingData.EmployerCity)
        pdfFormFields.SetField("txtEmployerState", objSettingData.EmployerState)
        pdfFormFields.SetField("txtEmployerZipCode", objSettingData.EmployerZipCode)

        ' The Section 3 fields for a new name and for rehire documents print "N/A" when blank, and
        ' their sentinel dates also print "N/A" rather than blank.
        pdfFormFields.SetField("txtNewLastName", IIf(dtFormI9I.S3NewName.Trim = String.Empty, "N/A", dtFormI9I.S3NewName.Trim))
        pdfFormFields.SetField("txtNewFirstName", IIf(dtFormI9I.S3NewNameFirst.Trim = String.Empty, "N/A", dtFormI9I.S3NewNameFirst.Trim))
        pdfFormFields.SetField("txtNewMiddleName", IIf(dtFormI9I.S3NewNameMiddle.Trim = String.Empty, "N/A", dtFormI9I.S3NewNameMiddle.Trim))
        pdfFormFields.SetField("txtDateOfRehire", IIf(dtFormI9I.S3dtmDateOfRehire.ToString("MM/dd/yyyy") = "01/01/1900", "N/A", dtFormI9I.S3dtmDateOfRehire.ToString("MM/dd/yyyy")))
        pdfFormFields.SetField("txtNewDocumentTitle", IIf(dtFormI9I.S3DocTitle.Trim = String.Empty, "N/A", dtFormI9I.S3DocTitle.Trim))
        pdfFormFields.SetField("txtNewDocumentNo", IIf(dtFormI9I.S3DocNo.Trim = String.Empty, "N/A", dtFormI9I.S3DocNo.Trim))
        pdfFormFields.SetField("txtNewExpirationDate", IIf(dtFormI9I.S3dtmExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900", "N/A", dtFormI9I.S3dtmExpirationDate.ToString("MM/dd/yyyy")))

        ' When the last line is not to be left empty, it gets the employer name as "last, first"
        ' and today's date. For example, EmployerPrintName "L" and EmployerPrintNameFirst "F" give
        ' "L, F". When the box is checked, both fields keep whatever the template holds.
        If chkEmptyLastLine.Checked = False Then
            pdfFormFields.SetField("txtEmployerNameEnd", objSettingData.EmployerPrintName & ", " & objSettingData.EmployerPrintNameFirst)
            pdfFormFields.SetField("txtDateEnd", Now.ToString("MM/dd/yyyy"))
        End If

        ''Employee Signature
        If System.IO.File.Exists(strSignature) = True Then
            ' Each image slot uses the same steps. It confirms that the template field exists,
            ' because GetField returns Nothing for an unknown name and the text "Nothing" is also
            ' rejected. It then builds a new pushbutton over the same rectangle, removes the old
            ' field and adds the new button to the original page. If the signature file is
            ' missing, the template field is left in place untouched.
            Dim imgEmployeeSignatureName As String = "imgEmployeeSignature"
            Dim imgEmployeeSignatureNameNew As String = "imgEmployeeSignature_new"
            Dim fieldValue As String = pdfFormFields.GetField(imgEmployeeSignatureName)
            If fieldValue IsNot Nothing And Not fieldValue = "Nothing" Then
                ' The old field is wrapped as a pushbutton only so that its Rotation can be
                ' copied, which keeps the image turned the same way as the template's box.
                Dim buttonField As iTextSharp.text.pdf.PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(imgEmployeeSignatureName)

                ' GetFieldPositions must be read before RemoveField, because the field and its
                ' rectangle are gone afterwards. Only the first widget, the first 5 values, is used. If the
                ' template field has several widgets, only that one gets the image.
                Dim fieldPosition As Single() = pdfStamper.AcroFields.GetFieldPositions(imgEmployeeSignatureName)
                ' Values 1 to 4 are the lower-left x, lower-left y, upper-right x and upper-right
                ' y of the first widget. The "_new" suffix keeps the new name from clashing with
                ' the old field, which still exists until RemoveField runs.
                Dim buttonFieldNew As iTextSharp.text.pdf.PushbuttonField = New iTextSharp.text.pdf.PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), imgEmployeeSignatureNameNew)
                buttonFieldNew.Layout = iTextSharp.text.pdf.PushbuttonField.LAYOUT_ICON_ONLY
                ' Image.GetInstance reads and decodes the file right away, so a file that exists
                ' but is not a supported image throws here and ends the method through Finally.
                buttonFieldNew.Image = iTextSharp.text.Image.GetInstance(strSignature)
                ' SCALE_ICON_ALWAYS together with ProportionalIcon False stretches the image to
                ' fill the whole box, so its aspect ratio is not kept.
                buttonFieldNew.ScaleIcon = iTextSharp.text.pdf.PushbuttonField.SCALE_ICON_ALWAYS
                buttonFieldNew.ProportionalIcon = False
                ' READ_ONLY stops a viewer from treating the image button as something to click or
                ' change.
                buttonFieldNew.Options = iTextSharp.text.pdf.TextField.READ_ONLY
                buttonFieldNew.Rotation = buttonField.Rotation

                pdfStamper.AcroFields.RemoveField(imgEmployeeSignatureName)
                ' Value 0 is the page number of the first widget. The new button is placed on that
                ' page at the rectangle read above.
                pdfStamper.AddAnnotation(buttonFieldNew.Field, CInt(fieldPosition(0)))
            End If
        End If

        ' The preparer's image comes from the profile chosen in the combo box and goes into the
        ' preparer signature slot, whether or not the translator box is checked.
        If System.IO.File.Exists(strPreparerSignature) = True Then
            Dim imgPreparerSignatureName As String = "imgPreparerSignature"
            Dim imgPreparerSignatureNameNew As String = "imgPreparerSignature_new"
            Dim fieldValue As String = pdfFormFields.GetField(imgPreparerSignatureName)
            If fieldValue IsNot Nothing And Not fieldValue = "Nothing" Then
                Dim buttonField As iTextSharp.text.pdf.PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(imgPreparerSignatureName)

                Dim fieldPosition As Single() = pdfStamper.AcroFields.GetFieldPositions(imgPreparerSignatureName)
                Dim buttonFieldNew As iTextSharp.text.pdf.PushbuttonField = New iTextSharp.text.pdf.PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), imgPreparerSignatureNameNew)
                buttonFieldNew.Layout = iTextSharp.text.pdf.PushbuttonField.LAYOUT_ICON_ONLY
                buttonFieldNew.Image = iTextSharp.text.Image.GetInstance(strPreparerSignature)
                buttonFieldNew.ScaleIcon = iTextSharp.text.pdf.PushbuttonField.SCALE_ICON_ALWAYS
                buttonFieldNew.ProportionalIcon = False
                buttonFieldNew.Options = iTextSharp.text.pdf.TextField.READ_ONLY
                buttonFieldNew.Rotation = buttonField.Rotation

                pdfStamper.AcroFields.RemoveField(imgPreparerSignatureName)
                pdfStamper.AddAnnotation(buttonFieldNew.Field, CInt(fieldPosition(0)))
            End If
        End If

        ' The employer signature slot follows the same choice as the employer name fields. With
        ' chkPreparer checked it gets the preparer's image, and otherwise the employer's image. In
        ' either case it is skipped when the chosen file is missing.
        If chkPreparer.Checked = True Then
            If System.IO.File.Exists(strPreparerSignature) = True Then
                Dim imgEmployerSignatureName As String = "imgEmployerSignature"
                Dim imgEmployerSignatureNameNew As String = "imgEmployerSignature_new"
                Dim fieldValue As String = pdfFormFields.GetField(imgEmployerSignatureName)
                If fieldValue IsNot Nothing And Not fieldValue = "Nothing" Then
                    Dim buttonField As iTextSharp.text.pdf.PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(imgEmployerSignatureName)

                    Dim fieldPosition As Single() = pdfStamper.AcroFields.GetFieldPositions(imgEmployerSignatureName)
                    Dim buttonFieldNew As iTextSharp.text.pdf.PushbuttonField = New iTextSharp.text.pdf.PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), imgEmployerSignatureNameNew)
                    buttonFieldNew.Layout = iTextSharp.text.pdf.PushbuttonField.LAYOUT_ICON_ONLY
                    ' The preparer's file is loaded a second time here, so the same image appears
                    ' in both the preparer and the employer slots.
                    buttonFieldNew.Image = iTextSharp.text.Image.GetInstance(strPreparerSignature)
                    buttonFieldNew.ScaleIcon = iTextSharp.text.pdf.PushbuttonField.SCALE_ICON_ALWAYS
                    buttonFieldNew.ProportionalIcon = False
                    buttonFieldNew.Options = iTextSharp.text.pdf.TextField.READ_ONLY
                    buttonFieldNew.Rotation = buttonField.Rotation

                    pdfStamper.AcroFields.RemoveField(imgEmployerSignatureName)
                    pdfStamper.AddAnnotation(buttonFieldNew.Field, CInt(fieldPosition(0)))
                End If
            End If
        Else
            If System.IO.File.Exists(strEmployerSignature) = True Then
                Dim imgEmployerSignatureName As String = "imgEmployerSignature"
                Dim imgEmployerSignatureNameNew As String = "imgEmployerSignature_new"
                Dim fieldValue As String = pdfFormFields.GetField(imgEmployerSignatureName)
                If fieldValue IsNot Nothing And Not fieldValue = "Nothing" Then
                    Dim buttonField As iTextSharp.text.pdf.PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(imgEmployerSignatureName)

                    Dim fieldPosition As Single() = pdfStamper.AcroFields.GetFieldPositions(imgEmployerSignatureName)
                    Dim buttonFieldNew As iTextSharp.text.pdf.PushbuttonField = New iTextSharp.text.pdf.PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), imgEmployerSignatureNameNew)
                    buttonFieldNew.Layout = iTextSharp.text.pdf.PushbuttonField.LAYOUT_ICON_ONLY
                    buttonFieldNew.Image = iTextSharp.text.Image.GetInstance(strEmployerSignature)
                    buttonFieldNew.ScaleIcon = iTextSharp.text.pdf.PushbuttonField.SCALE_ICON_ALWAYS
                    buttonFieldNew.ProportionalIcon = False
                    buttonFieldNew.Options = iTextSharp.text.pdf.TextField.READ_ONLY
                    buttonFieldNew.Rotation = buttonField.Rotation

                    pdfStamper.AcroFields.RemoveField(imgEmployerSignatureName)
                    pdfStamper.AddAnnotation(buttonFieldNew.Field, CInt(fieldPosition(0)))
                End If
            End If
        End If
        ' The end-of-form employer signature follows the same empty-last-line switch as the name
        ' and date fields above. Unchecked with an existing employer image, the image is placed.
        ' Checked, the field is removed and nothing replaces it.
        If chkEmptyLastLine.Checked = False Then
            If System.IO.File.Exists(strEmployerSignature) = True Then
                Dim imgEmployerSignatureName As String = "imgEmployerSignatureEnd"
                Dim imgEmployerSignatureNameNew As String = "imgEmployerSignatureEnd_new"
                Dim fieldValue As String = pdfFormFields.GetField(imgEmployerSignatureName)
                If fieldValue IsNot Nothing And Not fieldValue = "Nothing" Then
                    Dim buttonField As iTextSharp.text.pdf.PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(imgEmployerSignatureName)

                    Dim fieldPosition As Single() = pdfStamper.AcroFields.GetFieldPositions(imgEmployerSignatureName)
                    Dim buttonFieldNew As iTextSharp.text.pdf.PushbuttonField = New iTextSharp.text.pdf.PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), imgEmployerSignatureNameNew)
                    buttonFieldNew.Layout = iTextSharp.text.pdf.PushbuttonField.LAYOUT_ICON_ONLY
                    buttonFieldNew.Image = iTextSharp.text.Image.GetInstance(strEmployerSignature)
                    buttonFieldNew.ScaleIcon = iTextSharp.text.pdf.PushbuttonField.SCALE_ICON_ALWAYS
                    buttonFieldNew.ProportionalIcon = False
                    buttonFieldNew.Options = iTextSharp.text.pdf.TextField.READ_ONLY
                    buttonFieldNew.Rotation = buttonField.Rotation

                    pdfStamper.AcroFields.RemoveField(imgEmployerSignatureName)
                    pdfStamper.AddAnnotation(buttonFieldNew.Field, CInt(fieldPosition(0)))
                End If
            End If
        Else
            ' In this branch the template's image field is only removed, so the last signature
            ' area comes out with no button at all.
            Dim imgEmployerSignatureName As String = "imgEmployerSignatureEnd"
            Dim fieldValue As String = pdfFormFields.GetField(imgEmployerSignatureName)
            If fieldValue IsNot Nothing And Not fieldValue = "Nothing" Then
                Dim buttonField As iTextSharp.text.pdf.PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(imgEmployerSignatureName)

                Dim fieldPosition As Single() = pdfStamper.AcroFields.GetFieldPositions(imgEmployerSignatureName)
                pdfStamper.AcroFields.RemoveField(imgEmployerSignatureName)
            End If
        End If

        ' The If True block only scopes these local names, which lets the next block declare the
        ' same names for the second barcode.
        If True Then
            Dim imgBarcode1Name As String = "imgBarcode1"
            Dim imgBarcode1NameNew As String = "imgBarcode1_new"
            Dim fieldValue As String = pdfFormFields.GetField(imgBarcode1Name)
            If fieldValue IsNot Nothing And Not fieldValue = "Nothing" Then
                Dim buttonField As iTextSharp.text.pdf.PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(imgBarcode1Name)

                Dim fieldPosition As Single() = pdfStamper.AcroFields.GetFieldPositions(imgBarcode1Name)
                Dim buttonFieldNew As iTextSharp.text.pdf.PushbuttonField = New iTextSharp.text.pdf.PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), imgBarcode1NameNew)
                buttonFieldNew.Layout = iTextSharp.text.pdf.PushbuttonField.LAYOUT_ICON_ONLY
                ' The first barcode image is generated from the record ID and the current preparer
                ' selection and placed in the imgBarcode1 slot. Unlike the signatures, it does not
                ' depend on any file existing.
                buttonFieldNew.Image = getBarcode2D_Page1(strID, cmbPreparer.SelectedValue)
                buttonFieldNew.ScaleIcon = iTextSharp.text.pdf.PushbuttonField.SCALE_ICON_ALWAYS
                buttonFieldNew.ProportionalIcon = False
                buttonFieldNew.Options = iTextSharp.text.pdf.TextField.READ_ONLY
                buttonFieldNew.Rotation = buttonField.Rotation

                pdfStamper.AcroFields.RemoveField(imgBarcode1Name)
                pdfStamper.AddAnnotation(buttonFieldNew.Field, CInt(fieldPosition(0)))
            End If
        End If

        If True Then
            ' This block reuses the name imgBarcode1Name, but it targets the imgBarcode2 field and
            ' fills it from getBarcode2D_Page2.
            Dim imgBarcode1Name As String = "imgBarcode2"
            Dim imgBarcode1NameNew As String = "imgBarcode2_new"
            Dim fieldValue As String = pdfFormFields.GetField(imgBarcode1Name)
            If fieldValue IsNot Nothing And Not fieldValue = "Nothing" Then
                Dim buttonField As iTextSharp.text.pdf.PushbuttonField = pdfFormFields.GetNewPushbuttonFromField(imgBarcode1Name)

                Dim fieldPosition As Single() = pdfStamper.AcroFields.GetFieldPositions(imgBarcode1Name)
                Dim buttonFieldNew As iTextSharp.text.pdf.PushbuttonField = New iTextSharp.text.pdf.PushbuttonField(pdfStamper.Writer, New iTextSharp.text.Rectangle(fieldPosition(1), fieldPosition(2), fieldPosition(3), fieldPosition(4)), imgBarcode1NameNew)
                buttonFieldNew.Layout = iTextSharp.text.pdf.PushbuttonField.LAYOUT_ICON_ONLY
                buttonFieldNew.Image = getBarcode2D_Page2(strID, cmbPreparer.SelectedValue)
                buttonFieldNew.ScaleIcon = iTextSharp.text.pdf.PushbuttonField.SCALE_ICON_ALWAYS
                buttonFieldNew.ProportionalIcon = False
                buttonFieldNew.Options = iTextSharp.text.pdf.TextField.READ_ONLY
                buttonFieldNew.Rotation = buttonField.Rotation

                pdfStamper.AcroFields.RemoveField(imgBarcode1Name)
                pdfStamper.AddAnnotation(buttonFieldNew.Field, CInt(fieldPosition(0)))
            End If
        End If


        ' FormFlattening False keeps every field live and editable in the saved file. Close writes
        ' the stamped document to pdfOutput, so it must run before the Finally block closes that
        ' stream.
        pdfStamper.FormFlattening = False
        pdfStamper.Close()
        Finally
            ' Finally runs on success and on failure alike. The stream is Nothing only when
            ' opening the output file failed.
            If pdfOutput IsNot Nothing Then
                pdfOutput.Close()
            End If
            ' The reader is always closed here, even when stamping fails partway.
            pdfReader.Close()
        End Try
        Dim myProcess As New Process
        ' The finished file is handed to WinFunction.OpenFile, which returns a Process or Nothing.
        ' Process.Close only releases this object's handle and does not end the process that was
        ' started.
        myProcess = WinFunction.OpenFile(fPDF)
        If myProcess IsNot Nothing Then
            myProcess.Close()
        End If

    End Sub
End Class
