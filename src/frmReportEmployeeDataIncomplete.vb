' Lists employees whose first name, last name, address or social security number is blank, and
' previews the result as a printable report. Load closes the form unless the user may view it,
' presets the date range and logs a view entry. Print logs a print entry, rebuilds dtReport and
' fills it from employee data in the chosen date range. It then binds dtReport to the report and
' opens a ribbon preview. AddColumnReport must run before FillReport, because FillReport adds
' values by column position.
Imports BadgeEntry.MsGroupAccess
Imports DevExpress.XtraReports.UI
Imports BadgeEntry.MsAuditTrailHistory

Public Class frmReportEmployeeDataIncomplete
    Private objEmployee As New MsEmployees.Employees
    Private dtData As DataTable
    Private dtReport As DataTable
    Private objGroupAccess As New GroupAccess
    Private objGroupAccessData As New GroupAccessData
    ''' <summary>
    ''' Key for this form's permission lookup in CheckAuthorize.
    ''' </summary>
    Private Const strFormName As String = "ReportEmployeeIncompleteData"
    Private objAuditTrail As New AuditTrailHistory
    Private objAuditTrailData As New AuditTrailHistoryData

    Private Sub frmReportEmployeeDataIncomplete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            GARVOVAN.ComponentLib.Notification.ShowMessage("You do not have authorize to access this form!")
            ' The close is queued with BeginInvoke so it runs after Load returns, and Return skips
            ' the date setup and the view audit entry.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Return
        End If
        ' Start date defaults far back and end date to today, so the first print covers nearly all
        ' records.
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
        InsertToAuditTrail("View", "Report Employee Data Incomplete", "", "", "", "")
    End Sub

    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
        ' Each call builds a fresh record stamped with the current time and the logged-in user ID
        ' before inserting it.
        objAuditTrailData = New AuditTrailHistoryData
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
        objAuditTrail.Insert(objAuditTrailData)
    End Sub

    Private Function CheckAuthorize() As Boolean
        ' Profile ID "1" passes without a group check; any other user needs view rights for
        ' strFormName in their group and module.
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If
        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID(), strFormName, frmMainMenu.GetUserModuleID())
        If objGroupAccessData.strView = False Then
            Return False
        End If
        Return True
    End Function

    Private Sub AddColumnReport()
        ' The column order must match the positional values given to Rows.Add in FillReport.
        dtReport.Columns.Add(New DataColumn("ID", System.Type.GetType("System.String")))
        dtReport.Columns.Add(New DataColumn("EmployeeNo", System.Type.GetType("System.String")))
        dtReport.Columns.Add(New DataColumn("BadgeNo", System.Type.GetType("System.String")))
        dtReport.Columns.Add(New DataColumn("FullName", System.Type.GetType("System.String")))
        dtReport.Columns.Add(New DataColumn("CompanyName", System.Type.GetType("System.String")))
        dtReport.Columns.Add(New DataColumn("FieldName", System.Type.GetType("System.String")))
    End Sub

    Private Sub FillReport()
        dtData = objEmployee.GetDataTableForReportNotCompleted(dtmStartDate.Value, dtmEndDate.Value)
        Dim iRow As Integer = dtData.Rows.Count
        If iRow > 0 Then
            Me.ProgressBar1.Visible = True
            Me.ProgressBar1.Maximum = iRow
            Me.ProgressBar1.Value = 0
            Dim strEmployeeNo As String = String.Empty
            Dim strBadgeNo As String = String.Empty
            Dim strCompanyName As String = String.Empty
            Dim strFullName As String = String.Empty

            ' An employee adds one report row for each blank field among the four checked, so one
            ' person can add up to four rows. For example, a blank Address and SocialSecurityNo
            ' add two rows that differ only in FieldName. An employee with none of these blank
            ' adds nothing.
            For Each objRow As DataRow In dtData.Rows
                strEmployeeNo = objRow("EmployeeNo")
                strBadgeNo = objRow("BadgeNo")
                strCompanyName = objRow("CompanyName")
                ' Builds "First Middle, Last"; a blank middle name leaves two spaces before the
                ' comma.
                strFullName = objRow("FirstName") & " " & objRow("MiddleName") & ", " & objRow("LastName")

                If objRow("FirstName") = String.Empty Then
                    dtReport.Rows.Add(objRow("ID").ToString, strEmployeeNo, strBadgeNo, strFullName, strCompanyName, "Badge Entry - First Name")
                End If
                If objRow("LastName") = String.Empty Then
                    dtReport.Rows.Add(objRow("ID").ToString, strEmployeeNo, strBadgeNo, strFullName, strCompanyName, "Badge Entry - Last Name")
                End If
                If objRow("Address") = String.Empty Then
                    dtReport.Rows.Add(objRow("ID").ToString, strEmployeeNo, strBadgeNo, strFullName, strCompanyName, "Badge Entry - Address")
                End If
                If objRow("SocialSecurityNo") = String.Empty Then
                    dtReport.Rows.Add(objRow("ID").ToString, strEmployeeNo, strBadgeNo, strFullName, strCompanyName, "Badge Entry - Social Security #")
                End If

                ' Maximum equals the row count, so the bar is full after the last row.
                Me.ProgressBar1.Increment(1)
            Next
        Else
            ' With no matching rows, dtReport keeps its columns but has no rows, and the preview
            ' still opens.
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Shows the exception in a modal dialog and disposes it once closed.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As System.Exception)
        Dim objfrmMsgboxEx As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        objfrmMsgboxEx.ShowDialog()
        objfrmMsgboxEx.Dispose()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            InsertToAuditTrail("Print", "Report Employee Data Incomplete", "", "", "", "")

            ' New tables on each click keep rows from earlier prints from piling up.
            dtData = New DataTable
            dtReport = New DataTable
            AddColumnReport()
            Me.ProgressBar1.Visible = True
            FillReport()

            ' Passed to the report's prmDate parameter as a date label in MM/dd/yyyy form.
            Dim strRangeDate = "Created Date : " & dtmStartDate.Value.ToString("MM/dd/yyyy") & " to " & dtmEndDate.Value.ToString("MM/dd/yyyy")
            Using report As New xrEmployeeIncompleteData()
            report.DataSource = dtReport
            report.DataMember = "dtEmployeeDataIncomplete"
            report.Parameters("prmDate").Value = strRangeDate

            report.ShowPrintMarginsWarning = False
            ' CreateDocument builds the pages before the preview tool opens them.
            report.CreateDocument()
            Using printtool As New ReportPrintTool(report)
                printtool.ShowRibbonPreviewDialog()
            End Using
            End Using
            ' Runs after the preview dialog closes.
            Me.ProgressBar1.Visible = False
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
End Class
