' Connects the employee grid to the detail controls on this form. p_DGridCustomize defines the
' grid's twelve visible columns and records their mapping names in m_strColNameField. Moving the
' grid's current row copies that row into the controls through p_SetUIValuesFromDataGrid, but only
' while btnSave is hidden. After objEmployeeData has been filled, p_SetCurrentRowViewFromData
' copies it back into the current row view. p_BlanksToUI and p_BlanksToUIUpdate reset the
' controls, and the second one leaves the ID and creation fields alone.
Imports GARVOVAN.ComponentLib
Imports GARVOVAN.ComponentLib.EnhancedDataGrid
Imports BadgeEntry.MsEmployees
Imports ADS.Utilities.Util
Imports ADS.Utilities.Util.ModuleUtil
Imports System.Data.SqlClient
Imports ADS.DataAccessManager.DataAccessMgr
Imports System.ComponentModel
Imports BadgeEntry.Badge_Information

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form

#Region "Definitions"
#End Region

#Region "Customize Data Grid"
    ''' <summary>
    ''' Builds one TextBox column style per displayed field, all left aligned and all passing True
    ''' in the same argument position, with widths in pixels. The mapping names here are strAddress
    ''' and dtmLastUpdateTime, while the detail form reads the Address and LastUpdateTime columns of
    ''' the same row, so the data source must carry both spellings.
    ''' </summary>
    Private Sub p_DGridCustomize()
        ' New styles are added to the list returned by DataGridColumnStyles, and that list is then
        ' passed to ApplyColumnStyleSetting. A style added after that call is not part of the
        ' applied settings.
        Dim arrColStyle As ArrayList = dtgHeader.DataGridColumnStyles

        arrColStyle.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge No", 80, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee No", 80, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("strAddress", "Address", 200, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("PhoneNo", "Phone #", 100, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("Email", "Email", 100, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 120, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("dtmLastUpdateTime", "Last Update", 120, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("strTraining", "Training", 100, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("strCompanyName", "Company Name", 100, "", True, HorizontalAlignment.Left, GridFieldType.TextBox, Nothing, Nothing, "", Nothing))

        ' The styles must all be in the list before this call, and the mapping-name loop below
        ' reads the same list in the same order.
        dtgHeader.ApplyColumnStyleSetting(arrColStyle)
        ' Quick Search looks in the columns of the list.
        For intCol As Integer = 0 To arrColStyle.Count - 1
            ' Slot i gets the mapping name of column i. The array must have room for every style,
            ' twelve here, so adding a column above needs matching room in m_strColNameField or
            ' this assignment fails.
            m_strColNameField(intCol) = CType(arrColStyle(intCol), DataGridColumnStyle).MappingName
        Next
    End Sub
#End Region

#Region "Data Grid Current Row View Changed"
    ''' <summary>
    ''' Runs whenever the grid's current row changes, including the moves made while a new record is
    ''' being entered.
    ''' </summary>
    Private Sub dtgHeader_CurrentRowViewChanged() Handles dtgHeader.CurrentRowViewChanged
        Try
            ' If btnsave button is not visible then only update UI from data grid
            If Me.btnSave.Visible <> True Then
                ' While btnSave is shown, changing rows leaves the controls untouched, so values
                ' typed into them are not replaced by the newly selected row.
                p_SetUIValuesFromDataGrid()
            End If
        Catch ex As Exception
            ' Any error from reading the row, such as a DBNull in a column copied without a check,
            ' is shown in a dialog instead of leaving the event handler.
            p_ShowEx(ex)
        End Try
    End Sub
#End Region

#Region "Exception Handler"
    ''' <summary>
    ''' Shows the exception in a modal dialog. A form opened with ShowDialog is not disposed when it
    ''' closes, so it is disposed explicitly here after the user dismisses it.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        ' The dialog receives the full exception object, not just its message.
        Dim objExceptionHandler As New frmExceptionHandlerMsgBox(objEx)
        objExceptionHandler.ShowDialog()
        objExceptionHandler.Dispose()
    End Sub
#End Region

#Region "Populate UI based on Data Grid Current Row View"
    ''' <summary>
    ''' Copies every column of the grid's current row into the edit controls, or blanks them when
    ''' the grid is empty. Columns copied directly (ID, BadgeNo, FirstName, Address, Note,
    ''' MaidenName, EmployeeImage, strCompanyName and similar) must not be DBNull. Only the columns
    ''' wrapped in an IsDBNull test turn a null into an empty string.
    ''' </summary>
    Private Sub p_SetUIValuesFromDataGrid()
        ' The ID box is always left read-only after loading from the grid, whether or not a row
        ' exists.
        txtID.ReadOnly = True

        ' With no records there is no current row to read, so the controls are reset instead.
        If dtgHeader.GetRecordCount = 0 Then
            p_BlanksToUI()

        Else
            ' Every value below comes from this single row view. Changing rows during this method
            ' does not switch the source.
            Dim objDataRowView As DataRowView = dtgHeader.GetCurrentRowView()

            ' 1. Set ID
            txtID.Text = objDataRowView("ID")

            ' The *Load boxes mirror the ID, badge number and employee number next to the editable
            ' copies, and p_BlanksToUI clears them together.
            txtEmployeeIDLoad.Text = objDataRowView("ID")

            ' 2. Set Employee No.
            txtBadgeNo.Text = objDataRowView("BadgeNo")

            txtBadgeNoLoad.Text = objDataRowView("BadgeNo")

            txtEmployeeNo.Text = objDataRowView("EmployeeNo")

            txtEmployeeNoLoad.Text = objDataRowView("EmployeeNo")

            ' 3. Set First Name
            txtFirstName.Text = objDataRowView("FirstName")

            ' 4. Set Middle Mame
            txtMiddleName.Text = objDataRowView("MiddleName")

            ' 5. Set Last Name
            txtLastName.Text = objDataRowView("LastName")

            ' 6. Set Second Last Name
            txtSecondLastName.Text = IIf(IsDBNull(objDataRowView("SecondLastName")) = False, objDataRowView("SecondLastName"), "")

            ' 6. Set Tandem Element
            txtTandemElement.Text = IIf(IsDBNull(objDataRowView("TandemElement")) = False, objDataRowView("TandemElement"), "")

            ' IIf evaluates both branches, which is harmless here because reading the column again
            ' has no side effects. A null custom field label or value becomes an empty string.
            txtCustomField1.Text = IIf(IsDBNull(objDataRowView("strCustomField1")) = False, objDataRowView("strCustomField1"), "")
            txtCustomField2.Text = IIf(IsDBNull(objDataRowView("strCustomField2")) = False, objDataRowView("strCustomField2"), "")
            txtCustomField3.Text = IIf(IsDBNull(objDataRowView("strCustomField3")) = False, objDataRowView("strCustomField3"), "")
            txtCustomField4.Text = IIf(IsDBNull(objDataRowView("strCustomField4")) = False, objDataRowView("strCustomField4"), "")
            txtCustomField5.Text = IIf(IsDBNull(objDataRowView("strCustomField5")) = False, objDataRowView("strCustomField5"), "")
            txtCustomFieldValue1.Text = IIf(IsDBNull(objDataRowView("strCustomFieldValue1")) = False, objDataRowView("strCustomFieldValue1"), "")
            txtCustomFieldValue2.Text = IIf(IsDBNull(objDataRowView("strCustomFieldValue2")) = False, objDataRowView("strCustomFieldValue2"), "")
            txtCustomFieldValue3.Text = IIf(IsDBNull(objDataRowView("strCustomFieldValue3")) = False, objDataRowView("strCustomFieldValue3"), "")
            txtCustomFieldValue4.Text = IIf(IsDBNull(objDataRowView("strCustomFieldValue4")) = False, objDataRowView("strCustomFieldValue4"), "")
            txtCustomFieldValue5.Text = IIf(IsDBNull(objDataRowView("strCustomFieldValue5")) = False, objDataRowView("strCustomFieldValue5"), "")

            txtCrew.Text = IIf(IsDBNull(objDataRowView("strCrew")) = False, objDataRowView("strCrew"), "")

            ' The display name is built from the boxes just filled, so with an empty middle name
            ' the result reads "First , Last", with a space before the comma.
            txtEmployeeNameLoad.Text = txtFirstName.Text & " " & txtMiddleName.Text & ", " & txtLastName.Text

            ' 7. Set SSN
            txtSocialSecurityNo.Text = objDataRowView("SocialSecurityNo")

            ' 8. Set Address
            txtAddress.Text = objDataRowView("Address")

            ' 9. Set City
            txtCity.Text = objDataRowView("City")

            ' 10. Set State
            cmbState.SelectedValue = objDataRowView("State")

            ' 11. Set Postal Code
            txtPostalCode.Text = objDataRowView("PostalCode")

            ' 12. Set Phone No.
            txtPhoneNo.Text = objDataRowView("PhoneNo")

            ' 13. Set Email
            txtEmail.Text = objDataRowView("Email")

            ' 14. Set Over the age
            cmbOverTheAge.Text = objDataRowView("OverTheAge18")

            ' 15. Set Imigration status
            Select Case objDataRowView("ImigrationStatus")
                ' ImigrationStatus is compared as text codes "1" to "4". Any other stored value
                ' selects "-Select-", for example "5" or an empty string.
                Case "1"
                    cmbImigrationStatus.Text = "US Citizen"
                Case "2"
                    cmbImigrationStatus.Text = "Non US Citizen"
                Case "3"
                    cmbImigrationStatus.Text = "A Lawful Permanent Resident"
                Case "4"
                    cmbImigrationStatus.Text = "Alien Authorized to Work"
                Case Else
                    cmbImigrationStatus.Text = "-Select-"
            End Select

            ' 16. Set H2A
            If objDataRowView("H2A").ToString().Trim() = "1" Then
                ' The value is trimmed first, so " 1 " also counts as Yes. A DBNull converts to an
                ' empty string through ToString and shows No, like every other value.
                cmbH2A.Text = "Yes"
            Else
                cmbH2A.Text = "No"
            End If

            ' 17. Set Position 
            cmbPosition.SelectedValue = objDataRowView("Position")

            ' 18. Set Note
            txtNote.Text = objDataRowView("Note")

            ' 19. Set Gender
            If objDataRowView("Gender") = "M" Then
                ' Only "M" and "F" change the radio buttons. Any other stored gender leaves
                ' whichever button was checked for the previous row.
                rbGenderM.Checked = True
                rbGenderF.Checked = False
            ElseIf objDataRowView("Gender") = "F" Then
                rbGenderM.Checked = False
                rbGenderF.Checked = True
            End If

            ' 20. Set Displayed Name
            txtMaidenName.Text = objDataRowView("MaidenName")

            ' 21. Set BOD
            dtmBOD.Text = objDataRowView("dtmBOD")

            ' 22. Set Created Date
            dtmCreatedDate.Text = objDataRowView("dtmCreatedDate")

            ' 23. Set Last Update Date
            txtLastUpdateTime.Text = IIf(IsDBNull(objDataRowView("LastUpdateTime")) = False, objDataRowView("LastUpdateTime"), "")

            ' Update employee image location
            imgEmployee.ImageLocation = objDataRowView("EmployeeImage")
            ' Both picture boxes load the same image path.
            imgEmployee2.ImageLocation = objDataRowView("EmployeeImage")

            ' Update employee signature
            If IsDBNull(objDataRowView("EmployeeSignature")) = False Then
                ' A signature path that is null or empty clears the picture location, so no
                ' signature from an earlier row stays on screen.
                If objDataRowView("EmployeeSignature") <> String.Empty Then
                    imgSignature.ImageLocation = objDataRowView("EmployeeSignature")
                Else
                    imgSignature.ImageLocation = String.Empty
                End If
            Else
                imgSignature.ImageLocation = String.Empty
            End If

            ' Applies the same null-to-empty rule to TandemElement as the IIf assignment earlier
            ' in this method, so the final text is the same either way.
            If IsDBNull(objDataRowView("TandemElement")) = False Then
                txtTandemElement.Text = objDataRowView("TandemElement")
            Else
                txtTandemElement.Text = String.Empty
            End If

            ' 24. Set S1 App No
            txtS1AptNo.Text = objEmployee.getAptNoByEmployeeID(txtID.Text.Trim())

            ' 25. Set Date of Hire
            If IsDBNull(objDataRowView("DateHire")) Then
                ' A missing hire date, null or empty, shows today's date, so the date control
                ' never receives a blank value.
                dtmDateHire.Text = Today.Date
            ElseIf objDataRowView("DateHire").Equals(String.Empty) = True Then
                dtmDateHire.Text = Today.Date
            Else
                dtmDateHire.Text = objDataRowView("DateHire")
            End If

            ' 25. Set PDF File Name
            If IsDBNull(objDataRowView("strPDFFileName")) = True Then
                ' A null PDF file name becomes empty text, so the box never keeps the previous
                ' row's name.
                txtPDFFileName.Text = String.Empty
            Else
                txtPDFFileName.Text = objDataRowView("strPDFFileName")
            End If

            ' 26. Set Company Name
            txtCompanyName.Text = objDataRowView("strCompanyName")
            ' Repaints the form once after every control has been assigned.
            Me.Refresh()

        End If

    End Sub
#End Region

#Region "Populate Current Data Grid Row View based on data"
    ''' <summary>
    ''' Writes the 41 fields of objEmployeeData into the grid's current row view, so the grid shows
    ''' saved values without a reload. objEmployeeData must already hold the saved record, and the
    ''' current row must be the one being edited. The grid-only columns strAddress,
    ''' dtmLastUpdateTime and strTraining are not written, so those cells keep their previous
    ''' contents.
    ''' </summary>
    Private Sub p_SetCurrentRowViewFromData()
        Dim objDataRowView As DataRowView = dtgHeader.GetCurrentRowView()
        ' ID is written too, so a new record's row view takes whatever ID objEmployeeData holds at
        ' this point.
        objDataRowView("ID") = objEmployeeData.ID
        objDataRowView("BadgeNo") = objEmployeeData.BadgeNo
        objDataRowView("EmployeeNo") = objEmployeeData.EmployeeNo
        objDataRowView("FirstName") = objEmployeeData.FirstName
        objDataRowView("MiddleName") = objEmployeeData.MiddleName
        objDataRowView("LastName") = objEmployeeData.LastName
        objDataRowView("SecondLastName") = objEmployeeData.SecondLastName
        objDataRowView("EmployeeImage") = objEmployeeData.EmployeeImage
        objDataRowView("SocialSecurityNo") = objEmployeeData.SocialSecurityNo
        objDataRowView("Address") = objEmployeeData.Address
        objDataRowView("City") = objEmployeeData.City
        objDataRowView("State") = objEmployeeData.State
        objDataRowView("PostalCode") = objEmployeeData.PostalCode
        objDataRowView("PhoneNo") = objEmployeeData.PhoneNo
        objDataRowView("Email") = objEmployeeData.Email
        objDataRowView("OverTheAge18") = objEmployeeData.OverTheAge18
        objDataRowView("ImigrationStatus") = objEmployeeData.ImigrationStatus
        objDataRowView("Position") = objEmployeeData.Position
        objDataRowView("Note") = objEmployeeData.Note
        objDataRowView("Gender") = objEmployeeData.Gender
        objDataRowView("MaidenName") = objEmployeeData.MaidenName
        objDataRowView("dtmBOD") = objEmployeeData.dtmBOD
        objDataRowView("dtmCreatedDate") = objEmployeeData.dtmCreatedDate
        objDataRowView("LastUpdateTime") = objEmployeeData.LastUpdateTime
        objDataRowView("EmployeeSignature") = objEmployeeData.EmployeeSignature
        objDataRowView("TandemElement") = objEmployeeData.TandemElement
        objDataRowView("H2A") = objEmployeeData.H2A
        objDataRowView("strCustomField1") = objEmployeeData.strCustomField1
        objDataRowView("strCustomField2") = objEmployeeData.strCustomField2
        objDataRowView("strCustomField3") = objEmployeeData.strCustomField3
        objDataRowView("strCustomField4") = objEmployeeData.strCustomField4
        objDataRowView("strCustomField5") = objEmployeeData.strCustomField5
        objDataRowView("strCustomFieldValue1") = objEmployeeData.strCustomFieldValue1
        objDataRowView("strCustomFieldValue2") = objEmployeeData.strCustomFieldValue2
        objDataRowView("strCustomFieldValue3") = objEmployeeData.strCustomFieldValue3
        objDataRowView("strCustomFieldValue4") = objEmployeeData.strCustomFieldValue4
        objDataRowView("strCustomFieldValue5") = objEmployeeData.strCustomFieldValue5
        objDataRowView("strCrew") = objEmployeeData.strCrew
        objDataRowView("DateHire") = objEmployeeData.DateHire
        objDataRowView("strPDFFileName") = objEmployeeData.strPDFFileName
        ' strCompanyName is the only column here that the grid also shows under the same mapping
        ' name, among the last of its displayed columns.
        objDataRowView("strCompanyName") = objEmployeeData.strCompanyName

    End Sub
#End Region

#Region "Add New Record"
    ''' <summary>
    ''' Resets every edit control for a new record, including the ID and the created and last-update
    ''' fields. Each combo box is set to index 0, so each one needs at least one item or the
    ''' assignment fails.
    ''' </summary>
    Private Sub p_BlanksToUI()
        txtEmployeeIDLoad.Text = String.Empty

        txtEmployeeNoLoad.Text = String.Empty

        txtBadgeNoLoad.Text = String.Empty

        txtEmployeeNameLoad.Text = String.Empty

        txtID.Text = String.Empty
        txtBadgeNo.Text = String.Empty
        txtEmployeeNo.Text = String.Empty
        txtFirstName.Text = String.Empty
        txtMiddleName.Text = String.Empty
        txtLastName.Text = String.Empty
        txtSecondLastName.Text = String.Empty
        ' Both the location and the loaded Image are cleared, so the picture already shown goes
        ' away rather than lingering until a new path loads.
        imgEmployee.ImageLocation = ""
        imgEmployee.Image = Nothing

        imgEmployee2.ImageLocation = ""
        imgEmployee2.Image = Nothing
        txtSocialSecurityNo.Text = String.Empty
        txtAddress.Text = String.Empty
        txtCity.Text = String.Empty
        ' Index 0 is the first item of each combo, which becomes the default choice for a new
        ' record.
        cmbState.SelectedIndex = 0
        txtPostalCode.Text = String.Empty
        txtPhoneNo.Text = String.Empty
        txtEmail.Text = String.Empty
        cmbOverTheAge.SelectedIndex = 0
        cmbImigrationStatus.SelectedIndex = 0
        cmbPosition.SelectedIndex = 0
        txtNote.Text = String.Empty
        ' A new record defaults to male, with the female button cleared explicitly.
        rbGenderM.Checked = True
        rbGenderF.Checked = False
        txtMaidenName.Text = String.Empty
        ' The month and day are equal in both default dates, so parsing gives the same date under
        ' either month-first or day-first culture settings. The DateTime is converted back to text
        ' when assigned to Text.
        dtmBOD.Text = Convert.ToDateTime("1/1/1980")
        dtmCreatedDate.Text = Convert.ToDateTime("1/1/1900")
        txtLastUpdateTime.Text = String.Empty

        imgSignature.ImageLocation = ""
        imgSignature.Image = Nothing
        txtTandemElement.Text = String.Empty
        ' H2A is reset by index here, although loading from the grid sets it by the text Yes or
        ' No.
        cmbH2A.SelectedIndex = 0

        txtCustomField1.Text = String.Empty
        txtCustomField2.Text = String.Empty
        txtCustomField3.Text = String.Empty
        txtCustomField4.Text = String.Empty
        txtCustomField5.Text = String.Empty

        txtCustomFieldValue1.Text = String.Empty
        txtCustomFieldValue2.Text = String.Empty
        txtCustomFieldValue3.Text = String.Empty
        txtCustomFieldValue4.Text = String.Empty
        txtCustomFieldValue5.Text = String.Empty

        txtCrew.Text = String.Empty
        txtS1AptNo.Text = String.Empty
        ' The hire date defaults to today, matching the fallback used when loading a row with no
        ' hire date.
        dtmDateHire.Text = Today.Date
        txtPDFFileName.Text = String.Empty

        txtCompanyName.Text = String.Empty

    End Sub
#End Region

#Region "Add New Record for Update"
    ''' <summary>
    ''' Clears the same controls as p_BlanksToUI, except that txtID, dtmCreatedDate and
    ''' txtLastUpdateTime keep their current values. It also defaults the birth date to 1/1/1900
    ''' instead of 1/1/1980, so a maintainer changing one reset routine should check the other.
    ''' </summary>
    Private Sub p_BlanksToUIUpdate()
        txtBadgeNoLoad.Text = String.Empty

        txtEmployeeNoLoad.Text = String.Empty

        txtEmployeeIDLoad.Text = String.Empty

        txtEmployeeNameLoad.Text = String.Empty

        txtBadgeNo.Text = String.Empty
        txtEmployeeNo.Text = String.Empty
        txtFirstName.Text = String.Empty
        txtMiddleName.Text = String.Empty
        txtLastName.Text = String.Empty
        txtSecondLastName.Text = String.Empty
        imgEmployee.ImageLocation = ""
        imgEmployee.Image = Nothing

        imgEmployee2.ImageLocation = ""
        imgEmployee2.Image = Nothing
        txtSocialSecurityNo.Text = String.Empty
        txtAddress.Text = String.Empty
        txtCity.Text = String.Empty
        cmbState.SelectedIndex = 0
        txtPostalCode.Text = String.Empty
        txtPhoneNo.Text = String.Empty
        txtEmail.Text = String.Empty
        cmbOverTheAge.SelectedIndex = 0
        cmbImigrationStatus.SelectedIndex = 0
        cmbPosition.SelectedIndex = 0
        txtNote.Text = String.Empty
        rbGenderM.Checked = True
        rbGenderF.Checked = False
        txtMaidenName.Text = String.Empty
        ' This birth-date default differs from the 1/1/1980 used by p_BlanksToUI.
        dtmBOD.Text = Convert.ToDateTime("1/1/1900")

        imgSignature.ImageLocation = ""
        imgSignature.Image = Nothing
        txtTandemElement.Text = String.Empty
        cmbH2A.SelectedIndex = 0

        txtCustomField1.Text = String.Empty
        txtCustomField2.Text = String.Empty
        txtCustomField3.Text = String.Empty
        txtCustomField4.Text = String.Empty
        txtCustomField5.Text = String.Empty

        txtCustomFieldValue1.Text = String.Empty
        txtCustomFieldValue2.Text = String.Empty
        txtCustomFieldValue3.Text = String.Empty
        txtCustomFieldValue4.Text = String.Empty
        txtCustomFieldValue5.Text = String.Empty

        txtCrew.Text = String.Empty
        txtS1AptNo.Text = String.Empty
        ' As in p_BlanksToUI, the hire date resets to today rather than to empty text.
        dtmDateHire.Text = Today.Date
        txtPDFFileName.Text = String.Empty
        txtCompanyName.Text = String.Empty

    End Sub
#End Region

End Class
