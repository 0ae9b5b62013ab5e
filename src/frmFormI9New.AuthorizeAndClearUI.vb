' Checks whether the current user may open and change this employee form, fills its lookup combo
' boxes, opens it for an employee ID, and resets its fields to blank defaults. CheckAuthorize
' caches the group access record in objGroupAccessData, and SetAuthorizeButton reads that cache
' later, so it must run first for any profile other than "1". ActivateFormFromEmpID resolves the
' ID, calls LoadData and LockDataEmployee, then switches to the main panel. p_BlanksToUI clears
' everything, including the employee identifiers, while p_FormI9BlanksToUI keeps them and clears a
' few more fields and signature images. Option Strict Off allows the implicit conversions used
' below, such as assigning a DateTime to a Text property.
Option Strict Off
Imports DevExpress.XtraPrinting
Imports GARVOVAN.ComponentLib
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils

Partial Public Class frmFormI9New
    Inherits System.Windows.Forms.Form

#Region "Function"
    ''' <summary>
    ''' Profile "1" is let in at once without any group lookup. Every other profile is looked up by
    ''' user group, this form's name and module. Entry is refused when the record's view flag is not
    ''' set.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        If frmMainMenu.GetProfileID = "1" Then Return True
        ' The record is stored in a form field rather than a local, because SetAuthorizeButton
        ' reads it later. Calling that sub before this line would read a stale or unset record.
        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        If Not objGroupAccessData.strView Then Return False
        Return True
    End Function


#End Region

