Imports AForge.Video.DirectShow
Imports GARVOVAN.ComponentLib

Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set once the window is asked to close: Mono validates every control before it raises
    ''' FormClosing, and the expiry warnings must not show for that.
    ''' </summary>
    Private m_bolClosing As Boolean

    Protected Overrides Sub WndProc(ByRef m As Message)
        Const WM_CLOSE As Integer = &H10
        If m.Msg = WM_CLOSE Then m_bolClosing = True
        MyBase.WndProc(m)
    End Sub

#Region "Form Load"
    ''' <summary>
    ''' Access check first; then settings, company and employer, lists, cameras and the grid, whose
    ''' first row fills the tabs.
    ''' </summary>
    Private Sub frmEmployeeEvdaTor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not CheckAuthorize() Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            BeginInvoke(New MethodInvoker(AddressOf Close))
            Exit Sub
        End If

        Try
            objSettingParameterData = objSettingParameter.getData()
            objSettingData = objSetting.getData()
            objCompanyInformationData = objCompanyInformation.getData()
            ' The PDF folder ends in a backslash so that "I9\" and "W4\" can be appended.
            strPathPDF = objCompanyInformationData.ExportToPDF.Trim
            If strPathPDF.Length > 0 AndAlso Not strPathPDF.EndsWith("\") Then strPathPDF &= "\"
            objUserData = objUser.getDatByID(frmMainMenu.GetUserID)
            objUserAccessData = objUserAccess.getDatByID(frmMainMenu.GetUserID)
            LoadCompanyEmployer()

            AddComboBoxItem()
            LoadWebCam()
            p_ActiveEditButton()
            p_DGridCustomize()
            p_RefreshDataGrid()
            dtmStartDate.Text = "01/01/1990"
            dtmEndDate.Text = Today.Date
            LockDataEmployeeI9()
            LockDataEmployeeW4()

            ' The employee information is shown only when a session is in use and its password
            ' was given; otherwise the password panel asks for it.
            Dim bolShowData As Boolean = frmMainMenu.GetBolUseSession AndAlso frmMainMenu.GetBolInputPassword
            panelInformationDetailData.Visible = bolShowData
            panelInformationDetailLogin.Visible = Not bolShowData
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub frmEmployeeEvdaTor_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Disconnect("A")
        Disconnect("BC")
    End Sub

    Private Function CheckAuthorize() As Boolean
        ' Profile "1" is let in without the group access lookup.
        If frmMainMenu.GetProfileID = "1" Then Return True
        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        Return objGroupAccessData.strView
    End Function

    ''' <summary>
    ''' Hides the record buttons the user's group has no right for. Reads the data CheckAuthorize
    ''' loaded.
    ''' </summary>
    Private Sub SetAuthorizeButton()
        If frmMainMenu.GetProfileID <> "1" Then
            btnNew.Visible = objGroupAccessData.strInsert
            btnUpdate.Visible = objGroupAccessData.strUpdate
            btnDelete.Visible = objGroupAccessData.strDelete
            btnPrint.Visible = objGroupAccessData.strPrint
        End If
    End Sub

    ''' <summary>
    ''' Each combo gets its own table, so that two combos never share a position. Paired combos
    ''' (badge tab and employee information tab) get equal lists, because they copy each other's
    ''' index.
    ''' </summary>
    Private Sub AddComboBoxItem()
        cmbOverTheAge.Items.AddRange(New Object() {"-Select-", "Yes", "No"})
        cmbH2A.Items.AddRange(New Object() {"No", "Yes"})
        ' The check boxes of Section 1 select these by index (1 to 4).
        cmbImigrationStatus.Items.AddRange(New Object() {"-Select-", "US Citizen", "Non US Citizen", "A Lawful Permanent Resident", "Alien Authorized to Work"})

        For Each cmb As ComboBox In New ComboBox() {cmbState, cmbS1PreparerAddressState, cmbS2SignatureAddressState, cmbWorkingStateW4}
            cmb.DataSource = objState.GetDataTableForCombo()
            cmb.DisplayMember = "strState"
            cmb.ValueMember = "strAbbreviation"
        Next

        cmbPosition.DataSource = objPosition.GetDataTableForCombo
        cmbPosition.DisplayMember = "Positions"
        cmbPosition.ValueMember = "ID"

        For Each cmb As ComboBox In New ComboBox() {cmbCrew, cmbCrewEI}
            cmb.DataSource = objCrew.GetDataTableForCombo()
            cmb.DisplayMember = "strDescription"
            cmb.ValueMember = "strCrew"
        Next

        cmbCompanyName.DataSource = objCompanyName.GetDataTableForCombo()
        cmbCompanyName.DisplayMember = "strCompanyName"
        cmbCompanyName.ValueMember = "strCompanyName"

        For Each cmb As ComboBox In New ComboBox() {cmbCountry, cmbS1CountryOfIssuance}
            cmb.DataSource = objCountry.GetDataTableForCombo()
            cmb.DisplayMember = "CountryName"
            cmb.ValueMember = "CountryName"
        Next

        ' Document titles of lists A, B and C; the value is the title text.
        For Each cmb As ComboBox In New ComboBox() {cmbs2ADocumentTitle1, cmbs2ADocumentTitle1EI, cmbs2ADocumentTitle2, cmbs2ADocumentTitle2EI, cmbs2ADocumentTitle3, cmbs2BDocumentTitle, cmbs2BDocumentTitleEI, cmbs2CDocumentTitle, cmbs2CDocumentTitleEI}
            cmb.DataSource = objDocumentTitle.GetDataTableForCombo(cmb.Name.Substring(4, 1))
            cmb.DisplayMember = "strTitle"
            cmb.ValueMember = "strTitle"
        Next

        For Each cmb As ComboBox In New ComboBox() {cmbs2AIssuingAuth1, cmbs2AIssuingAuth1EI, cmbs2AIssuingAuth2, cmbs2AIssuingAuth2EI, cmbs2AIssuingAuth3, cmbs2BIssuingAuth, cmbs2BIssuingAuthEI, cmbs2CIssuingAuth, cmbs2CIssuingAuthEI}
            cmb.DataSource = objIssuingAuthority.GetDataTableForCombo()
            cmb.DisplayMember = "strIssuingAuthority"
            cmb.ValueMember = "strIssuingAuthority"
        Next

        ' Training grid look-ups: the columns the designer lists are ID and the name.
        repETTaskGroup.DataSource = objTrainingTaskGroup.GetDataTable()
        repETTaskGroup.DisplayMember = "strTaskGroup"
        repETTaskGroup.ValueMember = "ID"
        repETTrainer.DataSource = objTrainingTrainer.GetDataTable()
        repETTrainer.DisplayMember = "strTrainer"
        repETTrainer.ValueMember = "ID"

        ' Preparer of the I-9 PDF (RenderReportI9New and its barcodes read the selected value).
        cmbPreparer.DataSource = objFormI9.GetPreparerForCombo()
        cmbPreparer.DisplayMember = "strDescription"
        cmbPreparer.ValueMember = "strID"
        cmbDate.SelectedIndex = 0
        cmbDate2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Both I-9 document cameras list the same devices, so an index names the same camera in each.
    ''' </summary>
    Private Sub LoadWebCam()
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)
        If videoDevices.Count = 0 Then
            devicesComboI9.Items.Add("No DirectShow devices found")
            devicesComboI92.Items.Add("No DirectShow devices found")
        Else
            For Each device As FilterInfo In videoDevices
                devicesComboI9.Items.Add(device.Name)
                devicesComboI92.Items.Add(device.Name)
            Next
        End If
        devicesComboI9.SelectedIndex = 0
        devicesComboI92.SelectedIndex = 0
        EnableConnectionControls(True, "A")
        EnableConnectionControls(True, "BC")
    End Sub

    ''' <summary>
    ''' The badge number shows on the badge and the information tabs; each copy writes to the
    ''' other, as the name fields do, so what is typed on either tab is saved.
    ''' </summary>
    Private Sub txtBadgeNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBadgeNo.TextChanged, txtEIBadgeNo.TextChanged
        Dim objTextBox As TextBox = DirectCast(sender, TextBox)
        txtBadgeNo.Text = objTextBox.Text
        txtEIBadgeNo.Text = objTextBox.Text
    End Sub

    Private Sub btnAccessLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccessLogin.Click
        Dim bolValid As Boolean = objEmployee.CheckPassword(txtPassword.Text)
        lblMessage.Visible = Not bolValid
        panelInformationDetailData.Visible = bolValid
        panelInformationDetailLogin.Visible = Not bolValid
        If bolValid Then frmMainMenu.SetBolInputPassword(True)
    End Sub
