' On load, shows a local RDLC report in a fill-docked viewer built from dtReport, which the caller
' must set first; no report parameters are passed.
Imports Microsoft.Reporting.WinForms
Public Class frmRptPrintBadge
    Public dtReport As DataTable

    Private Sub frmPrintBadge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        Me.ReportViewer1.ProcessingMode = ProcessingMode.Local
        Me.ReportViewer1.LocalReport.ReportPath = "RptBadge.rdlc"
        ' Reuses the first existing data source slot, so one must already be defined.
        Me.ReportViewer1.LocalReport.DataSources.Item(0).Value = dtReport
        Me.ReportViewer1.Dock = DockStyle.Fill
        Me.Controls.Add(ReportViewer1)
        Me.ReportViewer1.RefreshReport()

        Me.Refresh()
        Me.ReportViewer1.RefreshReport()
    End Sub

End Class
