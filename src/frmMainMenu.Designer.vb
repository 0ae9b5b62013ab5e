Partial Class frmMainMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainMenu))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangePassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTransaction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBadgeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFormI9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFormW4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtility = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportToDTWithLargeData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportToFamous = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportToPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportToBadgeOnline = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportToBadgeOnlineWithLargeData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExcelExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportToDatatech = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpload = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogError = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEmployeeHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportFromExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDownloadListOfEmployee = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDownloadEmployeePictures = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAuditTrail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListI9Documents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptNewHire = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptDailyReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptEmployeeIncompleteData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptQuestionaire = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRptSupervisorCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGarvovanFRBadge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGarvovanFrSettingBadge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGarvovanFrReportTemplate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoTransaction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoBadgeEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoUtility = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoExportToBadgeOnline = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoExportToBadgeOnline2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoExportToDatatrack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoExportToDatatrack2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoReportTemplate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoImportFromExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoDownloadListOfEmployee = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoDownloadEmployeePicture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingExportBO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExcelExportBO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdministration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUserGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGroupAccess = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingFTP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportScript = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportCustomDoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFixQuestionaireAnswer = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.btnGarvovanFRBadgeEntry = New System.Windows.Forms.Button()
        Me.btnGarvovanFRExportToFamous = New System.Windows.Forms.Button()
        Me.btnGarvovanFRFormI9 = New System.Windows.Forms.Button()
        Me.btnGarvovanFRExport = New System.Windows.Forms.Button()
        Me.btnGarvovanFRSetting = New System.Windows.Forms.Button()
        Me.btnGarvovanFRFormW4 = New System.Windows.Forms.Button()
        Me.timerSession = New System.Windows.Forms.Timer(Me.components)
        Me.btnGarvovanFRExportPDF = New System.Windows.Forms.Button()
        Me.btnGarvovanFRExportToDatatech = New System.Windows.Forms.Button()
        Me.pnlGarvovanFR = New DevExpress.XtraEditors.PanelControl()
        Me.btnSendEmployeeDocuments = New System.Windows.Forms.Button()
        Me.btnGarvovanFREmployer = New System.Windows.Forms.Button()
        Me.btnSelectFarm = New System.Windows.Forms.Button()
        Me.btnGarvovanFRFarm = New System.Windows.Forms.Button()
        Me.btnGarvovanFRCompanyName = New System.Windows.Forms.Button()
        Me.btnGarvovanFRCrew = New System.Windows.Forms.Button()
        Me.btnGarvovanFRPosition = New System.Windows.Forms.Button()
        Me.btnGarvovanFRTrainer = New System.Windows.Forms.Button()
        Me.btnGarvovanFRTaskGroup = New System.Windows.Forms.Button()
        Me.btnGarvovanFRNewHire = New System.Windows.Forms.Button()
        Me.btnGarvovanFRSettingBadge = New System.Windows.Forms.Button()
        Me.btnGarvovanFRReportTemplate = New System.Windows.Forms.Button()
        Me.btnBoExportToDataTrack = New System.Windows.Forms.Button()
        Me.btnBoReportTemplate = New System.Windows.Forms.Button()
        Me.btnBoExportToBadgeOnline = New System.Windows.Forms.Button()
        Me.btnBoSetting = New System.Windows.Forms.Button()
        Me.btnBoChangePassword = New System.Windows.Forms.Button()
        Me.btnBoBadgeEntry = New System.Windows.Forms.Button()
        Me.pnlBadgeOffline = New DevExpress.XtraEditors.PanelControl()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tlsVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.mnuIssuingAuthority = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.pnlGarvovanFR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGarvovanFR.SuspendLayout()
        CType(Me.pnlBadgeOffline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBadgeOffline.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTransaction, Me.mnuUtility, Me.mnuReports, Me.mnuGarvovanFRBadge, Me.mnuBoTransaction, Me.mnuBoUtility, Me.mnuAdministration})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 13
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLogin, Me.mnuChangePassword, Me.mnuConfiguration})
        Me.mnuFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuFile.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(38, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuLogin
        '
        Me.mnuLogin.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuLogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.mnuLogin.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuLogin.Name = "mnuLogin"
        Me.mnuLogin.Size = New System.Drawing.Size(173, 22)
        Me.mnuLogin.Text = "&Login"
        '
        'mnuChangePassword
        '
        Me.mnuChangePassword.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuChangePassword.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuChangePassword.Name = "mnuChangePassword"
        Me.mnuChangePassword.Size = New System.Drawing.Size(173, 22)
        Me.mnuChangePassword.Text = "Change Password"
        '
        'mnuConfiguration
        '
        Me.mnuConfiguration.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuConfiguration.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuConfiguration.Name = "mnuConfiguration"
        Me.mnuConfiguration.Size = New System.Drawing.Size(173, 22)
        Me.mnuConfiguration.Text = "Configuration"
        '
        'mnuTransaction
        '
        Me.mnuTransaction.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuTransaction.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBadgeEntry, Me.mnuFormI9, Me.mnuFormW4})
        Me.mnuTransaction.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuTransaction.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuTransaction.Name = "mnuTransaction"
        Me.mnuTransaction.Size = New System.Drawing.Size(86, 20)
        Me.mnuTransaction.Text = "&Transaction"
        '
        'mnuBadgeEntry
        '
        Me.mnuBadgeEntry.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBadgeEntry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.mnuBadgeEntry.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBadgeEntry.Name = "mnuBadgeEntry"
        Me.mnuBadgeEntry.Size = New System.Drawing.Size(129, 22)
        Me.mnuBadgeEntry.Text = "&Employee"
        '
        'mnuFormI9
        '
        Me.mnuFormI9.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuFormI9.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuFormI9.Name = "mnuFormI9"
        Me.mnuFormI9.Size = New System.Drawing.Size(129, 22)
        Me.mnuFormI9.Text = "&Form I9"
        Me.mnuFormI9.Visible = False
        '
        'mnuFormW4
        '
        Me.mnuFormW4.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuFormW4.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuFormW4.Name = "mnuFormW4"
        Me.mnuFormW4.Size = New System.Drawing.Size(129, 22)
        Me.mnuFormW4.Text = "Form &W4"
        Me.mnuFormW4.Visible = False
        '
        'mnuUtility
        '
        Me.mnuUtility.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuUtility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExport, Me.mnuExportToDTWithLargeData, Me.mnuExportToFamous, Me.mnuExportToPDF, Me.mnuExportToBadgeOnline, Me.mnuExportToBadgeOnlineWithLargeData, Me.mnuSettingExport, Me.mnuExcelExport, Me.mnuExportToDatatech, Me.mnuUpload, Me.mnuSetting, Me.mnuLogError, Me.mnuEmployeeHistory, Me.mnuImportFromExcel, Me.mnuDownloadListOfEmployee, Me.mnuDownloadEmployeePictures, Me.mnuUpdate, Me.mnuAuditTrail, Me.mnuListI9Documents, Me.mnuIssuingAuthority})
        Me.mnuUtility.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuUtility.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuUtility.Name = "mnuUtility"
        Me.mnuUtility.Size = New System.Drawing.Size(53, 20)
        Me.mnuUtility.Text = "&Utility"
        '
        'mnuExport
        '
        Me.mnuExport.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuExport.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(296, 22)
        Me.mnuExport.Text = "&Export to DT"
        '
        'mnuExportToDTWithLargeData
        '
        Me.mnuExportToDTWithLargeData.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuExportToDTWithLargeData.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuExportToDTWithLargeData.Name = "mnuExportToDTWithLargeData"
        Me.mnuExportToDTWithLargeData.Size = New System.Drawing.Size(296, 22)
        Me.mnuExportToDTWithLargeData.Text = "&Export to DT With Large Data"
        '
        'mnuExportToFamous
        '
        Me.mnuExportToFamous.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuExportToFamous.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuExportToFamous.Name = "mnuExportToFamous"
        Me.mnuExportToFamous.Size = New System.Drawing.Size(296, 22)
        Me.mnuExportToFamous.Text = "&Export to Famous Software"
        '
        'mnuExportToPDF
        '
        Me.mnuExportToPDF.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuExportToPDF.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuExportToPDF.Name = "mnuExportToPDF"
        Me.mnuExportToPDF.Size = New System.Drawing.Size(296, 22)
        Me.mnuExportToPDF.Text = "&Export to PDF"
        '
        'mnuExportToBadgeOnline
        '
        Me.mnuExportToBadgeOnline.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuExportToBadgeOnline.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuExportToBadgeOnline.Name = "mnuExportToBadgeOnline"
        Me.mnuExportToBadgeOnline.Size = New System.Drawing.Size(296, 22)
        Me.mnuExportToBadgeOnline.Text = "&Export to Badge Online"
        '
        'mnuExportToBadgeOnlineWithLargeData
        '
        Me.mnuExportToBadgeOnlineWithLargeData.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuExportToBadgeOnlineWithLargeData.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuExportToBadgeOnlineWithLargeData.Name = "mnuExportToBadgeOnlineWithLargeData"
        Me.mnuExportToBadgeOnlineWithLargeData.Size = New System.Drawing.Size(296, 22)
        Me.mnuExportToBadgeOnlineWithLargeData.Text = "&Export to Badge Online With Large Data"
        '
        'mnuSettingExport
        '
        Me.mnuSettingExport.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuSettingExport.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuSettingExport.Name = "mnuSettingExport"
        Me.mnuSettingExport.Size = New System.Drawing.Size(296, 22)
        Me.mnuSettingExport.Text = "Setting Export Excel"
        '
        'mnuExcelExport
        '
        Me.mnuExcelExport.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuExcelExport.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuExcelExport.Name = "mnuExcelExport"
        Me.mnuExcelExport.Size = New System.Drawing.Size(296, 22)
        Me.mnuExcelExport.Text = "Export to Excel"
        '
        'mnuExportToDatatech
        '
        Me.mnuExportToDatatech.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuExportToDatatech.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuExportToDatatech.Name = "mnuExportToDatatech"
        Me.mnuExportToDatatech.Size = New System.Drawing.Size(296, 22)
        Me.mnuExportToDatatech.Text = "&Export to Datatech"
        '
        'mnuUpload
        '
        Me.mnuUpload.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuUpload.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuUpload.Name = "mnuUpload"
        Me.mnuUpload.Size = New System.Drawing.Size(296, 22)
        Me.mnuUpload.Text = "&Upload"
        Me.mnuUpload.Visible = False
        '
        'mnuSetting
        '
        Me.mnuSetting.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuSetting.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuSetting.Name = "mnuSetting"
        Me.mnuSetting.Size = New System.Drawing.Size(296, 22)
        Me.mnuSetting.Text = "&Setting"
        '
        'mnuLogError
        '
        Me.mnuLogError.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuLogError.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuLogError.Name = "mnuLogError"
        Me.mnuLogError.Size = New System.Drawing.Size(296, 22)
        Me.mnuLogError.Text = "&Log Error"
        Me.mnuLogError.Visible = False
        '
        'mnuEmployeeHistory
        '
        Me.mnuEmployeeHistory.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuEmployeeHistory.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuEmployeeHistory.Name = "mnuEmployeeHistory"
        Me.mnuEmployeeHistory.Size = New System.Drawing.Size(296, 22)
        Me.mnuEmployeeHistory.Text = "Employee Import &History"
        Me.mnuEmployeeHistory.Visible = False
        '
        'mnuImportFromExcel
        '
        Me.mnuImportFromExcel.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuImportFromExcel.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuImportFromExcel.Name = "mnuImportFromExcel"
        Me.mnuImportFromExcel.Size = New System.Drawing.Size(296, 22)
        Me.mnuImportFromExcel.Text = "Import From Excel"
        Me.mnuImportFromExcel.Visible = False
        '
        'mnuDownloadListOfEmployee
        '
        Me.mnuDownloadListOfEmployee.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuDownloadListOfEmployee.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuDownloadListOfEmployee.Name = "mnuDownloadListOfEmployee"
        Me.mnuDownloadListOfEmployee.Size = New System.Drawing.Size(296, 22)
        Me.mnuDownloadListOfEmployee.Text = "Download List Of Employee"
        Me.mnuDownloadListOfEmployee.Visible = False
        '
        'mnuDownloadEmployeePictures
        '
        Me.mnuDownloadEmployeePictures.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuDownloadEmployeePictures.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuDownloadEmployeePictures.Name = "mnuDownloadEmployeePictures"
        Me.mnuDownloadEmployeePictures.Size = New System.Drawing.Size(296, 22)
        Me.mnuDownloadEmployeePictures.Text = "Download Employee Pictures"
        Me.mnuDownloadEmployeePictures.Visible = False
        '
        'mnuUpdate
        '
        Me.mnuUpdate.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuUpdate.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.Size = New System.Drawing.Size(296, 22)
        Me.mnuUpdate.Text = "&Update"
        Me.mnuUpdate.Visible = False
        '
        'mnuAuditTrail
        '
        Me.mnuAuditTrail.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuAuditTrail.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuAuditTrail.Name = "mnuAuditTrail"
        Me.mnuAuditTrail.Size = New System.Drawing.Size(296, 22)
        Me.mnuAuditTrail.Text = "&Audit Trail"
        Me.mnuAuditTrail.Visible = False
        '
        'mnuListI9Documents
        '
        Me.mnuListI9Documents.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuListI9Documents.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuListI9Documents.Name = "mnuListI9Documents"
        Me.mnuListI9Documents.Size = New System.Drawing.Size(296, 22)
        Me.mnuListI9Documents.Text = "&List I9 Documents"
        '
        'mnuReports
        '
        Me.mnuReports.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRptNewHire, Me.mnuRptDailyReport, Me.mnuRptEmployeeIncompleteData, Me.mnuRptQuestionaire, Me.mnuRptSupervisorCard})
        Me.mnuReports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuReports.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Size = New System.Drawing.Size(64, 20)
        Me.mnuReports.Text = "&Reports"
        '
        'mnuRptNewHire
        '
        Me.mnuRptNewHire.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuRptNewHire.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuRptNewHire.Name = "mnuRptNewHire"
        Me.mnuRptNewHire.Size = New System.Drawing.Size(227, 22)
        Me.mnuRptNewHire.Text = "New Hire"
        '
        'mnuRptDailyReport
        '
        Me.mnuRptDailyReport.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuRptDailyReport.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuRptDailyReport.Name = "mnuRptDailyReport"
        Me.mnuRptDailyReport.Size = New System.Drawing.Size(227, 22)
        Me.mnuRptDailyReport.Text = "Daily Report"
        '
        'mnuRptEmployeeIncompleteData
        '
        Me.mnuRptEmployeeIncompleteData.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuRptEmployeeIncompleteData.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuRptEmployeeIncompleteData.Name = "mnuRptEmployeeIncompleteData"
        Me.mnuRptEmployeeIncompleteData.Size = New System.Drawing.Size(227, 22)
        Me.mnuRptEmployeeIncompleteData.Text = "Employee Incomplete Data"
        '
        'mnuRptQuestionaire
        '
        Me.mnuRptQuestionaire.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuRptQuestionaire.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuRptQuestionaire.Name = "mnuRptQuestionaire"
        Me.mnuRptQuestionaire.Size = New System.Drawing.Size(227, 22)
        Me.mnuRptQuestionaire.Text = "Report Questionaire"
        Me.mnuRptQuestionaire.Visible = False
        '
        'mnuRptSupervisorCard
        '
        Me.mnuRptSupervisorCard.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuRptSupervisorCard.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuRptSupervisorCard.Name = "mnuRptSupervisorCard"
        Me.mnuRptSupervisorCard.Size = New System.Drawing.Size(227, 22)
        Me.mnuRptSupervisorCard.Text = "Supervisor Card"
        '
        'mnuGarvovanFRBadge
        '
        Me.mnuGarvovanFRBadge.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuGarvovanFRBadge.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGarvovanFrSettingBadge, Me.mnuGarvovanFrReportTemplate})
        Me.mnuGarvovanFRBadge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuGarvovanFRBadge.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuGarvovanFRBadge.Name = "mnuGarvovanFRBadge"
        Me.mnuGarvovanFRBadge.Size = New System.Drawing.Size(54, 20)
        Me.mnuGarvovanFRBadge.Text = "&Badge"
        '
        'mnuGarvovanFrSettingBadge
        '
        Me.mnuGarvovanFrSettingBadge.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuGarvovanFrSettingBadge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.mnuGarvovanFrSettingBadge.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuGarvovanFrSettingBadge.Name = "mnuGarvovanFrSettingBadge"
        Me.mnuGarvovanFrSettingBadge.Size = New System.Drawing.Size(170, 22)
        Me.mnuGarvovanFrSettingBadge.Text = "&Setting Badge"
        '
        'mnuGarvovanFrReportTemplate
        '
        Me.mnuGarvovanFrReportTemplate.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuGarvovanFrReportTemplate.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuGarvovanFrReportTemplate.Name = "mnuGarvovanFrReportTemplate"
        Me.mnuGarvovanFrReportTemplate.Size = New System.Drawing.Size(170, 22)
        Me.mnuGarvovanFrReportTemplate.Text = "&Report Template"
        '
        'mnuBoTransaction
        '
        Me.mnuBoTransaction.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoTransaction.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBoBadgeEntry})
        Me.mnuBoTransaction.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuBoTransaction.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoTransaction.Name = "mnuBoTransaction"
        Me.mnuBoTransaction.Size = New System.Drawing.Size(86, 20)
        Me.mnuBoTransaction.Text = "&Transaction"
        '
        'mnuBoBadgeEntry
        '
        Me.mnuBoBadgeEntry.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoBadgeEntry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.mnuBoBadgeEntry.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoBadgeEntry.Name = "mnuBoBadgeEntry"
        Me.mnuBoBadgeEntry.Size = New System.Drawing.Size(142, 22)
        Me.mnuBoBadgeEntry.Text = "&Badge Entry"
        '
        'mnuBoUtility
        '
        Me.mnuBoUtility.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoUtility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBoExportToBadgeOnline, Me.mnuBoExportToBadgeOnline2, Me.mnuBoExportToDatatrack, Me.mnuBoExportToDatatrack2, Me.mnuBoSetting, Me.mnuBoReportTemplate, Me.mnuBoImportFromExcel, Me.mnuBoDownloadListOfEmployee, Me.mnuBoDownloadEmployeePicture, Me.mnuSettingExportBO, Me.mnuExcelExportBO, Me.mnuBoUpdate})
        Me.mnuBoUtility.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuBoUtility.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoUtility.Name = "mnuBoUtility"
        Me.mnuBoUtility.Size = New System.Drawing.Size(53, 20)
        Me.mnuBoUtility.Text = "&Utility"
        '
        'mnuBoExportToBadgeOnline
        '
        Me.mnuBoExportToBadgeOnline.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoExportToBadgeOnline.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoExportToBadgeOnline.Name = "mnuBoExportToBadgeOnline"
        Me.mnuBoExportToBadgeOnline.Size = New System.Drawing.Size(294, 22)
        Me.mnuBoExportToBadgeOnline.Text = "&Export to Badge Online"
        '
        'mnuBoExportToBadgeOnline2
        '
        Me.mnuBoExportToBadgeOnline2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoExportToBadgeOnline2.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoExportToBadgeOnline2.Name = "mnuBoExportToBadgeOnline2"
        Me.mnuBoExportToBadgeOnline2.Size = New System.Drawing.Size(294, 22)
        Me.mnuBoExportToBadgeOnline2.Text = "&Export to Badge Online with Large Data"
        '
        'mnuBoExportToDatatrack
        '
        Me.mnuBoExportToDatatrack.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoExportToDatatrack.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoExportToDatatrack.Name = "mnuBoExportToDatatrack"
        Me.mnuBoExportToDatatrack.Size = New System.Drawing.Size(294, 22)
        Me.mnuBoExportToDatatrack.Text = "Export to &Datatrack"
        '
        'mnuBoExportToDatatrack2
        '
        Me.mnuBoExportToDatatrack2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoExportToDatatrack2.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoExportToDatatrack2.Name = "mnuBoExportToDatatrack2"
        Me.mnuBoExportToDatatrack2.Size = New System.Drawing.Size(294, 22)
        Me.mnuBoExportToDatatrack2.Text = "Export to &Datatrack with Large Data"
        '
        'mnuBoSetting
        '
        Me.mnuBoSetting.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoSetting.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoSetting.Name = "mnuBoSetting"
        Me.mnuBoSetting.Size = New System.Drawing.Size(294, 22)
        Me.mnuBoSetting.Text = "&Setting"
        '
        'mnuBoReportTemplate
        '
        Me.mnuBoReportTemplate.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoReportTemplate.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoReportTemplate.Name = "mnuBoReportTemplate"
        Me.mnuBoReportTemplate.Size = New System.Drawing.Size(294, 22)
        Me.mnuBoReportTemplate.Text = "Report &Template"
        '
        'mnuBoImportFromExcel
        '
        Me.mnuBoImportFromExcel.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoImportFromExcel.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoImportFromExcel.Name = "mnuBoImportFromExcel"
        Me.mnuBoImportFromExcel.Size = New System.Drawing.Size(294, 22)
        Me.mnuBoImportFromExcel.Text = "Import From Excel"
        '
        'mnuBoDownloadListOfEmployee
        '
        Me.mnuBoDownloadListOfEmployee.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoDownloadListOfEmployee.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoDownloadListOfEmployee.Name = "mnuBoDownloadListOfEmployee"
        Me.mnuBoDownloadListOfEmployee.Size = New System.Drawing.Size(294, 22)
        Me.mnuBoDownloadListOfEmployee.Text = "Download List Of Employee"
        '
        'mnuBoDownloadEmployeePicture
        '
        Me.mnuBoDownloadEmployeePicture.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoDownloadEmployeePicture.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoDownloadEmployeePicture.Name = "mnuBoDownloadEmployeePicture"
        Me.mnuBoDownloadEmployeePicture.Size = New System.Drawing.Size(294, 22)
        Me.mnuBoDownloadEmployeePicture.Text = "Download Employee Pictures"
        '
        'mnuSettingExportBO
        '
        Me.mnuSettingExportBO.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuSettingExportBO.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuSettingExportBO.Name = "mnuSettingExportBO"
        Me.mnuSettingExportBO.Size = New System.Drawing.Size(294, 22)
        Me.mnuSettingExportBO.Text = "Setting Export Excel"
        '
        'mnuExcelExportBO
        '
        Me.mnuExcelExportBO.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuExcelExportBO.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuExcelExportBO.Name = "mnuExcelExportBO"
        Me.mnuExcelExportBO.Size = New System.Drawing.Size(294, 22)
        Me.mnuExcelExportBO.Text = "Export to Excel"
        '
        'mnuBoUpdate
        '
        Me.mnuBoUpdate.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuBoUpdate.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuBoUpdate.Name = "mnuBoUpdate"
        Me.mnuBoUpdate.Size = New System.Drawing.Size(294, 22)
        Me.mnuBoUpdate.Text = "&Update"
        '
        'mnuAdministration
        '
        Me.mnuAdministration.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuAdministration.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUser, Me.mnuUserGroup, Me.mnuGroupAccess, Me.mnuMainMenu, Me.mnuSettingFTP, Me.mnuImportScript, Me.mnuImportCustomDoc, Me.mnuFixQuestionaireAnswer})
        Me.mnuAdministration.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuAdministration.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuAdministration.Name = "mnuAdministration"
        Me.mnuAdministration.Size = New System.Drawing.Size(103, 20)
        Me.mnuAdministration.Text = "&Administration"
        '
        'mnuUser
        '
        Me.mnuUser.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuUser.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuUser.Name = "mnuUser"
        Me.mnuUser.Size = New System.Drawing.Size(204, 22)
        Me.mnuUser.Text = "User"
        '
        'mnuUserGroup
        '
        Me.mnuUserGroup.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuUserGroup.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuUserGroup.Name = "mnuUserGroup"
        Me.mnuUserGroup.Size = New System.Drawing.Size(204, 22)
        Me.mnuUserGroup.Text = "User Group"
        '
        'mnuGroupAccess
        '
        Me.mnuGroupAccess.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuGroupAccess.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuGroupAccess.Name = "mnuGroupAccess"
        Me.mnuGroupAccess.Size = New System.Drawing.Size(204, 22)
        Me.mnuGroupAccess.Text = "Group Access"
        '
        'mnuMainMenu
        '
        Me.mnuMainMenu.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuMainMenu.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuMainMenu.Name = "mnuMainMenu"
        Me.mnuMainMenu.Size = New System.Drawing.Size(204, 22)
        Me.mnuMainMenu.Text = "Main Menu Access"
        '
        'mnuSettingFTP
        '
        Me.mnuSettingFTP.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuSettingFTP.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuSettingFTP.Name = "mnuSettingFTP"
        Me.mnuSettingFTP.Size = New System.Drawing.Size(204, 22)
        Me.mnuSettingFTP.Text = "Setting FTP"
        '
        'mnuImportScript
        '
        Me.mnuImportScript.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuImportScript.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuImportScript.Name = "mnuImportScript"
        Me.mnuImportScript.Size = New System.Drawing.Size(204, 22)
        Me.mnuImportScript.Text = "Import Script"
        '
        'mnuImportCustomDoc
        '
        Me.mnuImportCustomDoc.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuImportCustomDoc.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuImportCustomDoc.Name = "mnuImportCustomDoc"
        Me.mnuImportCustomDoc.Size = New System.Drawing.Size(204, 22)
        Me.mnuImportCustomDoc.Text = "Import Custom Doc"
        Me.mnuImportCustomDoc.Visible = False
        '
        'mnuFixQuestionaireAnswer
        '
        Me.mnuFixQuestionaireAnswer.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuFixQuestionaireAnswer.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuFixQuestionaireAnswer.Name = "mnuFixQuestionaireAnswer"
        Me.mnuFixQuestionaireAnswer.Size = New System.Drawing.Size(204, 22)
        Me.mnuFixQuestionaireAnswer.Text = "Fix Quetionaire Answer"
        Me.mnuFixQuestionaireAnswer.Visible = False
        '
        'btnLogin
        '
        Me.btnLogin.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnLogin.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnLogin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnLogin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnLogin.Location = New System.Drawing.Point(10, 33)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(75, 74)
        Me.btnLogin.TabIndex = 31
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRBadgeEntry
        '
        Me.btnGarvovanFRBadgeEntry.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRBadgeEntry.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRBadgeEntry.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRBadgeEntry.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRBadgeEntry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRBadgeEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRBadgeEntry.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRBadgeEntry.Location = New System.Drawing.Point(104, 5)
        Me.btnGarvovanFRBadgeEntry.Name = "btnGarvovanFRBadgeEntry"
        Me.btnGarvovanFRBadgeEntry.Size = New System.Drawing.Size(120, 34)
        Me.btnGarvovanFRBadgeEntry.TabIndex = 26
        Me.btnGarvovanFRBadgeEntry.Text = "Employee"
        Me.btnGarvovanFRBadgeEntry.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRExportToFamous
        '
        Me.btnGarvovanFRExportToFamous.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRExportToFamous.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRExportToFamous.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRExportToFamous.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRExportToFamous.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRExportToFamous.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRExportToFamous.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRExportToFamous.Location = New System.Drawing.Point(356, 84)
        Me.btnGarvovanFRExportToFamous.Name = "btnGarvovanFRExportToFamous"
        Me.btnGarvovanFRExportToFamous.Size = New System.Drawing.Size(126, 34)
        Me.btnGarvovanFRExportToFamous.TabIndex = 28
        Me.btnGarvovanFRExportToFamous.Text = "Export To Famous"
        Me.btnGarvovanFRExportToFamous.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRFormI9
        '
        Me.btnGarvovanFRFormI9.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRFormI9.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRFormI9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRFormI9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRFormI9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRFormI9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRFormI9.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRFormI9.Location = New System.Drawing.Point(488, 84)
        Me.btnGarvovanFRFormI9.Name = "btnGarvovanFRFormI9"
        Me.btnGarvovanFRFormI9.Size = New System.Drawing.Size(129, 34)
        Me.btnGarvovanFRFormI9.TabIndex = 33
        Me.btnGarvovanFRFormI9.Text = "Form I9"
        Me.btnGarvovanFRFormI9.UseVisualStyleBackColor = True
        Me.btnGarvovanFRFormI9.Visible = False
        '
        'btnGarvovanFRExport
        '
        Me.btnGarvovanFRExport.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRExport.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRExport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRExport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRExport.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRExport.Location = New System.Drawing.Point(5, 85)
        Me.btnGarvovanFRExport.Name = "btnGarvovanFRExport"
        Me.btnGarvovanFRExport.Size = New System.Drawing.Size(93, 34)
        Me.btnGarvovanFRExport.TabIndex = 35
        Me.btnGarvovanFRExport.Text = "Export to DT"
        Me.btnGarvovanFRExport.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRSetting
        '
        Me.btnGarvovanFRSetting.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRSetting.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRSetting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRSetting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRSetting.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRSetting.Location = New System.Drawing.Point(5, 45)
        Me.btnGarvovanFRSetting.Name = "btnGarvovanFRSetting"
        Me.btnGarvovanFRSetting.Size = New System.Drawing.Size(93, 34)
        Me.btnGarvovanFRSetting.TabIndex = 37
        Me.btnGarvovanFRSetting.Text = "&Setting"
        Me.btnGarvovanFRSetting.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRFormW4
        '
        Me.btnGarvovanFRFormW4.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRFormW4.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRFormW4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRFormW4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRFormW4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRFormW4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRFormW4.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRFormW4.Location = New System.Drawing.Point(488, 84)
        Me.btnGarvovanFRFormW4.Name = "btnGarvovanFRFormW4"
        Me.btnGarvovanFRFormW4.Size = New System.Drawing.Size(63, 34)
        Me.btnGarvovanFRFormW4.TabIndex = 39
        Me.btnGarvovanFRFormW4.Text = "Form W4"
        Me.btnGarvovanFRFormW4.UseVisualStyleBackColor = True
        Me.btnGarvovanFRFormW4.Visible = False
        '
        'timerSession
        '
        '
        'btnGarvovanFRExportPDF
        '
        Me.btnGarvovanFRExportPDF.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRExportPDF.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRExportPDF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRExportPDF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRExportPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRExportPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRExportPDF.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRExportPDF.Location = New System.Drawing.Point(104, 85)
        Me.btnGarvovanFRExportPDF.Name = "btnGarvovanFRExportPDF"
        Me.btnGarvovanFRExportPDF.Size = New System.Drawing.Size(120, 34)
        Me.btnGarvovanFRExportPDF.TabIndex = 41
        Me.btnGarvovanFRExportPDF.Text = "Export To PDF"
        Me.btnGarvovanFRExportPDF.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRExportToDatatech
        '
        Me.btnGarvovanFRExportToDatatech.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRExportToDatatech.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRExportToDatatech.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRExportToDatatech.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRExportToDatatech.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRExportToDatatech.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRExportToDatatech.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRExportToDatatech.Location = New System.Drawing.Point(230, 85)
        Me.btnGarvovanFRExportToDatatech.Name = "btnGarvovanFRExportToDatatech"
        Me.btnGarvovanFRExportToDatatech.Size = New System.Drawing.Size(120, 34)
        Me.btnGarvovanFRExportToDatatech.TabIndex = 45
        Me.btnGarvovanFRExportToDatatech.Text = "Delimited Export"
        Me.btnGarvovanFRExportToDatatech.UseVisualStyleBackColor = True
        '
        'pnlGarvovanFR
        '
        Me.pnlGarvovanFR.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlGarvovanFR.Appearance.Options.UseBackColor = True
        Me.pnlGarvovanFR.Controls.Add(Me.btnSendEmployeeDocuments)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFREmployer)
        Me.pnlGarvovanFR.Controls.Add(Me.btnSelectFarm)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRFarm)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRCompanyName)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRCrew)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRPosition)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRTrainer)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRTaskGroup)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRNewHire)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRSettingBadge)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRReportTemplate)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRBadgeEntry)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRExportToDatatech)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRExportToFamous)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRExportPDF)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRFormI9)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRFormW4)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRExport)
        Me.pnlGarvovanFR.Controls.Add(Me.btnGarvovanFRSetting)
        Me.pnlGarvovanFR.Location = New System.Drawing.Point(91, 29)
        Me.pnlGarvovanFR.Name = "pnlGarvovanFR"
        Me.pnlGarvovanFR.Size = New System.Drawing.Size(890, 124)
        Me.pnlGarvovanFR.TabIndex = 47
        '
        'btnSendEmployeeDocuments
        '
        Me.btnSendEmployeeDocuments.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnSendEmployeeDocuments.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnSendEmployeeDocuments.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnSendEmployeeDocuments.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnSendEmployeeDocuments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendEmployeeDocuments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendEmployeeDocuments.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnSendEmployeeDocuments.Location = New System.Drawing.Point(488, 84)
        Me.btnSendEmployeeDocuments.Name = "btnSendEmployeeDocuments"
        Me.btnSendEmployeeDocuments.Size = New System.Drawing.Size(260, 34)
        Me.btnSendEmployeeDocuments.TabIndex = 66
        Me.btnSendEmployeeDocuments.Text = "Send Employee Documents"
        Me.btnSendEmployeeDocuments.UseVisualStyleBackColor = True
        '
        'btnGarvovanFREmployer
        '
        Me.btnGarvovanFREmployer.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFREmployer.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFREmployer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFREmployer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFREmployer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFREmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFREmployer.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFREmployer.Location = New System.Drawing.Point(488, 44)
        Me.btnGarvovanFREmployer.Name = "btnGarvovanFREmployer"
        Me.btnGarvovanFREmployer.Size = New System.Drawing.Size(129, 34)
        Me.btnGarvovanFREmployer.TabIndex = 65
        Me.btnGarvovanFREmployer.Text = "Setup Employer"
        Me.btnGarvovanFREmployer.UseVisualStyleBackColor = True
        '
        'btnSelectFarm
        '
        Me.btnSelectFarm.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnSelectFarm.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnSelectFarm.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnSelectFarm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnSelectFarm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectFarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectFarm.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnSelectFarm.Location = New System.Drawing.Point(754, 5)
        Me.btnSelectFarm.Name = "btnSelectFarm"
        Me.btnSelectFarm.Size = New System.Drawing.Size(129, 34)
        Me.btnSelectFarm.TabIndex = 64
        Me.btnSelectFarm.Text = "Farm / Employer"
        Me.btnSelectFarm.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRFarm
        '
        Me.btnGarvovanFRFarm.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRFarm.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRFarm.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRFarm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRFarm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRFarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRFarm.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRFarm.Location = New System.Drawing.Point(623, 44)
        Me.btnGarvovanFRFarm.Name = "btnGarvovanFRFarm"
        Me.btnGarvovanFRFarm.Size = New System.Drawing.Size(125, 34)
        Me.btnGarvovanFRFarm.TabIndex = 63
        Me.btnGarvovanFRFarm.Text = "Setup Farm"
        Me.btnGarvovanFRFarm.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRCompanyName
        '
        Me.btnGarvovanFRCompanyName.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRCompanyName.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRCompanyName.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRCompanyName.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRCompanyName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRCompanyName.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRCompanyName.Location = New System.Drawing.Point(357, 44)
        Me.btnGarvovanFRCompanyName.Name = "btnGarvovanFRCompanyName"
        Me.btnGarvovanFRCompanyName.Size = New System.Drawing.Size(125, 34)
        Me.btnGarvovanFRCompanyName.TabIndex = 61
        Me.btnGarvovanFRCompanyName.Text = "Company/Location"
        Me.btnGarvovanFRCompanyName.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRCrew
        '
        Me.btnGarvovanFRCrew.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRCrew.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRCrew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRCrew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRCrew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRCrew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRCrew.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRCrew.Location = New System.Drawing.Point(488, 5)
        Me.btnGarvovanFRCrew.Name = "btnGarvovanFRCrew"
        Me.btnGarvovanFRCrew.Size = New System.Drawing.Size(129, 34)
        Me.btnGarvovanFRCrew.TabIndex = 60
        Me.btnGarvovanFRCrew.Text = "Crew"
        Me.btnGarvovanFRCrew.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRPosition
        '
        Me.btnGarvovanFRPosition.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRPosition.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRPosition.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRPosition.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRPosition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRPosition.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRPosition.Location = New System.Drawing.Point(623, 5)
        Me.btnGarvovanFRPosition.Name = "btnGarvovanFRPosition"
        Me.btnGarvovanFRPosition.Size = New System.Drawing.Size(125, 34)
        Me.btnGarvovanFRPosition.TabIndex = 59
        Me.btnGarvovanFRPosition.Text = "Job"
        Me.btnGarvovanFRPosition.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRTrainer
        '
        Me.btnGarvovanFRTrainer.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRTrainer.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRTrainer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRTrainer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRTrainer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRTrainer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRTrainer.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRTrainer.Location = New System.Drawing.Point(356, 4)
        Me.btnGarvovanFRTrainer.Name = "btnGarvovanFRTrainer"
        Me.btnGarvovanFRTrainer.Size = New System.Drawing.Size(126, 34)
        Me.btnGarvovanFRTrainer.TabIndex = 57
        Me.btnGarvovanFRTrainer.Text = "Trainer"
        Me.btnGarvovanFRTrainer.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRTaskGroup
        '
        Me.btnGarvovanFRTaskGroup.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRTaskGroup.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRTaskGroup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRTaskGroup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRTaskGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRTaskGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRTaskGroup.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRTaskGroup.Location = New System.Drawing.Point(230, 5)
        Me.btnGarvovanFRTaskGroup.Name = "btnGarvovanFRTaskGroup"
        Me.btnGarvovanFRTaskGroup.Size = New System.Drawing.Size(120, 34)
        Me.btnGarvovanFRTaskGroup.TabIndex = 56
        Me.btnGarvovanFRTaskGroup.Text = "Task Group"
        Me.btnGarvovanFRTaskGroup.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRNewHire
        '
        Me.btnGarvovanFRNewHire.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRNewHire.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRNewHire.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRNewHire.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRNewHire.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRNewHire.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRNewHire.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRNewHire.Location = New System.Drawing.Point(5, 5)
        Me.btnGarvovanFRNewHire.Name = "btnGarvovanFRNewHire"
        Me.btnGarvovanFRNewHire.Size = New System.Drawing.Size(93, 34)
        Me.btnGarvovanFRNewHire.TabIndex = 55
        Me.btnGarvovanFRNewHire.Text = "Badge Entry"
        Me.btnGarvovanFRNewHire.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRSettingBadge
        '
        Me.btnGarvovanFRSettingBadge.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRSettingBadge.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRSettingBadge.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRSettingBadge.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRSettingBadge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRSettingBadge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRSettingBadge.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRSettingBadge.Location = New System.Drawing.Point(104, 45)
        Me.btnGarvovanFRSettingBadge.Name = "btnGarvovanFRSettingBadge"
        Me.btnGarvovanFRSettingBadge.Size = New System.Drawing.Size(120, 34)
        Me.btnGarvovanFRSettingBadge.TabIndex = 54
        Me.btnGarvovanFRSettingBadge.Text = "&Setting Badge"
        Me.btnGarvovanFRSettingBadge.UseVisualStyleBackColor = True
        '
        'btnGarvovanFRReportTemplate
        '
        Me.btnGarvovanFRReportTemplate.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRReportTemplate.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnGarvovanFRReportTemplate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRReportTemplate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnGarvovanFRReportTemplate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarvovanFRReportTemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGarvovanFRReportTemplate.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnGarvovanFRReportTemplate.Location = New System.Drawing.Point(230, 45)
        Me.btnGarvovanFRReportTemplate.Name = "btnGarvovanFRReportTemplate"
        Me.btnGarvovanFRReportTemplate.Size = New System.Drawing.Size(120, 34)
        Me.btnGarvovanFRReportTemplate.TabIndex = 53
        Me.btnGarvovanFRReportTemplate.Text = "Report Template"
        Me.btnGarvovanFRReportTemplate.UseVisualStyleBackColor = True
        '
        'btnBoExportToDataTrack
        '
        Me.btnBoExportToDataTrack.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoExportToDataTrack.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoExportToDataTrack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnBoExportToDataTrack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnBoExportToDataTrack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBoExportToDataTrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBoExportToDataTrack.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnBoExportToDataTrack.Location = New System.Drawing.Point(203, 45)
        Me.btnBoExportToDataTrack.Name = "btnBoExportToDataTrack"
        Me.btnBoExportToDataTrack.Size = New System.Drawing.Size(246, 34)
        Me.btnBoExportToDataTrack.TabIndex = 53
        Me.btnBoExportToDataTrack.Text = "Export To DT"
        Me.btnBoExportToDataTrack.UseVisualStyleBackColor = True
        '
        'btnBoReportTemplate
        '
        Me.btnBoReportTemplate.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoReportTemplate.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoReportTemplate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnBoReportTemplate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnBoReportTemplate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBoReportTemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBoReportTemplate.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnBoReportTemplate.Location = New System.Drawing.Point(203, 5)
        Me.btnBoReportTemplate.Name = "btnBoReportTemplate"
        Me.btnBoReportTemplate.Size = New System.Drawing.Size(120, 34)
        Me.btnBoReportTemplate.TabIndex = 52
        Me.btnBoReportTemplate.Text = "Report Template"
        Me.btnBoReportTemplate.UseVisualStyleBackColor = True
        '
        'btnBoExportToBadgeOnline
        '
        Me.btnBoExportToBadgeOnline.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoExportToBadgeOnline.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoExportToBadgeOnline.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnBoExportToBadgeOnline.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnBoExportToBadgeOnline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBoExportToBadgeOnline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBoExportToBadgeOnline.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnBoExportToBadgeOnline.Location = New System.Drawing.Point(5, 45)
        Me.btnBoExportToBadgeOnline.Name = "btnBoExportToBadgeOnline"
        Me.btnBoExportToBadgeOnline.Size = New System.Drawing.Size(192, 34)
        Me.btnBoExportToBadgeOnline.TabIndex = 51
        Me.btnBoExportToBadgeOnline.Text = "Export To Badge Online"
        Me.btnBoExportToBadgeOnline.UseVisualStyleBackColor = True
        '
        'btnBoSetting
        '
        Me.btnBoSetting.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoSetting.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoSetting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnBoSetting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnBoSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBoSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBoSetting.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnBoSetting.Location = New System.Drawing.Point(104, 5)
        Me.btnBoSetting.Name = "btnBoSetting"
        Me.btnBoSetting.Size = New System.Drawing.Size(93, 34)
        Me.btnBoSetting.TabIndex = 50
        Me.btnBoSetting.Text = "&Setting"
        Me.btnBoSetting.UseVisualStyleBackColor = True
        '
        'btnBoChangePassword
        '
        Me.btnBoChangePassword.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoChangePassword.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoChangePassword.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnBoChangePassword.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnBoChangePassword.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBoChangePassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBoChangePassword.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnBoChangePassword.Location = New System.Drawing.Point(329, 5)
        Me.btnBoChangePassword.Name = "btnBoChangePassword"
        Me.btnBoChangePassword.Size = New System.Drawing.Size(120, 34)
        Me.btnBoChangePassword.TabIndex = 49
        Me.btnBoChangePassword.Text = "Change Password"
        Me.btnBoChangePassword.UseVisualStyleBackColor = True
        '
        'btnBoBadgeEntry
        '
        Me.btnBoBadgeEntry.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoBadgeEntry.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBoBadgeEntry.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.btnBoBadgeEntry.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnBoBadgeEntry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBoBadgeEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBoBadgeEntry.ForeColor = System.Drawing.Color.YellowGreen
        Me.btnBoBadgeEntry.Location = New System.Drawing.Point(5, 5)
        Me.btnBoBadgeEntry.Name = "btnBoBadgeEntry"
        Me.btnBoBadgeEntry.Size = New System.Drawing.Size(93, 34)
        Me.btnBoBadgeEntry.TabIndex = 48
        Me.btnBoBadgeEntry.Text = "Badge Entry"
        Me.btnBoBadgeEntry.UseVisualStyleBackColor = True
        '
        'pnlBadgeOffline
        '
        Me.pnlBadgeOffline.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlBadgeOffline.Appearance.Options.UseBackColor = True
        Me.pnlBadgeOffline.Controls.Add(Me.btnBoChangePassword)
        Me.pnlBadgeOffline.Controls.Add(Me.btnBoExportToDataTrack)
        Me.pnlBadgeOffline.Controls.Add(Me.btnBoBadgeEntry)
        Me.pnlBadgeOffline.Controls.Add(Me.btnBoReportTemplate)
        Me.pnlBadgeOffline.Controls.Add(Me.btnBoSetting)
        Me.pnlBadgeOffline.Controls.Add(Me.btnBoExportToBadgeOnline)
        Me.pnlBadgeOffline.Location = New System.Drawing.Point(91, 199)
        Me.pnlBadgeOffline.Name = "pnlBadgeOffline"
        Me.pnlBadgeOffline.Size = New System.Drawing.Size(454, 84)
        Me.pnlBadgeOffline.TabIndex = 54
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 645)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(1016, 22)
        Me.ProgressBar1.TabIndex = 56
        Me.ProgressBar1.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlsVersion})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 574)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.StatusStrip1.TabIndex = 58
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tlsVersion
        '
        Me.tlsVersion.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.tlsVersion.Name = "tlsVersion"
        Me.tlsVersion.Size = New System.Drawing.Size(182, 19)
        Me.tlsVersion.Text = "GARVOVAN Field Registration 2.2"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.DarkOliveGreen
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Green
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.YellowGreen
        Me.Button1.Location = New System.Drawing.Point(630, 244)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(164, 34)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "Import Excel Custom"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'mnuIssuingAuthority
        '
        Me.mnuIssuingAuthority.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.mnuIssuingAuthority.ForeColor = System.Drawing.Color.YellowGreen
        Me.mnuIssuingAuthority.Name = "mnuIssuingAuthority"
        Me.mnuIssuingAuthority.Size = New System.Drawing.Size(296, 22)
        Me.mnuIssuingAuthority.Text = "&Issuing Authority"
        '
        'frmMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 598)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.pnlBadgeOffline)
        Me.Controls.Add(Me.pnlGarvovanFR)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IxveNex - GARVOVAN Field Registration"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.pnlGarvovanFR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGarvovanFR.ResumeLayout(False)
        CType(Me.pnlBadgeOffline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBadgeOffline.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
