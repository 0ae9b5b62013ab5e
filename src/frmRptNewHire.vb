' On load, shows a local RDLC report in a fill-docked viewer built from dtReport and rptParam,
' which the caller must assign before showing the form.
Imports Microsoft.Reporting.WinForms
Public Class frmRptNewHire
    Public dtReport As DataTable
    Public rptParam As ReportParameter()

    Private Sub frmRptDailyReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        Me.ReportViewer1.ProcessingMode = ProcessingMode.Local
        Me.ReportViewer1.LocalReport.ReportPath = "Rpt_NewHire.rdlc"

        ' The source name must match the dataset name in the report definition, and clearing first
        ' leaves this table as the only bound source.
        Dim typeDs As New ReportDataSource("dsReport_dtDailyNewHire", dtReport)
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(typeDs)

        Me.ReportViewer1.LocalReport.SetParameters(rptParam)
        Me.ReportViewer1.Dock = DockStyle.Fill
        Me.Controls.Add(ReportViewer1)
        Me.ReportViewer1.RefreshReport()

        Me.Refresh()
        Me.ReportViewer1.RefreshReport()
    End Sub

End Class
