''' <summary>
''' Shows the daily report from Rpt_Daily.rdlc in a local ReportViewer. The caller must set dtReport
''' and rptParam before the form loads.
''' </summary>
Public Class frmRptDailyReport

    Public dtReport As DataTable
    Public rptParam() As Microsoft.Reporting.WinForms.ReportParameter

    Private Sub frmRptDailyReport_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles MyBase.Load
        Me.Refresh()
        With ReportViewer1
            .ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            .LocalReport.ReportPath = "Rpt_Daily.rdlc"
            ' This sets the value of the viewer's first existing data source, so one must already
            ' be defined.
            .LocalReport.DataSources(0).Value = dtReport
            .LocalReport.SetParameters(rptParam)
            .Dock = DockStyle.Fill
            Me.Controls.Add(ReportViewer1)
            .RefreshReport()
            Me.Refresh()
            .RefreshReport()
        End With

    End Sub
End Class
