' Displays a caller-supplied DataTable through a locally processed RDLC report in a viewer that
' fills the form, switched to print layout after the first refresh. The caller sets dtReport, and
' optionally strReportName, before showing the form, because Load binds them.
Imports BadgeEntry.MsFormI9
Imports Microsoft.Reporting.WinForms

Public Class frmRptPrintFormI9

    Public dtReport As DataTable
    ''' <summary>
    ''' This relative path is resolved against the working directory; assign another name before
    ''' Load to use a different layout.
    ''' </summary>
    Public strReportName As String = "NewFormI9.rdlc"
    Dim objFormI9 As New MsFormI9.FormI9
    Private Sub frmPrintFormI9_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = strReportName
        ReportViewer1.LocalReport.DataSources(0).Value = dtReport
        ReportViewer1.Dock = DockStyle.Fill
        Me.Controls.Add(ReportViewer1)
        ReportViewer1.RefreshReport()

        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

        ReportViewer1.RefreshReport()
        Me.Refresh()
    End Sub

End Class
