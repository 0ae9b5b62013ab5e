Imports GARVOVAN.ComponentLib
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Chooses the created-date range of the daily report and shows it in frmRptDailyReport
''' (Rpt_Daily.rdlc, parameter prmDate).
''' </summary>
Public Class frmReportDaily

    Private objEmployee As New MsEmployees.Employees
    ''' <summary>
    ''' Names this form for the authorization check in Load.
    ''' </summary>
    Private Const strFormName As String = "ReportDaily"

    Private Sub frmReportDaily_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not frmMasterData.CheckAuthorize(strFormName) Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' Close is queued with BeginInvoke so it runs after Load has returned instead of
            ' during it.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        ' Both pickers start on today, so the default report covers one day.
        dtmStartDate.Value = Today
        dtmEndDate.Value = Today
        frmMasterData.InsertToAuditTrail("View", "Report Daily", "", "", "", "")
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Try
            frmMasterData.InsertToAuditTrail("Print", "Report Daily", "", "", "", "")
            ' Both ends are formatted MM/dd/yyyy for the caption passed to the report as prmDate.
            Dim strDateRange As String = "Created Date : " & dtmStartDate.Value.ToString("MM/dd/yyyy") & " to " & dtmEndDate.Value.ToString("MM/dd/yyyy")

            Dim frm As New frmRptDailyReport
            ' The data for the chosen range is queried here, before the viewer form is shown.
            frm.dtReport = objEmployee.GetReportDaily(dtmStartDate.Value, dtmEndDate.Value)
            frm.rptParam = New ReportParameter() {New ReportParameter("prmDate", strDateRange)}
            frm.Show()
        Catch ex As Exception
            ' Any failure, including the audit insert, is shown in a dialog instead of being
            ' rethrown.
            frmMasterData.p_ShowEx(ex)
        End Try
    End Sub
End Class
