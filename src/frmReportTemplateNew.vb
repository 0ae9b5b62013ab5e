' Lets the user pick which report template the company uses and preview the template data. Load
' reads the saved company information first, then fills the lookup from the template data and
' preselects the stored ReportID, then logs a view entry. Apply saves the chosen ID through the
' company information object and writes an audit entry only when it differs from the saved one.
' The show button builds a report from the same template data and opens it in a preview dialog.
Imports GARVOVAN.ComponentLib.Notification
Public Class frmReportTemplateNew
    Const strFormName As String = "ReportTemplate"
    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData
    Dim objReportTemplate As New MsReportTemplate.ReportTemplate
    Dim m_objCompanyInformation As New MsCompanyInformation.CompanyInformation
    Dim m_objCompanyInformationData As New MsCompanyInformation.CompanyInformationData

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmReportTemplate_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles MyBase.Load
        Try
            ' This must run before initLookupReportTemplate, which reads ReportID to preselect a
            ' row; otherwise the lookup would start from the empty object created at field
            ' declaration.
            m_objCompanyInformationData = m_objCompanyInformation.getData()
            initLookupReportTemplate()
            InsertToAuditTrail("View", "Setup Report Template", "", "", "", "")
        Catch ex As Exception
            ' Any failure during load shows the full exception text, and the form still opens.
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub InsertToAuditTrail( _
        ByVal strAction As String, _
        ByVal strForm As String, _
        ByVal strField As String, _
        ByVal strOldValue As String, _
        ByVal strNewValue As String, _
        ByVal strKey As String _
    )
        ' Each entry gets a fresh data object, so no values from an earlier entry carry over.
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData
        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = ""
        objAuditTrailData.strField = strField
        objAuditTrailData.strID = strKey
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = ""
        objAuditTrail.Insert(objAuditTrailData)
    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        MessageBox.Show(objEx.ToString)
    End Sub

    Private Sub btnApply_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles btnApply.Click
        Try
            ' EditValue holds the strID of the chosen row, because ValueMember is set to strID.
            Dim newID As String = CStr(lookupReportTemplate.EditValue)
            ' An audit entry is written only when the choice changes, but the ID is saved either
            ' way. ReportID holds the last saved value; it is refreshed after each save.
            If m_objCompanyInformationData.ReportID <> newID Then
                ' The new ID is logged both as the new value and as the record key.
                InsertToAuditTrail("Update", "Setup Report Template", "Report ID", m_objCompanyInformationData.ReportID, newID, newID)
            End If
            m_objCompanyInformation.UpdateReportID(newID)
            ' Keeping the local copy in step means a second Apply with the same choice writes no
            ' second audit entry.
            m_objCompanyInformationData.ReportID = newID
            ShowMessage("Data has been saved successfully")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub initLookupReportTemplate()
        lookupReportTemplate.Properties.DataSource = objReportTemplate.getData
        lookupReportTemplate.Properties.DisplayMember = "strDescription"
        lookupReportTemplate.Properties.ValueMember = "strID"
        ' Columns are added on each call, and the shown code calls this method only from Load.
        lookupReportTemplate.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("strName", "Name", 120))
        lookupReportTemplate.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("strDescription", "Description", 200))
        ' This preselects the row whose strID matches the stored ReportID.
        lookupReportTemplate.EditValue = m_objCompanyInformationData.ReportID
    End Sub

    Private Sub btnShowTemplate_Click(sender As System.Object, e As System.EventArgs) Handles btnShowTemplate.Click
        showTemplateReport()
    End Sub

    Private Sub showTemplateReport()
        Dim data As DataTable = objReportTemplate.getData
        Dim xr As New xrTemplateReport
        xr.DataSource = data
        ' The report binds to the member dtTemplateReport of the data source.
        xr.DataMember = "dtTemplateReport"
        xr.ShowPrintMarginsWarning = False
        ' The pages are built here, before the preview is shown.
        xr.CreateDocument()

        ' The preview dialog is modal, so the print tool is disposed only after it closes, and
        ' then the report is disposed.
        Using printTool As New DevExpress.XtraReports.UI.ReportPrintTool(xr)
            printTool.ShowRibbonPreviewDialog()
        End Using
        xr.Dispose()
    End Sub

End Class
