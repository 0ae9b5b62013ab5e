' Fills the Form I-9 editor from the database and drives its toolbar and menu in this part of
' frmFormI9New. LoadData looks up an employee's I-9 record through objFormI9 and the shared
' preparer and employer settings through objSetting, then copies them into the Section 1, 2 and 3
' controls. The stored immigration status code and document type decide which alien fields and
' which document list are filled and editable. Toolbar clicks and menu items are routed to the
' same p_Btn* procedures, which switch the form between browse mode (p_ActiveEditButton) and edit
' mode (p_NonActiveEditButton). Update and Cancel rely on txtEmployeeID holding the current
' employee.
Imports System.IO
Imports Microsoft.Reporting.WinForms

Imports GARVOVAN.ComponentLib
Imports GARVOVAN.ComponentLib.Configuration

Imports GARVOVAN.DevEx
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils

Imports BarcodeLib.Barcode.ASN1
Partial Public Class frmFormI9New
    Inherits System.Windows.Forms.Form

#Region "ProcessData"


#Region "FORM I-9 procedure"

    ''' <summary>
    ''' Loads one employee into the form. The ID is trimmed before both the existence check and the
    ''' fetch, so surrounding spaces in the caller's text do not matter. When no record exists, only
    ''' a message is shown and every control keeps what it already held. Otherwise the class fields
    ''' objFormI9Data and objSettingData are overwritten, so any later code that reads them sees
    ''' this employee and the current settings.
    ''' </summary>
    Private Sub LoadData(ByVal strEmployeeID As String)

        If objEmployee.isDatExist(strEmployeeID.Trim, "ID") = False Then
            Notification.ShowMessage("Data doesn't exist!")

            Exit Sub
        End If

        objFormI9Data = New MsFormI9.FormI9Data()

        ' Every later field assignment reads from this returned record. String properties read
        ' with .Trim must not be Nothing, or the call raises a NullReferenceException partway
        ' through filling the form.
        objFormI9Data = objFormI9.getDatByID(strEmployeeID.Trim)

        ' The preparer and employer blocks come from the settings record, not the employee record,
        ' so they show the same values for every employee.
        objSettingData = objSetting.getData


        txtS1Address.Text = objFormI9Data.Address.Trim
        txtS1AptNo.Text = objFormI9Data.S1AptNo.Trim
        txtS1City.Text = objFormI9Data.City.Trim
        txtS1FirstName.Text = objFormI9Data.FirstName.Trim
        txtS1LastName.Text = objFormI9Data.LastName.Trim
        txtS1MaidenName.Text = objFormI9Data.MaidenName.Trim
        txtS1MiddleName.Text = objFormI9Data.MiddleName.Trim
        txtS1SocialSecurityNo.Text = objFormI9Data.SocialSecurityNo.Trim
        txtS1State.Text = objFormI9Data.State.Trim
        txtS1ZipCode.Text = objFormI9Data.PostalCode.Trim
        txtS1EmailAddress.Text = objFormI9Data.Email.Trim
        txtS1TelephoneNumber.Text = objFormI9Data.PhoneNo.Trim
        '------------------------------Preparer Or Translator---------------------------------------

        txtS1PrintNameFirst.Text = objSettingData.PreparerPrintNameFirst.Trim
        txtS1PrintNameLast.Text = objSettingData.PreparerPrintName.Trim
        txtS1PreparerAddressStreetNameNo.Text = objSettingData.PreparerStreetNameAndNo.Trim
        txtS1PreparerAddressCity.Text = objSettingData.PreparerCity.Trim
        ' An empty stored state selects the first list entry by index. Otherwise the combo is
        ' matched through SelectedValue, so the stored text must equal a value in the combo's list
        ' for anything to be selected.
        If objSettingData.PreparerState.Trim = String.Empty Then
            cmbS1PreparerAddressState.SelectedIndex = 0
        Else
            cmbS1PreparerAddressState.SelectedValue = objSettingData.PreparerState.Trim
        End If

        txtS1PreparerAddressZipCode.Text = objSettingData.PreparerZipCode.Trim

        imgPreparerSignature.ImageLocation = objSettingData.PreparerSignature.Trim

        '------------------------------Employer signature in section 2---------------------------------------

        txtS2SignaturePrintNameFirst.Text = objSettingData.EmployerPrintNameFirst.Trim
        txtS2SignaturePrintNameLast.Text = objSettingData.EmployerPrintName.Trim
        txtS2SignatureTitle.Text = objSettingData.EmployerPrintTitle.Trim
        txtS2SignatureAddressName.Text = objSettingData.EmployerBusinessOrganizationName.Trim
        ' One organization name feeds two fields, the Section 2 address name and the Section 3
        ' employer name.
        txtS3PrintNameOfEmployer.Text = objSettingData.EmployerBusinessOrganizationName.Trim

        txtS2SignatureAddressStreetNameNo.Text = objSettingData.EmployerStreetNameAndNo.Trim
        txtS2SignatureAddressCity.Text = objSettingData.EmployerCity.Trim
        If objSettingData.EmployerState.Trim = String.Empty Then
            cmbS2SignatureAddressState.SelectedIndex = 0
        Else
            cmbS2SignatureAddressState.SelectedValue = objSettingData.EmployerState.Trim
        End If

        txtS2SignatureAddressZipCode.Text = objSettingData.EmployerZipCode.Trim

        ' The same employer signature path is loaded into the picture boxes of both Section 2 and
        ' Section 3.
        imgEmployerSignatureSection2.ImageLocation = objSettingData.EmployerSignature
        imgEmployerSignatureSection3.ImageLocation = objSettingData.EmployerSignature

        '------------------------------Date Of birth in section 1---------------------------------------
        dtpS1Bod.Text = objFormI9Data.dtmBOD.ToShortDateString()

        '--------------------------date preparator-----------------------------------------
        dtpS1PreparerDate.Text = objFormI9Data.S1dtmPreparerSignatureDate
        '--------------------------date key resident alien-----------------------------------------
        dtpS1ResidentAlien.Text = Today.Date

        '----------------date employee signature--------------------------------------------------------------------
        dtpS1SignatureDate.Text = objFormI9Data.S1EmployeeSignatureDate


        ' Status codes map to the four checkboxes: "1" US citizen, "2" non-US citizen, "3" lawful
        ' permanent resident, "4" alien authorized to work. Each branch ticks exactly one box and
        ' clears the other three. A code outside "1" to "4", including an empty one, matches no
        ' branch, so the checkboxes and alien fields keep their earlier state. For example, "3 "
        ' trims to "3" and takes the permanent-resident branch.
        If objFormI9Data.ImigrationStatus.Trim = "1" Then
            chkS1USCitizen.Checked = True
            chkS1NonUSCitizen.Checked = False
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

            '-----------------------disable resident alien---------------------------------------

            txtS1AlienRegistrationNumber.ReadOnly = True
            txtS1ResidentAlienDate.ReadOnly = True
            dtpS1ResidentAlien.Enabled = False
            chkAlien1.Enabled = False
            chkAlien2.Enabled = False
            pnlAlien2.Enabled = False

        ElseIf objFormI9Data.ImigrationStatus.Trim = "3" Then
            ' Status "3" puts S1AlienNo into the permanent-resident number box and makes that box
            ' editable. All alien-authorized fields are cleared and locked.
            chkS1LawfullPermanentResident.Checked = True
            chkS1USCitizen.Checked = False
            chkS1NonUSCitizen.Checked = False
            chkS1AlienAuthorizedToWork.Checked = False

            '--------------------------permanent resident ALien Number-------------------------------------

            txtS1PermanentResidentALienNo.Text = objFormI9Data.S1AlienNo
            txtS1PermanentResidentALienNo.ReadOnly = False

            txtS1AlienRegistrationNumber.Text = String.Empty
            txtS1ResidentAlienDate.Text = String.Empty
            chkAlien1.Checked = False
            chkAlien2.Checked = False
            txtS1I94AdmissionNumber.Text = String.Empty
            txtS1ForeignPassportNumber.Text = String.Empty

            cmbS1CountryOfIssuance.Text = String.Empty
            '-----------------------disable resident alien---------------------------------------

            txtS1AlienRegistrationNumber.ReadOnly = True
            txtS1ResidentAlienDate.ReadOnly = True
            dtpS1ResidentAlien.Enabled = False
            chkAlien1.Enabled = False
            chkAlien2.Enabled = False
            pnlAlien2.Enabled = False

        ElseIf objFormI9Data.ImigrationStatus.Trim = "4" Then
            ' Status "4" puts the same S1AlienNo into the alien registration box instead, and the
            ' permanent-resident box is emptied and locked. The expiry picker receives
            ' S1dtmAlienExpDate here, replacing the today's-date default set above. The other
            ' statuses leave that default in a disabled picker.
            chkS1AlienAuthorizedToWork.Checked = True
            chkS1USCitizen.Checked = False
            chkS1NonUSCitizen.Checked = False
            chkS1LawfullPermanentResident.Checked = False

            txtS1PermanentResidentALienNo.Text = String.Empty

            '--------------------------Resident ALien Number-------------------------------------
            txtS1AlienRegistrationNumber.Text = objFormI9Data.S1AlienNo
            txtS1PermanentResidentALienNo.ReadOnly = True
            txtS1AlienRegistrationNumber.ReadOnly = False

            '--------------------------Expired Date of Resident Alien-------------------------------------

            dtpS1ResidentAlien.Enabled = True
            dtpS1ResidentAlien.Text = objFormI9Data.S1dtmAlienExpDate

            '--------------------------Check List Resident Alien-------------------------------------
            If objFormI9Data.chkAlienAuthorizedToWork = "1" Then
                ' Sub-choice "1" ticks chkAlien1 and makes the registration number, expiry date
                ' and resident-alien date editable. It clears and disables the passport panel.
                txtS1AlienRegistrationNumber.Text = objFormI9Data.S1AlienNo
                dtpS1ResidentAlien.Text = objFormI9Data.S1dtmAlienExpDate
                txtS1ResidentAlienDate.Text = objFormI9Data.S1ResidentAlienDate
                chkAlien1.Checked = True
                chkAlien2.Checked = False
                txtS1I94AdmissionNumber.Text = String.Empty
                txtS1ForeignPassportNumber.Text = String.Empty
                cmbS1CountryOfIssuance.Text = String.Empty

                txtS1AlienRegistrationNumber.ReadOnly = False
                txtS1ResidentAlienDate.ReadOnly = False
                dtpS1ResidentAlien.Enabled = True
                chkAlien1.Enabled = True
                chkAlien2.Enabled = True
                pnlAlien2.Enabled = False

            ElseIf objFormI9Data.chkAlienAuthorizedToWork = "2" Then
                '--------------------------Alien Registration Number from Document Number-------------------------------------

                txtS1AlienRegistrationNumber.Text = String.Empty
                ' Sub-choice "2" ticks chkAlien2, clears the registration fields and fills the
                ' I-94, foreign passport and issuing-country fields. It enables only pnlAlien2.
                ' The expiry picker keeps the date loaded above but is disabled.
                txtS1ResidentAlienDate.Text = String.Empty
                chkAlien1.Checked = False
                chkAlien2.Checked = True

                txtS1I94AdmissionNumber.Text = objFormI9Data.S1I94AdmissionNumber
                txtS1ForeignPassportNumber.Text = objFormI9Data.S1ForeignPassportNo
                cmbS1CountryOfIssuance.Text = objFormI9Data.S1CountryOfIssuance

                txtS1AlienRegistrationNumber.ReadOnly = True
                txtS1ResidentAlienDate.ReadOnly = True
                dtpS1ResidentAlien.Enabled = False
                chkAlien1.Enabled = True
                chkAlien2.Enabled = True
                pnlAlien2.Enabled = True
            Else
                ' Any other sub-choice ticks neither alien box. It leaves the registration fields
                ' empty but editable and keeps pnlAlien2 disabled.
                txtS1AlienRegistrationNumber.Text = String.Empty
                txtS1ResidentAlienDate.Text = String.Empty
                chkAlien1.Checked = False
                chkAlien2.Checked = False
                txtS1I94AdmissionNumber.Text = String.Empty
                txtS1ForeignPassportNumber.Text = String.Empty
                cmbS1CountryOfIssuance.Text = String.Empty

                txtS1AlienRegistrationNumber.ReadOnly = False
                txtS1ResidentAlienDate.ReadOnly = False
                dtpS1ResidentAlien.Enabled = True
                chkAlien1.Enabled = True
                chkAlien2.Enabled = True
                pnlAlien2.Enabled = False
            End If

        ElseIf objFormI9Data.ImigrationStatus.Trim = "2" Then
            ' Status "2" gets the same lockout as status "1". No alien or permanent-resident field
            ' is editable.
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

            '-----------------------disable resident alien---------------------------------------

            txtS1AlienRegistrationNumber.ReadOnly = True
            txtS1ResidentAlienDate.ReadOnly = True
            dtpS1ResidentAlien.Enabled = False
            chkAlien1.Enabled = False
            chkAlien2.Enabled = False
            pnlAlien2.Enabled = False
        End If

        ' "A" enables the List A group and fills its three document rows. "BC" enables the List
        ' B/C group instead. In both cases the unused list's texts are blanked and its expiration
        ' pickers are set to 01/01/1900. That string reads as the same date in both month-first
        ' and day-first cultures, so Convert.ToDateTime gives 1 January 1900 either way.
        If objFormI9Data.strDocumentType = "A" Then
            gbListA.Enabled = True
            chkListA.Checked = True
            gbListBC.Enabled = False
            chkListBC.Checked = False

            ' The five document image paths go into the List A picture boxes. In this branch the
            ' List B/C picture boxes are not assigned.
            imgDocA1.ImageLocation = objFormI9Data.imgDocLocation1
            imgDocA2.ImageLocation = objFormI9Data.imgDocLocation2
            imgDocA3.ImageLocation = objFormI9Data.imgDocLocation3
            imgDocA4.ImageLocation = objFormI9Data.imgDocLocation4
            imgDocA5.ImageLocation = objFormI9Data.imgDocLocation5

            txts2ADocumentNo1.Text = objFormI9Data.S2ListADocNo1.Trim
            txts2ADocumentNo2.Text = objFormI9Data.S2ListADocNo2.Trim
            txts2ADocumentNo3.Text = objFormI9Data.S2ListADocNo3.Trim

            cmbs2ADocumentTitle1.Text = objFormI9Data.S2ListADocTitleID.Trim
            cmbs2ADocumentTitle2.Text = objFormI9Data.S2ListADocTitleID2.Trim
            cmbs2ADocumentTitle3.Text = objFormI9Data.S2ListADocTitleID3.Trim

            txts2AIssuingAuth1.Text = objFormI9Data.S2ListAIssuingAuthority.Trim
            txts2AIssuingAuth2.Text = objFormI9Data.S2ListAIssuingAuthority2.Trim
            txts2AIssuingAuth3.Text = objFormI9Data.S2ListAIssuingAuthority3.Trim

            txts2BDocumentNo.Text = String.Empty
            cmbs2BDocumentTitle.Text = String.Empty
            txts2BIssuingAuth.Text = String.Empty

            txts2CDocumentNo.Text = String.Empty
            cmbs2CDocumentTitle.Text = String.Empty
            txts2CIssuingAuth.Text = String.Empty

            dtps2AExpirationDate1.Text = objFormI9Data.S2ListADocExpirationDate1.ToShortDateString()

            dtps2AExpirationDate2.Text = objFormI9Data.S2ListADocExpirationDate2.ToShortDateString()

            dtps2AExpirationDate3.Text = objFormI9Data.S2ListADocExpirationDate3.ToShortDateString()

            dtps2BExpirationDate.Text = Convert.ToDateTime("01/01/1900")

            dtps2CExpirationDate.Text = Convert.ToDateTime("01/01/1900")

        ElseIf objFormI9Data.strDocumentType = "BC" Then
            gbListA.Enabled = False
            chkListA.Checked = False
            gbListBC.Enabled = True
            chkListBC.Checked = True

            ' The BC branch loads the same five image slots into the List B/C picture boxes and
            ' leaves the List A picture boxes unassigned.
            imgDocBC1.ImageLocation = objFormI9Data.imgDocLocation1
            imgDocBC2.ImageLocation = objFormI9Data.imgDocLocation2
            imgDocBC3.ImageLocation = objFormI9Data.imgDocLocation3
            imgDocBC4.ImageLocation = objFormI9Data.imgDocLocation4
            imgDocBC5.ImageLocation = objFormI9Data.imgDocLocation5

            txts2ADocumentNo1.Text = String.Empty
            txts2ADocumentNo2.Text = String.Empty
            txts2ADocumentNo3.Text = String.Empty

            cmbs2ADocumentTitle1.Text = String.Empty
            cmbs2ADocumentTitle2.Text = String.Empty
            cmbs2ADocumentTitle3.Text = String.Empty

            txts2AIssuingAuth1.Text = String.Empty
            txts2AIssuingAuth2.Text = String.Empty
            txts2AIssuingAuth3.Text = String.Empty

            txts2BDocumentNo.Text = objFormI9Data.S2ListBDocNo.Trim
            cmbs2BDocumentTitle.Text = objFormI9Data.S2ListBDocTitleID.Trim
            txts2BIssuingAuth.Text = objFormI9Data.S2ListBIssuingAuthority.Trim

            txts2CDocumentNo.Text = objFormI9Data.S2ListCDocNo.Trim
            cmbs2CDocumentTitle.Text = objFormI9Data.S2ListCDocTitleID.Trim
            txts2CIssuingAuth.Text = objFormI9Data.S2ListCIssuingAuthority.Trim

            dtps2BExpirationDate.Text = objFormI9Data.S2ListBDocExpirationDate.ToShortDateString()

            dtps2CExpirationDate.Text = objFormI9Data.S2ListCDocExpirationDate.ToShortDateString()

            dtps2AExpirationDate1.Text = Convert.ToDateTime("01/01/1900")
            dtps2AExpirationDate2.Text = Convert.ToDateTime("01/01/1900")
            dtps2AExpirationDate3.Text = Convert.ToDateTime("01/01/1900")

        Else
            ' Any other document type, including an empty one, disables both groups and blanks
            ' every document field. No picture box is assigned, so images already shown stay.
            gbListA.Enabled = False
            chkListA.Checked = False
            gbListBC.Enabled = False
            chkListBC.Checked = False

            txts2ADocumentNo1.Text = String.Empty
            txts2ADocumentNo2.Text = String.Empty
            txts2ADocumentNo3.Text = String.Empty

            cmbs2ADocumentTitle1.Text = String.Empty
            cmbs2ADocumentTitle2.Text = String.Empty
            cmbs2ADocumentTitle3.Text = String.Empty

            txts2AIssuingAuth1.Text = String.Empty
            txts2AIssuingAuth2.Text = String.Empty
            txts2AIssuingAuth3.Text = String.Empty

            txts2BDocumentNo.Text = String.Empty
            cmbs2BDocumentTitle.Text = String.Empty
            txts2BIssuingAuth.Text = String.Empty

            txts2CDocumentNo.Text = String.Empty
            cmbs2CDocumentTitle.Text = String.Empty
            txts2CIssuingAuth.Text = String.Empty

            dtps2BExpirationDate.Text = Convert.ToDateTime("01/01/1900")

            dtps2CExpirationDate.Text = Convert.ToDateTime("01/01/1900")

            dtps2AExpirationDate1.Text = Convert.ToDateTime("01/01/1900")
            dtps2AExpirationDate2.Text = Convert.ToDateTime("01/01/1900")
            dtps2AExpirationDate3.Text = Convert.ToDateTime("01/01/1900")

        End If

        ' The "certification" picker receives the began-employment date, and the Section 2
        ' signature picker receives S2CertificationDate.
        dtps2CertificationDate.Text = objFormI9Data.S2dtmCertificationBeganEmploymentDate.ToShortDateString()

        dtpS2SignatureDate.Text = objFormI9Data.S2CertificationDate.ToShortDateString()

        txtS3DocumentNo.Text = objFormI9Data.S3DocNo.Trim
        txtS3DocumentTitle.Text = objFormI9Data.S3DocTitle.Trim
        txtS3NewNameLast.Text = objFormI9Data.S3NewName.Trim
        txtS3NewNameFirst.Text = objFormI9Data.S3NewNameFirst.Trim
        txtS3NewNameMiddle.Text = objFormI9Data.S3NewNameMiddle.Trim
        dtpS3DateOfRehire.Text = objFormI9Data.S3dtmDateOfRehire.ToShortDateString()

        dtpS3ExpirationDate.Text = objFormI9Data.S3dtmExpirationDate.ToShortDateString()

        dtpS3SignatureDate.Text = objFormI9Data.S3SignatureDate.ToShortDateString()

        ' An empty employee signature path leaves imgSignatureI9 unchanged rather than clearing
        ' it.
        If objFormI9Data.EmployeeSignature.Trim = String.Empty Then
        Else
            imgSignatureI9.ImageLocation = objFormI9Data.EmployeeSignature.Trim
        End If

    End Sub

    ''' <summary>
    ''' Used by Update after p_NonActiveEditButton, so these per-control settings are applied after
    ''' the tab-wide call. The employee's identity, immigration status checkboxes, preparer block
    ''' and employer block become read-only. Only the status-dependent alien fields stay open.
    ''' </summary>
    Private Sub LockDataEmployee()
        txtS1Address.ReadOnly = True
        txtS1City.ReadOnly = True
        txtS1FirstName.ReadOnly = True
        txtS1LastName.ReadOnly = True
        txtS1MaidenName.ReadOnly = True
        txtS1MiddleName.ReadOnly = True
        txtS1SocialSecurityNo.ReadOnly = True
        txtS1State.ReadOnly = True
        txtS1ZipCode.ReadOnly = True
        dtpS1Bod.Enabled = False
        txtS1EmailAddress.ReadOnly = True
        txtS1TelephoneNumber.ReadOnly = True

        chkS1NonUSCitizen.Enabled = False
        chkS1LawfullPermanentResident.Enabled = False
        chkS1AlienAuthorizedToWork.Enabled = False
        chkS1USCitizen.Enabled = False

        ' The branch follows whichever status checkbox LoadData ticked. If none is ticked, the
        ' alien controls keep their current state. The alien-authorized branch enables both alien
        ' checkboxes and pnlAlien2 whatever the sub-choice, whereas LoadData enables pnlAlien2
        ' only for sub-choice "2".
        If chkS1USCitizen.Checked = True Then
            txtS1PermanentResidentALienNo.ReadOnly = True
            txtS1AlienRegistrationNumber.ReadOnly = True
            dtpS1ResidentAlien.Enabled = False
            txtS1ResidentAlienDate.ReadOnly = True
            chkAlien1.Enabled = False
            chkAlien2.Enabled = False
            pnlAlien2.Enabled = False
        ElseIf chkS1LawfullPermanentResident.Checked = True Then
            txtS1PermanentResidentALienNo.ReadOnly = False
            txtS1AlienRegistrationNumber.ReadOnly = True
            dtpS1ResidentAlien.Enabled = False
            txtS1ResidentAlienDate.ReadOnly = True
            chkAlien1.Enabled = False
            chkAlien2.Enabled = False
            pnlAlien2.Enabled = False
        ElseIf chkS1AlienAuthorizedToWork.Checked = True Then
            txtS1PermanentResidentALienNo.ReadOnly = True
            txtS1AlienRegistrationNumber.ReadOnly = False
            dtpS1ResidentAlien.Enabled = True
            txtS1ResidentAlienDate.ReadOnly = False
            chkAlien1.Enabled = True
            chkAlien2.Enabled = True
            pnlAlien2.Enabled = True
        ElseIf chkS1NonUSCitizen.Checked = True Then
            txtS1PermanentResidentALienNo.ReadOnly = True
            txtS1AlienRegistrationNumber.ReadOnly = True
            dtpS1ResidentAlien.Enabled = False
            txtS1ResidentAlienDate.ReadOnly = True
            chkAlien1.Enabled = False
            chkAlien2.Enabled = False
            pnlAlien2.Enabled = False
        End If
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
    ''' Reads a whole file into a byte array. A missing file raises FileNotFoundException when
    ''' Length is read. A file longer than Int32.MaxValue bytes makes CInt raise OverflowException.
    ''' Closing the BinaryReader also closes the FileStream it wraps.
    ''' </summary>
    Private Function ReadFile(ByVal sPath As String) As Byte()
        'Initialize byte array with a null value initially.
        Dim data As Byte() = Nothing
        'Use FileInfo object to get file size.
        Dim fInfo As New FileInfo(sPath)
        Dim numBytes As Long = fInfo.Length
        'Open FileStream to read file
        Dim fStream As New FileStream(sPath, FileMode.Open, FileAccess.Read)

        'Use BinaryReader to read file stream into byte array.
        Dim br As New BinaryReader(fStream)
        'When you use BinaryReader, you need to supply number of bytes to read from file.
        'In this case we want to read entire file. So supplying total number of bytes.
        data = br.ReadBytes(CInt(numBytes))
        br.Close()
        Return data
    End Function

