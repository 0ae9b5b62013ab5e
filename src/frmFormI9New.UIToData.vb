' Copies what the user has entered on the I-9 screen into the form-level objFormI9Data object, so
' later code can work from that object instead of from the controls. The one method walks the
' screen in order: employee ID, the Section 1 status choice, the scanned document images for List
' A or for Lists B and C, then the Section 2 certification and document details, and the Section 3
' rehire data. Check boxes decide which fields are filled and which are blanked. In most branches
' this overwrites values left from another choice instead of keeping them. The only state involved
' is objFormI9Data; this method writes it and reads it back only to build the combined
' certification address.
Imports System
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.IO

Imports BadgeEntry.MsAccess
Imports BadgeEntry.MsFormI9
Imports BadgeEntry.MsDocumentHistory
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsPerson

Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports Microsoft.Reporting.WinForms

Imports DataAccessManager

Imports System.Security.Cryptography

Imports GARVOVAN.ComponentLib
Imports ADS.ConfigurationConstant
Imports ADS.CommonFunction
Imports ADS.ExceptionHandler
Imports ADS.ConfigurationManager

Imports DevExpress


Partial Public Class frmFormI9New
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Does no validation and shows no messages, so checks on required values must happen outside
    ''' it. Apart from the two fields the permanent resident branch skips, each call overwrites
    ''' every field it handles, whatever the object held before.
    ''' </summary>
    Private Sub p_UIToData()
        ' This is the directory part of the executing assembly's CodeBase. It is put in front of
        ' each stored image location to form the report image paths below.
        Dim m_strReportPath As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)

        ' Trimmed so that leading or trailing spaces typed into the box do not reach the stored
        ' ID.
        objFormI9Data.EmployeeID = Me.txtEmployeeID.Text.Trim

        ' The status checks run in order, so when both status boxes are ticked the permanent
        ' resident branch wins and the authorized-to-work box is ignored. This branch leaves
        ' chkAlienAuthorizedToWork and S1ResidentAlienDate holding whatever objFormI9Data already
        ' had.
        If Me.chkS1LawfullPermanentResident.Checked = True Then
            objFormI9Data.chkCitizen = "3"
            ' This branch sets the alien number and clears the alien expiry date, I-94 number,
            ' passport number and country of issuance.
            objFormI9Data.S1AlienNo = Me.txtS1PermanentResidentALienNo.Text.Trim
            ' The same fixed date string is written on every path that takes no alien expiry date
            ' from the screen. Its day and month are equal, so it parses to the same date whether
            ' the culture reads month or day first.
            objFormI9Data.S1dtmAlienExpDate = Convert.ToDateTime("1/1/1900")
            objFormI9Data.S1I94AdmissionNumber = String.Empty
            objFormI9Data.S1ForeignPassportNo = String.Empty
            objFormI9Data.S1CountryOfIssuance = String.Empty
        ElseIf Me.chkS1AlienAuthorizedToWork.Checked = True Then
            objFormI9Data.chkCitizen = "4"
            ' Within this status, chkAlien1 is tested before chkAlien2, so chkAlien1 wins if both
            ' are ticked. With neither ticked, the sub-code becomes "0" and every alien field is
            ' blanked.
            If Me.chkAlien1.Checked = True Then
                objFormI9Data.chkAlienAuthorizedToWork = "1"
                objFormI9Data.S1AlienNo = Me.txtS1AlienRegistrationNumber.Text.Trim
                ' .Date drops the picker's time of day so that only the calendar date is stored;
                ' every picker read further down does the same.
                objFormI9Data.S1dtmAlienExpDate = Me.dtpS1ResidentAlien.Value.Date
                objFormI9Data.S1ResidentAlienDate = Me.txtS1ResidentAlienDate.Text
                objFormI9Data.S1I94AdmissionNumber = String.Empty
                objFormI9Data.S1ForeignPassportNo = String.Empty
                objFormI9Data.S1CountryOfIssuance = String.Empty
            ElseIf Me.chkAlien2.Checked = True Then
                objFormI9Data.chkAlienAuthorizedToWork = "2"
                objFormI9Data.S1AlienNo = String.Empty
                objFormI9Data.S1dtmAlienExpDate = Convert.ToDateTime("1/1/1900")
                objFormI9Data.S1ResidentAlienDate = String.Empty
                ' The I-94, passport and country fields are filled only on this path. The
                ' chkAlien1 path clears them.
                objFormI9Data.S1I94AdmissionNumber = Me.txtS1I94AdmissionNumber.Text.Trim
                objFormI9Data.S1ForeignPassportNo = Me.txtS1ForeignPassportNumber.Text.Trim
                objFormI9Data.S1CountryOfIssuance = Me.cmbS1CountryOfIssuance.Text.Trim
            Else
                objFormI9Data.chkAlienAuthorizedToWork = "0"
                objFormI9Data.S1AlienNo = String.Empty
                objFormI9Data.S1dtmAlienExpDate = Convert.ToDateTime("1/1/1900")
                objFormI9Data.S1ResidentAlienDate = String.Empty
                objFormI9Data.S1I94AdmissionNumber = String.Empty
                objFormI9Data.S1ForeignPassportNo = String.Empty
                objFormI9Data.S1CountryOfIssuance = String.Empty
            End If

        Else
            ' This branch also resets chkAlienAuthorizedToWork, S1ResidentAlienDate, and the
            ' I-94 and passport fields.
            objFormI9Data.chkCitizen = "1,2"
            objFormI9Data.S1AlienNo = String.Empty
            objFormI9Data.S1dtmAlienExpDate = Convert.ToDateTime("1/1/1900")
            objFormI9Data.chkAlienAuthorizedToWork = "0"
            objFormI9Data.S1ResidentAlienDate = String.Empty
            objFormI9Data.S1I94AdmissionNumber = String.Empty
            objFormI9Data.S1ForeignPassportNo = String.Empty
            objFormI9Data.S1CountryOfIssuance = String.Empty
        End If
        ' The apartment number is copied after the status block, so it is stored the same way
        ' whichever status is chosen.
        objFormI9Data.S1AptNo = Me.txtS1AptNo.Text.Trim

        ' An unchecked List A box means Lists B and C, so only one image set is read on each call.
        ' Both branches write the same five slot pairs, so switching lists replaces any slot left
        ' over from the other set.
        If Me.chkListA.Checked = True Then

            objFormI9Data.strDocumentType = "A"

            ' A slot is kept only when the picture box has both a location and a loaded image.
            ' Otherwise the location and the report path are cleared together so they always
            ' agree. For example, a location of scans\a1.jpg with an image loaded stores
            ' scans\a1.jpg, and the report path is the assembly directory followed by
            ' \scans\a1.jpg.
            If Me.imgDocA1.ImageLocation <> "" Then
                If Me.imgDocA1.Image Is Nothing Then
                    objFormI9Data.imgDocLocation1 = String.Empty
                    objFormI9Data.imgDocReport1 = String.Empty
                Else
                    objFormI9Data.imgDocLocation1 = Me.imgDocA1.ImageLocation
                    objFormI9Data.imgDocReport1 = m_strReportPath & "\" & Me.imgDocA1.ImageLocation
                End If
            Else
                objFormI9Data.imgDocLocation1 = String.Empty
                objFormI9Data.imgDocReport1 = String.Empty
            End If

            If Me.imgDocA2.ImageLocation <> "" Then
                If Me.imgDocA2.Image Is Nothing Then
                    objFormI9Data.imgDocLocation2 = String.Empty
                    objFormI9Data.imgDocReport2 = String.Empty
                Else
                    objFormI9Data.imgDocLocation2 = Me.imgDocA2.ImageLocation
                    objFormI9Data.imgDocReport2 = m_strReportPath & "\" & Me.imgDocA2.ImageLocation
                End If
            Else
                objFormI9Data.imgDocLocation2 = String.Empty
                objFormI9Data.imgDocReport2 = String.Empty
            End If

            If Me.imgDocA3.ImageLocation <> "" Then
                If Me.imgDocA3.Image Is Nothing Then
                    objFormI9Data.imgDocLocation3 = String.Empty
                    objFormI9Data.imgDocReport3 = String.Empty
                Else
                    objFormI9Data.imgDocLocation3 = Me.imgDocA3.ImageLocation
                    objFormI9Data.imgDocReport3 = m_strReportPath & "\" & Me.imgDocA3.ImageLocation
                End If
            Else
                objFormI9Data.imgDocLocation3 = String.Empty
                objFormI9Data.imgDocReport3 = String.Empty
            End If

            If Me.imgDocA4.ImageLocation <> "" Then
                If Me.imgDocA4.Image Is Nothing Then
                    objFormI9Data.imgDocLocation4 = String.Empty
                    objFormI9Data.imgDocReport4 = String.Empty
                Else
                    objFormI9Data.imgDocLocation4 = Me.imgDocA4.ImageLocation
                    objFormI9Data.imgDocReport4 = m_strReportPath & "\" & Me.imgDocA4.ImageLocation
                End If
            Else
                objFormI9Data.imgDocLocation4 = String.Empty
                objFormI9Data.imgDocReport4 = String.Empty
            End If

            If Me.imgDocA5.ImageLocation <> "" Then
                If Me.imgDocA5.Image Is Nothing Then
                    objFormI9Data.imgDocLocation5 = String.Empty
                    objFormI9Data.imgDocReport5 = String.Empty
                Else
                    objFormI9Data.imgDocLocation5 = Me.imgDocA5.ImageLocation
                    objFormI9Data.imgDocReport5 = m_strReportPath & "\" & Me.imgDocA5.ImageLocation
                End If
            Else
                objFormI9Data.imgDocLocation5 = String.Empty
                objFormI9Data.imgDocReport5 = String.Empty
            End If

        Else

            ' Uses the same per-slot rule as the List A block, reading the BC picture boxes
            ' instead.
            objFormI9Data.strDocumentType = "BC"

            If Me.imgDocBC1.ImageLocation <> "" Then
                If Me.imgDocBC1.Image Is Nothing Then
                    objFormI9Data.imgDocLocation1 = String.Empty
                    objFormI9Data.imgDocReport1 = String.Empty
                Else
                    objFormI9Data.imgDocLocation1 = Me.imgDocBC1.ImageLocation
                    objFormI9Data.imgDocReport1 = m_strReportPath & "\" & Me.imgDocBC1.ImageLocation
                End If
            Else
                objFormI9Data.imgDocLocation1 = String.Empty
                objFormI9Data.imgDocReport1 = String.Empty
            End If

            If Me.imgDocBC2.ImageLocation <> "" Then
                If Me.imgDocBC2.Image Is Nothing Then
                    objFormI9Data.imgDocLocation2 = String.Empty
                    objFormI9Data.imgDocReport2 = String.Empty
                Else
                    objFormI9Data.imgDocLocation2 = Me.imgDocBC2.ImageLocation
                    objFormI9Data.imgDocReport2 = m_strReportPath & "\" & Me.imgDocBC2.ImageLocation
                End If
            Else
                objFormI9Data.imgDocLocation2 = String.Empty
                objFormI9Data.imgDocReport2 = String.Empty
            End If

            If Me.imgDocBC3.ImageLocation <> "" Then
                If Me.imgDocBC3.Image Is Nothing Then
                    objFormI9Data.imgDocLocation3 = String.Empty
                    objFormI9Data.imgDocReport3 = String.Empty
                Else
                    objFormI9Data.imgDocLocation3 = Me.imgDocBC3.ImageLocation
                    objFormI9Data.imgDocReport3 = m_strReportPath & "\" & Me.imgDocBC3.ImageLocation
                End If
            Else
                objFormI9Data.imgDocLocation3 = String.Empty
                objFormI9Data.imgDocReport3 = String.Empty
            End If

            If Me.imgDocBC4.ImageLocation <> "" Then
                If Me.imgDocBC4.Image Is Nothing Then
                    objFormI9Data.imgDocLocation4 = String.Empty
                    objFormI9Data.imgDocReport4 = String.Empty
                Else
                    objFormI9Data.imgDocLocation4 = Me.imgDocBC4.ImageLocation
                    objFormI9Data.imgDocReport4 = m_strReportPath & "\" & Me.imgDocBC4.ImageLocation
                End If
            Else
                objFormI9Data.imgDocLocation4 = String.Empty
                objFormI9Data.imgDocReport4 = String.Empty
            End If

            If Me.imgDocBC5.ImageLocation <> "" Then
                If Me.imgDocBC5.Image Is Nothing Then
                    objFormI9Data.imgDocLocation5 = String.Empty
                    objFormI9Data.imgDocReport5 = String.Empty
                Else
                    objFormI9Data.imgDocLocation5 = Me.imgDocBC5.ImageLocation
                    objFormI9Data.imgDocReport5 = m_strReportPath & "\" & Me.imgDocBC5.ImageLocation
                End If
            Else
                objFormI9Data.imgDocLocation5 = String.Empty
                objFormI9Data.imgDocReport5 = String.Empty
            End If

        End If

        ' Section 2 and Section 3 values are copied whether or not the document list they belong
        ' to is in use, so the List A fields and the List B and C fields are all written on every
        ' call.
        objFormI9Data.S2CertificationDate = Me.dtpS2SignatureDate.Value.Date

        ' Only the last-name box feeds the print name.
        objFormI9Data.S2CertificationPrintName = Me.txtS2SignaturePrintNameLast.Text.Trim

        ' The signature is always stored empty; no control on this screen supplies it.
        objFormI9Data.S2CertificationSignature = String.Empty

        objFormI9Data.S2CertificationTitle = Me.txtS2SignatureTitle.Text.Trim
        objFormI9Data.S2dtmCertificationBeganEmploymentDate = Me.dtps2CertificationDate.Value.Date
        objFormI9Data.S2CertificationAddressName = Me.txtS2SignatureAddressName.Text.Trim
        objFormI9Data.S2CertificationAddressStreetNameNo = Me.txtS2SignatureAddressStreetNameNo.Text.Trim

        objFormI9Data.S2CertificationAddressCity = Me.txtS2SignatureAddressCity.Text.Trim

        ' Empty text or the "-Select-" prompt stores an empty state, which also drops the state
        ' from the combined address below. Any other choice stores the combo's SelectedValue, not
        ' its displayed text.
        If Me.cmbS2SignatureAddressState.Text.Trim = "" Or Me.cmbS2SignatureAddressState.Text.Trim = "-Select-" Then
            objFormI9Data.S2CertificationAddressState = String.Empty
        Else
            objFormI9Data.S2CertificationAddressState = Me.cmbS2SignatureAddressState.SelectedValue
        End If
        objFormI9Data.S2CertificationAddressZipCode = Me.txtS2SignatureAddressZipCode.Text.Trim
        ' Each address part that is present is prefixed with ", ", and the leading ", " is then
        ' removed. For example, "Acme", "1 Main St", "Springfield", "IL" and "62701" give
        ' "Acme, 1 Main St, Springfield, IL, 62701".
        objFormI9Data.S2CertificationAddress = IIf(objFormI9Data.S2CertificationAddressName = String.Empty, "", ", " & objFormI9Data.S2CertificationAddressName) + _
                                                IIf(objFormI9Data.S2CertificationAddressStreetNameNo = String.Empty, "", ", " & objFormI9Data.S2CertificationAddressStreetNameNo) + _
                                                IIf(objFormI9Data.S2CertificationAddressCity = String.Empty, "", ", " & objFormI9Data.S2CertificationAddressCity) + _
                                                IIf(objFormI9Data.S2CertificationAddressState = String.Empty, "", ", " & objFormI9Data.S2CertificationAddressState) + _
                                                    IIf(objFormI9Data.S2CertificationAddressZipCode = String.Empty, "", ", " & objFormI9Data.S2CertificationAddressZipCode)
        ' Math.Min keeps Substring in range. With every part empty the address is "" and
        ' Substring(0) returns "". A lone city of Springfield gives ", Springfield", which
        ' Substring(2) turns into "Springfield".
        objFormI9Data.S2CertificationAddress = objFormI9Data.S2CertificationAddress.Substring(Math.Min(2, objFormI9Data.S2CertificationAddress.Length))

        objFormI9Data.S2ListADocExpirationDate1 = Me.dtps2AExpirationDate1.Value.Date
        objFormI9Data.S2ListADocExpirationDate2 = Me.dtps2AExpirationDate2.Value.Date
        objFormI9Data.S2ListADocExpirationDate3 = Me.dtps2AExpirationDate3.Value.Date
        objFormI9Data.S2ListADocNo1 = Me.txts2ADocumentNo1.Text.Trim
        objFormI9Data.S2ListADocNo2 = Me.txts2ADocumentNo2.Text.Trim
        objFormI9Data.S2ListADocNo3 = Me.txts2ADocumentNo3.Text.Trim

        ' An empty title stays empty, and any other text is copied untrimmed, unlike the trimmed
        ' document number and authority fields.
        objFormI9Data.S2ListADocTitle = IIf(Me.cmbs2ADocumentTitle1.Text = "", "", Me.cmbs2ADocumentTitle1.Text)
        objFormI9Data.S2ListADocTitle2 = IIf(Me.cmbs2ADocumentTitle2.Text = "", "", Me.cmbs2ADocumentTitle2.Text)
        objFormI9Data.S2ListADocTitle3 = IIf(Me.cmbs2ADocumentTitle3.Text = "", "", Me.cmbs2ADocumentTitle3.Text)
        objFormI9Data.S2ListAIssuingAuthority = Me.txts2AIssuingAuth1.Text.Trim
        objFormI9Data.S2ListAIssuingAuthority2 = Me.txts2AIssuingAuth2.Text.Trim
        objFormI9Data.S2ListAIssuingAuthority3 = Me.txts2AIssuingAuth3.Text.Trim
        objFormI9Data.S2ListBDocExpirationDate = Me.dtps2BExpirationDate.Value.Date
        objFormI9Data.S2ListBDocNo = Me.txts2BDocumentNo.Text.Trim
        objFormI9Data.S2ListBDocTitle = IIf(Me.cmbs2BDocumentTitle.Text = "", "", Me.cmbs2BDocumentTitle.Text)
        objFormI9Data.S2ListBIssuingAuthority = Me.txts2BIssuingAuth.Text.Trim
        objFormI9Data.S2ListCDocExpirationDate = Me.dtps2CExpirationDate.Value.Date
        objFormI9Data.S2ListCDocNo = Me.txts2CDocumentNo.Text.Trim
        objFormI9Data.S2ListCDocTitle = IIf(Me.cmbs2CDocumentTitle.Text = "", "", Me.cmbs2CDocumentTitle.Text)
        objFormI9Data.S2ListCIssuingAuthority = Me.txts2CIssuingAuth.Text.Trim

        ' The ID fields take the same displayed title text as the title fields above, except that
        ' an empty title becomes "0". For example, a blank List B title stores "" as its title and
        ' "0" as its ID.
        objFormI9Data.S2ListADocTitleID = IIf(Me.cmbs2ADocumentTitle1.Text = "", "0", Me.cmbs2ADocumentTitle1.Text)
        objFormI9Data.S2ListADocTitleID2 = IIf(Me.cmbs2ADocumentTitle2.Text = "", "0", Me.cmbs2ADocumentTitle2.Text)
        objFormI9Data.S2ListADocTitleID3 = IIf(Me.cmbs2ADocumentTitle3.Text = "", "0", Me.cmbs2ADocumentTitle3.Text)

        objFormI9Data.S2ListBDocTitleID = IIf(Me.cmbs2BDocumentTitle.Text = "", "0", Me.cmbs2BDocumentTitle.Text)
        objFormI9Data.S2ListCDocTitleID = IIf(Me.cmbs2CDocumentTitle.Text = "", "0", Me.cmbs2CDocumentTitle.Text)

        objFormI9Data.S3DocNo = Me.txtS3DocumentNo.Text.Trim
        objFormI9Data.S3DocTitle = Me.txtS3DocumentTitle.Text.Trim
        ' The rehire and expiry dates are read from the pickers even when Section 3 is unused, so
        ' each picker's current value is stored either way.
        objFormI9Data.S3dtmDateOfRehire = Me.dtpS3DateOfRehire.Value.Date
        objFormI9Data.S3dtmExpirationDate = Me.dtpS3ExpirationDate.Value.Date
        objFormI9Data.S3NewName = Me.txtS3NewNameLast.Text.Trim
        objFormI9Data.S3NewNameMiddle = Me.txtS3NewNameMiddle.Text.Trim
        objFormI9Data.S3NewNameFirst = Me.txtS3NewNameFirst.Text.Trim

        ' Like the Section 2 signature, the Section 3 signature is always stored empty.
        objFormI9Data.S3Signature = String.Empty

        ' The address parts must be assigned before the combined address is built. Apart from
        ' that, the Section 2 and Section 3 assignments do not depend on one another's order.
        objFormI9Data.S3SignatureDate = Me.dtpS3SignatureDate.Value.Date
    End Sub

#End Region

End Class
