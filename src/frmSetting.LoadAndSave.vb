Imports GARVOVAN.ComponentLib
Imports GARVOVAN.Constant
Imports BadgeEntry.MsUser
Imports BadgeEntry.MsCompanyInformation
Imports BadgeEntry.MsSettingPreparerAndEmployer
Imports BadgeEntry.MsSettingParameter

Partial Public Class frmSetting
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Authorization is checked before anything else is loaded. When it fails, the message is shown
    ''' and Close is queued with BeginInvoke, so the form closes after the Load handler has returned
    ''' rather than while it is still loading. Exit Sub then skips every load step below, including
    ''' the "View" audit entry.
    ''' </summary>
    Private Sub frmSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' CheckAuthorize reads objGroupAccess, so the group-access object has to be created
            ' before the check runs. The other data objects are created only after the check has
            ' passed.
            objGroupAccess = New MsGroupAccess.GroupAccess
            If CheckAuthorize() = False Then
                GARVOVAN.ComponentLib.Notification.ShowMessage("You do not have authorize to access this form!")
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                Exit Sub
            End If

            ' These three objects are created here, read in p_SetUIValuesFromDataGrid and written
            ' back in p_SaveData. The audit object created below must exist before the first
            ' InsertToAuditTrail call.
            m_objCompanyInformation = New MsCompanyInformation.CompanyInformation
            m_objSetting = New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
            m_objSettingParameter = New MsSettingParameter.SettingParameter
            objState = New MsState.State
            objAuditTrail = New MsAuditTrailHistory.AuditTrailHistory
            objUser = New MsUser.User
            ' objUserData is kept for the whole life of the form. When "show data from all
            ' company" is unchecked, p_SaveData takes the main menu's company name from this
            ' record.
            objUserData = objUser.getDatByID(frmMainMenu.GetUserID)

            ' The combos must be bound before the values are set. Otherwise p_SetState would have
            ' no list in which to match SelectedValue.
            p_FillCombo()
            p_SetUIValuesFromDataGrid()

            ' The "View" entry is written only when every load step has succeeded. An exception
            ' anywhere above jumps to p_ShowEx and no view is recorded.
            InsertToAuditTrail("View", strFormName, "", "", "", "")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Users whose profile ID is the string "1" are allowed without any lookup. All other users are
    ''' decided by the view flag of their group's access record for this form and module.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        If My.Forms.frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        ' The access record is keyed by three values: the user's group ID, this form's strFormName
        ' and the user's module ID.
        objGroupAccessData = objGroupAccess.getDatByID(My.Forms.frmMainMenu.GetUserGroupID, strFormName, My.Forms.frmMainMenu.GetUserModuleID)

        If objGroupAccessData.strView = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A new audit record is built on every call and inserted at once, stamped with the current
    ''' time and the main menu's user ID. strKey is stored as the record ID. The sub-form and
    ''' description are always blank.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData

        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = My.Forms.frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = ""
        objAuditTrailData.strField = strField
        objAuditTrailData.strID = strKey
        ' The callers also pass Boolean and Integer values into these String parameters. They are
        ' converted to text, so True is stored as "True" and a session limit of 20 as "20".
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = ""

        objAuditTrail.Insert(objAuditTrailData)
    End Sub

    ''' <summary>
    ''' Each state combo gets its own table, so choosing in one does not move the others.
    ''' </summary>
    Private Sub p_FillCombo()
        ' Every combo in p_StateCombos gets the same display and value columns. A new combo is
        ' bound only if p_StateCombos lists it.
        For Each cmbState As ComboBox In p_StateCombos()
            cmbState.DataSource = objState.GetDataTableForCombo
            ' The full state name is shown, but SelectedValue is the abbreviation. Stored states
            ' are therefore matched and saved as abbreviations.
            cmbState.DisplayMember = "strState"
            cmbState.ValueMember = "strAbbreviation"
        Next
    End Sub

    ''' <summary>
    ''' The array holds 26 combos: the employer's combo and one combo for each of preparer sets 1 to
    ''' 25. Set 1 uses the name with no number.
    ''' </summary>
    Private Function p_StateCombos() As ComboBox()
        Return New ComboBox() {cmbEmployerState, cmbPreparerState, cmbPreparerState2, cmbPreparerState3, cmbPreparerState4, cmbPreparerState5, _
            cmbPreparerState6, cmbPreparerState7, cmbPreparerState8, cmbPreparerState9, cmbPreparerState10, cmbPreparerState11, cmbPreparerState12, _
            cmbPreparerState13, cmbPreparerState14, cmbPreparerState15, cmbPreparerState16, cmbPreparerState17, cmbPreparerState18, _
            cmbPreparerState19, cmbPreparerState20, cmbPreparerState21, cmbPreparerState22, cmbPreparerState23, cmbPreparerState24, cmbPreparerState25}
    End Function

    ''' <summary>
    ''' Reads the three settings rows and shows them. Preparer set 1 has no suffix, sets 2 to 25
    ''' end in their number, both in the control names and in the data fields.
    ''' </summary>
    Private Sub p_SetUIValuesFromDataGrid()
        ' Each getData call reads the stored row again. Because btnClear_Click also calls this
        ' method, any edits not yet saved are replaced.
        m_objCompanyInformationData = m_objCompanyInformation.getData()
        m_objSettingData = m_objSetting.getData()
        m_objSettingParameterData = m_objSettingParameter.getData()

        With m_objCompanyInformationData
            txtCompanyName.Text = .CompanyName
            txtExportToDatatrackPath.Text = .ExportToDatatrackPath
            txtExportToFamousPath.Text = .ExportToFamousPath
            txtExportToPDFPath.Text = .ExportToPDF
            txtExportToBadgeOnline.Text = .ExportToBadgeOnline
            txtExportToDatatech.Text = .ExportToDatatech
            txtExportToExcel.Text = .ExportToExcel
        End With

        chkPreparerUseInReport.Checked = m_objSettingData.PreparerUseInReport
        ' Example: when intNo is 1, strNo is "" and txtPreparerCity receives PreparerCity. When
        ' intNo is 7, txtPreparerCity7 receives PreparerCity7.
        For intNo As Integer = 1 To 25
            ' IIf returns Object, so the chosen value is converted back to a String here.
            Dim strNo As String = IIf(intNo = 1, "", intNo.ToString)
            For Each strField As String In New String() {"PrintTitle", "PrintName", "PrintNameFirst", "StreetNameAndNo", "City", "ZipCode"}
                ' Controls.Find searches nested containers because its second argument is True. If
                ' a control name is missing, indexing with (0) throws and the exception reaches
                ' the Load handler's catch. CallByName looks up the property by name only at run
                ' time, so renaming a data property breaks this line only when it runs.
                Me.Controls.Find("txtPreparer" & strField & strNo, True)(0).Text = CallByName(m_objSettingData, "Preparer" & strField & strNo, CallType.Get)
            Next
            ' Find returns a Control, which is converted to ComboBox when it is passed to
            ' p_SetState. A control of another type with this name would fail at run time.
            p_SetState(Me.Controls.Find("cmbPreparerState" & strNo, True)(0), CallByName(m_objSettingData, "PreparerState" & strNo, CallType.Get))
            ' The signature path is loaded immediately through p_SetSignature. A blank path or a
            ' missing file leaves the picture box empty.
            p_SetSignature(Me.Controls.Find("imgPreparerSignature" & strNo, True)(0), CallByName(m_objSettingData, "PreparerSignature" & strNo, CallType.Get))
        Next

        ' The employer set sits outside the loop because its control names do not follow the
        ' preparer pattern. For example, txtEmployerStreetNameNo shows EmployerStreetNameAndNo.
        With m_objSettingData
            txtEmployerPrintName.Text = .EmployerPrintName
            txtEmployerPrintNameFirst.Text = .EmployerPrintNameFirst
            txtEmployerStreetNameNo.Text = .EmployerStreetNameAndNo
            txtEmployerCity.Text = .EmployerCity
            txtEmployerZipCode.Text = .EmployerZipCode
            p_SetState(cmbEmployerState, .EmployerState)
            p_SetSignature(imgEmployerSignature, .EmployerSignature)
            txtEmployerPrintTitle.Text = .EmployerPrintTitle
            txtEmployerOfficeCode.Text = .EmployerOfficeCode
            txtEmployerIdentificationNumber.Text = .EmployerIdentificationNumber
            txtEmployerBusinessName.Text = .EmployerBusinessOrganizationName
            chkEmployerUseInReport.Checked = .EmployerUseInReport
        End With

        With m_objSettingParameterData
            chkUseSession.Checked = .bolUseSession
            ' The integer limit is shown in the text box through an implicit conversion to text.
            txtSessionLimit.Text = .intSessionLimit
            txtDirectoryOnServer.Text = .strDirectoryOnServer
            txtDirectoryArchieveOnServer.Text = .strDirectoryArchieveOnServer
            txtReportQuestionaireTitle.Text = .strParam1
            chkBadgeTabLast.Checked = .bolBadgeTabLast
            chkShowDataFromAllCompany.Checked = .bolShowDataFromAllCompany
            chkDefaultTranslator.Checked = .bolDefaultTranslator
            chkNaForSection3.Checked = .bolNaForSection3
            txtPrinterBadge.Text = .strPrinterBadge
            txtPrinterDocument.Text = .strPrinterDocument
            txtDefaultFamousFilename.Text = .strParam2
            txtDefaultWorkingState.Text = .strParam3
            ' strParam4 and strParam5 hold flags as strings. Only the exact value "1" checks the
            ' box, so "0", "" or " 1" all show unchecked.
            chkExportCrew.Checked = (.strParam4 = "1")
            chkUsePadding.Checked = (.strParam5 = "1")
            chkHidePrintMultiBadge.Checked = .bolHidePrintMultiBadge
            chkEmployeeNoOnForms.Checked = .bolEmployeeNoOnForms
            chkDontAutoCreateMrg.Checked = .bolDontAutoCreateMrg
            chkCreateMrgOnSave.Checked = .bolCreateMrgOnSave
            chkInactiveSSNValidation.Checked = .bolInactiveSSNValidation
            chkNotUseNAForSection2.Checked = .bolNotUseNAForSection2
            chkInactiveMaritalStatusValidation.Checked = .bolInactiveMaritalStatusValidation
            chkBlankForSection3.Checked = .bolUseBlankForSection3
            chkUseFarm.Checked = .bolUseFarm
            chkRemoveStateCode.Checked = .bolRemoveStateCode
            chkSupervisor.Checked = .bolSupervisor
            chkTempWorker.Checked = .bolTempWorker
            chkDisableEnglishPacket.Checked = .bolDisableEnglishPacket
            chkDisableSpanishPacket.Checked = .bolDisableSpanishPacket
            chkNotUseNAForSection1.Checked = .bolNotUseNAForSection1
            chkUsePreparerAsDefault.Checked = .bolUsePreparerAsDefault
            chkBlankOnSection1No3.Checked = .bolBlankOnSection1No3
            chkBlankOnSection1No1No2.Checked = .bolBlankOnSection1No1No2
        End With
    End Sub

    ''' <summary>
    ''' An empty state leaves the combo with no selection, so saving keeps it empty instead of
    ''' storing the first state of the list.
    ''' </summary>
    Private Sub p_SetState(ByVal cmbState As ComboBox, ByVal strState As String)
        ' A state of only spaces counts as empty.
        If strState.Trim = String.Empty Then
            cmbState.SelectedIndex = -1
        Else
            ' The value is trimmed before it is matched against the strAbbreviation column, so
            ' padding around a stored code does not stop the match.
            cmbState.SelectedValue = strState.Trim
        End If
    End Sub

    ''' <summary>
    ''' The image is loaded at once (not when its tab is first painted): p_UIToData keeps a
    ''' signature only when the picture box holds an image. The stored path is written with "\"
    ''' ("Employee Image\sig.png"), which is turned into this machine's separator.
    ''' </summary>
    Private Sub p_SetSignature(ByVal imgSignature As PictureBox, ByVal strPath As String)
        ' On Windows the separator is already "\", so the path is unchanged. On systems that use
        ' "/", "Employee Image\sig.png" becomes "Employee Image/sig.png".
        strPath = strPath.Replace("\"c, IO.Path.DirectorySeparatorChar)
        ' A relative path is checked against the current directory. A path whose file no longer
        ' exists is handled like an empty one: the picture is cleared and no error is raised.
        If strPath.Trim <> String.Empty AndAlso IO.File.Exists(strPath.Trim) Then
            ' PictureBox.Load reads the file synchronously and records the path in ImageLocation.
            imgSignature.Load(strPath.Trim)
        Else
            ' Both the image and its location are cleared, so no earlier picture or path stays
            ' behind in the picture box.
            imgSignature.Image = Nothing
            imgSignature.ImageLocation = ""
        End If
    End Sub

    ''' <summary>
    ''' A single handler serves the employer Browse button and all 25 preparer Browse buttons. The
    ''' target picture box is found from the button's container, not from the button's name.
    ''' </summary>
    Private Sub btnSignatureBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmployerBrowse.Click, _
        btnPreparerBrowse.Click, btnPreparerBrowse2.Click, btnPreparerBrowse3.Click, btnPreparerBrowse4.Click, btnPreparerBrowse5.Click, _
        btnPreparerBrowse6.Click, btnPreparerBrowse7.Click, btnPreparerBrowse8.Click, btnPreparerBrowse9.Click, btnPreparerBrowse10.Click, _
        btnPreparerBrowse11.Click, btnPreparerBrowse12.Click, btnPreparerBrowse13.Click, btnPreparerBrowse14.Click, btnPreparerBrowse15.Click, _
        btnPreparerBrowse16.Click, btnPreparerBrowse17.Click, btnPreparerBrowse18.Click, btnPreparerBrowse19.Click, btnPreparerBrowse20.Click, _
        btnPreparerBrowse21.Click, btnPreparerBrowse22.Click, btnPreparerBrowse23.Click, btnPreparerBrowse24.Click, btnPreparerBrowse25.Click
        Try
            ' The signature picture sits in the same group box as its Browse and Clear buttons.
            Dim imgSignature As PictureBox = CType(sender, Control).Parent.Controls.OfType(Of PictureBox)().First()
            Dim openFileDialog As New OpenFileDialog
            openFileDialog.RestoreDirectory = True
            ' The dialog starts in the Employee Image folder under the program's startup path.
            openFileDialog.InitialDirectory = Application.StartupPath + "\Employee Image"
            openFileDialog.Filter = "Image Files(*.bmp;*.gif;*.jpg;*.png)|*.bmp;*.gif;*.jpg;*.png|All Files(*.*)|*.*"
            ' The dialog result is not checked. A new dialog that is cancelled keeps an empty
            ' FileName, so cancelling changes nothing.
            openFileDialog.ShowDialog(Me)

            If openFileDialog.FileName <> String.Empty Then
                ' The "All Files" filter lets any file be chosen. If the file cannot be loaded as
                ' an image, the exception is caught and shown by p_ShowEx.
                imgSignature.Load(openFileDialog.FileName)
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing only empties the picture box. Nothing is stored until Apply is pressed, and
    ''' btnClear_Click brings back the saved signature.
    ''' </summary>
    Private Sub btnSignatureClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmployerClear.Click, _
        btnPreparerClear.Click, btnPreparerClear2.Click, btnPreparerClear3.Click, btnPreparerClear4.Click, btnPreparerClear5.Click, _
        btnPreparerClear6.Click, btnPreparerClear7.Click, btnPreparerClear8.Click, btnPreparerClear9.Click, btnPreparerClear10.Click, _
        btnPreparerClear11.Click, btnPreparerClear12.Click, btnPreparerClear13.Click, btnPreparerClear14.Click, btnPreparerClear15.Click, _
        btnPreparerClear16.Click, btnPreparerClear17.Click, btnPreparerClear18.Click, btnPreparerClear19.Click, btnPreparerClear20.Click, _
        btnPreparerClear21.Click, btnPreparerClear22.Click, btnPreparerClear23.Click, btnPreparerClear24.Click, btnPreparerClear25.Click
        ' An empty path makes p_SetSignature clear both the image and its location.
        p_SetSignature(CType(sender, Control).Parent.Controls.OfType(Of PictureBox)().First(), "")
    End Sub

    ''' <summary>
    ''' btnBrowse2 to btnBrowse5 each map to their own export path box. Any other sender in the
    ''' Handles list, which can only be btnBrowse6, falls to the Excel path.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse2.Click, btnBrowse3.Click, btnBrowse4.Click, btnBrowse5.Click, btnBrowse6.Click
        Try
            Dim txtPath As TextBox
            If sender Is btnBrowse2 Then
                txtPath = txtExportToFamousPath
            ElseIf sender Is btnBrowse3 Then
                txtPath = txtExportToPDFPath
            ElseIf sender Is btnBrowse4 Then
                txtPath = txtExportToBadgeOnline
            ElseIf sender Is btnBrowse5 Then
                txtPath = txtExportToDatatech
            Else
                txtPath = txtExportToExcel
            End If
            ' Only an OK result replaces the text. Cancelling keeps the path already shown.
            If Me.fbd.ShowDialog() = DialogResult.OK Then
                txtPath.Text = Me.fbd.SelectedPath
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drops the changes not saved yet: the screen shows the stored settings again.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            ' Exceptions from reloading, such as a control name that is not found, are shown
            ' instead of being raised.
            p_SetUIValuesFromDataGrid()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            ' If any step of the save throws, the exception is shown here and the success message
            ' is not displayed.
            p_SaveData()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        ' The full exception text, including the stack trace, is shown in a plain message box.
        MessageBox.Show(objEx.ToString())
    End Sub

    Private Sub p_SaveData()
        ' Copy the screen values into the three data objects first, or each Update below writes
        ' stale values.
        p_UIToData()


        ' Each audit entry goes just before its own Update, while the stored values are still the
        ' old ones. If an Update throws, the remaining saves, the main menu change and the success
        ' message are all skipped.
        AuditTrailUpdateCompanyInformation(m_objCompanyInformationData)
        ' Each of the three settings rows is written with its own Update call.
        m_objCompanyInformation.Update(m_objCompanyInformationData, "MainSetting")

        AuditTrailUpdateSetting(m_objSettingData)
        m_objSetting.Update(m_objSettingData)

        AuditTrailUpdateSettingParameter(m_objSettingParameterData)
        m_objSettingParameter.Update(m_objSettingParameterData)

        ' The main menu's company filter changes only after all three saves have completed.
        If chkShowDataFromAllCompany.Checked Then
            ' An empty company name is the value used when data from all companies is shown. The
            ' value comes from the checkbox as it stands on screen, not from a stored row.
            frmMainMenu.m_strCompanyName = ""
        Else
            ' The company comes from the user record loaded in frmSetting_Load, not from the
            ' screen.
            frmMainMenu.m_strCompanyName = objUserData.strCompanyName
        End If
        GARVOVAN.ComponentLib.Notification.ShowMessage("Data has been save successfully")
    End Sub

    ''' <summary>
    ''' Like AuditTrailUpdateSetting: one entry for each field of the main setting whose stored
    ''' value differs from objData, so it has to run before the Update.
    ''' </summary>
    Private Sub AuditTrailUpdateCompanyInformation(ByVal objData As CompanyInformationData)
        ' The old values are read again from storage rather than taken from
        ' m_objCompanyInformationData. That field already holds the screen values when this runs,
        ' so comparing against it would never show a change.
        Dim _companyOldData As CompanyInformationData
        _companyOldData = m_objCompanyInformation.getData()

        ' Each comparison stands alone. Changing two paths writes two entries, each with an empty
        ' key.
        If Not _companyOldData.CompanyName = objData.CompanyName Then _
            InsertToAuditTrail("Update", strFormName, "Company Name", _companyOldData.CompanyName, objData.CompanyName, "")
        If Not _companyOldData.ExportToDatatrackPath = objData.ExportToDatatrackPath Then _
            InsertToAuditTrail("Update", strFormName, "Export to Datatrack Path", _companyOldData.ExportToDatatrackPath, objData.ExportToDatatrackPath, "")
        If Not _companyOldData.ExportToFamousPath = objData.ExportToFamousPath Then _
            InsertToAuditTrail("Update", strFormName, "Export to Famous Path", _companyOldData.ExportToFamousPath, objData.ExportToFamousPath, "")
        If Not _companyOldData.ExportToPDF = objData.ExportToPDF Then _
            InsertToAuditTrail("Update", strFormName, "Export to PDF Path", _companyOldData.ExportToPDF, objData.ExportToPDF, "")
        If Not _companyOldData.ExportToBadgeOnline = objData.ExportToBadgeOnline Then _
            InsertToAuditTrail("Update", strFormName, "Export to Badge Online", _companyOldData.ExportToBadgeOnline, objData.ExportToBadgeOnline, "")
        If Not _companyOldData.ExportToDatatech = objData.ExportToDatatech Then _
            InsertToAuditTrail("Update", strFormName, "Export to Datatech", _companyOldData.ExportToDatatech, objData.ExportToDatatech, "")
        If Not _companyOldData.ExportToExcel = objData.ExportToExcel Then _
            InsertToAuditTrail("Update", strFormName, "Export to Excel", _companyOldData.ExportToExcel, objData.ExportToExcel, "")
    End Sub

    ''' <summary>
    ''' One entry for each parameter this form edits whose stored value differs from objData; it
    ''' has to run before the Update.
    ''' </summary>
    Private Sub AuditTrailUpdateSettingParameter(ByVal objData As SettingParameterData)
        ' As with the company data, the stored row is read again because objData already carries
        ' the edited values.
        Dim _parameterOldData As SettingParameterData
        _parameterOldData = m_objSettingParameter.getData()

        ' Boolean and Integer values are stored in the audit as text, for example "True" and
        ' "False".
        If Not _parameterOldData.bolUseSession = objData.bolUseSession Then _
            InsertToAuditTrail("Update", strFormName, "Use Session for Password", _parameterOldData.bolUseSession, objData.bolUseSession, "")
        If Not _parameterOldData.intSessionLimit = objData.intSessionLimit Then _
            InsertToAuditTrail("Update", strFormName, "Session Limit", _parameterOldData.intSessionLimit, objData.intSessionLimit, "")
        If Not _parameterOldData.strDirectoryOnServer = objData.strDirectoryOnServer Then _
            InsertToAuditTrail("Update", strFormName, "FTP Directory", _parameterOldData.strDirectoryOnServer, objData.strDirectoryOnServer, "")
        If Not _parameterOldData.strDirectoryArchieveOnServer = objData.strDirectoryArchieveOnServer Then _
            InsertToAuditTrail("Update", strFormName, "Archieve Directory on Server", _parameterOldData.strDirectoryArchieveOnServer, objData.strDirectoryArchieveOnServer, "")
        If Not _parameterOldData.strParam1 = objData.strParam1 Then _
            InsertToAuditTrail("Update", strFormName, "Report Questionaire Title", _parameterOldData.strParam1, objData.strParam1, "")
        If Not _parameterOldData.bolBadgeTabLast = objData.bolBadgeTabLast Then _
            InsertToAuditTrail("Update", strFormName, "Badge Tab Last", _parameterOldData.bolBadgeTabLast, objData.bolBadgeTabLast, "")
        If Not _parameterOldData.bolShowDataFromAllCompany = objData.bolShowDataFromAllCompany Then _
            InsertToAuditTrail("Update", strFormName, "Show data from all company / location", _parameterOldData.bolShowDataFromAllCompany, objData.bolShowDataFromAllCompany, "")
        If Not _parameterOldData.bolDefaultTranslator = objData.bolDefaultTranslator Then _
            InsertToAuditTrail("Update", strFormName, "Default Translator", _parameterOldData.bolDefaultTranslator, objData.bolDefaultTranslator, "")
        If Not _parameterOldData.bolNaForSection3 = objData.bolNaForSection3 Then _
            InsertToAuditTrail("Update", strFormName, "N/A For Section 3", _parameterOldData.bolNaForSection3, objData.bolNaForSection3, "")
        If Not _parameterOldData.strPrinterBadge = objData.strPrinterBadge Then _
            InsertToAuditTrail("Update", strFormName, "Printer Badge", _parameterOldData.strPrinterBadge, objData.strPrinterBadge, "")
        If Not _parameterOldData.strPrinterDocument = objData.strPrinterDocument Then _
            InsertToAuditTrail("Update", strFormName, "Printer Document", _parameterOldData.strPrinterDocument, objData.strPrinterDocument, "")
        If Not _parameterOldData.strParam2 = objData.strParam2 Then _
            InsertToAuditTrail("Update", strFormName, "Default Famous Filename", _parameterOldData.strParam2, objData.strParam2, "")
        If Not _parameterOldData.strParam3 = objData.strParam3 Then _
            InsertToAuditTrail("Update", strFormName, "Default Working State", _parameterOldData.strParam3, objData.strParam3, "")
        ' These flags are compared as the stored strings, so a change from "" to "0" is recorded
        ' even though the checkbox showed unchecked both times.
        If Not _parameterOldData.strParam4 = objData.strParam4 Then _
            InsertToAuditTrail("Update", strFormName, "Export Crew", _parameterOldData.strParam4, objData.strParam4, "")
        If Not _parameterOldData.strParam5 = objData.strParam5 Then _
            InsertToAuditTrail("Update", strFormName, "Use Padding for Emp #", _parameterOldData.strParam5, objData.strParam5, "")
        If Not _parameterOldData.bolHidePrintMultiBadge = objData.bolHidePrintMultiBadge Then _
            InsertToAuditTrail("Update", strFormName, "Hide Print Multi Badge", _parameterOldData.bolHidePrintMultiBadge, objData.bolHidePrintMultiBadge, "")
        If Not _parameterOldData.bolEmployeeNoOnForms = objData.bolEmployeeNoOnForms Then _
            InsertToAuditTrail("Update", strFormName, "Emp # on Forms", _parameterOldData.bolEmployeeNoOnForms, objData.bolEmployeeNoOnForms, "")
        If Not _parameterOldData.bolDontAutoCreateMrg = objData.bolDontAutoCreateMrg Then _
            InsertToAuditTrail("Update", strFormName, "Don't Auto Create Mrg", _parameterOldData.bolDontAutoCreateMrg, objData.bolDontAutoCreateMrg, "")
        If Not _parameterOldData.bolCreateMrgOnSave = objData.bolCreateMrgOnSave Then _
            InsertToAuditTrail("Update", strFormName, "Create Mrg on Save", _parameterOldData.bolCreateMrgOnSave, objData.bolCreateMrgOnSave, "")
        If Not _parameterOldData.bolInactiveSSNValidation = objData.bolInactiveSSNValidation Then _
            InsertToAuditTrail("Update", strFormName, "Disable SSN Validation", _parameterOldData.bolInactiveSSNValidation, objData.bolInactiveSSNValidation, "")
        If Not _parameterOldData.bolNotUseNAForSection2 = objData.bolNotUseNAForSection2 Then _
            InsertToAuditTrail("Update", strFormName, "Not use N/A For Section 2", _parameterOldData.bolNotUseNAForSection2, objData.bolNotUseNAForSection2, "")
        If Not _parameterOldData.bolInactiveMaritalStatusValidation = objData.bolInactiveMaritalStatusValidation Then _
            InsertToAuditTrail("Update", strFormName, "Disable Marital Status Validation", _parameterOldData.bolInactiveMaritalStatusValidation, objData.bolInactiveMaritalStatusValidation, "")
        If Not _parameterOldData.bolUseBlankForSection3 = objData.bolUseBlankForSection3 Then _
            InsertToAuditTrail("Update", strFormName, "Blank For Section 3", _parameterOldData.bolUseBlankForSection3, objData.bolUseBlankForSection3, "")
        If Not _parameterOldData.bolUseFarm = objData.bolUseFarm Then _
            InsertToAuditTrail("Update", strFormName, "Use Farm", _parameterOldData.bolUseFarm, objData.bolUseFarm, "")
        If Not _parameterOldData.bolRemoveStateCode = objData.bolRemoveStateCode Then _
            InsertToAuditTrail("Update", strFormName, "Remove State Code Famous", _parameterOldData.bolRemoveStateCode, objData.bolRemoveStateCode, "")
        If Not _parameterOldData.bolSupervisor = objData.bolSupervisor Then _
            InsertToAuditTrail("Update", strFormName, "Supervisor", _parameterOldData.bolSupervisor, objData.bolSupervisor, "")
        If Not _parameterOldData.bolTempWorker = objData.bolTempWorker Then _
            InsertToAuditTrail("Update", strFormName, "Temp Worker", _parameterOldData.bolTempWorker, objData.bolTempWorker, "")
        If Not _parameterOldData.bolDisableEnglishPacket = objData.bolDisableEnglishPacket Then _
            InsertToAuditTrail("Update", strFormName, "Disable English Packet", _parameterOldData.bolDisableEnglishPacket, objData.bolDisableEnglishPacket, "")
        If Not _parameterOldData.bolDisableSpanishPacket = objData.bolDisableSpanishPacket Then _
            InsertToAuditTrail("Update", strFormName, "Disable Spanish Packet", _parameterOldData.bolDisableSpanishPacket, objData.bolDisableSpanishPacket, "")
        If Not _parameterOldData.bolNotUseNAForSection1 = objData.bolNotUseNAForSection1 Then _
            InsertToAuditTrail("Update", strFormName, "Not Use N/A For Section 1", _parameterOldData.bolNotUseNAForSection1, objData.bolNotUseNAForSection1, "")
        If Not _parameterOldData.bolUsePreparerAsDefault = objData.bolUsePreparerAsDefault Then _
            InsertToAuditTrail("Update", strFormName, "Use Preparer as Default", _parameterOldData.bolUsePreparerAsDefault, objData.bolUsePreparerAsDefault, "")
        If Not _parameterOldData.bolBlankOnSection1No3 = objData.bolBlankOnSection1No3 Then _
            InsertToAuditTrail("Update", strFormName, "Blank On Section1 #3", _parameterOldData.bolBlankOnSection1No3, objData.bolBlankOnSection1No3, "")
        If Not _parameterOldData.bolBlankOnSection1No1No2 = objData.bolBlankOnSection1No1No2 Then _
            InsertToAuditTrail("Update", strFormName, "Blank On Section1 #1#2", _parameterOldData.bolBlankOnSection1No1No2, objData.bolBlankOnSection1No1No2, "")
    End Sub

End Class
