Partial Class frmMainMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuAdsFrSettingBadge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdsFrReportTemplate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoTransaction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoBadgeEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoUtility As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoExportToBadgeOnline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoExportToBadgeOnline2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoExportToDatatrack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoExportToDatatrack2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoReportTemplate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportScript As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExportToDTWithLargeData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExportToBadgeOnlineWithLargeData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportFromExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoImportFromExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoDownloadListOfEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDownloadListOfEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDownloadEmployeePictures As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoDownloadEmployeePicture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportCustomDoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFixQuestionaireAnswer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tlsVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuSettingExportBO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExcelExportBO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettingExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExcelExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfiguration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAdsFRNewHire As System.Windows.Forms.Button
    Friend WithEvents btnAdsFRTrainer As System.Windows.Forms.Button
    Friend WithEvents btnAdsFRTaskGroup As System.Windows.Forms.Button
    Friend WithEvents btnAdsFRPosition As System.Windows.Forms.Button
    Friend WithEvents btnAdsFRCrew As System.Windows.Forms.Button
    Friend WithEvents btnAdsFRCompanyName As System.Windows.Forms.Button
    Friend WithEvents mnuRptNewHire As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnAdsFRFarm As System.Windows.Forms.Button
    Friend WithEvents btnSelectFarm As System.Windows.Forms.Button
    Friend WithEvents btnAdsFREmployer As System.Windows.Forms.Button
End Class
