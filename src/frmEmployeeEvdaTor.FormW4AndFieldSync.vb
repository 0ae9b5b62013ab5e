' Backs the W-4 tab of the employee form and keeps the fields that repeat across tabs in step,
' including the main tab, the "S1" section, the "EI" section and the W-4 section. LoadDataW4 fills
' the W-4 tab from the stored record and the settings, and ClearDataFormW4 resets its identity and
' employer fields. Paired event handlers copy each edit into the matching boxes; the
' marital-status and citizenship checkboxes each act as one mutually exclusive group across their
' sections. The employee-comment grid writes each edited row back to the store and to the audit
' trail. Citizenship checkboxes and the immigration-status combo drive each other through their
' change events.
Imports System.Data.SqlClient
Imports ComponentLib = GARVOVAN.ComponentLib
Imports ReportLib = GARVOVAN.ReportLib
Imports Focas = GARVOVAN.GARVOVAN
Imports MWData = GARVOVAN.MineWorks
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Math
Imports DevExpress.XtraGrid

Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form


#Region "Form W4"

    ''' <summary>
    ''' Fills every W-4 control for one employee and shows a message instead when no employee has
    ''' that ID. It reloads the company and setting data into the shared fields, which
    ''' ClearDataFormW4 reads later.
    ''' </summary>
    Private Sub LoadDataW4(ByVal strEmployeeID As String)

        If objEmployee.isDatExist(strEmployeeID.Trim, "ID") = False Then
            ComponentLib.Notification.ShowMessage("Data doesn't exist!")
        Else
            Dim objFormW4Data As New MsFormW4.FormW4Data
            objFormW4Data = objFormW4.getDatByID(strEmployeeID.Trim)

            objCompanyInformationData = objCompanyInformation.getData
            objSettingData = objSetting.getData

            txtAddressW4.Text = objFormW4Data.Address.Trim
            ' The W-4 first-name box holds first and middle name joined by a space, the same
            ' format the name TextChanged handlers below rebuild.
            txtFirstNameW4.Text = objFormW4Data.FirstName.Trim & " " & objFormW4Data.MiddleName.Trim
            txtLastNameW4.Text = objFormW4Data.LastName.Trim
            ' Builds the single "City, State, Zip" line, for example "Reno, NV, 89501". Only the
            ' city is trimmed here.
            txtCityStateZipW4.Text = objFormW4Data.City.Trim & ", " & objFormW4Data.State & ", " & objFormW4Data.PostalCode
            txtSocialSecurityNoW4.Text = objFormW4Data.SocialSecurityNo.Trim

            ' Stored marital status codes are "1" for single, "2" for married and "3" for married
            ' withholding at the single rate. Each code checks the same box on both the W-4 and EI
            ' sections and clears the other two.
            If objFormW4Data.MaritalStatus = "1" Then
                chkSingleW4.Checked = True
                chkMarriedW4.Checked = False
                chkMarriedWithholdSingleRateW4.Checked = False

                chkSingleW4EI.Checked = True
                chkMarriedW4EI.Checked = False
                chkMarriedWithholdSingleRateW4EI.Checked = False
            ElseIf objFormW4Data.MaritalStatus = "2" Then
                chkMarriedW4.Checked = True
                chkSingleW4.Checked = False
                chkMarriedWithholdSingleRateW4.Checked = False

                chkMarriedW4EI.Checked = True
                chkSingleW4EI.Checked = False
                chkMarriedWithholdSingleRateW4EI.Checked = False
            ElseIf objFormW4Data.MaritalStatus = "3" Then
                chkMarriedWithholdSingleRateW4.Checked = True
                chkSingleW4.Checked = False
                chkMarriedW4.Checked = False

                chkMarriedWithholdSingleRateW4EI.Checked = True
                chkSingleW4EI.Checked = False
                chkMarriedW4EI.Checked = False
            Else
                chkMarriedWithholdSingleRateW4.Checked = False
                chkSingleW4.Checked = False
                chkMarriedW4.Checked = False

                chkMarriedWithholdSingleRateW4EI.Checked = False
                chkSingleW4EI.Checked = False
                chkMarriedW4EI.Checked = False
            End If

            txtDependentsNumberChildrenW4.Text = objFormW4Data.strDependentsNumberChildren.Trim
            ' The EI total-allowance box is filled from the same dependents value as the W-4
            ' children box.
            txtTotalNumberAllowanceW4EI.Text = objFormW4Data.strDependentsNumberChildren.Trim

            txtDependentsOtherW4.Text = objFormW4Data.strDependentsOther.Trim
            txtOtherIncomeW4.Text = objFormW4Data.strOtherIncome.Trim
            txtDeductionW4.Text = objFormW4Data.strDeduction.Trim
            txtExtraWithholdingW4.Text = objFormW4Data.strExtraWithholding.Trim

            dtpSignatureDateW4.Value = objFormW4Data.EmployeeSignatureDate

            ' A non-empty strCompanyEmployerNameAddress overrides the address built from the
            ' company name and the employer settings. When it is empty, the result is "Name,
            ' Street, City, State, Zip".
            If Not strCompanyEmployerNameAddress = String.Empty Then
                txtEmployerNameAndAddressW4.Text = strCompanyEmployerNameAddress
            Else

                txtEmployerNameAndAddressW4.Text = objCompanyInformationData.CompanyName & ", " & objSettingData.EmployerStreetNameAndNo & ", " & objSettingData.EmployerCity & ", " & objSettingData.EmployerState & ", " & objSettingData.EmployerZipCode
            End If

            ' The EIN follows the same rule: a non-empty strCompanyEmployerEIN wins over the
            ' setting value.
            If Not strCompanyEmployerEIN = String.Empty Then
                txtEmployerIdentificationNumberW4.Text = strCompanyEmployerEIN
            Else
                txtEmployerIdentificationNumberW4.Text = objSettingData.EmployerIdentificationNumber
            End If

            txtEmployerOfficeCodeW4.Text = objSettingData.EmployerOfficeCode

            imgSignatureW4.ImageLocation = objFormW4Data.EmployeeSignature
            cmbWorkingStateW4.SelectedValue = objFormW4Data.WorkingState
        End If
    End Sub

    ''' <summary>
    ''' Makes the derived and employer-supplied W-4 boxes read-only. The city line is rebuilt by the
    ''' address handlers below, so it is not typed directly.
    ''' </summary>
    Private Sub LockDataEmployeeW4()
        txtCityStateZipW4.ReadOnly = True
        txtEmployerNameAndAddressW4.ReadOnly = True
        txtEmployerOfficeCodeW4.ReadOnly = True
        txtEmployerIdentificationNumberW4.ReadOnly = True
    End Sub
    ''' <summary>
    ''' Returns False and focuses the Single box when no marital status is checked. Checking one of
    ''' the W-4 boxes is enough, because the handlers below mirror it into the EI section.
    ''' </summary>
    Private Function p_ValidateAllMandatoryFieldW4() As Boolean

        ' Temporary workers skip the check, and so does everyone when the
        ' bolInactiveMaritalStatusValidation setting is True.
        If chkTempWorker.Checked = False Then
            If objSettingParameterData.bolInactiveMaritalStatusValidation = False Then
                If chkSingleW4.Checked = False And chkMarriedW4.Checked = False And chkMarriedWithholdSingleRateW4.Checked = False Then
                    ComponentLib.Notification.ShowMessage("You must check one of the checkbox marital status!")
                    chkSingleW4.Focus()
                    Return False
                End If
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Restores the identity, employer and signature fields of the W-4 tab from the stored record.
    ''' It refreshes only objSettingData, so objCompanyInformationData must already hold data from
    ''' an earlier LoadDataW4.
    ''' </summary>
    Private Sub ClearDataFormW4(ByVal strEmployeeID As String)
        Dim objFormW4Data As New MsFormW4.FormW4Data
        objFormW4Data = objFormW4.getDatByID(strEmployeeID.Trim)

        txtAddressW4.Text = objFormW4Data.Address.Trim
        ' Unlike LoadDataW4, this trims the state and postal code as well.
        txtCityStateZipW4.Text = objFormW4Data.City.Trim & ", " & objFormW4Data.State.Trim & ", " & objFormW4Data.PostalCode.Trim
        txtFirstNameW4.Text = objFormW4Data.FirstName.Trim
        txtLastNameW4.Text = objFormW4Data.LastName.Trim
        txtSocialSecurityNoW4.Text = objFormW4Data.SocialSecurityNo.Trim

        objSettingData = objSetting.getData

        If Not strCompanyEmployerNameAddress = String.Empty Then
            txtEmployerNameAndAddressW4.Text = strCompanyEmployerNameAddress
        Else
            txtEmployerNameAndAddressW4.Text = objCompanyInformationData.CompanyName & ", " & objSettingData.EmployerStreetNameAndNo & ", " & objSettingData.EmployerCity & ", " & objSettingData.EmployerState & ", " & objSettingData.EmployerZipCode
        End If

        If Not strCompanyEmployerEIN = String.Empty Then
            txtEmployerIdentificationNumberW4.Text = strCompanyEmployerEIN
        Else
            txtEmployerIdentificationNumberW4.Text = objSettingData.EmployerIdentificationNumber
        End If

        txtEmployerOfficeCodeW4.Text = objSettingData.EmployerOfficeCode

        imgSignatureW4.ImageLocation = objFormW4Data.EmployeeSignature
    End Sub

    ''' <summary>
    ''' Each marital box and its EI twin mirror each other. Checking one checks its twin and clears
    ''' the other four. The twin's own handler then sets values that are already set, and a CheckBox
    ''' raises CheckedChanged only when its value actually changes, so the chain stops after one
    ''' round.
    ''' </summary>
    Private Sub chkSingle_CheckedChanged(sender As Object, e As EventArgs) Handles chkSingleW4.CheckedChanged
        If chkSingleW4.Checked = True Then
            chkSingleW4EI.Checked = True
            chkMarriedW4.Checked = False
            chkMarriedWithholdSingleRateW4.Checked = False

            chkMarriedW4EI.Checked = False
            chkMarriedWithholdSingleRateW4EI.Checked = False
        ElseIf chkSingleW4.Checked = False Then
            chkSingleW4EI.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' EI-side twin of chkSingle_CheckedChanged, with the same mirroring rules.
    ''' </summary>
    Private Sub chkSingleEI_CheckedChanged(sender As Object, e As EventArgs) Handles chkSingleW4EI.CheckedChanged
        If chkSingleW4EI.Checked = True Then
            chkSingleW4.Checked = True
            chkMarriedW4.Checked = False
            chkMarriedWithholdSingleRateW4.Checked = False

            chkMarriedW4EI.Checked = False
            chkMarriedWithholdSingleRateW4EI.Checked = False
        ElseIf chkSingleW4EI.Checked = False Then
            chkSingleW4.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Married version of the Single handlers: checking it checks the EI Married box and clears the
    ''' other four.
    ''' </summary>
    Private Sub chkMarried_CheckedChanged(sender As Object, e As EventArgs) Handles chkMarriedW4.CheckedChanged
        If chkMarriedW4.Checked = True Then
            chkMarriedW4EI.Checked = True
            chkSingleW4.Checked = False
            chkMarriedWithholdSingleRateW4.Checked = False

            chkSingleW4EI.Checked = False
            chkMarriedWithholdSingleRateW4EI.Checked = False
        ElseIf chkMarriedW4.Checked = False Then
            chkMarriedW4EI.Checked = False
        End If

    End Sub

    Private Sub chkMarriedEI_CheckedChanged(sender As Object, e As EventArgs) Handles chkMarriedW4EI.CheckedChanged
        If chkMarriedW4EI.Checked = True Then
            chkMarriedW4.Checked = True
            chkSingleW4.Checked = False
            chkMarriedWithholdSingleRateW4.Checked = False

            chkSingleW4EI.Checked = False
            chkMarriedWithholdSingleRateW4EI.Checked = False
        ElseIf chkMarriedW4EI.Checked = False Then
            chkMarriedW4.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Married-at-single-rate version of the same exclusive group.
    ''' </summary>
    Private Sub chkMarriedWithholdSingleRate_CheckedChanged(sender As Object, e As EventArgs) Handles chkMarriedWithholdSingleRateW4.CheckedChanged
        If chkMarriedWithholdSingleRateW4.Checked = True Then
            chkMarriedWithholdSingleRateW4EI.Checked = True
            chkMarriedW4.Checked = False
            chkSingleW4.Checked = False

            chkMarriedW4EI.Checked = False
            chkSingleW4EI.Checked = False
        ElseIf chkMarriedWithholdSingleRateW4.Checked = False Then
            chkMarriedWithholdSingleRateW4EI.Checked = False
        End If

    End Sub

    Private Sub chkMarriedWithholdSingleRateEI_CheckedChanged(sender As Object, e As EventArgs) Handles chkMarriedWithholdSingleRateW4EI.CheckedChanged
        If chkMarriedWithholdSingleRateW4EI.Checked = True Then
            chkMarriedWithholdSingleRateW4.Checked = True
            chkMarriedW4.Checked = False
            chkSingleW4.Checked = False

            chkMarriedW4EI.Checked = False
            chkSingleW4EI.Checked = False
        ElseIf chkMarriedWithholdSingleRateW4EI.Checked = False Then
            chkMarriedWithholdSingleRateW4.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Lets only digits and Backspace through. Any other key is marked handled, so it never reaches
    ''' the box.
    ''' </summary>
    Private Sub txtTotalNumberAllowance_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtTotalNumberAllowanceW4EI.KeyPress
        If Not Char.IsDigit(e.KeyChar) Then
            If e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If
    End Sub