#End Region

#Region "Procedure"
    ''' <summary>
    ''' One AuditTrailHistory row by the logged-in user, now. strKey is stored as the record ID.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strSubForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String, ByVal strDescription As String)
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData
        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = strSubForm
        objAuditTrailData.strField = strField
        objAuditTrailData.strID = strKey
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = strDescription
        objAuditTrail.Insert(objAuditTrailData)
    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objExceptionHandler As New frmExceptionHandlerMsgBox(objEx)
        objExceptionHandler.ShowDialog()
        objExceptionHandler.Dispose()
    End Sub

    Private Function ReadFile(ByVal sPath As String) As Byte()
        Return System.IO.File.ReadAllBytes(sPath)
    End Function

    Private Sub LoadDataEmployeeComment()
        dtgEmployeeComment.DataSource = objEmployeeComment.GetDataTableByID(txtID.Text.Trim)
    End Sub

    Private Sub LoadDataEmployeeTraining()
        dtgEmployeeTraining.DataSource = objEmployeeTraining.GetDataTableByID(txtID.Text.Trim)
    End Sub

    ''' <summary>
    ''' Public: frmPrintMultiBadge reloads the history of the employee shown here after printing.
    ''' </summary>
    Public Sub LoadDataEmployeePrintBadgeHistory()
        dtgEmployeePrintBadgeHistory.DataSource = objPrintBadgeHistory.GetDataTableByID(txtID.Text.Trim)
    End Sub

    ''' <summary>
    ''' Logs one print of the employee's badge and shows it in the print history tab.
    ''' </summary>
    Private Sub InsertIntoPrintBadgeHistory(ByVal strID As String)
        Dim objData As MsEmployees.EmployeesData = objEmployee.getDatByID(strID)
        objPrintBadgeHistoryData = New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistoryData
        objPrintBadgeHistoryData.Username = frmMainMenu.m_strUserID
        objPrintBadgeHistoryData.EmployeeID = strID
        objPrintBadgeHistoryData.EmployeeNo = objData.EmployeeNo
        objPrintBadgeHistoryData.BadgeNo = objData.BadgeNo
        objPrintBadgeHistoryData.EmployeeName = objData.LastName & ", " & objData.FirstName & " " & objData.MiddleName
        objPrintBadgeHistoryData.dtmDate = Now()
        objPrintBadgeHistory.Insert(objPrintBadgeHistoryData)
        LoadDataEmployeePrintBadgeHistory()
    End Sub

    ''' <summary>
    ''' The sequence is the number of prints logged for the employee ("00", "01", ...). It is stored
    ''' in Employee.strSequence, which the badge prints after the badge number.
    ''' </summary>
    Private Sub refreshSequence()
        lblSequence.Text = objPrintBadgeHistory.getCountPrintBadgeHistory(txtID.Text.Trim)
        Dim objData As MsEmployees.EmployeesData = objEmployee.getDatByID(txtID.Text.Trim)
        objData.strSequence = lblSequence.Text
        objEmployee.Update(objData)
    End Sub

    ''' <summary>
    ''' Saves the snapshot of list "A" or "BC" as picture strPictNo (1 to 5) of the employee under
    ''' "Employee Image/" and shows it in the matching imgDocA*/imgDocBC* box, whose location
    ''' p_UIToDataI9 stores.
    ''' </summary>
    Private Sub SaveDocument(ByVal strList As String, ByVal strPictNo As String)
        Dim fileName As String = "Employee Image/I9Doc" & strList & "_" & txtID.Text.Trim & "_" & strPictNo & ".JPG"
        Dim imgSnapshot As PictureBox = IIf(strList = "A", pictureBox1A, PictureBox1BC)
        Dim gbDoc As GroupBox = IIf(strList = "A", gbDocA, gbDocBC)
        Try
            IO.Directory.CreateDirectory("Employee Image")
            imgSnapshot.Image.Save(fileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            CType(gbDoc.Controls("imgDoc" & strList & strPictNo), PictureBox).ImageLocation = fileName
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
#End Region

#Region "Data Grid"
    Private Sub p_DGridCustomize()
        Dim arrColStyle As ArrayList = dtgHeader.DataGridColumnStyles
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge No", 80))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee No", 80))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("strAddress", "Address", 200))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("PhoneNo", "Phone #", 100))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("Email", "Email", 100))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 120))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("dtmLastUpdateTime", "Last Update", 120))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("strComment", "Comment", 80))
        arrColStyle.Add(dtgHeader.DataGridColumnStyle("strCompanyName", "Company Name", 100))
        dtgHeader.ApplyColumnStyleSetting(arrColStyle)
        ' Quick Search looks in the columns of the list.
        For intCol As Integer = 0 To arrColStyle.Count - 1
            m_strColNameField(intCol) = CType(arrColStyle(intCol), DataGridColumnStyle).MappingName
        Next
    End Sub

    ''' <summary>
    ''' Quick Search of the employee lists: keeps the rows where one of the columns holds the typed
    ''' text, and shows their count.
    ''' </summary>
    Friend Shared Sub ApplyQuickSearch(ByVal dtgList As EnhancedDataGrid, ByVal arrColName() As String, ByVal txtText As TextBox, ByVal lblTotal As Label)
        Dim strFilter As String = String.Empty
        For Each strColName As String In arrColName
            If strColName <> String.Empty Then
                strFilter &= If(strFilter = String.Empty, "", " OR ") & "CONVERT([" & strColName & "], 'System.String') LIKE '%" & txtText.Text.Trim.Replace("'", "''") & "%'"
            End If
        Next
        CType(dtgList.DataSource, DataTable).DefaultView.RowFilter = strFilter
        lblTotal.Text = "Total Data : " & dtgList.GetRecordCount.ToString()
        ' Under Mono the list starts editing its current row when its rows change, and takes the
        ' focus; the typing goes on in Quick Search.
        txtText.Focus()
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        Try
            ApplyQuickSearch(dtgHeader, m_strColNameField, txtFilter, lblTotalEmployee)
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            dtgHeader.DataSource = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim,
                                                                  txtSearchMiddleName.Text.Trim, txtSearchLastName.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date, "")
            lblTotalEmployee.Text = "Total Data : " & dtgHeader.GetRecordCount.ToString()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the search boxes, puts the dates back to their start values and lists every employee.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        For Each txt As TextBox In New TextBox() {txtSearchBadgeNo, txtSearchEmployeeNo, txtSearchFirstName, txtSearchMiddleName, txtSearchLastName, txtFilter}
            txt.Text = String.Empty
        Next
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
        p_RefreshDataGrid()
    End Sub

    ''' <summary>
    ''' Reloads the list and the total, then makes the employee shown before current again (the
    ''' first row when that one is gone).
    ''' </summary>
    Private Sub p_RefreshDataGrid()
        Dim strID As String = txtID.Text.Trim
        dtgHeader.DataSource = objEmployee.GetDataTable
        lblTotalEmployee.Text = "Total Data : " & dtgHeader.GetRecordCount.ToString()
        If strID = String.Empty Then Exit Sub
        Dim dvEmployee As DataView = CType(dtgHeader.DataSource, DataTable).DefaultView
        For intRow As Integer = 0 To dvEmployee.Count - 1
            If dvEmployee(intRow)("ID").ToString = strID Then
                dtgHeader.CurrentRowIndex = intRow
                Exit For
            End If
        Next
    End Sub

    Private Sub dtgHeader_CurrentRowViewChanged() Handles dtgHeader.CurrentRowViewChanged
        Try
            ' While adding or editing (Save shown) the fields keep what is being typed.
            If Not btnSave.Visible Then p_SetUIValuesFromDataGrid()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the grid's current employee into the badge and information tabs, then loads the
    ''' I-9, the W-4, the comments, the training and the print history of that employee. The
    ''' I-9 is loaded last, because the immigration status combo clears Section 1 fields.
    ''' </summary>
    Private Sub p_SetUIValuesFromDataGrid()
        txtID.ReadOnly = True
        If dtgHeader.GetRecordCount = 0 Then
            p_BlanksToUI()
            Exit Sub
        End If

        Dim objRowView As DataRowView = dtgHeader.GetCurrentRowView()
        txtID.Text = objRowView("ID").ToString
        txtBadgeNo.Text = objRowView("BadgeNo").ToString
        txtEIBadgeNo.Text = txtBadgeNo.Text
        txtEmployeeNo.Text = objRowView("EmployeeNo").ToString
        txtFirstName.Text = objRowView("FirstName").ToString
        txtMiddleName.Text = objRowView("MiddleName").ToString
        txtLastName.Text = objRowView("LastName").ToString
        txtMaidenName.Text = objRowView("MaidenName").ToString
        txtSocialSecurityNo.Text = objRowView("SocialSecurityNo").ToString
        txtAddress.Text = objRowView("Address").ToString
        txtCity.Text = objRowView("City").ToString
        cmbState.SelectedValue = objRowView("State").ToString
        txtPostalCode.Text = objRowView("PostalCode").ToString
        txtPhoneNo.Text = objRowView("PhoneNo").ToString
        txtEmail.Text = objRowView("Email").ToString
        cmbOverTheAge.Text = objRowView("OverTheAge18").ToString
        ' Stored codes "1" to "4" are the list positions; anything else is "-Select-".
        Dim intStatus As Integer = Val(objRowView("ImigrationStatus").ToString)
        cmbImigrationStatus.SelectedIndex = IIf(intStatus >= 1 And intStatus <= 4, intStatus, 0)
        cmbH2A.Text = IIf(objRowView("H2A").ToString.Trim = "1", "Yes", "No")
        cmbPosition.SelectedValue = objRowView("Position").ToString
        txtNote.Text = objRowView("Note").ToString
        rbGenderM.Checked = (objRowView("Gender").ToString = "M")
        rbGenderF.Checked = (objRowView("Gender").ToString = "F")
        If Not IsDBNull(objRowView("dtmBOD")) Then dtmBOD.Value = objRowView("dtmBOD")
        If Not IsDBNull(objRowView("dtmCreatedDate")) Then dtmCreatedDate.Value = objRowView("dtmCreatedDate")
        txtLastUpdateTime.Text = objRowView("LastUpdateTime").ToString
        imgEmployee.ImageLocation = objRowView("EmployeeImage").ToString
        imgEmployee2.ImageLocation = imgEmployee.ImageLocation
        imgSignature.ImageLocation = objRowView("EmployeeSignature").ToString
        txtTandemElement.Text = objRowView("TandemElement").ToString
        cmbCrew.SelectedValue = objRowView("strCrew").ToString
        chkNewHire.Checked = (objRowView("NewHire").ToString = "1")
        txtPDFFileName.Text = objRowView("strPDFFileName").ToString
        ' A missing or unreadable hire date shows today.
        Dim strDateHire As String = objRowView("DateHire").ToString
        dtmDateHire.Value = If(IsDate(strDateHire), CDate(strDateHire), Today)
        cmbCompanyName.Text = objRowView("strCompanyName").ToString
        ' Active is "1", inactive "0", terminated "2".
        rbStatusInactive.Checked = (objRowView("Active").ToString = "0")
        rbStatusTerminate.Checked = (objRowView("Active").ToString = "2")
        rbStatusActive.Checked = Not (rbStatusInactive.Checked Or rbStatusTerminate.Checked)
        chkSupervisor.Checked = (objRowView("strSupervisor").ToString = "1")
        chkTempWorker.Checked = (objRowView("strTempWorker").ToString = "1")
        chkFoodEligible.Checked = (objRowView("strFoodEligible").ToString = "1")
        cmbCountry.Text = objRowView("strCountry").ToString
        lblSequence.Text = objRowView("strSequence").ToString

        LoadDataW4(txtID.Text)
        LoadDataI9(txtID.Text)
        LoadDataEmployeeComment()
        LoadDataEmployeeTraining()
        LoadDataEmployeePrintBadgeHistory()
    End Sub

    ''' <summary>
    ''' Clears every tab for a new employee; the I-9 and W-4 take the preparer and employer from
    ''' the settings.
    ''' </summary>
    Private Sub p_BlanksToUI()
        For Each ctl As Control In New Control() {txtID, txtBadgeNo, txtEIBadgeNo, txtEmployeeNo, txtFirstName, txtMiddleName, txtLastName, txtMaidenName,
                txtSocialSecurityNo, txtAddress, txtAptNo, txtCity, txtPostalCode, txtPhoneNo, txtEmail, txtNote, txtLastUpdateTime, txtTandemElement,
                txtPDFFileName, lblSequence, cmbCountry, txts2ADocumentNo1, txts2ADocumentNo2, txts2ADocumentNo3, txts2BDocumentNo, txts2CDocumentNo,
                cmbs2ADocumentTitle1, cmbs2ADocumentTitle2, cmbs2ADocumentTitle3, cmbs2BDocumentTitle, cmbs2CDocumentTitle,
                cmbs2AIssuingAuth1, cmbs2AIssuingAuth2, cmbs2AIssuingAuth3, cmbs2BIssuingAuth, cmbs2CIssuingAuth,
                txtS3DocumentNo, txtS3DocumentTitle, txtS3NewNameLast, txtS3NewNameFirst, txtS3NewNameMiddle}
            ctl.Text = String.Empty
        Next
        For Each img As PictureBox In New PictureBox() {imgEmployee, imgEmployee2, imgSignature, imgSignatureI9, imgSignatureW4,
                imgDocA1, imgDocA2, imgDocA3, imgDocA4, imgDocA5, imgDocBC1, imgDocBC2, imgDocBC3, imgDocBC4, imgDocBC5}
            img.ImageLocation = String.Empty
            img.Image = Nothing
        Next
        cmbState.SelectedIndex = -1
        cmbOverTheAge.SelectedIndex = 0
        cmbImigrationStatus.SelectedIndex = 0
        cmbH2A.SelectedIndex = 0
        If cmbPosition.Items.Count > 0 Then cmbPosition.SelectedIndex = 0
        If cmbCrew.Items.Count > 0 Then cmbCrew.SelectedIndex = 0
        cmbCompanyName.Text = frmMainMenu.GetCompanyName
        rbGenderM.Checked = True
        rbStatusActive.Checked = True
        chkNewHire.Checked = False
        chkSupervisor.Checked = False
        chkTempWorker.Checked = False
        chkFoodEligible.Checked = False
        chkListA.Checked = False
        chkListBC.Checked = False
        dtmBOD.Value = New Date(1980, 1, 1)
        dtmCreatedDate.Value = Today
        dtmDateHire.Value = Today

        ClearDataFormI9(String.Empty)
        ClearDataFormW4(String.Empty)
        LoadDataEmployeeComment()
        LoadDataEmployeeTraining()
        LoadDataEmployeePrintBadgeHistory()
    End Sub

    Private Sub p_ShowDuplicate()
        dtgHeader.DataSource = objEmployee.GetDataTableDuplicateData
        lblTotalEmployee.Text = "Total Data : " & dtgHeader.GetRecordCount.ToString()
    End Sub
