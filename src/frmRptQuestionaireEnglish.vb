''' <summary>
''' Renders a caller-supplied DataTable through the local FormQuestionaireEnglish.rdlc report in a
''' form-filling viewer; dtReport must be set before showing the form, because Load binds it to the
''' first data source.
''' </summary>
Public Class frmRptQuestionaireEnglish

    Public dtReport As DataTable
    Private Sub frmRptDailyReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()


        ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = "FormQuestionaireEnglish.rdlc"
        ReportViewer1.LocalReport.DataSources(0).Value = dtReport

        ReportViewer1.Dock = DockStyle.Fill
        Me.Controls.Add(ReportViewer1)


        ReportViewer1.RefreshReport()

        Me.Refresh()
        ReportViewer1.RefreshReport()
    End Sub

End Class
