' Restricts this report form to permitted users, then lets them print new-hire employee data for a
' chosen date range as a DevExpress report. On load, CheckAuthorize decides access. If access is
' allowed, both dates default to today and a "View" audit record is written. If not, the form
' closes. On print, a "Print" audit record is written first, then the employee query result and
' two header parameters are bound to the report and shown in a ribbon preview.
Imports System.Windows.Forms
Imports GARVOVAN.ComponentLib
Imports GARVOVAN.ConfigurationManager
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsDTR
Imports BadgeEntry.MsDepartment
Imports BadgeEntry.MsPosition
Imports BadgeEntry.MsConfiguration
Imports BadgeEntry.FuncSetup
Imports BadgeEntry.MsGroupAccess
Imports BadgeEntry.MsAuditTrailHistory

Public Class frmReportNewHire

    Dim objEmployee As New MsEmployees.Employees
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    Const strFormName As String = "ReportNewHire"
    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    Private Sub frmReportNewHire_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If CheckAuthorize() = False Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' Close is queued with BeginInvoke so it runs after the Load handler returns rather
            ' than inside it.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        Else

            dtmStartDate.Text = Today.Date
            dtmEndDate.Text = Today.Date

            Call InsertToAuditTrail("View", "Report New Hire", "", "", "", "")

        End If

    End Sub
    Private Sub InsertToAuditTrail(strAction As String, strForm As String, strField As String, strOldValue As String, strNewValue As String, strKey As String)

        ' A fresh record object is created for each insert so that no values from an earlier audit
        ' entry are carried over.
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData

        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = ""
        objAuditTrailData.strField = ""
        objAuditTrailData.strID = strKey
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = ""

        Call objAuditTrail.Insert(objAuditTrailData)

    End Sub
    Private Function CheckAuthorize() As Boolean

        ' Profile "1" skips the group lookup and is always authorized.
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        Else

            objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)

            ' Only the view flag decides access here.
            If objGroupAccessData.strView = False Then
                Return False
            End If

        End If

        Return True

    End Function
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Dim dtDailyNewHire As DataTable
        Dim strNewHire As String
        Dim xrRep As xrNewHire
        Dim strDateRange As String
        Dim strNewHirePrint As String
        Dim strNewHireParam As String

        Try

            strNewHirePrint = ""
            strNewHire = ""

            ' The checkbox is mapped two ways: "1"/"0" is the filter passed to the query, and
            ' "Yes"/"No" is the text shown in the report header.
            If chkNewHire.Checked = True Then
                strNewHirePrint = "1"
                strNewHire = "Yes"
            Else
                strNewHirePrint = "0"
                strNewHire = "No"
            End If

            Call InsertToAuditTrail("Print", "Report NewHire", "", "", "", "")

            ' This produces header text shaped like "Created Date : MM/dd/yyyy to MM/dd/yyyy".
            strDateRange = "Created Date : " & dtmStartDate.Value.ToString("MM/dd/yyyy") & " to " & dtmEndDate.Value.ToString("MM/dd/yyyy")
            strNewHireParam = "New Hire : " & strNewHire

            dtDailyNewHire = objEmployee.GetReportNewHire(dtmStartDate.Value, dtmEndDate.Value, strNewHirePrint)

            xrRep = New xrNewHire
            xrRep.DataSource = dtDailyNewHire
            xrRep.DataMember = "dtDailyNewHire"
            xrRep.Parameters("prmDate").Value = strDateRange
            xrRep.Parameters("prmNewHire").Value = strNewHireParam
            xrRep.ShowPrintMarginsWarning = False
            ' The pages are built before the preview opens so the dialog has a finished document
            ' to show.
            xrRep.CreateDocument()

            ' Using disposes the print tool once the modal preview dialog is closed.
            Using tool As New DevExpress.XtraReports.UI.ReportPrintTool(xrRep)

                tool.ShowRibbonPreviewDialog()

            End Using

        Catch ex As Exception
            ' Errors from the query, report binding or preview are shown in the exception dialog
            ' instead of propagating out of the click handler.
            p_ShowEx(ex)
        End Try

    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        Using obj As New frmExceptionHandlerMsgBox(objEx)
            obj.ShowDialog()
        End Using
    End Sub

End Class