#End Region

#Region "Data Movement"
    ''' <summary>
    ''' Copies the badge and information tabs into objEmployeeData. An edit starts from the stored
    ''' record, so the columns this form does not show keep their values.
    ''' </summary>
    Private Sub p_UIToData()
        Dim strAppPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        If bolEdit Then
            objEmployeeData = objEmployee.getDatByID(txtID.Text.Trim)
            objEmployeeData.strUpdatedBy = frmMainMenu.GetUserID
            objEmployeeData.dtmUpdatedDate = Now
        Else
            objEmployeeData = New MsEmployees.EmployeesData
            objEmployeeData.strInsertedBy = frmMainMenu.GetUserID
            objEmployeeData.dtmInsertedDate = Now
            objEmployeeData.dtmCreatedDate = Today
        End If

        objEmployeeData.BadgeNo = txtBadgeNo.Text.Trim
        objEmployeeData.EmployeeNo = txtEmployeeNo.Text.Trim
        objEmployeeData.FirstName = txtFirstName.Text.Trim
        objEmployeeData.MiddleName = txtMiddleName.Text.Trim
        objEmployeeData.LastName = txtLastName.Text.Trim
        objEmployeeData.MaidenName = txtMaidenName.Text.Trim
        ' Photo and signature keep the location given by the camera or the signature pad (under
        ' "Employee Image\"); the report path is the same file below the program folder.
        objEmployeeData.EmployeeImage = imgEmployee.ImageLocation.Trim
        objEmployeeData.EmployeeImageReport = IIf(objEmployeeData.EmployeeImage = String.Empty, String.Empty, strAppPath & "\" & objEmployeeData.EmployeeImage)
        objEmployeeData.EmployeeSignature = imgSignature.ImageLocation.Trim
        objEmployeeData.EmployeeSignatureReport = IIf(objEmployeeData.EmployeeSignature = String.Empty, String.Empty, strAppPath & "\" & objEmployeeData.EmployeeSignature)
        ' Dashes are dropped, e.g. "123-45-6789" is stored as "123456789".
        objEmployeeData.SocialSecurityNo = txtSocialSecurityNo.Text.Replace("-", "").Trim
        objEmployeeData.Address = txtAddress.Text.Trim
        objEmployeeData.City = txtCity.Text.Trim
        objEmployeeData.State = IIf(cmbState.Text.Trim = "" Or cmbState.Text.Trim = "-Select-", String.Empty, Convert.ToString(cmbState.SelectedValue))
        objEmployeeData.PostalCode = txtPostalCode.Text.Trim
        objEmployeeData.PhoneNo = txtPhoneNo.Text.Replace("-", "").Trim
        objEmployeeData.Email = txtEmail.Text.Trim
        objEmployeeData.OverTheAge18 = IIf(cmbOverTheAge.Text = "-Select-", "", cmbOverTheAge.Text)
        ' "1" to "4" for the listed statuses, "0" for "-Select-".
        objEmployeeData.ImigrationStatus = CStr(Math.Max(cmbImigrationStatus.SelectedIndex, 0))
        objEmployeeData.Position = Convert.ToString(cmbPosition.SelectedValue)
        objEmployeeData.Note = txtNote.Text
        objEmployeeData.Gender = IIf(rbGenderM.Checked, "M", "F")
        objEmployeeData.dtmBOD = dtmBOD.Value.Date
        objEmployeeData.TandemElement = txtTandemElement.Text.Trim
        objEmployeeData.H2A = IIf(cmbH2A.Text = "Yes", "1", "0")
        objEmployeeData.strCrew = Convert.ToString(cmbCrew.SelectedValue)
        objEmployeeData.NewHire = IIf(chkNewHire.Checked, "1", "0")
        objEmployeeData.strPDFFileName = txtPDFFileName.Text.Trim
        objEmployeeData.DateHire = dtmDateHire.Value.Date
        objEmployeeData.dtmDateHire = dtmDateHire.Value.Date
        objEmployeeData.strCompanyName = cmbCompanyName.Text.Trim
        objEmployeeData.Active = IIf(rbStatusInactive.Checked, "0", IIf(rbStatusTerminate.Checked, "2", "1"))
        objEmployeeData.strSequence = lblSequence.Text.Trim
        objEmployeeData.strSupervisor = IIf(chkSupervisor.Checked, "1", "0")
        objEmployeeData.strTempWorker = IIf(chkTempWorker.Checked, "1", "0")
        objEmployeeData.strFoodEligible = IIf(chkFoodEligible.Checked, "1", "0")
        objEmployeeData.strCountry = cmbCountry.Text.Trim
    End Sub

    ''' <summary>
    ''' Copies the W-4 tab into objFormW4Data, starting from the stored W-4 of the employee.
    ''' </summary>
    Private Sub p_UIToDataW4()
        objFormW4Data = objFormW4.getDatByID(txtID.Text.Trim)
        objFormW4Data.EmployeeID = CInt(txtID.Text.Trim)
        ' "1" single, "2" married, "3" head of household, as LoadDataW4 reads them.
        objFormW4Data.MaritalStatus = IIf(chkSingleW4.Checked, "1", IIf(chkMarriedW4.Checked, "2", IIf(chkMarriedWithholdSingleRateW4.Checked, "3", "")))
        objFormW4Data.strDependentsNumberChildren = txtDependentsNumberChildrenW4.Text.Trim
        objFormW4Data.strDependentsOther = txtDependentsOtherW4.Text.Trim
        objFormW4Data.strOtherIncome = txtOtherIncomeW4.Text.Trim
        objFormW4Data.strDeduction = txtDeductionW4.Text.Trim
        objFormW4Data.strExtraWithholding = txtExtraWithholdingW4.Text.Trim
        objFormW4Data.EmployeeSignatureDate = dtpSignatureDateW4.Value.Date
        objFormW4Data.EmployeeNameAndAddress = txtEmployerNameAndAddressW4.Text.Trim
        objFormW4Data.EmployeeOfficeCode = txtEmployerOfficeCodeW4.Text.Trim
        objFormW4Data.EIN = txtEmployerIdentificationNumberW4.Text.Trim
        objFormW4Data.WorkingState = Convert.ToString(cmbWorkingStateW4.SelectedValue)
    End Sub

    Private Function p_ValidateAllMandatoryField() As Boolean
        If txtBadgeNo.Text.Trim = String.Empty Then
            tabMain.SelectedTabPage = tabDetail
            txtBadgeNo.Focus()
            Notification.FillRequired()
            Return False
        End If

        If txtEmployeeNo.Text.Trim = String.Empty Then
            tabMain.SelectedTabPage = tabDetail
            txtEmployeeNo.Focus()
            Notification.FillRequired()
            Return False
        End If

        ' A number already used by another employee only warns; Yes saves it anyway. On edit the
        ' employee's own stored numbers do not count.
        Dim objData As MsEmployees.EmployeesData = If(bolEdit, objEmployee.getDatByID(txtID.Text), New MsEmployees.EmployeesData)
        If txtBadgeNo.Text.Trim <> objData.BadgeNo AndAlso objEmployee.isDatExist(txtBadgeNo.Text.Trim, "BadgeNo") AndAlso (MsgBox("Badge # is already exist in database,  Do you still want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.No) Then
            tabMain.SelectedTabPage = tabDetail
            txtBadgeNo.Focus()
            Return False
        End If
        If txtEmployeeNo.Text.Trim <> objData.EmployeeNo AndAlso objEmployee.isDatExist(txtEmployeeNo.Text.Trim, "EmployeeNo") AndAlso (MsgBox("Employee # is already exist in database,  Do you still want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.No) Then
            tabMain.SelectedTabPage = tabDetail
            txtEmployeeNo.Focus()
            Return False
        End If

        Return True
    End Function
#End Region

#Region "Toolbar and Menu"
    Private Sub Toolbar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles Toolbar.ButtonClick
        ' Hidden buttons are ignored; dispatch is by the button caption.
        If Not e.Button.Visible Then Exit Sub
        Try
            Select Case e.Button.Text
                Case "New" : p_BtnNewClick()
                Case "Update" : p_BtnUpdateClick()
                Case "Delete" : p_BtnDeleteClick()
                Case "Clear Data" : p_btnClearEmployeeClick()
                Case "Print Badge" : p_BtnPrintClick()
                Case "First" : p_BtnFirstClick()
                Case "Prev" : p_BtnPrevClick()
                Case "Next" : p_BtnNextClick()
                Case "Last" : p_BtnLastClick()
                Case "Cancel" : p_BtnCancelClick()
                Case "Save" : p_BtnSaveClick()
                Case "Save + New" : p_BtnSaveNewClick()
            End Select
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub mnuRecNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecNew.Click
        p_BtnNewClick()
    End Sub

    Private Sub mnuRecUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecUpdate.Click
        p_BtnUpdateClick()
    End Sub

    Private Sub mnuRecSaveNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecSaveNew.Click
        p_BtnSaveNewClick()
    End Sub

    Private Sub mnuRecSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecSave.Click
        p_BtnSaveClick()
    End Sub

    Private Sub mnuRecDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecDelete.Click
        p_BtnDeleteClick()
    End Sub

    Private Sub mnuRecCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecCancel.Click
        p_BtnCancelClick()
    End Sub

    Private Sub mnuRecRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecRefresh.Click, mnuItemShowAllData.Click
        p_BtnRefreshClick()
    End Sub

    Private Sub mnuRecFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecFirst.Click
        p_BtnFirstClick()
    End Sub

    Private Sub mnuRecPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecPrev.Click
        p_BtnPrevClick()
    End Sub

    Private Sub mnuRecNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecNext.Click
        p_BtnNextClick()
    End Sub

    Private Sub mnuRecLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecLast.Click
        p_BtnLastClick()
    End Sub

    Private Sub btnFunction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFunction.Click
        mnuFunction.Show(btnFunction, New Point(btnFunction.Width, 0))
    End Sub

    Private Sub mnuItemShowDuplicate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemShowDuplicate.Click
        p_ShowDuplicate()
    End Sub

    Private Sub btnImageClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImageClear.Click
        imgEmployee.ImageLocation = String.Empty
        imgEmployee2.ImageLocation = String.Empty
    End Sub

    Private Sub btnPrintI9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintI9.Click
        Try
            Dim objData As MsEmployees.EmployeesData = objEmployee.getDatByID(txtID.Text)
            RenderReportI9New(objData.ID, objData.EmployeeNo, objData.LastName & ", " & objData.FirstName & " " & objData.MiddleName)
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
#End Region

#Region "Button Method"
    ''' <summary>
    ''' View mode: record and navigation commands on, save and cancel off, grid on, entry tabs
    ''' locked. p_NonActiveEditButton sets the same controls the other way.
    ''' </summary>
    Private Sub p_ActiveEditButton()
        p_SetEditMode(False)
        SetAuthorizeButton()
    End Sub

    Private Sub p_NonActiveEditButton()
        p_SetEditMode(True)
        LockDataEmployeeI9()
        LockDataEmployeeW4()
    End Sub

    Private Sub p_SetEditMode(ByVal bolEditMode As Boolean)
        For Each btn As ToolBarButton In New ToolBarButton() {btnNew, btnUpdate, btnDelete, ToolBarButton1, btnPrint, btnFirst, btnPrev, btnNext, btnLast}
            btn.Visible = Not bolEditMode
        Next
        For Each btn As ToolBarButton In New ToolBarButton() {btnSave, btnSaveAndNew, btnCancel}
            btn.Visible = bolEditMode
        Next
        For Each mnu As MenuItem In New MenuItem() {mnuRecNew, mnuRecUpdate, mnuRecDelete, mnuRecFirst, mnuRecPrev, mnuRecNext, mnuRecLast}
            mnu.Enabled = Not bolEditMode
        Next
        For Each mnu As MenuItem In New MenuItem() {mnuRecSave, mnuRecSaveNew, mnuRecCancel}
            mnu.Enabled = bolEditMode
        Next
        dtgHeader.Enabled = Not bolEditMode
        For Each ctl As Control In New Control() {tabDetail, panelInformationDetailData, tabSection1, tabSection2, tabSection3, TabPage1}
            winGenFunc.procEnableOrDisableControl(ctl, bolEditMode)
        Next
    End Sub

    Private Sub p_BtnNewClick()
        Try
            p_NonActiveEditButton()
            ' False: save inserts, and both numbers are checked against every employee.
            bolEdit = False
            p_BlanksToUI()
            tabMain.SelectedTabPage = tabDetail
            txtBadgeNo.Focus()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_BtnUpdateClick()
        Try
            If txtID.Text.Trim = String.Empty Then Exit Sub
            p_NonActiveEditButton()
            ' True: save updates the employee in txtID.
            bolEdit = True
            If tabMain.SelectedTabPage Is tabData Then tabMain.SelectedTabPage = tabDetail
            txtEmployeeNo.Focus()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_BtnCancelClick()
        Try
            p_ActiveEditButton()
            p_SetUIValuesFromDataGrid()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_BtnDeleteClick()
        Try
            If txtID.Text.Trim = String.Empty Then Exit Sub
            If MessageBox.Show("Do You Want To Delete Badge # " & txtBadgeNo.Text & " ?", "GARVOVAN", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The grid row goes only after the database delete returned.
                objEmployee.Delete(txtID.Text)
                InsertToAuditTrail("Delete", strFormName, "Employee Information", "", "", "", txtEmployeeNo.Text, txtBadgeNo.Text & " - " & txtLastName.Text & ", " & txtFirstName.Text & " " & txtMiddleName.Text)
                dtgHeader.DeleteCurrentRowView()
                lblTotalEmployee.Text = "Total Data : " & dtgHeader.GetRecordCount.ToString()
                frmMainMenu.ShowTooltip("Data has been deleted successfully")
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A new record is cleared entirely; for a stored one the I-9 and W-4 go back to the employee's
    ''' data and the settings.
    ''' </summary>
    Private Sub p_btnClearEmployeeClick()
        Try
            If txtID.Text.Trim = String.Empty Then
                p_BlanksToUI()
            Else
                ClearDataFormI9(txtID.Text)
                ClearDataFormW4(txtID.Text)
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_BtnRefreshClick()
        Try
            p_ActiveEditButton()
            p_RefreshDataGrid()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the employee, the I-9 and the W-4. Returns False when a check stopped it or it
    ''' failed; the form then stays in edit mode.
    ''' </summary>
    Private Function p_BtnSaveClick() As Boolean
        Try
            p_NonActiveEditButton()
            If Not p_ValidateAllMandatoryField() Then Return False
            If Not p_ValidateAllMandatoryFieldI9() Then Return False
            If Not p_ValidateAllMandatoryFieldW4() Then Return False

            p_UIToData()
            If bolEdit Then
                objEmployeeData.ID = txtID.Text.Trim
                ' The audit compares with the stored records, so it runs before they are written.
                Dim objOldEmployeeData As MsEmployees.EmployeesData = objEmployee.getDatByID(txtID.Text)
                AuditTrailUpdateEmployee(objEmployeeData)
                objFormI9Data = objFormI9.getDatByID(txtID.Text)
                p_UIToDataI9()
                AuditTrailUpdateI9(objFormI9Data, objEmployeeData, objOldEmployeeData)
                objEmployee.Update(objEmployeeData)
            Else
                ' Insert adds the FormI9 and FormW4 rows and sets objEmployeeData.ID.
                objEmployee.Insert(objEmployeeData)
                txtID.Text = objEmployeeData.ID
                AuditTrailInsertEmployee(objEmployeeData)
                objFormI9Data = objFormI9.getDatByID(txtID.Text)
                p_UIToDataI9()
                AuditTrailInsertI9(objFormI9Data, objEmployeeData)
            End If
            objFormI9.Update(objFormI9Data)
            p_UIToDataW4()
            objFormW4.Update(objFormW4Data)

            ' Reload the list, showing the saved employee.
            p_ActiveEditButton()
            p_RefreshDataGrid()
            p_SetUIValuesFromDataGrid()
            frmMainMenu.ShowTooltip("data has been saved successfully")
            Return True
        Catch ex As Exception
            p_ShowEx(ex)
            Return False
        End Try
    End Function

    Private Sub p_BtnSaveNewClick()
        If p_BtnSaveClick() Then p_BtnNewClick()
    End Sub
#End Region

End Class
