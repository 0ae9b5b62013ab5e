' Loads one employee's stored I-9 record and the current employer settings into the form's three
' I-9 sections, then sets which fields are editable from the record's immigration status and its
' document list. LoadDataI9 reads from objEmployee, objFormI9 and objSetting, and also reads
' objSettingParameterData, which must already hold its flags; p_ValidateAllMandatoryFieldI9 reads
' that same object. LockDataEmployeeI9 only turns editing off, so fields it locks stay locked
' until other code enables them. Validation checks the main employee-detail controls rather than
' the section 1 copies and stops at the first failed check. Printing hands the ID and document
' type to frmExportToPDF through its fields, then shows it.
Imports EASendMail
Imports System.Data.SqlClient
Imports GARVOVAN.GarvovanConnection
Imports DevExpress.XtraReports.UI
Imports System.Security.AccessControl
Imports DevExpress.Utils.Menu
Imports GARVOVAN.ComponentLib
Imports GARVOVAN.ConfigurationConstant

Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

#Region "Function"
    ''' <summary>
    ''' Fills every I-9 control for one employee. Each branch below sets only the controls it owns,
    ''' so a stored status or document type outside the tested codes leaves some controls with
    ''' values from an earlier load.
    ''' </summary>
    Private Sub LoadDataI9(ByVal strEmployeeID As String)
        ' Cleared before the existence check, so the country never carries over from a previous
        ' employee, even when the ID is not found or no status branch runs.
        cmbS1CountryOfIssuance.Text = String.Empty
        ' When the ID is unknown, the user sees only a message and the other controls keep their
        ' current contents.
        If objEmployee.isDatExist(strEmployeeID.Trim, "ID") = False Then
            GARVOVAN.ComponentLib.Notification.ShowMessage("Data doesn't exist!")
        Else
            Dim objFormData As New BadgeEntry.MsFormI9.FormI9Data
            ' The empty object made on the line above is replaced by the record that getDatByID
            ' returns. Every string field read below with .Trim must be non-null, or Trim throws a
            ' NullReferenceException.
            objFormData = objFormI9.getDatByID(strEmployeeID.Trim)
            ' Settings are fetched again on each load, so the employer fields in sections 2 and 3
            ' show the current settings, not values stored with the employee's record.
            objSettingData = objSetting.getData()

            txtS1Address.Text = objFormData.Address.Trim
            txtS1AptNo.Text = objFormData.S1AptNo.Trim
            txtS1City.Text = objFormData.City.Trim
            txtS1FirstName.Text = objFormData.FirstName.Trim
            txtS1LastName.Text = objFormData.LastName.Trim
            txtS1MaidenName.Text = objFormData.MaidenName.Trim
            txtS1MiddleName.Text = objFormData.MiddleName.Trim
            txtS1SocialSecurityNo.Text = objFormData.SocialSecurityNo.Trim
            txtS1State.Text = objFormData.State.Trim
            txtS1ZipCode.Text = objFormData.PostalCode.Trim
            txtS1EmailAddress.Text = objFormData.Email.Trim
            txtS1TelephoneNumber.Text = objFormData.PhoneNo.Trim
            ' The section 2 employer name, title and address come from settings, not from the
            ' employee's record.
            txtS2SignaturePrintNameFirst.Text = objSettingData.EmployerPrintNameFirst.Trim
            txtS2SignaturePrintNameLast.Text = objSettingData.EmployerPrintName.Trim
            txtS2SignatureTitle.Text = objSettingData.EmployerPrintTitle.Trim
            txtS2SignatureAddressName.Text = objSettingData.EmployerBusinessOrganizationName.Trim
            ' The same organization name fills the section 3 employer name. The N/A override
            ' further down may replace it.
            txtS3PrintNameOfEmployer.Text = objSettingData.EmployerBusinessOrganizationName.Trim
            txtS2SignatureAddressStreetNameNo.Text = objSettingData.EmployerStreetNameAndNo.Trim
            txtS2SignatureAddressCity.Text = objSettingData.EmployerCity.Trim
            ' An empty configured state selects the first list item, because setting SelectedValue
            ' to an empty string would match no entry.
            If objSettingData.EmployerState.Trim = String.Empty Then
                cmbS2SignatureAddressState.SelectedIndex = 0
            Else
                cmbS2SignatureAddressState.SelectedValue = objSettingData.EmployerState.Trim
            End If
            txtS2SignatureAddressZipCode.Text = objSettingData.EmployerZipCode.Trim

            ' Both sections point at the same stored employer signature path. The section 3 copy
            ' may be blanked just below.
            imgEmployerSignatureSection2.ImageLocation = objSettingData.EmployerSignature
            imgEmployerSignatureSection3.ImageLocation = objSettingData.EmployerSignature

            ' This check must stay after the section 3 name and signature assignments, because it
            ' overwrites them: with the flag set, section 3 shows "N/A" and has no signature
            ' image.
            If objSettingParameterData.bolNaForSection3 = True Then
                txtS3PrintNameOfEmployer.Text = "N/A"
                imgEmployerSignatureSection3.ImageLocation = ""
            End If

            ' The birth date is shown as a short date string in the current culture's format and
            ' parsed back by the date control.
            dtpS1Bod.Text = objFormData.dtmBOD.ToShortDateString
            dtpS1PreparerDate.Text = objFormData.S1dtmPreparerSignatureDate

            ' Defaults to today. It is replaced only in the status "4" branch, where the stored
            ' alien expiry date is loaded.
            dtpS1ResidentAlien.Text = Today.Date
            dtpS1SignatureDate.Text = objFormData.S1EmployeeSignatureDate
            ' Status codes map one-to-one to the four checkboxes: "1" US citizen, "2"
            ' chkS1NonUSCitizen, "3" lawful permanent resident, "4" alien authorized to work. Each
            ' branch checks one box and unchecks the other three. Any other value, including
            ' empty, matches no branch and leaves the boxes unchanged.
            If objFormData.ImigrationStatus.Trim = "1" Then
                chkS1USCitizen.Checked = True
                chkS1NonUSCitizen.Checked = False
                chkS1LawfullPermanentResident.Checked = False
                chkS1AlienAuthorizedToWork.Checked = False


                ' A citizen has no alien numbers, so every alien field is emptied and made
                ' read-only and the alien pickers are disabled.
                txtS1PermanentResidentALienNo.Text = String.Empty
                txtS1PermanentResidentALienNo.ReadOnly = True

                txtS1AlienRegistrationNumber.Text = String.Empty
                txtS1ResidentAlienDate.Text = String.Empty
                chkAlien1.Checked = False
                chkAlien2.Checked = False
                txtS1I94AdmissionNumber.Text = String.Empty
                txtS1ForeignPassportNumber.Text = String.Empty
                cmbS1CountryOfIssuance.Text = String.Empty

                txtS1AlienRegistrationNumber.ReadOnly = True
                txtS1ResidentAlienDate.ReadOnly = True

                dtpS1ResidentAlien.Enabled = False
                chkAlien1.Enabled = False
                chkAlien2.Enabled = False
                pnlAlien2.Enabled = False
            ElseIf objFormData.ImigrationStatus.Trim = "3" Then
                chkS1LawfullPermanentResident.Checked = True
                chkS1USCitizen.Checked = False
                chkS1NonUSCitizen.Checked = False
                chkS1AlienAuthorizedToWork.Checked = False


                ' For a permanent resident, the stored S1AlienNo goes in the permanent-resident
                ' field. Status "4" shows the same stored field as the registration number, so one
                ' column backs both text boxes.
                txtS1PermanentResidentALienNo.Text = objFormData.S1AlienNo
                txtS1PermanentResidentALienNo.ReadOnly = False

                txtS1AlienRegistrationNumber.Text = String.Empty
                txtS1ResidentAlienDate.Text = String.Empty
                chkAlien1.Checked = False
                chkAlien2.Checked = False
                txtS1I94AdmissionNumber.Text = String.Empty
                txtS1ForeignPassportNumber.Text = String.Empty
                cmbS1CountryOfIssuance.Text = String.Empty

                txtS1AlienRegistrationNumber.ReadOnly = True
                txtS1ResidentAlienDate.ReadOnly = True

                dtpS1ResidentAlien.Enabled = False
                chkAlien1.Enabled = False
                chkAlien2.Enabled = False
                pnlAlien2.Enabled = False

            ElseIf objFormData.ImigrationStatus.Trim = "4" Then
                ' Status "4" is the only branch that makes the registration number, expiry date
                ' and resident alien date editable.
                chkS1AlienAuthorizedToWork.Checked = True
                chkS1USCitizen.Checked = False
                chkS1NonUSCitizen.Checked = False
                chkS1LawfullPermanentResident.Checked = False

                txtS1PermanentResidentALienNo.Text = String.Empty


                txtS1AlienRegistrationNumber.Text = objFormData.S1AlienNo
                txtS1PermanentResidentALienNo.ReadOnly = True
                txtS1AlienRegistrationNumber.ReadOnly = False


                dtpS1ResidentAlien.Enabled = True
                txtS1ResidentAlienDate.ReadOnly = False
                ' Overwrites the today default set earlier with the stored expiry date. The
                ' resident alien date text loaded next is not cleared again by any of the
                ' sub-branches below.
                dtpS1ResidentAlien.Text = objFormData.S1dtmAlienExpDate
                txtS1ResidentAlienDate.Text = objFormData.S1ResidentAlienDate


                ' The sub-choice picks the kind of proof. "1" uses the alien registration number;
                ' "2" uses the I-94 / foreign passport panel (pnlAlien2). Any other value leaves
                ' both boxes unchecked, but both stay clickable so the user can choose.
                If objFormData.chkAlienAuthorizedToWork = "1" Then
                    txtS1AlienRegistrationNumber.Text = objFormData.S1AlienNo
                    chkAlien1.Checked = True
                    chkAlien2.Checked = False
                    txtS1I94AdmissionNumber.Text = String.Empty
                    txtS1ForeignPassportNumber.Text = String.Empty
                    cmbS1CountryOfIssuance.Text = String.Empty

                    txtS1AlienRegistrationNumber.ReadOnly = False
                    dtpS1ResidentAlien.Enabled = True
                    chkAlien1.Enabled = True
                    chkAlien2.Enabled = True
                    pnlAlien2.Enabled = False

                ElseIf objFormData.chkAlienAuthorizedToWork = "2" Then
                    ' Option "2" blanks the registration number set just above and makes it
                    ' read-only, because that option uses the I-94 and passport fields instead.
                    txtS1AlienRegistrationNumber.Text = String.Empty
                    chkAlien1.Checked = False
                    chkAlien2.Checked = True
                    txtS1I94AdmissionNumber.Text = objFormData.S1I94AdmissionNumber
                    txtS1ForeignPassportNumber.Text = objFormData.S1ForeignPassportNo
                    cmbS1CountryOfIssuance.Text = objFormData.S1CountryOfIssuance

                    txtS1AlienRegistrationNumber.ReadOnly = True
                    chkAlien1.Enabled = True
                    chkAlien2.Enabled = True

                    pnlAlien2.Enabled = True

                Else
                    ' With no sub-choice stored, the registration number loaded above is blanked,
                    ' but it stays editable.
                    txtS1AlienRegistrationNumber.Text = String.Empty
                    chkAlien1.Checked = False
                    chkAlien2.Checked = False
                    txtS1I94AdmissionNumber.Text = String.Empty
                    txtS1ForeignPassportNumber.Text = String.Empty
                    cmbS1CountryOfIssuance.Text = String.Empty

                    txtS1AlienRegistrationNumber.ReadOnly = False
                    chkAlien1.Enabled = True
                    chkAlien2.Enabled = True
                    pnlAlien2.Enabled = False

                End If


            ElseIf objFormData.ImigrationStatus.Trim = "2" Then
                ' A non-citizen under status "2" gets the same locked and emptied alien fields as
                ' a citizen.
                chkS1NonUSCitizen.Checked = True
                chkS1USCitizen.Checked = False
                chkS1LawfullPermanentResident.Checked = False
                chkS1AlienAuthorizedToWork.Checked = False

                txtS1PermanentResidentALienNo.Text = String.Empty
                txtS1PermanentResidentALienNo.ReadOnly = True

                txtS1AlienRegistrationNumber.Text = String.Empty
                txtS1ResidentAlienDate.Text = String.Empty
                chkAlien1.Checked = False
                chkAlien2.Checked = False
                txtS1I94AdmissionNumber.Text = String.Empty
                txtS1ForeignPassportNumber.Text = String.Empty
                cmbS1CountryOfIssuance.Text = String.Empty

                txtS1AlienRegistrationNumber.ReadOnly = True
                txtS1ResidentAlienDate.ReadOnly = True

                dtpS1ResidentAlien.Enabled = False
                chkAlien1.Enabled = False
                chkAlien2.Enabled = False
                pnlAlien2.Enabled = False
            End If

            ' "A" fills the List A group, and "BC" fills the List B and List C groups. Any other
            ' value disables both groups and blanks all their fields. Each group has an "EI" twin
            ' that receives a copy of the same data.
            If objFormData.strDocumentType = "A" Then
                gbListA.Enabled = True
                chkListA.Checked = True
                gbListAEI.Enabled = True
                chkListAEI.Checked = True

                gbListBC.Enabled = False
                chkListBC.Checked = False
                gbListBCEI.Enabled = False
                chkListBCEI.Checked = False

                ' The five stored image paths go to the A image boxes or the BC image boxes,
                ' depending on the type. The boxes of the other list are not reset here, so they
                ' keep whatever an earlier load put in them.
                imgDocA1.ImageLocation = objFormData.imgDocLocation1
                imgDocA2.ImageLocation = objFormData.imgDocLocation2
                imgDocA3.ImageLocation = objFormData.imgDocLocation3
                imgDocA4.ImageLocation = objFormData.imgDocLocation4
                imgDocA5.ImageLocation = objFormData.imgDocLocation5


                txts2ADocumentNo1.Text = objFormData.S2ListADocNo1.Trim
                txts2ADocumentNo2.Text = objFormData.S2ListADocNo2.Trim
                txts2ADocumentNo3.Text = objFormData.S2ListADocNo3.Trim

                ' The EI twin of List A mirrors only the first document's number, title, authority
                ' and expiry date; documents 2 and 3 have no EI copy.
                txts2ADocumentNo1EI.Text = objFormData.S2ListADocNo1.Trim


                cmbs2ADocumentTitle1.Text = objFormData.S2ListADocTitleID.Trim
                cmbs2ADocumentTitle2.Text = objFormData.S2ListADocTitleID2.Trim
                cmbs2ADocumentTitle3.Text = objFormData.S2ListADocTitleID3.Trim

                cmbs2ADocumentTitle1EI.Text = objFormData.S2ListADocTitleID.Trim


                cmbs2AIssuingAuth1.Text = objFormData.S2ListAIssuingAuthority.Trim
                cmbs2AIssuingAuth2.Text = objFormData.S2ListAIssuingAuthority2.Trim
                cmbs2AIssuingAuth3.Text = objFormData.S2ListAIssuingAuthority3.Trim


                cmbs2AIssuingAuth1EI.Text = objFormData.S2ListAIssuingAuthority.Trim

                ' List B and C fields are blanked, so a List A record never shows leftover List
                ' B/C values on screen.
                txts2BDocumentNo.Text = String.Empty
                cmbs2BDocumentTitle.Text = String.Empty
                cmbs2BIssuingAuth.Text = String.Empty

                txts2BDocumentNoEI.Text = String.Empty
                cmbs2BDocumentTitleEI.Text = String.Empty
                cmbs2BIssuingAuthEI.Text = String.Empty

                txts2CDocumentNo.Text = String.Empty
                cmbs2CDocumentTitle.Text = String.Empty
                cmbs2CIssuingAuth.Text = String.Empty

                txts2CDocumentNoEI.Text = String.Empty
                cmbs2CDocumentTitleEI.Text = String.Empty
                cmbs2CIssuingAuthEI.Text = String.Empty

                dtps2AExpirationDate1.Text = objFormData.S2ListADocExpirationDate1.ToShortDateString
                dtps2AExpirationDate2.Text = objFormData.S2ListADocExpirationDate2.ToShortDateString
                dtps2AExpirationDate3.Text = objFormData.S2ListADocExpirationDate3.ToShortDateString

                dtps2AExpirationDate1EI.Text = objFormData.S2ListADocExpirationDate1.ToShortDateString


                ' The unused lists' expiry pickers get 1900-01-01 as a fixed placeholder. Day and
                ' month are both 01, so the parsed date is the same under day-first or month-first
                ' culture settings.
                dtps2BExpirationDate.Text = Convert.ToDateTime("01/01/1900")
                dtps2CExpirationDate.Text = Convert.ToDateTime("01/01/1900")

                dtps2BExpirationDateEI.Text = Convert.ToDateTime("01/01/1900")
                dtps2CExpirationDateEI.Text = Convert.ToDateTime("01/01/1900")

            ElseIf objFormData.strDocumentType = "BC" Then
                gbListA.Enabled = False
                chkListA.Checked = False
                gbListAEI.Enabled = False
                chkListAEI.Checked = False

                gbListBC.Enabled = True
                chkListBC.Checked = True
                gbListBCEI.Enabled = True
                chkListBCEI.Checked = True

                ' In the BC case, image slots 1 to 5 fill the BC image boxes instead of the A
                ' ones. The stored paths are the same in both cases.
                imgDocBC1.ImageLocation = objFormData.imgDocLocation1
                imgDocBC2.ImageLocation = objFormData.imgDocLocation2
                imgDocBC3.ImageLocation = objFormData.imgDocLocation3
                imgDocBC4.ImageLocation = objFormData.imgDocLocation4
                imgDocBC5.ImageLocation = objFormData.imgDocLocation5


                txts2ADocumentNo1.Text = String.Empty
                txts2ADocumentNo2.Text = String.Empty
                txts2ADocumentNo3.Text = String.Empty

                cmbs2ADocumentTitle1.Text = String.Empty
                cmbs2ADocumentTitle2.Text = String.Empty
                cmbs2ADocumentTitle3.Text = String.Empty

                cmbs2AIssuingAuth1.Text = String.Empty
                cmbs2AIssuingAuth2.Text = String.Empty
                cmbs2AIssuingAuth3.Text = String.Empty

                txts2ADocumentNo1EI.Text = String.Empty

                cmbs2ADocumentTitle1EI.Text = String.Empty


                cmbs2AIssuingAuth1EI.Text = String.Empty

                txts2BDocumentNo.Text = objFormData.S2ListBDocNo.Trim
                cmbs2BDocumentTitle.Text = objFormData.S2ListBDocTitleID.Trim
                cmbs2BIssuingAuth.Text = objFormData.S2ListBIssuingAuthority.Trim

                ' The EI twins of List B and C receive the same number, title and authority as the
                ' main List B and C fields.
                txts2BDocumentNoEI.Text = objFormData.S2ListBDocNo.Trim
                cmbs2BDocumentTitleEI.Text = objFormData.S2ListBDocTitleID.Trim
                cmbs2BIssuingAuthEI.Text = objFormData.S2ListBIssuingAuthority.Trim


                txts2CDocumentNo.Text = objFormData.S2ListCDocNo.Trim
                cmbs2CDocumentTitle.Text = objFormData.S2ListCDocTitleID.Trim
                cmbs2CIssuingAuth.Text = objFormData.S2ListCIssuingAuthority.Trim

                txts2CDocumentNoEI.Text = objFormData.S2ListCDocNo.Trim
                cmbs2CDocumentTitleEI.Text = objFormData.S2ListCDocTitleID.Trim
                cmbs2CIssuingAuthEI.Text = objFormData.S2ListCIssuingAuthority.Trim

                dtps2BExpirationDate.Text = objFormData.S2ListBDocExpirationDate.ToShortDateString
                dtps2CExpirationDate.Text = objFormData.S2ListCDocExpirationDate.ToShortDateString


                dtps2BExpirationDateEI.Text = objFormData.S2ListBDocExpirationDate.ToShortDateString
                dtps2CExpirationDateEI.Text = objFormData.S2ListCDocExpirationDate.ToShortDateString

                ' List A, including its EI twin, gets the same 1900-01-01 placeholder for its
                ' expiry dates.
                dtps2AExpirationDate1.Text = Convert.ToDateTime("01/01/1900")
                dtps2AExpirationDate2.Text = Convert.ToDateTime("01/01/1900")
                dtps2AExpirationDate3.Text = Convert.ToDateTime("01/01/1900")

                dtps2AExpirationDate1EI.Text = Convert.ToDateTime("01/01/1900")
            Else
                ' With no recognized document type, both groups are unticked and disabled and
                ' every list field is blanked, so the form shows no documents.
                gbListA.Enabled = False
                chkListA.Checked = False
                gbListAEI.Enabled = False
                chkListAEI.Checked = False

                gbListBC.Enabled = False
                chkListBC.Checked = False
                gbListBCEI.Enabled = False
                chkListBCEI.Checked = False

                txts2ADocumentNo1.Text = String.Empty
                txts2ADocumentNo2.Text = String.Empty
                txts2ADocumentNo3.Text = String.Empty

                txts2ADocumentNo1EI.Text = String.Empty
                cmbs2ADocumentTitle1.Text = String.Empty
                cmbs2ADocumentTitle2.Text = String.Empty
                cmbs2ADocumentTitle3.Text = String.Empty

                cmbs2ADocumentTitle1EI.Text = String.Empty
                cmbs2AIssuingAuth1.Text = String.Empty
                cmbs2AIssuingAuth2.Text = String.Empty
                cmbs2AIssuingAuth3.Text = String.Empty

                cmbs2AIssuingAuth1EI.Text = String.Empty
                txts2BDocumentNo.Text = String.Empty
                cmbs2BDocumentTitle.Text = String.Empty
                cmbs2BIssuingAuth.Text = String.Empty

                txts2BDocumentNoEI.Text = String.Empty
                cmbs2BDocumentTitleEI.Text = String.Empty
                cmbs2BIssuingAuthEI.Text = String.Empty

                txts2CDocumentNo.Text = String.Empty
                cmbs2CDocumentTitle.Text = String.Empty
                cmbs2CIssuingAuth.Text = String.Empty

                txts2CDocumentNoEI.Text = String.Empty
                cmbs2CDocumentTitleEI.Text = String.Empty
                cmbs2CIssuingAuthEI.Text = String.Empty

                dtps2BExpirationDate.Text = Convert.ToDateTime("01/01/1900")
                dtps2CExpirationDate.Text = Convert.ToDateTime("01/01/1900")

                dtps2BExpirationDateEI.Text = Convert.ToDateTime("01/01/1900")
                dtps2CExpirationDateEI.Text = Convert.ToDateTime("01/01/1900")


                dtps2AExpirationDate1.Text = Convert.ToDateTime("01/01/1900")
                dtps2AExpirationDate2.Text = Convert.ToDateTime("01/01/1900")
                dtps2AExpirationDate3.Text = Convert.ToDateTime("01/01/1900")

                dtps2AExpirationDate1EI.Text = Convert.ToDateTime("01/01/1900")
            End If

            ' The certification picker shows S2dtmCertificationBeganEmploymentDate, and the
            ' signature picker shows S2CertificationDate.
            dtps2CertificationDate.Text = objFormData.S2dtmCertificationBeganEmploymentDate.ToShortDateString
            dtpS2SignatureDate.Text = objFormData.S2CertificationDate.ToShortDateString
            txtS3DocumentNo.Text = objFormData.S3DocNo.Trim
            txtS3DocumentTitle.Text = objFormData.S3DocTitle.Trim
            txtS3NewNameLast.Text = objFormData.S3NewName.Trim
            txtS3NewNameFirst.Text = objFormData.S3NewNameFirst.Trim
            txtS3NewNameMiddle.Text = objFormData.S3NewNameMiddle.Trim

            ' The section 3 rehire, expiry and signature dates come from the record as short date
            ' strings, like the other dates.
            dtpS3DateOfRehire.Text = objFormData.S3dtmDateOfRehire.ToShortDateString
            dtpS3ExpirationDate.Text = objFormData.S3dtmExpirationDate.ToShortDateString
            dtpS3SignatureDate.Text = objFormData.S3SignatureDate.ToShortDateString
            ' The signature image is set only when a path is stored. With an empty path, the box
            ' keeps any image from the previous employee.
            If objFormData.EmployeeSignature.Trim <> String.Empty Then
                imgSignatureI9.ImageLocation = objFormData.EmployeeSignature.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes the preparer fields (section 1) and the employer fields (sections 2 and 3) read-only.
    ''' The state combos have no ReadOnly setting, so they are disabled instead.
    ''' </summary>
    Private Sub LockDataEmployeeI9()
        txtS1PrintNameLast.ReadOnly = True
        txtS1PrintNameFirst.ReadOnly = True
        txtS1PreparerAddressStreetNameNo.ReadOnly = True
        txtS1PreparerAddressCity.ReadOnly = True
        cmbS1PreparerAddressState.Enabled = False
        txtS1PreparerAddressZipCode.ReadOnly = True

        txtS2SignaturePrintNameFirst.ReadOnly = True
        txtS2SignaturePrintNameLast.ReadOnly = True
        txtS2SignatureTitle.ReadOnly = True
        txtS2SignatureAddressName.ReadOnly = True
        txtS2SignatureAddressStreetNameNo.ReadOnly = True
        txtS2SignatureAddressCity.ReadOnly = True
        cmbS2SignatureAddressState.Enabled = False
        txtS2SignatureAddressZipCode.ReadOnly = True

        txtS3PrintNameOfEmployer.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Runs each check in order and returns False at the first failure, so the user sees one error
    ''' at a time. It reads the main employee-detail controls such as txtAddress and txtCity, not
    ''' the section 1 text boxes. A temporary worker skips the postal code and immigration status
    ''' checks.
    ''' </summary>
    Private Function p_ValidateAllMandatoryFieldI9() As Boolean
        If txtAddress.Text.Trim = "" Then
            MsgBox("Address is mandatory!", MsgBoxStyle.Critical, "Error")
            Return False
        End If

        If txtCity.Text.Trim = "" Then
            MsgBox("City is mandatory!", MsgBoxStyle.Critical, "Error")
            Return False
        End If

        If chkTempWorker.Checked = False Then
            If txtPostalCode.Text.Trim = "" Then
                MsgBox("Postal code is mandatory!", MsgBoxStyle.Critical, "Error")
                Return False
            End If
        End If

        ' "State" counts as empty, the same as blank text.
        If cmbState.Text = "State" Or cmbState.Text = "" Or cmbState.Text Is Nothing Then
            MsgBox("State is mandatory!", MsgBoxStyle.Critical, "Error")
            Return False
        End If

        ' The gender and immigration-status errors use Notification.ShowMessage instead of the
        ' critical MsgBox dialog used by the other checks.
        If rbGenderM.Checked = False And rbGenderF.Checked = False Then
            Notification.ShowMessage("You must check one of the gender!")
            Return False
        End If

        ' With empty birth date text, both the 1900 floor check and the under-18 check are
        ' skipped.
        If dtmBOD.Text.Trim <> "" Then
            If CDate("01/01/1900") > dtmBOD.Value.Date Then
                MsgBox("Birthday should in right format!", MsgBoxStyle.Critical, "Error")
                Return False
            End If

            ' Age is counted in completed years, so the employee counts as under 18 until the
            ' 18th birthday itself.
            If dtmBOD.Value.Date.AddYears(18) > Today.Date Then
                ' DefaultButton2 makes "No" the default button, so pressing Enter stops the save
                ' instead of accepting the minor.
                If MsgBox("The employee you're hiring is under the age of 18. Would you like to continue?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End If

        ' When bolInactiveSSNValidation is True, both Social Security checks are skipped.
        If objSettingParameterData.bolInactiveSSNValidation = False Then
            ' Only digits are counted, so separators are allowed. For example, "123-45-6789"
            ' counts 9 digits and passes, while "123-45-678" counts 8 and is rejected.
            If HasNumbers(txtSocialSecurityNo.Text.Trim) <> 9 Then
                MsgBox("Social # is mandatory and should in right format!", MsgBoxStyle.Critical, "Error")
                Return False
            End If

            ' At least 9 digits means the trimmed text is at least 9 characters long, so both
            ' Substring calls stay in range. The prefix test runs on the raw characters:
            ' "666-12-3456" is rejected, while text starting with a separator is not tested by
            ' this prefix check.
            If txtSocialSecurityNo.Text.Trim.Substring(0, 1) = "9" Or txtSocialSecurityNo.Text.Trim.Substring(0, 3) = "666" Then
                MsgBox("Invalid Social #. Social # can't start with '9' or '666'", MsgBoxStyle.Critical, "Error")
                Return False
            End If
        End If

        ' Only non-temporary workers must have one immigration-status box ticked. Focus moves to
        ' the first box so the user can pick one.
        If chkTempWorker.Checked = False Then
            If chkS1NonUSCitizen.Checked = False And chkS1LawfullPermanentResident.Checked = False _
            And chkS1AlienAuthorizedToWork.Checked = False And chkS1USCitizen.Checked = False Then
                Notification.ShowMessage("You must check one of the checkbox imigration status!")
                chkS1USCitizen.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns the count of characters that IsNumeric accepts one at a time, that is, the digits.
    ''' Dashes and spaces add nothing, and empty input returns 0.
    ''' </summary>
    Private Function HasNumbers(ByVal txtValue As String) As Integer
        Dim count As Integer = 0
        For Each ch As Char In txtValue
            If IsNumeric(ch) Then
                count += 1
            End If
        Next
        Return count
    End Function

    ''' <summary>
    ''' The ID and document type are set on the export form's fields before Show, so they are
    ''' already in place when that form opens.
    ''' </summary>
    Private Sub p_BtnPrintClickNewI9()
        frmExportToPDF.strID = txtID.Text
        frmExportToPDF.strTypePDF = "I9"

        frmExportToPDF.Show()
    End Sub
#End Region
End Class
