' Copies the I-9 screen into the form's shared objFormI9Data object, one control at a time. The
' single routine moves through the screen in order. It takes the employee ID, then the section 1
' citizenship status and its dependent alien fields, then the apartment and signature date. Next
' it fills five document-image slots from either the List A or the List B/C picture boxes, and
' finally the section 2 certification and document fields and the section 3 rehire fields. Nothing
' is saved here; any later step that reads objFormI9Data sees only what this call last wrote.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.Data
Imports DevExpress.XtraPrinting
Imports ConfigurationManager
Imports DevExpress.XtraPrintingLinks
Imports BadgeEntry.EmployeeADS
Imports DataAccessManager
Imports BadgeEntry.MsFormI9

Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

#Region "Data Movement"

    ''' <summary>
    ''' Overwrites each objFormI9Data member it touches on every call, so values from a previous
    ''' load never survive in those members. It also changes the screen: a blank apartment box is
    ''' rewritten to "N/A".
    ''' </summary>
    Private Sub p_UIToDataI9()
        Dim strAppPath As String
        Dim strDocPath As String
        ' strAppPath is the directory of the running assembly as taken from its CodeBase location.
        ' It is used only as the prefix for the five imgDocReport paths below.
        strAppPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.CodeBase)
        ' CInt throws on empty or non-numeric text. Numeric text with a fraction is rounded, so "
        ' 12.6 " becomes 13.
        objFormI9Data.EmployeeID = CInt(txtID.Text.Trim)

        'S1Sub1
        If chkS1LawfullPermanentResident.Checked = True Then
            ' The permanent-resident box is tested before the alien-authorized box, so it wins if
            ' both are checked.
            objFormI9Data.chkCitizen = "3"
            ' This branch leaves chkAlienAuthorizedToWork unchanged and clears
            ' S1I94AdmissionNumber, S1ForeignPassportNo and S1CountryOfIssuance.
            objFormI9Data.S1AlienNo = txtS1PermanentResidentALienNo.Text.Trim
            ' 1/1/1900 stands in for "no date" here and in the "1,2" branch. Month and day are
            ' both 1, so the culture's date order does not change the result.
            objFormI9Data.S1dtmAlienExpDate = Convert.ToDateTime("1/1/1900")
            objFormI9Data.S1ResidentAlienDate = String.Empty
            objFormI9Data.S1I94AdmissionNumber = String.Empty
            objFormI9Data.S1ForeignPassportNo = String.Empty
            objFormI9Data.S1CountryOfIssuance = String.Empty
        ElseIf chkS1AlienAuthorizedToWork.Checked = True Then
            ' The expiration date and resident-alien text below are stored for every sub-option,
            ' including when neither sub-option is checked.
            objFormI9Data.chkCitizen = "4"
            objFormI9Data.S1dtmAlienExpDate = dtpS1ResidentAlien.Value.Date
            objFormI9Data.S1ResidentAlienDate = txtS1ResidentAlienDate.Text
            ' chkAlien1 is tested first, so it takes priority if both sub-options are checked.
            ' This sub-branch clears the I-94, passport and country fields.
            If chkAlien1.Checked = True Then
                ' Sub-option "1" keeps the alien registration number as S1AlienNo.
                objFormI9Data.chkAlienAuthorizedToWork = "1"
                objFormI9Data.S1AlienNo = txtS1AlienRegistrationNumber.Text.Trim
                objFormI9Data.S1I94AdmissionNumber = String.Empty
                objFormI9Data.S1ForeignPassportNo = String.Empty
                objFormI9Data.S1CountryOfIssuance = String.Empty
            ElseIf chkAlien2.Checked = True Then
                ' Sub-option "2" drops the alien number and keeps the I-94 number, passport number
                ' and country of issuance instead.
                objFormI9Data.chkAlienAuthorizedToWork = "2"
                objFormI9Data.S1AlienNo = String.Empty
                objFormI9Data.S1I94AdmissionNumber = txtS1I94AdmissionNumber.Text.Trim
                objFormI9Data.S1ForeignPassportNo = txtS1ForeignPassportNumber.Text.Trim
                objFormI9Data.S1CountryOfIssuance = cmbS1CountryOfIssuance.Text.Trim
            Else
                ' With no sub-option checked, all four identifiers are cleared but the date values
                ' set just above remain.
                objFormI9Data.chkAlienAuthorizedToWork = "0"
                objFormI9Data.S1AlienNo = String.Empty
                objFormI9Data.S1I94AdmissionNumber = String.Empty
                objFormI9Data.S1ForeignPassportNo = String.Empty
                objFormI9Data.S1CountryOfIssuance = String.Empty
            End If
        Else
            ' Neither status box is checked, so the combined value "1,2" is stored. Every
            ' alien-related field is reset, including chkAlienAuthorizedToWork to "0".
            objFormI9Data.chkCitizen = "1,2"
            objFormI9Data.S1AlienNo = String.Empty
            objFormI9Data.S1dtmAlienExpDate = Convert.ToDateTime("1/1/1900")
            objFormI9Data.S1dtmAlienExpDate = Convert.ToDateTime("1/1/1900")
            objFormI9Data.S1ResidentAlienDate = String.Empty
            objFormI9Data.chkAlienAuthorizedToWork = "0"
            objFormI9Data.S1I94AdmissionNumber = String.Empty
            objFormI9Data.S1ForeignPassportNo = String.Empty
            objFormI9Data.S1CountryOfIssuance = String.Empty
        End If

        ' Writing "N/A" back into the text box means the screen shows it after this call, and a
        ' later call sees non-empty text.
        If txtS1AptNo.Text.Trim = "" Then
            txtS1AptNo.Text = "N/A"
        End If
        objFormI9Data.S1AptNo = txtS1AptNo.Text.Trim


        ' .Date drops the time part of the picker value; the same applies to every picker read
        ' below.
        objFormI9Data.S1EmployeeSignatureDate = dtpS1SignatureDate.Value.Date

        ' chkListA chooses which five picture boxes feed the five shared slots. The other set's
        ' images are not read, and switching lists overwrites the same slots.
        If chkListA.Checked = True Then
            objFormI9Data.strDocumentType = "A"
            'imgDocA1
            If imgDocA1.ImageLocation <> "" Then
                If imgDocA1.Image Is Nothing Then
                    objFormI9Data.imgDocLocation1 = String.Empty
                    objFormI9Data.imgDocReport1 = String.Empty
                Else
                    objFormI9Data.imgDocLocation1 = imgDocA1.ImageLocation
                    ' The location is treated as relative to the assembly folder. For example,
                    ' strAppPath "C:\App" and location "Docs\a.jpg" give "C:\App\Docs\a.jpg",
                    ' while imgDocLocation1 keeps "Docs\a.jpg".
                    strDocPath = strAppPath & "\" & imgDocA1.ImageLocation
                    objFormI9Data.imgDocReport1 = strDocPath
                End If
            Else
                objFormI9Data.imgDocLocation1 = String.Empty
                objFormI9Data.imgDocReport1 = String.Empty
            End If

            'imgDocA2
            If imgDocA2.ImageLocation <> "" Then
                If imgDocA2.Image Is Nothing Then
                    objFormI9Data.imgDocLocation2 = String.Empty
                    objFormI9Data.imgDocReport2 = String.Empty
                Else
                    objFormI9Data.imgDocLocation2 = imgDocA2.ImageLocation
                    strDocPath = strAppPath & "\" & imgDocA2.ImageLocation
                    objFormI9Data.imgDocReport2 = strDocPath
                End If
            Else
                objFormI9Data.imgDocLocation2 = String.Empty
                objFormI9Data.imgDocReport2 = String.Empty
            End If

            'imgDocA3
            If imgDocA3.ImageLocation <> "" Then
                If imgDocA3.Image Is Nothing Then
                    objFormI9Data.imgDocLocation3 = String.Empty
                    objFormI9Data.imgDocReport3 = String.Empty
                Else
                    objFormI9Data.imgDocLocation3 = imgDocA3.ImageLocation
                    strDocPath = strAppPath & "\" & imgDocA3.ImageLocation
                    objFormI9Data.imgDocReport3 = strDocPath
                End If
            Else
                objFormI9Data.imgDocLocation3 = String.Empty
                objFormI9Data.imgDocReport3 = String.Empty
            End If

            'imgDocA4
            If imgDocA4.ImageLocation <> "" Then
                If imgDocA4.Image Is Nothing Then
                    objFormI9Data.imgDocLocation4 = String.Empty
                    objFormI9Data.imgDocReport4 = String.Empty
                Else
                    objFormI9Data.imgDocLocation4 = imgDocA4.ImageLocation
                    strDocPath = strAppPath & "\" & imgDocA4.ImageLocation
                    objFormI9Data.imgDocReport4 = strDocPath
                End If
            Else
                objFormI9Data.imgDocLocation4 = String.Empty
                objFormI9Data.imgDocReport4 = String.Empty
            End If

            'imgDocA5
            If imgDocA5.ImageLocation <> "" Then
                If imgDocA5.Image Is Nothing Then
                    objFormI9Data.imgDocLocation5 = String.Empty
                    objFormI9Data.imgDocReport5 = String.Empty
                Else
                    objFormI9Data.imgDocLocation5 = imgDocA5.ImageLocation
                    strDocPath = strAppPath & "\" & imgDocA5.ImageLocation
                    objFormI9Data.imgDocReport5 = strDocPath
                End If
            Else
                objFormI9Data.imgDocLocation5 = String.Empty
                objFormI9Data.imgDocReport5 = String.Empty
            End If
        Else
            ' The B/C branch uses the same slot rules and the same prefix as List A, only reading
            ' the imgDocBC boxes.
            objFormI9Data.strDocumentType = "BC"
            'imgDocBC1
            If imgDocBC1.ImageLocation <> "" Then
                If imgDocBC1.Image Is Nothing Then
                    objFormI9Data.imgDocLocation1 = String.Empty
                    objFormI9Data.imgDocReport1 = String.Empty
                Else
                    objFormI9Data.imgDocLocation1 = imgDocBC1.ImageLocation
                    strDocPath = strAppPath & "\" & imgDocBC1.ImageLocation
                    objFormI9Data.imgDocReport1 = strDocPath
                End If
            Else
                objFormI9Data.imgDocLocation1 = String.Empty
                objFormI9Data.imgDocReport1 = String.Empty
            End If

            'imgDocBC2
            If imgDocBC2.ImageLocation <> "" Then
                If imgDocBC2.Image Is Nothing Then
                    objFormI9Data.imgDocLocation2 = String.Empty
                    objFormI9Data.imgDocReport2 = String.Empty
                Else
                    objFormI9Data.imgDocLocation2 = imgDocBC2.ImageLocation
                    strDocPath = strAppPath & "\" & imgDocBC2.ImageLocation
                    objFormI9Data.imgDocReport2 = strDocPath
                End If
            Else
                objFormI9Data.imgDocLocation2 = String.Empty
                objFormI9Data.imgDocReport2 = String.Empty
            End If

            'imgDocBC3
            If imgDocBC3.ImageLocation <> "" Then
                If imgDocBC3.Image Is Nothing Then
                    objFormI9Data.imgDocLocation3 = String.Empty
                    objFormI9Data.imgDocReport3 = String.Empty
                Else
                    objFormI9Data.imgDocLocation3 = imgDocBC3.ImageLocation
                    strDocPath = strAppPath & "\" & imgDocBC3.ImageLocation
                    objFormI9Data.imgDocReport3 = strDocPath
                End If
            Else
                objFormI9Data.imgDocLocation3 = String.Empty
                objFormI9Data.imgDocReport3 = String.Empty
            End If

            'imgDocBC4
            If imgDocBC4.ImageLocation <> "" Then
                If imgDocBC4.Image Is Nothing Then
                    objFormI9Data.imgDocLocation4 = String.Empty
                    objFormI9Data.imgDocReport4 = String.Empty
                Else
                    objFormI9Data.imgDocLocation4 = imgDocBC4.ImageLocation
                    strDocPath = strAppPath & "\" & imgDocBC4.ImageLocation
                    objFormI9Data.imgDocReport4 = strDocPath
                End If
            Else
                objFormI9Data.imgDocLocation4 = String.Empty
                objFormI9Data.imgDocReport4 = String.Empty
            End If

            'imgDocBC5
            If imgDocBC5.ImageLocation <> "" Then
                If imgDocBC5.Image Is Nothing Then
                    objFormI9Data.imgDocLocation5 = String.Empty
                    objFormI9Data.imgDocReport5 = String.Empty
                Else
                    objFormI9Data.imgDocLocation5 = imgDocBC5.ImageLocation
                    strDocPath = strAppPath & "\" & imgDocBC5.ImageLocation
                    objFormI9Data.imgDocReport5 = strDocPath
                End If
            Else
                objFormI9Data.imgDocLocation5 = String.Empty
                objFormI9Data.imgDocReport5 = String.Empty
            End If
        End If

        'S2Sub1
        objFormI9Data.S2CertificationDate = dtpS2SignatureDate.Value.Date
        ' The print name comes from the last-name box only.
        objFormI9Data.S2CertificationPrintName = txtS2SignaturePrintNameLast.Text.Trim
        ' The signature field is cleared on every call rather than read from the screen.
        objFormI9Data.S2CertificationSignature = String.Empty
        objFormI9Data.S2CertificationTitle = txtS2SignatureTitle.Text.Trim
        objFormI9Data.S2dtmCertificationBeganEmploymentDate = dtps2CertificationDate.Value.Date
        objFormI9Data.S2CertificationAddressName = txtS2SignatureAddressName.Text.Trim
        objFormI9Data.S2CertificationAddressStreetNameNo = txtS2SignatureAddressStreetNameNo.Text.Trim
        objFormI9Data.S2CertificationAddressCity = txtS2SignatureAddressCity.Text.Trim
        ' "-Select-" is the combo's placeholder and is stored as no state. Otherwise the combo
        ' text is stored untrimmed.
        If cmbS2SignatureAddressState.Text.Trim = "" Or cmbS2SignatureAddressState.Text.Trim = "-Select-" Then
            objFormI9Data.S2CertificationAddressState = String.Empty
        Else
            objFormI9Data.S2CertificationAddressState = cmbS2SignatureAddressState.Text
        End If
        objFormI9Data.S2CertificationAddressZipCode = txtS2SignatureAddressZipCode.Text.Trim
        ' Each non-empty part is prefixed with ", ", and the leading ", " is then removed, so the
        ' non-empty parts are joined with ", ". For example, name "Plant 2", street "1 Main
        ' St", city "Austin", state "TX", zip "78701" gives "Plant 2, 1 Main St, Austin, TX,
        ' 78701". With no city, it gives "Plant 2, 1 Main St, TX, 78701".
        objFormI9Data.S2CertificationAddress = IIf(objFormI9Data.S2CertificationAddressName = String.Empty, "", ", " + objFormI9Data.S2CertificationAddressName) + IIf(objFormI9Data.S2CertificationAddressStreetNameNo = String.Empty, "", ", " + objFormI9Data.S2CertificationAddressStreetNameNo) + IIf(objFormI9Data.S2CertificationAddressCity = String.Empty, "", ", " + objFormI9Data.S2CertificationAddressCity) + _
                                          IIf(objFormI9Data.S2CertificationAddressState = String.Empty, "", ", " + objFormI9Data.S2CertificationAddressState) + IIf(objFormI9Data.S2CertificationAddressZipCode = String.Empty, "", ", " + objFormI9Data.S2CertificationAddressZipCode)
        ' Math.Min keeps Substring in range when every part is empty: "" stays "". With only a
        ' name, ", Plant 2" becomes "Plant 2".
        objFormI9Data.S2CertificationAddress = objFormI9Data.S2CertificationAddress.Substring(Math.Min(2, objFormI9Data.S2CertificationAddress.Length))
        ' All three List A expiration dates are stored whether or not a document was entered in
        ' that row.
        objFormI9Data.S2ListADocExpirationDate1 = dtps2AExpirationDate1.Value.Date
        objFormI9Data.S2ListADocExpirationDate2 = dtps2AExpirationDate2.Value.Date
        objFormI9Data.S2ListADocExpirationDate3 = dtps2AExpirationDate3.Value.Date
        objFormI9Data.S2ListADocNo1 = txts2ADocumentNo1.Text.Trim
        objFormI9Data.S2ListADocNo2 = txts2ADocumentNo2.Text.Trim
        objFormI9Data.S2ListADocNo3 = txts2ADocumentNo3.Text.Trim
        ' Both IIf results are the combo text, so the stored title is the text as shown,
        ' untrimmed. IIf returns Object, which is converted to String on assignment.
        objFormI9Data.S2ListADocTitle = IIf(cmbs2ADocumentTitle1.Text = "", "", cmbs2ADocumentTitle1.Text)
        objFormI9Data.S2ListADocTitle2 = IIf(cmbs2ADocumentTitle2.Text = "", "", cmbs2ADocumentTitle2.Text)
        objFormI9Data.S2ListADocTitle3 = IIf(cmbs2ADocumentTitle3.Text = "", "", cmbs2ADocumentTitle3.Text)
        objFormI9Data.S2ListAIssuingAuthority = cmbs2AIssuingAuth1.Text.Trim
        objFormI9Data.S2ListAIssuingAuthority2 = cmbs2AIssuingAuth2.Text.Trim
        objFormI9Data.S2ListAIssuingAuthority3 = cmbs2AIssuingAuth3.Text.Trim
        ' List B and List C each have a single document row, so only one date, number, title and
        ' authority is stored for each.
        objFormI9Data.S2ListBDocExpirationDate = dtps2BExpirationDate.Value.Date
        objFormI9Data.S2ListBDocNo = txts2BDocumentNo.Text.Trim
        objFormI9Data.S2ListBDocTitle = IIf(cmbs2BDocumentTitle.Text = "", "", cmbs2BDocumentTitle.Text)
        objFormI9Data.S2ListBIssuingAuthority = cmbs2BIssuingAuth.Text.Trim
        objFormI9Data.S2ListCDocExpirationDate = dtps2CExpirationDate.Value.Date
        objFormI9Data.S2ListCDocNo = txts2CDocumentNo.Text.Trim
        objFormI9Data.S2ListCDocTitle = IIf(cmbs2CDocumentTitle.Text = "", "", cmbs2CDocumentTitle.Text)
        objFormI9Data.S2ListCIssuingAuthority = cmbs2CIssuingAuth.Text.Trim

        ' The TitleID members receive the same display text as the Title members, not a separate
        ' key.
        objFormI9Data.S2ListADocTitleID = IIf(cmbs2ADocumentTitle1.Text = "", "", cmbs2ADocumentTitle1.Text)
        objFormI9Data.S2ListADocTitleID2 = IIf(cmbs2ADocumentTitle2.Text = "", "", cmbs2ADocumentTitle2.Text)
        objFormI9Data.S2ListADocTitleID3 = IIf(cmbs2ADocumentTitle3.Text = "", "", cmbs2ADocumentTitle3.Text)
        objFormI9Data.S2ListBDocTitleID = IIf(cmbs2BDocumentTitle.Text = "", "", cmbs2BDocumentTitle.Text)
        objFormI9Data.S2ListCDocTitleID = IIf(cmbs2CDocumentTitle.Text = "", "", cmbs2CDocumentTitle.Text)

        'S3Sub1
        objFormI9Data.S3DocNo = txtS3DocumentNo.Text.Trim
        objFormI9Data.S3DocTitle = txtS3DocumentTitle.Text.Trim
        objFormI9Data.S3dtmDateOfRehire = dtpS3DateOfRehire.Value.Date
        objFormI9Data.S3dtmExpirationDate = dtpS3ExpirationDate.Value.Date
        objFormI9Data.S3NewName = txtS3NewNameLast.Text.Trim
        objFormI9Data.S3NewNameMiddle = txtS3NewNameMiddle.Text.Trim
        objFormI9Data.S3NewNameFirst = txtS3NewNameFirst.Text.Trim
        ' As with section 2, the section 3 signature is cleared rather than read from the screen.
        objFormI9Data.S3Signature = String.Empty
        objFormI9Data.S3SignatureDate = dtpS3SignatureDate.Value.Date
    End Sub
#End Region
End Class