#End Region

#Region "TextBox Event"
    ''' <summary>
    ''' Any of the three first-name boxes copies its text to the other two. Each copy raises that
    ''' box's TextChanged, which writes the same text again. The W-4 name is rebuilt from the first
    ''' name plus the current middle name.
    ''' </summary>
    Private Sub txtFirstName_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged, txtS1FirstName.TextChanged, txtEIFirstName.TextChanged
        Dim objTextBox As TextBox = DirectCast(sender, TextBox)
        txtFirstName.Text = objTextBox.Text
        txtS1FirstName.Text = objTextBox.Text
        txtEIFirstName.Text = objTextBox.Text
        txtFirstNameW4.Text = objTextBox.Text & " " & txtMiddleName.Text
    End Sub

    ''' <summary>
    ''' Middle-name version of the same group. The W-4 name takes txtFirstName followed by the new
    ''' middle name.
    ''' </summary>
    Private Sub txtMiddleName_TextChanged(sender As Object, e As EventArgs) Handles txtMiddleName.TextChanged, txtS1MiddleName.TextChanged, txtEIMiddleName.TextChanged
        Dim objTextBox As TextBox = DirectCast(sender, TextBox)
        txtMiddleName.Text = objTextBox.Text
        txtS1MiddleName.Text = objTextBox.Text
        txtEIMiddleName.Text = objTextBox.Text
        txtFirstNameW4.Text = txtFirstName.Text & " " & objTextBox.Text
    End Sub

    ''' <summary>
    ''' The W-4 last-name box belongs to this group, so an edit on the W-4 tab flows back to the
    ''' other tabs. The W-4 first-name box is not in its group, because it holds a combined name.
    ''' </summary>
    Private Sub txtLastName_TextChanged(sender As Object, e As EventArgs) Handles txtLastName.TextChanged, txtLastNameW4.TextChanged, txtS1LastName.TextChanged, txtEILastName.TextChanged
        Dim objTextBox As TextBox = DirectCast(sender, TextBox)
        txtLastName.Text = objTextBox.Text
        txtS1LastName.Text = objTextBox.Text
        txtLastNameW4.Text = objTextBox.Text
        txtEILastName.Text = objTextBox.Text
    End Sub

    Private Sub txtMaiden_TextChanged(sender As Object, e As EventArgs) Handles txtMaidenName.TextChanged, txtS1MaidenName.TextChanged
        Dim objTextBox As TextBox = DirectCast(sender, TextBox)
        txtMaidenName.Text = objTextBox.Text
        txtS1MaidenName.Text = objTextBox.Text
    End Sub

    ''' <summary>
    ''' Runs when any of the three SSN masked boxes loses focus. A blank mask is left alone.
    ''' Otherwise the value is checked for uniqueness and then copied to all three boxes.
    ''' </summary>
    Private Sub txtSSN_Validation(sender As Object, e As EventArgs) Handles txtSocialSecurityNo.Validating, txtS1SocialSecurityNo.Validating, txtSocialSecurityNoW4.Validating
        Dim objMaskedTextBox As MaskedTextBox = DirectCast(sender, MaskedTextBox)
        ' Mono validates every control when the window closes; no check then.
        If m_bolClosing Then Exit Sub

        ' An untouched mask shows "   -  -". With the dashes removed, that text is only spaces,
        ' not empty.
        If objMaskedTextBox.Text.Trim.Replace("-", "") = String.Empty And objMaskedTextBox.Text.Trim = "   -  -" Then
        Else

            If objSettingParameterData.bolInactiveSSNValidation = False Then
                ' Dashes are removed before the lookup, so "111-22-3333" is searched as
                ' "111223333".
                Dim objData As String = objMaskedTextBox.Text.Trim.Replace("-", "")

                ' For a new employee, any existing record with this SSN is a duplicate. The guard
                ' checks the main-tab box, even when the edit came from another box.
                If bolEdit = False Then
                    If Not txtSocialSecurityNo.Text.Trim = String.Empty And Not txtSocialSecurityNo.Text.Trim = "   -  -" Then
                        If objEmployee.isDatExist(objData, "SocialSecurityNo") = True Then
                            ComponentLib.Notification.ShowMessage("SSN # is already exist!")
                            txtSocialSecurityNo.Focus()
                            Exit Sub
                        End If
                    End If
                Else
                    ' When editing, the stored record for txtID is loaded, so the employee's own
                    ' SSN does not count as a duplicate.
                    Dim objEmployeesData As New MsEmployees.EmployeesData
                    objEmployeesData = objEmployee.getDatByID(txtID.Text)

                    If Not txtSocialSecurityNo.Text.Trim = String.Empty And Not txtSocialSecurityNo.Text.Trim = "   -  -" Then
                        ' A duplicate is reported only when the typed SSN differs from the stored
                        ' one and another record already holds it.
                        If Not objData = objEmployeesData.SocialSecurityNo And objEmployee.isDatExist(objData, "SocialSecurityNo") = True Then
                            ComponentLib.Notification.ShowMessage("SSN # is already exist!")
                            ' On a duplicate the method exits before the copy below, so the other
                            ' two boxes keep their old value and focus moves to the main SSN box.
                            txtSocialSecurityNo.Focus()
                            Exit Sub
                        End If
                    End If

                End If
            End If

            ' Reached when the value is unique or the SSN check is turned off by the setting flag.
            txtSocialSecurityNo.Text = objMaskedTextBox.Text
            txtS1SocialSecurityNo.Text = objMaskedTextBox.Text
            txtSocialSecurityNoW4.Text = objMaskedTextBox.Text
        End If

    End Sub

    ''' <summary>
    ''' Uses Validated, so the address is copied only when focus leaves the box, not on each
    ''' keystroke.
    ''' </summary>
    Private Sub txtAddress_Validated(sender As Object, e As EventArgs) Handles txtAddress.Validated, txtAddressW4.Validated, txtS1Address.Validated
        Dim objTextBox As TextBox = DirectCast(sender, TextBox)
        txtAddress.Text = objTextBox.Text
        txtS1Address.Text = objTextBox.Text
        txtAddressW4.Text = objTextBox.Text
    End Sub

    ''' <summary>
    ''' Runs on every text change, so the apartment number copies as it is typed.
    ''' </summary>
    Private Sub txtAptNo_Validated(sender As Object, e As EventArgs) Handles txtAptNo.TextChanged, txtS1AptNo.TextChanged
        Dim objTextBox As TextBox = DirectCast(sender, TextBox)
        txtAptNo.Text = objTextBox.Text
        txtS1AptNo.Text = objTextBox.Text
    End Sub

    ''' <summary>
    ''' After copying the city, this rebuilds the W-4 "City, State, Zip" line from the current city,
    ''' state combo and postal code.
    ''' </summary>
    Private Sub txtCity_Validated(sender As Object, e As EventArgs) Handles txtCity.Validated, txtS1City.Validated
        Dim objTextBox As TextBox = DirectCast(sender, TextBox)
        txtCity.Text = objTextBox.Text
        txtS1City.Text = objTextBox.Text
        txtCityStateZipW4.Text = objTextBox.Text & ", " & cmbState.Text & ", " & txtPostalCode.Text
    End Sub

    ''' <summary>
    ''' A state typed in the S1 section sets the combo by its text, and the W-4 line uses the typed
    ''' value directly.
    ''' </summary>
    Private Sub txtState_Validated(sender As Object, e As EventArgs) Handles txtS1State.Validated
        cmbState.Text = txtS1State.Text
        txtCityStateZipW4.Text = txtCity.Text & ", " & txtS1State.Text & ", " & txtPostalCode.Text
    End Sub

    ''' <summary>
    ''' Combo side of the state pair. Its copy into txtS1State does not raise Validated, so the two
    ''' state handlers do not loop.
    ''' </summary>
    Private Sub txtStateCombo_Validated(sender As Object, e As EventArgs) Handles cmbState.SelectedValueChanged
        txtS1State.Text = cmbState.Text
        txtCityStateZipW4.Text = txtCity.Text & ", " & cmbState.Text & ", " & txtPostalCode.Text
    End Sub

    ''' <summary>
    ''' The zip from either box is copied to both, and the W-4 line is rebuilt with the new zip.
    ''' </summary>
    Private Sub txtPostalCode_Validated(sender As Object, e As EventArgs) Handles txtPostalCode.Validated, txtS1ZipCode.Validated
        Dim objTextBox As TextBox = DirectCast(sender, TextBox)
        txtPostalCode.Text = objTextBox.Text
        txtS1ZipCode.Text = objTextBox.Text
        txtCityStateZipW4.Text = txtCity.Text & ", " & cmbState.Text & ", " & objTextBox.Text
    End Sub

    ''' <summary>
    ''' Keeps the two birth-date pickers equal. Setting a picker to the value it already has raises
    ''' no ValueChanged, so the pair settles.
    ''' </summary>
    Private Sub txtDOB_Validated(sender As Object, e As EventArgs) Handles dtmBOD.ValueChanged, dtpS1Bod.ValueChanged
        Dim objDateTimePicker As DateTimePicker = DirectCast(sender, DateTimePicker)
        dtmBOD.Value = objDateTimePicker.Value
        dtpS1Bod.Value = objDateTimePicker.Value

        ' When strEditBirthday is "1", a Left-arrow keystroke is sent to whichever control has
        ' focus after each change.
        If strEditBirthday = "1" Then
            SendKeys.Send("{LEFT}")
        End If
    End Sub

    Private Sub txtEmail_Validated(sender As Object, e As EventArgs) Handles txtEmail.Validated, txtS1EmailAddress.Validated
        Dim objTextBox As TextBox = DirectCast(sender, TextBox)
        txtEmail.Text = objTextBox.Text
        txtS1EmailAddress.Text = objTextBox.Text
    End Sub

    Private Sub txtTelephone_Validated(sender As Object, e As EventArgs) Handles txtPhoneNo.Validated, txtS1TelephoneNumber.Validated
        Dim objTextBox As MaskedTextBox = DirectCast(sender, MaskedTextBox)
        txtPhoneNo.Text = objTextBox.Text
        txtS1TelephoneNumber.Text = objTextBox.Text
    End Sub

#End Region

#Region "Grid Table Employee Comment"
    ''' <summary>
    ''' Saves one edited comment row, but only once the employee has an ID. New rows are inserted
    ''' and existing rows are updated. Both paths write audit entries keyed by the employee number.
    ''' </summary>
    Private Sub gridViewEmployeeComment_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles gridViewEmployeeComment.RowUpdated
        Dim intVisibleIndex As Integer = Me.gridViewEmployeeComment.GetVisibleIndex(e.RowHandle)
        Dim intControllerRowHandle As Integer = Me.gridViewEmployeeComment.DataController.GetControllerRowHandle(intVisibleIndex)

        Dim drv As DataRowView = TryCast(e.Row, DataRowView)
        Dim dr As DataRow = drv.Row

        If Not txtID.Text.Trim = "" Then
            ' A list-source index of Integer.MinValue is taken to mean the row is not yet in the
            ' bound source, so it is inserted.
            If Me.gridViewEmployeeComment.DataController.GetListSourceRowIndex(intControllerRowHandle) = Integer.MinValue Then

                Dim objEmployeeCommentData As New MsEmployeeComment.EmployeeCommentData

                objEmployeeCommentData.EmployeeID = txtID.Text
                objEmployeeCommentData.dtmDate = Convert.ToDateTime(dr("dtmDate"))
                objEmployeeCommentData.Comments = dr("Comments").ToString.Trim
                objEmployeeComment.Insert(objEmployeeCommentData)


                ' An insert logs both fields with an empty old value.
                InsertToAuditTrail("Insert", strFormName, "Employee Comments", "Date", "", CStr(objEmployeeCommentData.dtmDate), txtEmployeeNo.Text, "")
                InsertToAuditTrail("Insert", strFormName, "Employee Comments", "Comments", "", objEmployeeCommentData.Comments, txtEmployeeNo.Text, "")

            Else
                Dim objEmployeeCommentData As New MsEmployeeComment.EmployeeCommentData
                objEmployeeCommentData.ID = CStr(dr("ID"))

                Dim objEmployeeCommentDataBefore As New MsEmployeeComment.EmployeeCommentData
                ' The stored row is read before Update, so the audit trail can compare the old and
                ' new values.
                objEmployeeCommentDataBefore = objEmployeeComment.getDatByID(objEmployeeCommentData.ID)

                objEmployeeCommentData.EmployeeID = txtID.Text
                objEmployeeCommentData.dtmDate = CDate(dr("dtmDate"))
                objEmployeeCommentData.Comments = dr("Comments").ToString.Trim
                objEmployeeComment.Update(objEmployeeCommentData)

                ' Only fields that actually changed get an update audit entry. For example,
                ' editing just the text writes one "Comments" entry and no "Date" entry.
                If DateTime.Compare(objEmployeeCommentDataBefore.dtmDate, objEmployeeCommentData.dtmDate) <> 0 Then
                    InsertToAuditTrail("Update", strFormName, "Employee Comments", "Date", CStr(objEmployeeCommentDataBefore.dtmDate), CStr(objEmployeeCommentData.dtmDate), txtEmployeeNo.Text, "")
                End If

                If Not objEmployeeCommentDataBefore.Comments = objEmployeeCommentData.Comments Then
                    InsertToAuditTrail("Update", strFormName, "Employee Comments", "Comments", objEmployeeCommentDataBefore.Comments, objEmployeeCommentData.Comments, txtEmployeeNo.Text, "")
                End If

            End If

            ' Reloads the comments and refreshes the grid, so it shows the rows as stored.
            LoadDataEmployeeComment()
            p_RefreshDataGrid()
        End If

    End Sub

    ''' <summary>
    ''' New rows start with today's date, so the insert path always has a date to convert.
    ''' </summary>
    Private Sub gridViewEmployeeComment_InitNewRow(sender As Object, e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles gridViewEmployeeComment.InitNewRow
        Dim View As GridView = CType(sender, GridView)
        View.SetRowCellValue(e.RowHandle, View.Columns("dtmDate"), Date.Today)
    End Sub
#End Region
    ''' <summary>
    ''' Chooses the section-1 citizenship checkbox by the combo's text and sets which alien fields
    ''' can be edited.
    ''' </summary>
    Private Sub cmbImigrationStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbImigrationStatus.SelectedValueChanged
        Dim strSelected As String
        strSelected = cmbImigrationStatus.Text

        ' The checkbox handlers below set SelectedIndex 1, 2 or 3. They rely on the list holding
        ' "US Citizen", "Non US Citizen" and "A Lawful Permanent Resident" at those positions.
        ' Otherwise, this handler would choose a different branch and check a different box.
        Select Case strSelected
            Case "US Citizen"

                'Citizenship
                chkS1USCitizen.Checked = True
                chkS1NonUSCitizen.Checked = False
                chkS1LawfullPermanentResident.Checked = False
                chkS1AlienAuthorizedToWork.Checked = False

                'US Citizen
                txtS1PermanentResidentALienNo.Text = String.Empty
                txtS1PermanentResidentALienNo.ReadOnly = True

                'Alien Authorized to Work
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

            ' Only the checkboxes are set here. Checking chkS1NonUSCitizen raises its handler,
            ' which clears and locks the alien fields.
            Case "Non US Citizen"

                chkS1USCitizen.Checked = False
                chkS1NonUSCitizen.Checked = True
                chkS1AlienAuthorizedToWork.Checked = False
                chkS1LawfullPermanentResident.Checked = False

            Case "A Lawful Permanent Resident"
                chkS1LawfullPermanentResident.Checked = True
                chkS1USCitizen.Checked = False
                chkS1NonUSCitizen.Checked = False
                chkS1AlienAuthorizedToWork.Checked = False

                txtS1PermanentResidentALienNo.Text = ""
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

            ' This status is the only one that unlocks the alien registration number, the date and
            ' both alien checkboxes. The second alien panel stays disabled.
            Case "Alien Authorized to Work"

                chkS1AlienAuthorizedToWork.Checked = True
                chkS1USCitizen.Checked = False
                chkS1NonUSCitizen.Checked = False
                chkS1LawfullPermanentResident.Checked = False

                txtS1PermanentResidentALienNo.Text = String.Empty
                txtS1AlienRegistrationNumber.Text = String.Empty

                txtS1PermanentResidentALienNo.ReadOnly = True
                txtS1AlienRegistrationNumber.ReadOnly = False
                dtpS1ResidentAlien.Enabled = True
                dtpS1ResidentAlien.Text = String.Empty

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

            ' Any other text unchecks all four status boxes and clears the I-94, passport, country
            ' and date fields. The read-only states are left as they were.
            Case Else
                'uncheck all

                chkS1NonUSCitizen.Checked = False
                chkS1LawfullPermanentResident.Checked = False
                chkS1AlienAuthorizedToWork.Checked = False
                chkS1USCitizen.Checked = False

                chkAlien1.Checked = False
                chkAlien2.Checked = False
                pnlAlien2.Enabled = False

                txtS1I94AdmissionNumber.Text = String.Empty
                txtS1ResidentAlienDate.Text = String.Empty
                cmbS1CountryOfIssuance.Text = String.Empty
                txtS1ForeignPassportNumber.Text = String.Empty

        End Select


    End Sub

    ''' <summary>
    ''' Checking this box clears the other statuses, locks every alien field and points the combo at
    ''' index 1. Setting the index reruns the combo handler, which writes values already set, so no
    ''' further change events follow. Unchecking does nothing.
    ''' </summary>
    Private Sub chkS1USCitizen_CheckedChanged(sender As Object, e As EventArgs) Handles chkS1USCitizen.CheckedChanged
        If chkS1USCitizen.Checked Then

            'Citizenship
            chkS1USCitizen.Checked = True
            chkS1NonUSCitizen.Checked = False
            chkS1LawfullPermanentResident.Checked = False
            chkS1AlienAuthorizedToWork.Checked = False

            'US Citizen
            txtS1PermanentResidentALienNo.Text = String.Empty
            txtS1PermanentResidentALienNo.ReadOnly = True

            'Alien Authorized to Work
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

            cmbImigrationStatus.SelectedIndex = 1

        End If
    End Sub

    ''' <summary>
    ''' Same pattern for non-citizens: the other statuses and all alien fields are cleared and
    ''' locked, then the combo is set to index 2.
    ''' </summary>
    Private Sub chkS1NonUSCitizen_CheckedChanged(sender As Object, e As EventArgs) Handles chkS1NonUSCitizen.CheckedChanged
        If chkS1NonUSCitizen.Checked Then

            chkS1LawfullPermanentResident.Checked = False
            chkS1USCitizen.Checked = False
            chkS1AlienAuthorizedToWork.Checked = False

            txtS1PermanentResidentALienNo.Text = ""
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

            cmbImigrationStatus.SelectedIndex = 2
        End If
    End Sub

    ''' <summary>
    ''' For a lawful permanent resident, only the permanent-resident number becomes editable. The
    ''' other alien fields are cleared, and the combo is set to index 3.
    ''' </summary>
    Private Sub chkS1LawfullPermanentResident_CheckedChanged(sender As Object, e As EventArgs) Handles chkS1LawfullPermanentResident.CheckedChanged
        If chkS1LawfullPermanentResident.Checked Then

            chkS1AlienAuthorizedToWork.Checked = False
            chkS1USCitizen.Checked = False
            chkS1NonUSCitizen.Checked = False

            txtS1PermanentResidentALienNo.Text = String.Empty
            txtS1AlienRegistrationNumber.Text = String.Empty

            txtS1PermanentResidentALienNo.ReadOnly = False
            txtS1AlienRegistrationNumber.ReadOnly = True
            dtpS1ResidentAlien.Enabled = False
            dtpS1ResidentAlien.Text = String.Empty

            txtS1AlienRegistrationNumber.Text = String.Empty
            txtS1ResidentAlienDate.Text = String.Empty

            chkAlien1.Checked = False
            chkAlien2.Checked = False

            txtS1I94AdmissionNumber.Text = String.Empty
            txtS1ForeignPassportNumber.Text = String.Empty
            cmbS1CountryOfIssuance.Text = String.Empty

            txtS1AlienRegistrationNumber.ReadOnly = True
            txtS1ResidentAlienDate.ReadOnly = True
            dtpS1ResidentAlien.Enabled = True
            chkAlien1.Enabled = False
            chkAlien2.Enabled = False
            pnlAlien2.Enabled = False

            cmbImigrationStatus.SelectedIndex = 3
        End If
    End Sub

End Class
