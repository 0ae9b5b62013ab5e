' On load, shows a local RDLC report in a fill-docked viewer built from dtReport and rptParam,
' which the caller must assign before showing the form.
Imports Microsoft.Reporting.WinForms
Public Class frmRptEmployeeIncompleteData
    Public dtReport As DataTable
    Public rptParam As ReportParameter()

    Private Sub frmRptEmployeeIncompleteData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        Me.ReportViewer1.ProcessingMode = ProcessingMode.Local
        Me.ReportViewer1.LocalReport.ReportPath = "Rpt_EmployeeIncompleteData.rdlc"
        ' Overwrites the value of the first existing data source instead of adding one, so a
        ' source must already exist at index zero.
        Me.ReportViewer1.LocalReport.DataSources.Item(0).Value = dtReport
        Me.ReportViewer1.LocalReport.SetParameters(rptParam)
        Me.ReportViewer1.Dock = DockStyle.Fill
        Me.Controls.Add(ReportViewer1)
        Me.ReportViewer1.RefreshReport()

        Me.Refresh()
        Me.ReportViewer1.RefreshReport()
    End Sub

End Class
