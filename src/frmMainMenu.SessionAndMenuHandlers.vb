' Part of the main window form that keeps the logged-in session's state behind get/set pairs,
' builds the window title, and switches menus and panels between the logged-out and logged-in
' layouts. Logout and login both go through ActivateLogin: logout writes an audit trail row,
' clears the user and module IDs, calls ActivateMenu(False) and closes the child forms, while
' login shows frmLogin as a child window of this form. ActivateMenu loads the user record and
' setting parameters, then picks one of three module layouts by the module ID. Each layout first
' resets the controls through p_ShowFirstLoginAccess, and users whose profile is not "1" then get
' SetMainMenuAccess's per-module rights. The other handlers show and focus default form instances,
' often with several controls sharing one handler, and checkUpdate offers a download when the
' server holds files not yet downloaded.
Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Session state read elsewhere through these getters. ActivateMenu fills profile, group,
    ''' module and company from the record of m_strUserID. Logout clears the user, module and both
    ''' company names but leaves profile and group as they were.
    ''' </summary>
    Public Function GetUserID() As String
        Return m_strUserID
    End Function
    Public Sub SetUserID(ByVal strID As String)
        m_strUserID = strID
    End Sub
    ''' <summary>
    ''' Cleared at logout together with the user ID. Nothing in this file sets it to any other
    ''' value.
    ''' </summary>
    Public Function GetCompanyNameInReport() As String
        Return m_strCompanyNameInReport
    End Function
    Public Sub SetCompanyNameInReport(ByVal strID As String)
        m_strCompanyNameInReport = strID
    End Sub
    Public Function GetEmployerID() As String
        Return m_strEmployerID
    End Function
    Public Sub SetEmployerID(ByVal strID As String)
        m_strEmployerID = strID
    End Sub
    Public Function GetLocationFarm() As String
        Return m_strLocationFarm
    End Function
    Public Sub SetLocationFarm(ByVal strID As String)
        m_strLocationFarm = strID
    End Sub
    ''' <summary>
    ''' Stores m_strEmployerName, the part that SetFormTitle appends last to the title.
    ''' </summary>
    Public Sub SetEmployerFarm(ByVal strID As String)
        m_strEmployerName = strID
    End Sub
    Public Function GetFarmID() As String
        Return m_strFarmID
    End Function
    Public Sub SetFarmID(ByVal strID As String)
        m_strFarmID = strID
    End Sub
    ''' <summary>
    ''' Builds the title from the fixed prefix, the user ID, the location and the employer, each
    ''' trimmed. An empty location reads as the packing house and an empty employer adds nothing.
    ''' For example, user "ADM", location "" and employer " E1 " give "... - ADM - PACKING HOUSE -
    ''' E1".
    ''' </summary>
    Public Sub SetFormTitle()
        Dim strEmployer As String
        Dim strLocation As String = m_strLocationFarm.Trim
        If strLocation = String.Empty Then
            strLocation = " - PACKING HOUSE"
        Else
            strLocation = " - " & strLocation
        End If
        strEmployer = m_strEmployerName.Trim
        If strEmployer <> String.Empty Then
            strEmployer = " - " & strEmployer
        End If
        Me.Text = "Harvest Works - HW Field Registration - " & m_strUserID & strLocation & strEmployer
    End Sub
    ''' <summary>
    ''' m_bolInputPassword is set False at each login with a user and on every session timer tick.
    ''' No code in this file sets it True.
    ''' </summary>
    Public Sub SetBolInputPassword(ByVal strID As Boolean)
        m_bolInputPassword = strID
    End Sub
    Public Function GetBolInputPassword() As Boolean
        Return m_bolInputPassword
    End Function
    ''' <summary>
    ''' Mirrors the setting parameter bolUseSession as of the last ActivateMenu call made with a
    ''' non-empty user ID.
    ''' </summary>
    Public Sub SetBolUseSession(ByVal strID As Boolean)
        m_bolUseSession = strID
    End Sub
    Public Function GetBolUseSession() As Boolean
        Return m_bolUseSession
    End Function
    Public Function GetProfileID() As String
        Return m_strProfileID
    End Function
    Public Sub SetProfileID(ByVal strID As String)
        m_strProfileID = strID
    End Sub
    Public Function GetUserGroupID() As String
        Return m_strUserGroupID
    End Function
    Public Sub SetUserGroupID(ByVal strID As String)
        m_strUserGroupID = strID
    End Sub
    Public Function GetUserModuleID() As String
        Return m_strUserModuleID
    End Function
    Public Sub SetUserModuleID(ByVal strID As String)
        m_strUserModuleID = strID
    End Sub
    ''' <summary>
    ''' Empty after ActivateMenu when the setting parameter bolShowDataFromAllCompany is True.
    ''' Otherwise it holds the user's own company.
    ''' </summary>
    Public Function GetCompanyName() As String
        Return m_strCompanyName
    End Function
    Public Sub SetCompanyName(ByVal strID As String)
        m_strCompanyName = strID
    End Sub

    ''' <summary>
    ''' Puts focus on the badge entry button, then hides every module panel and menu until
    ''' ActivateMenu shows them for a user.
    ''' </summary>
    Private Sub frmMainMenu_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        btnGarvovanFRBadgeEntry.Focus()

        ActivateAwal()
    End Sub

    ''' <summary>
    ''' True when the host named by the PingTarget app setting answers a ping. Any exception gives
    ''' False instead of reaching the caller.
    ''' </summary>
    Function IsConnected() As Boolean
        Try
            IsConnected = My.Computer.Network.Ping(System.Configuration.ConfigurationManager.AppSettings("PingTarget"))
        Catch ex As Exception
            IsConnected = False
        End Try
    End Function

    ''' <summary>
    ''' The logged-out layout: hides both module panels and all module and administration menus. The
    ''' farm buttons are not touched here; ActivateMenu hides those itself.
    ''' </summary>
    Public Sub ActivateAwal()
        mnuBoTransaction.Visible = False
        mnuBoUtility.Visible = False
        mnuTransaction.Visible = False
        mnuUtility.Visible = False
        mnuReports.Visible = False
        mnuGarvovanFRBadge.Visible = False
        pnlBadgeOffline.Visible = False
        pnlGarvovanFR.Visible = False
        mnuAdministration.Visible = False
    End Sub

    ''' <summary>
    ''' bolEnable only sets the login captions and, when False, hides everything. Whether menus come
    ''' back depends on m_strUserID and the module ID, not on bolEnable.
    ''' </summary>
    Public Sub ActivateMenu(ByVal bolEnable As Boolean)
        If bolEnable = True Then
            mnuLogin.Text = "Logout"
            btnLogin.Text = "Logout"
        Else
            mnuLogin.Text = "Login"
            btnLogin.Text = "Login"
            ActivateAwal()
        End If
        ' The farm buttons start hidden on every call. They return only for a logged-in user when
        ' the setting parameter bolUseFarm is True.
        btnSelectFarm.Visible = False
        btnGarvovanFRFarm.Visible = False
        btnGarvovanFREmployer.Visible = False

        ' On logout ActivateLogin clears m_strUserID first, so this branch is skipped and the
        ' menus stay hidden.
        If m_strUserID.Trim <> String.Empty Then
            Dim objUserData As BadgeEntry.MsUser.UserData
            objUserData = objUser.getDatByID(m_strUserID)
            ' The module ID cached here is read later through GetUserModuleID by
            ' SetMainMenuAccess, checkUpdate and ActivateBadgeEntry. Only profile "1" shows the
            ' administration menu.
            m_strProfileID = objUserData.Profile
            m_strUserGroupID = objUserData.UserGroup
            m_strUserModuleID = objUserData.strModuleID
            If objUserData.Profile = "1" Then
                mnuAdministration.Visible = True

            Else
                mnuAdministration.Visible = False
            End If

            ' The setting parameters are read again on every call, so changed settings apply at
            ' the next login.
            objSettingParameterData = objSettingParameter.getData
            If objSettingParameterData.bolShowDataFromAllCompany = True Then
                m_strCompanyName = ""
            Else
                m_strCompanyName = objUserData.strCompanyName
            End If
            ' The interval is the session limit in minutes times 60000 ms, so a limit of 15 gives
            ' 900000 ms. The limit must be at least 1 minute, because the Windows Forms Timer
            ' accepts no interval below 1 ms. Both branches clear the password flag, so each login
            ' starts with it False.
            If objSettingParameterData.bolUseSession = True Then
                timerSession.Enabled = True
                timerSession.Interval = objSettingParameterData.intSessionLimit * 60000
                SetBolUseSession(True)
                SetBolInputPassword(False)
            Else
                timerSession.Enabled = False
                SetBolInputPassword(False)
                SetBolUseSession(False)
            End If
            If objSettingParameterData.bolUseFarm = True Then
                btnSelectFarm.Visible = True
                btnGarvovanFRFarm.Visible = True
                btnGarvovanFREmployer.Visible = True
            End If


        Else
            ActivateAwal()
        End If
        ' This check runs even with no user. An empty or unknown module ID matches no layout, so
        ' no module panel or menu is shown.
        If GetUserModuleID() = "1" Then
            modEvdaTor()
        ElseIf GetUserModuleID() = "2" Then
            modI9()
        ElseIf GetUserModuleID() = "3" Then
            modBadgeOffline()
        End If
        ' Profile "1" skips the rights check and keeps p_ShowFirstLoginAccess's layout, in which
        ' Form I-9, W-4 and the audit trail menu stay hidden. After logout the module ID is empty,
        ' so SetMainMenuAccess matches none of its branches and changes nothing.
        If m_strProfileID <> "1" Then
            SetMainMenuAccess()
        End If
    End Sub

    ''' <summary>
    ''' Any module other than "3" or "2", including empty, opens frmEmployeeEvdaTor.
    ''' </summary>
    Private Sub ActivateBadgeEntry()
        ' Each branch shows a different form's default instance. Focus brings that form forward
        ' when it is already open.
        If GetUserModuleID() = "3" Then
            frmBadgeEntry.Show()
            frmBadgeEntry.Focus()
        ElseIf GetUserModuleID() = "2" Then
            frmEmployee.Show()
            frmEmployee.Focus()
        Else
            frmEmployeeEvdaTor.Show()
            frmEmployeeEvdaTor.Focus()
        End If

    End Sub
    Private Sub ActivateNewHire()
        frmEmployeeTablet.Show()
        frmEmployeeTablet.Focus()
    End Sub
    Private Sub ActivateTaskGroup()
        frmTrainingTaskGroup.Show()
        frmTrainingTaskGroup.Focus()
    End Sub
    Private Sub ActivateTrainer()
        frmTrainingTrainer.Show()
        frmTrainingTrainer.Focus()
    End Sub
    Private Sub ActivateCrew()
        frmCrew.Show()
        frmCrew.Focus()
    End Sub
    Private Sub ActivateCompanyName()
        frmCompanyName.Show()
        frmCompanyName.Focus()
    End Sub
    Private Sub ActivateListI9Documents()
        frmDocumentTitle.Show()
        frmDocumentTitle.Focus()
    End Sub
    Private Sub ActivateIssuingAuthority()
        frmIssuingAuthority.Show()
        frmIssuingAuthority.Focus()
    End Sub
    Private Sub ActivateAuditTrail()
        frmAuditTrailHistory.Show()
        frmAuditTrailHistory.Focus()
    End Sub
    Private Sub ActivateFormI9()
        frmFormI9New.Show()
        frmFormI9New.Focus()
    End Sub
    Private Sub ActivateFormW4()
        frmFormW4.Show()
        frmFormW4.Focus()
    End Sub
    Private Sub ActivatePosition()
        frmPosition.Show()
        frmPosition.Focus()
    End Sub
    Private Sub ActivateFarm()
        frmFarm.Show()
        frmFarm.Focus()
    End Sub
    Private Sub ActivateConfiguration()
        frmConfiguration.Show()
        frmConfiguration.Focus()
    End Sub
    Private Sub ActivateExportToDatatrack()
        frmExportToDatatrack.Show()
        frmExportToDatatrack.Focus()
    End Sub
    Private Sub ActivateExportToDatatrackWithLargeData()
        frmExportToDatatrack2.Show()
        frmExportToDatatrack2.Focus()
    End Sub
    Private Sub ActivateUpload()
        frmUpload.Show()
        frmUpload.Focus()
    End Sub
    Private Sub ActivateSetting()
        frmSetting.Show()
        frmSetting.Focus()
    End Sub

    Private Sub ActivateChangePassword()
        frmChangePassword.Show()
        frmChangePassword.Focus()
    End Sub

    Private Sub ActivateDailyReport()
        frmReportDaily.Show()
        frmReportDaily.Focus()
    End Sub
    Private Sub ActivateNewHireReport()
        frmReportNewHire.Show()
        frmReportNewHire.Focus()
    End Sub
    Private Sub ActivateEmployeeIncompleteDataReport()
        frmReportEmployeeDataIncomplete.Show()
        frmReportEmployeeDataIncomplete.Focus()
    End Sub
    Private Sub ActivateReportQuestionaire()
        frmReportQuestionaire.Show()
        frmReportQuestionaire.Focus()
    End Sub
    Private Sub ActivateLogError()
        frmLogImportEmployee.Show()
        frmLogImportEmployee.Focus()
    End Sub
    Private Sub ActivateEmployeeHistory()
        frmEmployeeHistory.Show()
        frmEmployeeHistory.Focus()
    End Sub
    Private Sub ActivateImportScript()
        frmImportScript.Show()
        frmImportScript.Focus()
    End Sub

    Private Sub ActivateUser()
        frmUser.Show()
        frmUser.Focus()
    End Sub
    Private Sub ActivateUserGroup()
        frmUserGroup.Show()
        frmUserGroup.Focus()
    End Sub
    Private Sub ActivateGroupAccess()
        frmGroupAccess.Show()
        frmGroupAccess.Focus()
    End Sub
    Private Sub ActivateMainMenuAccess()
        frmMainMenuAccess.Show()
        frmMainMenuAccess.Focus()
    End Sub
    Private Sub ActivateExportToFamousSoftware()
        frmExportToFamousSoftware.Show()
        frmExportToFamousSoftware.Focus()
    End Sub

    Private Sub ActivateSettingFTP()
        frmSettingFTP.Show()
        frmSettingFTP.Focus()
    End Sub
    Private Sub ActivateSettingExport()
        frmSettingExport.Show()
        frmSettingExport.Focus()
    End Sub
    Private Sub ActivateExportToPDF()
        frmExportToPDF.Show()
        frmExportToPDF.Focus()
    End Sub
    Private Sub ActivateSendEmployeeDocuments()
        frmSendEmployeeDocuments.Show()
        frmSendEmployeeDocuments.Focus()
    End Sub

    Private Sub ActivateExportToBadgeOnline()
        frmExportToBadgeOnline.Show()
        frmExportToBadgeOnline.Focus()
    End Sub
    Private Sub ActivateExportToBadgeOnlineWithLargeData()
        frmExportToBadgeOnline2.Show()
        frmExportToBadgeOnline2.Focus()
    End Sub

    Private Sub ActivateImportEmployeeData()
        frmImportEmployeeData.Show()
        frmImportEmployeeData.Focus()
    End Sub
    Private Sub ActivateExportToDatatech()
        frmExportToDatatech2.Show()
        frmExportToDatatech2.Focus()
    End Sub

    Private Sub ActivateExportToExcel()
        frmExportToExcel.Show()
        frmExportToExcel.Focus()
    End Sub

    Private Sub ActivateReportTemplate()
        frmReportTemplateNew.Show()
        frmReportTemplateNew.Focus()
    End Sub
    Private Sub ActivateSettingBadge()
        frmSettingBadge.Show()
        frmSettingBadge.Focus()
    End Sub
    Private Sub ActivateImportFromExcel()
        frmImportFromExcelCustom2.Show()
        frmImportFromExcelCustom2.Focus()
    End Sub
    Private Sub ActivateDownloadListEmployee()
        frmDownloadListEmployee.Show()
        frmDownloadListEmployee.Focus()
    End Sub
    Private Sub ActivateDownloadEmployeePictures()
        frmDownloadEmployeePictures.Show()
        frmDownloadEmployeePictures.Focus()
    End Sub
    Private Sub ActivateImportFromCustomDoc()
        frmImportFromCustomDoc.Show()
        frmImportFromCustomDoc.Focus()
    End Sub
    Private Sub ActivateFixQuestionaireAnswer()
        frmFixedQuestionaireAnswer.Show()
        frmFixedQuestionaireAnswer.Focus()
    End Sub
    ''' <summary>
    ''' The button caption, which ActivateMenu sets, is the login state: "Logout" means a user is
    ''' logged in.
    ''' </summary>
    Private Sub ActivateLogin()
        If btnLogin.Text = "Logout" Then
            ' The audit row is written before SetUserID clears the ID, so Username and strID still
            ' name the user who is leaving.
            objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData
            objAuditTrailData.dtmDate = Now
            objAuditTrailData.Username = GetUserID()
            objAuditTrailData.strAction = "Logout"
            objAuditTrailData.strForm = "Logout"
            objAuditTrailData.strSubForm = ""
            objAuditTrailData.strField = ""
            objAuditTrailData.strID = m_strUserID
            objAuditTrailData.strOldValue = ""
            objAuditTrailData.strNewValue = ""
            objAuditTrailData.strDescription = ""
            objAuditTrail.Insert(objAuditTrailData)

            ' The user ID must be empty before ActivateMenu(False) runs. Otherwise ActivateMenu
            ' would reload that user's administration menu and module layout right after hiding
            ' them.
            SetUserID(String.Empty)
            SetUserModuleID(String.Empty)
            SetCompanyNameInReport(String.Empty)
            SetCompanyName(String.Empty)
            ActivateMenu(False)


            ' Closes the default instances of the child forms, so no screen from the previous user
            ' stays open after logout.
            frmEmployeeEvdaTor.Close()
            frmPosition.Close()
            frmUpload.Close()
            frmConfiguration.Close()

            frmLogin.Close()

            frmChangePassword.Close()
            frmFormI9New.Close()
            frmFormW4.Close()
            frmSetting.Close()
            frmExportToDatatrack.Close()
            frmReportDaily.Close()
            frmReportEmployeeDataIncomplete.Close()
            frmLogImportEmployee.Close()

            frmEmployeeHistory.Close()

            frmUser.Close()
            frmUserGroup.Close()
            frmGroupAccess.Close()

            frmExportToFamousSoftware.Close()
            frmSettingFTP.Close()

            frmImportEmployeeData.Close()
            frmImportFromExcelCustom2.Close()
            frmDownloadListEmployee.Close()
            frmDownloadEmployeePictures.Close()
            frmAuditTrailHistory.Close()
            frmTrainingTaskGroup.Close()
            frmTrainingTrainer.Close()
            frmFarm.Close()
            frmSelectFarm.Close()

            frmReportTemplateNew.Close()

        Else
            ' Setting MdiParent before Show opens the login form as a child window inside this
            ' form.
            frmLogin.MdiParent = Me
            frmLogin.Show()
        End If
    End Sub
    ''' <summary>
    ''' The field registration and badge offline buttons and menus share this handler, so the module
    ''' ID, not the clicked control, decides which form opens.
    ''' </summary>
    Private Sub mnuBadgeEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBadgeEntry.Click, btnGarvovanFRBadgeEntry.Click, btnBoBadgeEntry.Click, mnuBoBadgeEntry.Click
        ActivateBadgeEntry()
    End Sub
    ''' <summary>
    ''' Opens frmBadgeEntry whatever the module, unlike ActivateBadgeEntry, which chooses the form
    ''' by module.
    ''' </summary>
    Private Sub mnuNewHire_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRNewHire.Click
        frmBadgeEntry.Show()
        frmBadgeEntry.Focus()
    End Sub

    Private Sub btnPosition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRPosition.Click
        ActivatePosition()
    End Sub
    Private Sub mnuPosition_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ActivatePosition()
    End Sub
    Private Sub mnuConfiguration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConfiguration.Click
        ActivateConfiguration()
    End Sub
    Private Sub btnConfiguration_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ActivateConfiguration()
    End Sub
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRExport.Click
        ActivateExportToDatatrack()
    End Sub
    Private Sub mnuExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExport.Click
        ActivateExportToDatatrack()
    End Sub
    ''' <summary>
    ''' This handler is bound to btnGarvovanFRExportToFamous, so it opens the export form, while
    ''' mnuUpload_Click opens frmUpload.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRExportToFamous.Click

        ActivateExportToFamousSoftware()
    End Sub
    Private Sub mnuUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUpload.Click
        ActivateUpload()
    End Sub
    Private Sub mnuSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetting.Click
        ActivateSetting()
    End Sub
    Private Sub btnSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRSetting.Click
        ActivateSetting()
    End Sub

    Private Sub mnuChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChangePassword.Click
        ActivateChangePassword()
    End Sub
    Private Sub btnChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBoChangePassword.Click

        ActivateChangePassword()
    End Sub

    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        ActivateLogin()
    End Sub
    Private Sub mnuLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLogin.Click
        ActivateLogin()
    End Sub
    Private Sub mnuFormI9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFormI9.Click
        ActivateFormI9()
    End Sub


    Private Sub btnFormI9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRFormI9.Click
        ActivateFormI9()
    End Sub

    Private Sub mnuFormW4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFormW4.Click
        ActivateFormW4()
    End Sub


    Private Sub btnFormW4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRFormW4.Click
        ActivateFormW4()
    End Sub

    Private Sub mnuRptDailyReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRptDailyReport.Click
        ActivateDailyReport()
    End Sub

    Private Sub mnuEmployeeIncompleteData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRptEmployeeIncompleteData.Click
        ActivateEmployeeIncompleteDataReport()
    End Sub
    Private Sub mnuLogError_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLogError.Click
        ActivateLogError()
    End Sub
    Private Sub mnuEmployeeHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEmployeeHistory.Click
        ActivateEmployeeHistory()
    End Sub
    Private Sub mnuImportScript_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImportScript.Click
        ActivateImportScript()
    End Sub
    Private Sub mnuUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUser.Click
        ActivateUser()
    End Sub
    Private Sub mnuUserGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUserGroup.Click
        ActivateUserGroup()
    End Sub
    Private Sub mnuGroupAccess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGroupAccess.Click
        ActivateGroupAccess()
    End Sub
    Private Sub mnuExportToFamous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExportToFamous.Click
        ActivateExportToFamousSoftware()
    End Sub
    Private Sub mnuSettingFTP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSettingFTP.Click
        ActivateSettingFTP()
    End Sub

    ''' <summary>
    ''' Closes the default instances of the child forms when the main menu closes.
    ''' </summary>
    Private Sub frmMainMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
        frmEmployeeEvdaTor.Close()
        frmPosition.Close()
        frmUpload.Close()
        frmConfiguration.Close()
        frmLogin.Close()
        frmChangePassword.Close()
        frmFormI9New.Close()
        frmFormW4.Close()
        frmSetting.Close()
        frmExportToDatatrack.Close()
        frmReportDaily.Close()
        frmReportEmployeeDataIncomplete.Close()
        frmLogImportEmployee.Close()

        frmEmployeeHistory.Close()

        frmUser.Close()
        frmUserGroup.Close()
        frmGroupAccess.Close()

        frmExportToFamousSoftware.Close()
        frmSettingFTP.Close()

        frmImportEmployeeData.Close()
        frmImportFromExcelCustom2.Close()
        frmDownloadListEmployee.Close()
        frmDownloadEmployeePictures.Close()
        frmAuditTrailHistory.Close()
        frmTrainingTaskGroup.Close()
        frmTrainingTrainer.Close()
    End Sub
    Public Sub ShowTooltip(ByVal strTextToShow As String)
        m_BalTip.ShowNotifyBalloonTip(strTextToShow, "HW - BadgeEntry", 1, 1000)
    End Sub
    ''' <summary>
    ''' The timer stays enabled after a tick, so the password flag is cleared again at the end of
    ''' every session-limit interval, not only once.
    ''' </summary>
    Private Sub timerSession_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerSession.Tick
        SetBolInputPassword(False)
    End Sub

    ''' <summary>
    ''' On Error Resume Next makes each failing statement pass silently, so a failed delete or
    ''' server check does not stop the method or reach the caller.
    ''' </summary>
    Public Sub checkUpdate()
        On Error Resume Next
        Dim strFile As String
        strFile = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        strFile = strFile.Replace("file:\", "").Replace("file:", "")
        strFile = strFile + "\UpdateScript.upd"
        ' Any update script left next to the program is removed on every check.
        If System.IO.File.Exists(strFile) Then
            System.IO.File.Delete(strFile)
        End If
        ' The badge offline module "3" skips the server check and the download offer entirely.
        If GetUserModuleID() <> "3" Then
            ' This uses reachability of the PingTarget setting's host, not of the data server, as
            ' the test for being online.
            If IsConnected() Then
                ' Any count above zero brings up the prompt. No is the default button, so pressing
                ' Enter leaves the download form closed.
                If checkingFileServer() > 0 Then
                    If MsgBox("There is new upload data on server, do you want to download it?", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.Yes Then
                        frmDownloadData2.Show()
                        frmDownloadData2.Focus()
                    End If
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Module "1": the field registration panel and its menus.
    ''' </summary>
    Private Sub modEvdaTor()
        p_ShowFirstLoginAccess()
        pnlGarvovanFR.Visible = True
        mnuTransaction.Visible = True
        mnuUtility.Visible = True
        mnuReports.Visible = True
        mnuGarvovanFRBadge.Visible = True
    End Sub
    ''' <summary>
    ''' Module "2": the Form I-9 module works from the menus only.
    ''' </summary>
    Private Sub modI9()
        ' No panel is shown for this module, so its screens are reached only through the
        ' transaction, utility and report menus.
        p_ShowFirstLoginAccess()
        mnuTransaction.Visible = True
        mnuUtility.Visible = True
        mnuReports.Visible = True
    End Sub
    ''' <summary>
    ''' Module "3": the badge offline panel and its menus.
    ''' </summary>
    Private Sub modBadgeOffline()
        p_ShowFirstLoginAccess()
        pnlBadgeOffline.Visible = True
        mnuBoTransaction.Visible = True
        mnuBoUtility.Visible = True
    End Sub
    ''' <summary>
    ''' The buttons and menu items that Main Menu Access rules, as the first login shows them. Each
    ''' login starts from here, so nothing that an earlier user's rights hid stays hidden, and
    ''' SetMainMenuAccess then applies the new user's rights.
    ''' </summary>
    Private Sub p_ShowFirstLoginAccess()
        For Each ctlButton As Control In New Control() {btnGarvovanFRBadgeEntry, btnGarvovanFRSetting, btnGarvovanFRExportToDatatech,
                btnGarvovanFRSettingBadge, btnGarvovanFRExport, btnGarvovanFRExportToFamous, btnGarvovanFRExportPDF, btnGarvovanFRReportTemplate,
                btnGarvovanFRNewHire, btnGarvovanFRCrew, btnGarvovanFRTaskGroup, btnGarvovanFRTrainer, btnGarvovanFRPosition, btnGarvovanFRCompanyName,
                btnBoBadgeEntry, btnBoSetting, btnBoExportToDataTrack, btnBoExportToBadgeOnline, btnBoReportTemplate}
            ctlButton.Visible = True
        Next
        For Each mnuItem As ToolStripItem In New ToolStripItem() {mnuBadgeEntry, mnuSetting, mnuExport, mnuExportToBadgeOnline,
                mnuExportToDatatech, mnuExportToFamous, mnuExportToPDF}
            mnuItem.Visible = True
        Next
        ' These five items start hidden. Only SetMainMenuAccess can show them, so a profile "1"
        ' user, who skips that method, does not see them.
        btnGarvovanFRFormI9.Visible = False
        btnGarvovanFRFormW4.Visible = False
        mnuAuditTrail.Visible = False
        mnuFormI9.Visible = False
        mnuFormW4.Visible = False
    End Sub
    ''' <summary>
    ''' Shows or hides the main menu buttons by the Main Menu Access rights of the user's module.
    ''' A module without a Main Menu Access row grants none of them.
    ''' </summary>
    Private Sub SetMainMenuAccess()
        Dim objMainMenuAccess As New MsMainMenuAccess.MainMenuAccess
        ' When getDatByID returns Nothing, the two-argument If gives a new MainMenuAccessData, so
        ' the flag reads below never touch Nothing.
        Dim objData As MsMainMenuAccess.MainMenuAccessData = If(objMainMenuAccess.getDatByID(GetUserModuleID()), New MsMainMenuAccess.MainMenuAccessData)
        ' The same flag drives different controls in each module: bolBadgeEntry sets
        ' btnGarvovanFRBadgeEntry for "1", mnuBadgeEntry for "2" and btnBoBadgeEntry for "3".
        ' Module "1" also sets two menu items, mnuExportToBadgeOnline and mnuAuditTrail.
        If GetUserModuleID() = "1" Then
            btnGarvovanFRBadgeEntry.Visible = objData.bolBadgeEntry
            btnGarvovanFRFormI9.Visible = objData.bolFormI9
            btnGarvovanFRFormW4.Visible = objData.bolFormW4
            btnGarvovanFRSetting.Visible = objData.bolSetting
            btnGarvovanFRExportToDatatech.Visible = objData.bolDelimitedExport
            btnGarvovanFRSettingBadge.Visible = objData.bolSettingBadge
            btnGarvovanFRExport.Visible = objData.bolExportToDT
            btnGarvovanFRExportToFamous.Visible = objData.bolExportToFamousSoftware
            btnGarvovanFRExportPDF.Visible = objData.bolExportToPDF
            mnuExportToBadgeOnline.Visible = objData.bolExportToBadgeOnline
            btnGarvovanFRReportTemplate.Visible = objData.bolReportTemplate
            btnGarvovanFRNewHire.Visible = objData.bolNewHire
            btnGarvovanFRCrew.Visible = objData.bolCrew
            btnGarvovanFRTaskGroup.Visible = objData.bolTaskGroup
            btnGarvovanFRTrainer.Visible = objData.bolTrainer
            btnGarvovanFRPosition.Visible = objData.bolPosition
            mnuAuditTrail.Visible = objData.bolAuditTrail
            btnGarvovanFRCompanyName.Visible = objData.bolCompanyName
        ElseIf GetUserModuleID() = "2" Then
            mnuBadgeEntry.Visible = objData.bolBadgeEntry
            mnuSetting.Visible = objData.bolSetting
            mnuExport.Visible = objData.bolExportToDT
            mnuExportToBadgeOnline.Visible = objData.bolExportToBadgeOnline
            mnuFormI9.Visible = objData.bolFormI9
            mnuFormW4.Visible = objData.bolFormW4
            mnuExportToDatatech.Visible = objData.bolDelimitedExport
            mnuExportToFamous.Visible = objData.bolExportToFamousSoftware
            mnuExportToPDF.Visible = objData.bolExportToPDF
        ElseIf GetUserModuleID() = "3" Then
            btnBoBadgeEntry.Visible = objData.bolBadgeEntry
            btnBoSetting.Visible = objData.bolSetting
            btnBoExportToDataTrack.Visible = objData.bolExportToDT
            btnBoExportToBadgeOnline.Visible = objData.bolExportToBadgeOnline
            btnBoReportTemplate.Visible = objData.bolReportTemplate
        End If
    End Sub
    ''' <summary>
    ''' Lets the user choose the farm and employer of the session.
    ''' </summary>
    Public Sub ActivateSelectFarm()
        ' ShowDialog blocks this form until frmSelectFarm closes.
        frmSelectFarm.ShowDialog()
    End Sub
    ''' <summary>
    ''' The number of files in the server folder of the settings that are not downloaded yet.
    ''' </summary>
    Public Function checkingFileServer() As Integer
        ' GetNewServerFiles runs on frmDownloadData2's default instance, which is the same
        ' instance checkUpdate shows when the user agrees to download.
        Return frmDownloadData2.GetNewServerFiles().Count
    End Function
    Private Sub ActivateEmployer()
        frmEmployer.Show()
        frmEmployer.Focus()
    End Sub
    ''' <summary>
    ''' Show loads the tablet form's default instance first. The update check then runs through that
    ''' form's button handler, with btnLogin passed as the sender.
    ''' </summary>
    Private Sub ActivateUpdate()
        frmEmployeeTablet.Show()
        frmEmployeeTablet.btnCheckUpdate_Click(btnLogin, EventArgs.Empty)
    End Sub
    Private Sub ActivateImportFromExcelCustom()
        frmImportFromExcelCustom.Show()
        frmImportFromExcelCustom.Focus()
    End Sub
    Private Sub btnSelectFarm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectFarm.Click
        ActivateSelectFarm()
    End Sub
    ''' <summary>
    ''' Button1 opens frmImportFromExcelCustom, while the import-from-Excel menus open
    ''' frmImportFromExcelCustom2.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ActivateImportFromExcelCustom()
    End Sub
    Private Sub btnCompanyName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRCompanyName.Click
        ActivateCompanyName()
    End Sub
    Private Sub btnCrew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRCrew.Click
        ActivateCrew()
    End Sub
    Private Sub btnEmployer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFREmployer.Click
        ActivateEmployer()
    End Sub
    Private Sub btnExportPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRExportPDF.Click, mnuExportToPDF.Click
        ActivateExportToPDF()
    End Sub
    Private Sub btnExportToDatatech_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRExportToDatatech.Click, mnuExportToDatatech.Click
        ActivateExportToDatatech()
    End Sub
    Private Sub btnFarm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRFarm.Click
        ActivateFarm()
    End Sub
    ''' <summary>
    ''' The report template buttons and menus of both module layouts open the same form.
    ''' </summary>
    Private Sub btnReportTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRReportTemplate.Click, btnBoReportTemplate.Click, mnuGarvovanFrReportTemplate.Click, mnuBoReportTemplate.Click
        ActivateReportTemplate()
    End Sub
    Private Sub btnSettingBadge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRSettingBadge.Click, mnuGarvovanFrSettingBadge.Click
        ActivateSettingBadge()
    End Sub
    Private Sub btnTaskGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRTaskGroup.Click
        ActivateTaskGroup()
    End Sub
    Private Sub btnTrainer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGarvovanFRTrainer.Click
        ActivateTrainer()
    End Sub
    ''' <summary>
    ''' mnuExportToBadgeOnline shares this handler. SetMainMenuAccess sets its visibility for both
    ''' modules "1" and "2".
    ''' </summary>
    Private Sub btnBoExportToBadgeOnline_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBoExportToBadgeOnline.Click, mnuBoExportToBadgeOnline.Click, mnuExportToBadgeOnline.Click
        ActivateExportToBadgeOnline()
    End Sub
    ''' <summary>
    ''' The large data menu items open the second export forms, frmExportToBadgeOnline2 here and
    ''' frmExportToDatatrack2 in the handler after the next one.
    ''' </summary>
    Private Sub mnuBoExportToBadgeOnline2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBoExportToBadgeOnline2.Click, mnuExportToBadgeOnlineWithLargeData.Click
        ActivateExportToBadgeOnlineWithLargeData()
    End Sub
    Private Sub btnBoExportToDataTrack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBoExportToDataTrack.Click, mnuBoExportToDatatrack.Click
        ActivateExportToDatatrack()
    End Sub
    Private Sub mnuBoExportToDatatrack2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBoExportToDatatrack2.Click, mnuExportToDTWithLargeData.Click
        ActivateExportToDatatrackWithLargeData()
    End Sub
    Private Sub btnBoSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBoSetting.Click, mnuBoSetting.Click
        ActivateSetting()
    End Sub
    Private Sub btnSendEmployeeDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendEmployeeDocuments.Click
        ActivateSendEmployeeDocuments()
    End Sub
    Private Sub mnuAuditTrail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAuditTrail.Click
        ActivateAuditTrail()
    End Sub
    Private Sub mnuDownloadEmployeePictures_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDownloadEmployeePictures.Click, mnuBoDownloadEmployeePicture.Click
        ActivateDownloadEmployeePictures()
    End Sub
    Private Sub mnuDownloadListOfEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDownloadListOfEmployee.Click, mnuBoDownloadListOfEmployee.Click
        ActivateDownloadListEmployee()
    End Sub
    Private Sub mnuImportFromExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImportFromExcel.Click, mnuBoImportFromExcel.Click
        ActivateImportFromExcel()
    End Sub
    Private Sub mnuExcelExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExcelExport.Click, mnuExcelExportBO.Click
        ActivateExportToExcel()
    End Sub
    Private Sub mnuSettingExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSettingExport.Click, mnuSettingExportBO.Click
        ActivateSettingExport()
    End Sub
    ''' <summary>
    ''' The update menus of both module layouts run the same tablet form update check.
    ''' </summary>
    Private Sub mnuUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUpdate.Click, mnuBoUpdate.Click
        ActivateUpdate()
    End Sub
    Private Sub mnuFixQuestionaireAnswer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFixQuestionaireAnswer.Click
        ActivateFixQuestionaireAnswer()
    End Sub
    Private Sub mnuImportCustomDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImportCustomDoc.Click
        ActivateImportFromCustomDoc()
    End Sub
    Private Sub mnuIssuingAuthority_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIssuingAuthority.Click
        ActivateIssuingAuthority()
    End Sub
    Private Sub mnuListI9Documents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuListI9Documents.Click
        ActivateListI9Documents()
    End Sub
    Private Sub mnuMainMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainMenu.Click
        ActivateMainMenuAccess()
    End Sub
    Private Sub mnuRptNewHire_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRptNewHire.Click
        ActivateNewHireReport()
    End Sub
    ''' <summary>
    ''' Supervisor cards are badges: they print from the multi-badge screen.
    ''' </summary>
    Private Sub mnuRptSupervisorCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRptSupervisorCard.Click
        frmPrintMultiBadge.ShowList("1")
    End Sub
    Private Sub mnuRptQuestionaire_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRptQuestionaire.Click
        ActivateReportQuestionaire()
    End Sub


End Class