#End Region

    ''' <summary>
    ''' The only check made here is that at least one immigration status box is ticked. On failure
    ''' the user is told, focus moves to the US citizen box, and False is returned.
    ''' </summary>
    Private Function p_ValidateAllMandatoryField() As Boolean

        If chkS1NonUSCitizen.Checked = False And chkS1LawfullPermanentResident.Checked = False _
           And chkS1AlienAuthorizedToWork.Checked = False And chkS1USCitizen.Checked = False Then
            Notification.ShowMessage("You must check one of the checkbox imigration status!")
            'Focus here
            chkS1USCitizen.Focus()
            Return False
        End If

        Return True

    End Function

#End Region
#Region "Toolbar"

    ''' <summary>
    ''' Dispatches on the button's Text, so renaming a toolbar button's caption silently disconnects
    ''' it. Search, First, Prev, Next, Last and unknown captions do nothing here. Exceptions are
    ''' rethrown to the event's caller, while the called procedures catch their own errors through
    ''' p_ShowEx.
    ''' </summary>
    Private Sub Toolbar_ButtonClick(sender As Object, e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles Toolbar.ButtonClick

        Dim clickedItem As String

        ' Hidden buttons are ignored, which matters because the two mode procedures switch buttons
        ' by Visible rather than Enabled.
        If e.Button.Visible = False Then Exit Sub

        clickedItem = e.Button.Text

        Try
            Select Case clickedItem
                Case "New"
                    p_BtnNewClick()
                Case "Update"
                    p_BtnUpdateClick()
                Case "Delete"
                    p_BtnDeleteClick()
                Case "Search"
                Case "Refresh"
                    p_BtnRefreshClick()
                Case "Print"
                    p_BtnPrintClickNew()
                Case "Print Multi I9"
                    p_BtnPrintMultiEmployeeClick()
                Case "Generate PDF"
                    p_BtnGeneratePDF()
                Case "Generate PDF Multi Employee"
                    ' Both multi-employee captions, the print one and the PDF one, go to the same
                    ' procedure.
                    p_BtnPrintMultiEmployeeClick()
                Case "First"
                Case "Prev"
                Case "Next"
                Case "Last"
                Case "Cancel"
                    p_BtnCancelClick()
                Case "Save"
                    p_BtnSaveClick()

                Case "Save + New"
                    p_BtnSaveNewClick()

                Case Else
            End Select

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#End Region


#Region "Main Menu New"

    ''' <summary>
    ''' The menu items call the same procedures as the toolbar, so both paths behave alike. The mode
    ''' procedures toggle each menu item's Enabled flag alongside its button's Visible flag.
    ''' </summary>
    Private Sub mnuRecNew_Click(sender As System.Object, e As System.EventArgs) Handles mnuRecNew.Click
        p_BtnNewClick()
    End Sub

    Private Sub mnuRecUpdate_Click(sender As System.Object, e As System.EventArgs) Handles mnuRecUpdate.Click
        p_BtnUpdateClick()
    End Sub

    Private Sub mnuRecSaveNew_Click(sender As System.Object, e As System.EventArgs) Handles mnuRecSaveNew.Click
        p_BtnSaveNewClick()
    End Sub

    Private Sub mnuRecSave_Click(sender As System.Object, e As System.EventArgs) Handles mnuRecSave.Click
        p_BtnSaveClick()
    End Sub

    Private Sub mnuRecDelete_Click(sender As System.Object, e As System.EventArgs) Handles mnuRecDelete.Click
        p_BtnDeleteClick()
    End Sub

    Private Sub mnuRecCancel_Click(sender As System.Object, e As System.EventArgs) Handles mnuRecCancel.Click
        p_BtnCancelClick()
    End Sub

#End Region
#Region "Procedure"
    ''' <summary>
    ''' Browse mode shows the record and navigation buttons, hides Save and Cancel, and passes False
    ''' for all three section tabs. The PDF buttons are hidden here and in edit mode alike.
    ''' </summary>
    Private Sub p_ActiveEditButton()
        btnNew.Visible = True
        mnuRecNew.Enabled = True
        btnUpdate.Visible = True
        mnuRecUpdate.Enabled = True
        btnDelete.Visible = True
        mnuRecDelete.Enabled = True
        btnFirst.Visible = True
        mnuRecFirst.Enabled = True
        btnPrev.Visible = True
        mnuRecPrev.Enabled = True
        btnNext.Visible = True
        mnuRecNext.Enabled = True
        btnLast.Visible = True
        mnuRecLast.Enabled = True
        btnPrint.Visible = True
        btnPrintMulti.Visible = True
        btnGeneratePDF.Visible = False
        btnGenerateMultiPDF.Visible = False
        btnSave.Visible = False
        mnuRecSave.Enabled = False
        btnCancel.Visible = False
        mnuRecCancel.Enabled = False

        winGenFunc.procEnableOrDisableControl(tabSection1, False)
        winGenFunc.procEnableOrDisableControl(tabSection2, False)
        winGenFunc.procEnableOrDisableControl(tabSection3, False)

    End Sub
    ''' <summary>
    ''' Edit mode is the mirror image: only Save and Cancel, with their menu items, are available,
    ''' and all three tabs are passed True.
    ''' </summary>
    Private Sub p_NonActiveEditButton()
        btnNew.Visible = False
        mnuRecNew.Enabled = False
        btnUpdate.Visible = False
        mnuRecUpdate.Enabled = False
        btnDelete.Visible = False
        mnuRecDelete.Enabled = False
        btnPrint.Visible = False
        btnPrintMulti.Visible = False
        btnGeneratePDF.Visible = False
        btnGenerateMultiPDF.Visible = False

        btnFirst.Visible = False
        mnuRecFirst.Enabled = False
        btnPrev.Visible = False
        mnuRecPrev.Enabled = False
        btnNext.Visible = False
        mnuRecNext.Enabled = False
        btnLast.Visible = False
        mnuRecLast.Enabled = False

        btnSave.Visible = True
        mnuRecSave.Enabled = True
        btnCancel.Visible = True
        mnuRecCancel.Enabled = True

        winGenFunc.procEnableOrDisableControl(tabSection1, True)
        winGenFunc.procEnableOrDisableControl(tabSection2, True)
        winGenFunc.procEnableOrDisableControl(tabSection3, True)

    End Sub
    ''' <summary>
    ''' bolEdit is False for a new record and True after Update, so later code can tell an insert
    ''' from an edit. The first section tab is selected last.
    ''' </summary>
    Private Sub p_BtnNewClick()

        Try
            p_NonActiveEditButton()
            bolEdit = False
            p_BlanksToUI()

            tabMainI9.SelectedTab = tabSection1

        Catch ex As Exception
            p_ShowEx(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A blank or whitespace-only employee ID stops Update before any mode change. Otherwise edit
    ''' mode is entered first, and then LockDataEmployee narrows what may be changed.
    ''' </summary>
    Private Sub p_BtnUpdateClick()
        Try
            If txtEmployeeID.Text.Trim = String.Empty Then
                Notification.ShowMessage("Employee can't be empty. Choose employee first")
                Exit Sub
            Else
                p_NonActiveEditButton()
                bolEdit = True

                LockDataEmployee()
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Returns to browse mode, clears the form and reloads from txtEmployeeID, dropping any unsaved
    ''' edits. If that ID has no record, LoadData only shows its message, and the form stays as
    ''' p_FormI9BlanksToUI left it.
    ''' </summary>
    Private Sub p_BtnCancelClick()

        Try
            p_ActiveEditButton()
            '.....And display form
            p_FormI9BlanksToUI()

            LoadData(txtEmployeeID.Text)
        Catch ex As Exception
            p_ShowEx(ex)
        End Try

    End Sub

#End Region

End Class