#Region "Sub"

    ''' <summary>
    ''' Only non-"1" profiles have their buttons changed; profile "1" keeps the visibility set in
    ''' the designer. Both print buttons follow the single print flag, so they are always shown or
    ''' hidden together.
    ''' </summary>
    Private Sub SetAuthorizeButton()
        If frmMainMenu.GetProfileID <> "1" Then
            btnUpdate.Visible = objGroupAccessData.strUpdate
            btnPrint.Visible = objGroupAccessData.strPrint
            btnPrintMulti.Visible = objGroupAccessData.strPrint
        End If
    End Sub

    ''' <summary>
    ''' The state combos display the full state name but hold the abbreviation as their value. The
    ''' document title and country combos use the same column for display and value, so
    ''' SelectedValue equals the visible text.
    ''' </summary>
    Private Sub AddComboBoxItem()
        cmbS1PreparerAddressState.DataSource = objState.GetDataTableForCombo()
        cmbS1PreparerAddressState.DisplayMember = "strState"
        cmbS1PreparerAddressState.ValueMember = "strAbbreviation"

        ' This combo gets its own call's result rather than the table already bound above. In
        ' WinForms, two controls bound to one list object through the form's BindingContext share
        ' one current row, so picking a state in one would move the other.
        cmbS2SignatureAddressState.DataSource = objState.GetDataTableForCombo()
        cmbS2SignatureAddressState.DisplayMember = "strState"
        cmbS2SignatureAddressState.ValueMember = "strAbbreviation"


        ' The "A" argument fills the three list A title combos, while "B" and "C" below fill the
        ' single list B and list C combos, each from its own call.
        cmbs2ADocumentTitle1.DataSource = objDocumentTitle.GetDataTableForCombo("A")
        cmbs2ADocumentTitle1.DisplayMember = "strTitle"
        cmbs2ADocumentTitle1.ValueMember = "strTitle"

        cmbs2ADocumentTitle2.DataSource = objDocumentTitle.GetDataTableForCombo("A")
        cmbs2ADocumentTitle2.DisplayMember = "strTitle"
        cmbs2ADocumentTitle2.ValueMember = "strTitle"

        cmbs2ADocumentTitle3.DataSource = objDocumentTitle.GetDataTableForCombo("A")
        cmbs2ADocumentTitle3.DisplayMember = "strTitle"
        cmbs2ADocumentTitle3.ValueMember = "strTitle"

        cmbs2BDocumentTitle.DataSource = objDocumentTitle.GetDataTableForCombo("B")
        cmbs2BDocumentTitle.DisplayMember = "strTitle"
        cmbs2BDocumentTitle.ValueMember = "strTitle"

        cmbs2CDocumentTitle.DataSource = objDocumentTitle.GetDataTableForCombo("C")
        cmbs2CDocumentTitle.DisplayMember = "strTitle"
        cmbs2CDocumentTitle.ValueMember = "strTitle"

        cmbS1CountryOfIssuance.DataSource = objCountry.GetDataTableForCombo()
        cmbS1CountryOfIssuance.DisplayMember = "CountryName"
        cmbS1CountryOfIssuance.ValueMember = "CountryName"

    End Sub

    ''' <summary>
    ''' The form is shown and focused before any lookup, so it is already visible when the data
    ''' loads. Every use of the ID is trimmed, so " 123 " and "123" reach the same employee.
    ''' </summary>
    Sub ActivateFormFromEmpID(ByVal strID As String)
        Me.Show()
        Me.Focus()
        'Select EmployeeNo from Employee
        If Not objEmployee.isDatExist(strID.Trim, "EmployeeID") Then
            txtEmployeeNo.Text = String.Empty
            txtBadgeNo.Text = String.Empty
            p_BlanksToUI()
        Else
            objEmployeeData = objEmployee.getDatByID(strID.Trim)
            txtEmployeeNo.Text = objEmployeeData.EmployeeNo
            txtBadgeNo.Text = objEmployeeData.BadgeNo
        End If
        ' Set after the branch on purpose. In the not-found path p_BlanksToUI has just emptied
        ' this box, and this line restores the requested ID.
        txtEmployeeID.Text = strID.Trim

        ' LoadData is called whether or not the employee exists, so an unknown ID still shows the
        ' main panel with the blanked fields. The locking step and the panel switch follow the
        ' load.
        LoadData(strID.Trim)
        LockDataEmployee()
        panelMain.Visible = True
        panelInformationDetailLogin.Visible = False

    End Sub

    ''' <summary>
    ''' A form opened with ShowDialog is not disposed when it closes, so the dialog is disposed
    ''' explicitly once the user dismisses it.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objExceptionHandlerMsgBox As New frmExceptionHandlerMsgBox(objEx)
        objExceptionHandlerMsgBox.ShowDialog()
        objExceptionHandlerMsgBox.Dispose()
    End Sub

    ''' <summary>
    ''' Returns every section to an empty state: text boxes cleared, check boxes unchecked,
    ''' dependent panels disabled, state and picture-number combos set to their first item, dates
    ''' set to 1/1/1900, and all document and signature images removed.
    ''' </summary>
    Private Sub p_BlanksToUI()
        txtEmployeeID.Text = String.Empty
        txtEmployeeNo.Text = String.Empty
        txtBadgeNo.Text = String.Empty
        txtS1Address.Text = String.Empty
        txtS1AptNo.Text = String.Empty
        txtS1City.Text = String.Empty
        txtS1FirstName.Text = String.Empty
        txtS1LastName.Text = String.Empty
        txtS1MaidenName.Text = String.Empty
        txtS1MiddleName.Text = String.Empty
        txtS1PermanentResidentALienNo.Text = String.Empty
        txtS1PrintNameLast.Text = String.Empty
        txtS1AlienRegistrationNumber.Text = String.Empty
        txtS1SocialSecurityNo.Text = String.Empty
        txtS1State.Text = String.Empty
        txtS1ZipCode.Text = String.Empty
        txtS1PreparerAddressStreetNameNo.Text = String.Empty
        txtS1PreparerAddressCity.Text = String.Empty
        ' Setting SelectedIndex to 0 throws ArgumentOutOfRangeException when the combo has no
        ' items. AddComboBoxItem must therefore have bound a non-empty table before this sub runs.
        cmbS1PreparerAddressState.SelectedIndex = 0
        txtS1PreparerAddressZipCode.Text = String.Empty
        ' 1/1/1900 serves as the empty date on every date box. Because day and month are both 1,
        ' the string parses to 1 January 1900 under either month-first or day-first culture. The
        ' resulting DateTime is then converted back to a string for Text.
        dtpS1Bod.Text = Convert.ToDateTime("1/1/1900")
        dtpS1PreparerDate.Text = Convert.ToDateTime("1/1/1900")
        dtpS1ResidentAlien.Text = Convert.ToDateTime("1/1/1900")
        dtpS1SignatureDate.Text = Convert.ToDateTime("1/1/1900")

        chkS1NonUSCitizen.Checked = False
        chkS1LawfullPermanentResident.Checked = False
        chkS1AlienAuthorizedToWork.Checked = False
        chkS1USCitizen.Checked = False


        chkAlien1.Checked = False
        chkAlien1.Checked = False
        ' The second alien-status panel is disabled along with its unchecked selector.
        pnlAlien2.Enabled = False

        txtS1I94AdmissionNumber.Text = String.Empty
        txtS1ResidentAlienDate.Text = String.Empty
        cmbS1CountryOfIssuance.Text = String.Empty
        txtS1ForeignPassportNumber.Text = String.Empty

        chkListA.Checked = False
        chkListBC.Checked = False

        ' Both document list group boxes are disabled together with their unchecked selectors, so
        ' neither list can be edited until it is enabled again.
        gbListA.Enabled = False
        gbListBC.Enabled = False


        cmbs2ADocumentTitle1.Text = String.Empty
        cmbs2ADocumentTitle2.Text = String.Empty
        cmbs2ADocumentTitle3.Text = String.Empty
        cmbs2BDocumentTitle.Text = String.Empty
        cmbs2CDocumentTitle.Text = String.Empty
        txts2ADocumentNo1.Text = String.Empty
        txts2ADocumentNo2.Text = String.Empty
        txts2ADocumentNo3.Text = String.Empty
        txts2AIssuingAuth1.Text = String.Empty
        txts2AIssuingAuth2.Text = String.Empty
        txts2AIssuingAuth3.Text = String.Empty
        txts2BDocumentNo.Text = String.Empty
        txts2BIssuingAuth.Text = String.Empty
        txts2CDocumentNo.Text = String.Empty
        txts2CIssuingAuth.Text = String.Empty

        txtS2SignaturePrintNameLast.Text = String.Empty
        txtS2SignatureTitle.Text = String.Empty
        txtS2SignatureAddressName.Text = String.Empty
        txtS2SignatureAddressStreetNameNo.Text = String.Empty
        txtS2SignatureAddressCity.Text = String.Empty
        cmbS2SignatureAddressState.SelectedIndex = 0

        txtS2SignatureAddressZipCode.Text = String.Empty

        dtps2AExpirationDate1.Text = Convert.ToDateTime("1/1/1900")
        dtps2AExpirationDate2.Text = Convert.ToDateTime("1/1/1900")
        dtps2AExpirationDate3.Text = Convert.ToDateTime("1/1/1900")
        dtps2BExpirationDate.Text = Convert.ToDateTime("1/1/1900")
        dtps2CertificationDate.Text = Convert.ToDateTime("1/1/1900")
        dtps2CExpirationDate.Text = Convert.ToDateTime("1/1/1900")
        dtpS2SignatureDate.Text = Convert.ToDateTime("1/1/1900")

        txtS3DocumentNo.Text = String.Empty
        txtS3DocumentTitle.Text = String.Empty
        txtS3NewNameLast.Text = String.Empty
        txtS3NewNameFirst.Text = String.Empty
        txtS3NewNameMiddle.Text = String.Empty


        dtpS3DateOfRehire.Text = Convert.ToDateTime("1/1/1900")
        dtpS3ExpirationDate.Text = Convert.ToDateTime("1/1/1900")
        dtpS3SignatureDate.Text = Convert.ToDateTime("1/1/1900")

        txtS2SignatureAddressName.Text = String.Empty
        txtS3PrintNameOfEmployer.Text = String.Empty

        ' The attachment panels are disabled, but the document group boxes are forced visible, so
        ' a cleared form always shows both image areas.
        panelListAAttachment.Enabled = False
        panelListBCAttachment.Enabled = False
        gbDocA.Visible = True
        gbDocBC.Visible = True

        ' The same non-empty-list precondition as the state combos applies to both picture-number
        ' combos.
        cmbPictNoAI9.SelectedIndex = 0
        cmbPictNoBCI9.SelectedIndex = 0


        ' The path and the displayed bitmap are both cleared, so neither the old file location nor
        ' the old picture stays on the PictureBox.
        imgDocA1.ImageLocation = ""
        imgDocA1.Image = Nothing
        imgDocA2.ImageLocation = ""
        imgDocA2.Image = Nothing
        imgDocA3.ImageLocation = ""
        imgDocA3.Image = Nothing
        imgDocA4.ImageLocation = ""
        imgDocA4.Image = Nothing
        imgDocA5.ImageLocation = ""
        imgDocA5.Image = Nothing

        imgDocBC1.ImageLocation = ""
        imgDocBC1.Image = Nothing
        imgDocBC2.ImageLocation = ""
        imgDocBC2.Image = Nothing
        imgDocBC3.ImageLocation = ""
        imgDocBC3.Image = Nothing
        imgDocBC4.ImageLocation = ""
        imgDocBC4.Image = Nothing
        imgDocBC5.ImageLocation = ""
        imgDocBC5.Image = Nothing

        imgSignatureI9.ImageLocation = ""
        imgSignatureI9.Image = Nothing

    End Sub

    ''' <summary>
    ''' Performs nearly the same reset as p_BlanksToUI, but leaves the employee ID, number and badge
    ''' boxes untouched. This keeps the current employee identified while the rest of the form is
    ''' emptied.
    ''' </summary>
    Private Sub p_FormI9BlanksToUI()
        txtS1Address.Text = String.Empty
        txtS1AptNo.Text = String.Empty
        txtS1City.Text = String.Empty
        txtS1FirstName.Text = String.Empty
        txtS1LastName.Text = String.Empty
        txtS1MaidenName.Text = String.Empty
        txtS1MiddleName.Text = String.Empty
        txtS1PermanentResidentALienNo.Text = String.Empty
        txtS1PrintNameLast.Text = String.Empty
        txtS1AlienRegistrationNumber.Text = String.Empty
        txtS1SocialSecurityNo.Text = String.Empty
        txtS1State.Text = String.Empty
        txtS1ZipCode.Text = String.Empty
        ' Email and telephone are cleared only here; p_BlanksToUI leaves them as they were.
        txtS1EmailAddress.Text = String.Empty
        txtS1TelephoneNumber.Text = String.Empty

        txtS1PreparerAddressStreetNameNo.Text = String.Empty
        txtS1PreparerAddressCity.Text = String.Empty
        cmbS1PreparerAddressState.SelectedIndex = 0
        txtS1PreparerAddressZipCode.Text = String.Empty
        dtpS1Bod.Text = Convert.ToDateTime("1/1/1900")
        dtpS1PreparerDate.Text = Convert.ToDateTime("1/1/1900")
        dtpS1ResidentAlien.Text = Convert.ToDateTime("1/1/1900")
        dtpS1SignatureDate.Text = Convert.ToDateTime("1/1/1900")

        chkS1NonUSCitizen.Checked = False
        chkS1LawfullPermanentResident.Checked = False
        chkS1AlienAuthorizedToWork.Checked = False
        chkS1USCitizen.Checked = False


        chkAlien1.Checked = False
        chkAlien1.Checked = False
        pnlAlien2.Enabled = False


        txtS1I94AdmissionNumber.Text = String.Empty
        txtS1ResidentAlienDate.Text = String.Empty
        cmbS1CountryOfIssuance.Text = String.Empty
        txtS1ForeignPassportNumber.Text = String.Empty

        chkListA.Checked = False
        chkListBC.Checked = False

        gbListA.Enabled = False
        gbListBC.Enabled = False

        cmbs2ADocumentTitle1.Text = String.Empty
        cmbs2ADocumentTitle2.Text = String.Empty
        cmbs2ADocumentTitle3.Text = String.Empty
        cmbs2BDocumentTitle.Text = String.Empty
        cmbs2CDocumentTitle.Text = String.Empty
        txts2ADocumentNo1.Text = String.Empty
        txts2ADocumentNo2.Text = String.Empty
        txts2ADocumentNo3.Text = String.Empty
        txts2AIssuingAuth1.Text = String.Empty
        txts2AIssuingAuth2.Text = String.Empty
        txts2AIssuingAuth3.Text = String.Empty
        txts2BDocumentNo.Text = String.Empty
        txts2BIssuingAuth.Text = String.Empty
        txts2CDocumentNo.Text = String.Empty
        txts2CIssuingAuth.Text = String.Empty

        ' The signer's first printed name is cleared only in this sub, alongside the last name
        ' that both subs clear.
        txtS2SignaturePrintNameFirst.Text = String.Empty
        txtS2SignaturePrintNameLast.Text = String.Empty
        txtS2SignatureTitle.Text = String.Empty
        txtS2SignatureAddressName.Text = String.Empty
        txtS2SignatureAddressStreetNameNo.Text = String.Empty
        txtS2SignatureAddressCity.Text = String.Empty
        ' The same first-item precondition as in p_BlanksToUI applies to this state combo.
        cmbS2SignatureAddressState.SelectedIndex = 0
        txtS2SignatureAddressZipCode.Text = String.Empty

        dtps2AExpirationDate1.Text = Convert.ToDateTime("1/1/1900")
        dtps2AExpirationDate2.Text = Convert.ToDateTime("1/1/1900")
        dtps2AExpirationDate3.Text = Convert.ToDateTime("1/1/1900")
        dtps2BExpirationDate.Text = Convert.ToDateTime("1/1/1900")
        dtps2CertificationDate.Text = Convert.ToDateTime("1/1/1900")
        dtps2CExpirationDate.Text = Convert.ToDateTime("1/1/1900")
        dtpS2SignatureDate.Text = Convert.ToDateTime("1/1/1900")

        txtS3DocumentNo.Text = String.Empty
        txtS3DocumentTitle.Text = String.Empty
        txtS3NewNameLast.Text = String.Empty
        txtS3NewNameFirst.Text = String.Empty
        txtS3NewNameMiddle.Text = String.Empty


        dtpS3DateOfRehire.Text = Convert.ToDateTime("1/1/1900")
        dtpS3ExpirationDate.Text = Convert.ToDateTime("1/1/1900")
        dtpS3SignatureDate.Text = Convert.ToDateTime("1/1/1900")

        txtS2SignatureAddressName.Text = String.Empty
        txtS3PrintNameOfEmployer.Text = String.Empty

        panelListAAttachment.Enabled = False
        panelListBCAttachment.Enabled = False
        gbDocA.Visible = True
        gbDocBC.Visible = True

        cmbPictNoAI9.SelectedIndex = 0
        cmbPictNoBCI9.SelectedIndex = 0


        imgDocA1.ImageLocation = ""
        imgDocA1.Image = Nothing
        imgDocA2.ImageLocation = ""
        imgDocA2.Image = Nothing
        imgDocA3.ImageLocation = ""
        imgDocA3.Image = Nothing
        imgDocA4.ImageLocation = ""
        imgDocA4.Image = Nothing
        imgDocA5.ImageLocation = ""
        imgDocA5.Image = Nothing

        imgDocBC1.ImageLocation = ""
        imgDocBC1.Image = Nothing
        imgDocBC2.ImageLocation = ""
        imgDocBC2.Image = Nothing
        imgDocBC3.ImageLocation = ""
        imgDocBC3.Image = Nothing
        imgDocBC4.ImageLocation = ""
        imgDocBC4.Image = Nothing
        imgDocBC5.ImageLocation = ""
        imgDocBC5.Image = Nothing

        imgSignatureI9.ImageLocation = ""
        imgSignatureI9.Image = Nothing

        ' The preparer signature and the employer signatures for sections 2 and 3 are cleared only
        ' here. p_BlanksToUI removes imgSignatureI9 but keeps these three images.
        imgPreparerSignature.ImageLocation = ""
        imgPreparerSignature.Image = Nothing

        imgEmployerSignatureSection2.ImageLocation = ""
        imgEmployerSignatureSection2.Image = Nothing

        imgEmployerSignatureSection3.ImageLocation = ""
        imgEmployerSignatureSection3.Image = Nothing

    End Sub

#End Region

End Class
