' Displays a caller-supplied DataTable through the locally processed FormW4.rdlc report in a
' viewer that fills the form. dtReport must be assigned before the form is shown, because Load
' binds it to the viewer's first data source.
Imports BadgeEntry.MsFormW4
Imports Microsoft.Reporting.WinForms

Public Class frmRptPrintFormW4

    Public dtReport As DataTable
    Dim objFormW4 As New MsFormW4.FormW4
    Private Sub frmPrintFormW4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = "FormW4.rdlc"
        ReportViewer1.LocalReport.DataSources(0).Value = dtReport
        ReportViewer1.Dock = DockStyle.Fill
        Me.Controls.Add(ReportViewer1)

        ReportViewer1.RefreshReport()

        Me.Refresh()
        ReportViewer1.RefreshReport()
    End Sub

End Class
