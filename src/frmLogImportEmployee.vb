''' <summary>
''' Form that shows employee-import error log entries in a grid. Loading fills the grid with the
''' unfiltered list, applies the column layout and records a View audit entry. Another form can open
''' it through ActivateFormFromEmployee, which filters by one import ID. Search filters by import
''' ID, badge number and a date range. Clear resets those filters and reloads the unfiltered list.
''' CheckAuthorize grants profile "1" outright and otherwise checks the user group's view right for
''' this form.
''' </summary>
Public Class frmLogImportEmployee
    Dim objLogImportEmployee As New MsLogImportEmployee.LogImportEmployee

    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Key passed to the group-access lookup in CheckAuthorize.
    ''' </summary>
    Const strFormName As String = "LogImportEmployee"
    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        p_RefreshDataGrid(String.Empty)
        p_DGridCustomize()
        InsertToAuditTrail("View", "Error Log Import Employee", "", "", "", "")
    End Sub

    ''' <summary>
    ''' Builds a new data object on each call, so no values carry over from an earlier entry. The
    ''' entry is stamped with Now and the main menu's user ID.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData
        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = My.Forms.frmMainMenu.m_strUserID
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
        ' Profile "1" returns True without any group-access lookup.
        If My.Forms.frmMainMenu.GetProfileID = "1" Then Return True

        objGroupAccessData = objGroupAccess.getDatByID(My.Forms.frmMainMenu.GetUserGroupID, strFormName, My.Forms.frmMainMenu.GetUserModuleID)
        ' Only the view right is checked. Any other rights on the record do not affect the result.
        If objGroupAccessData.strView = False Then Return False

        Return True
    End Function

    Public Sub ActivateFormFromEmployee(ByVal strID As String)
        Me.Show()
        Me.Focus()

        txtSearchImportID.Text = strID.Trim

        ' Resets the range to today, so a later Search covers only today unless the user changes
        ' it. The refresh below ignores these dates.
        dtmStartDate.Value = Today.Date
        dtmEndDate.Value = Today.Date

        p_RefreshDataGrid(strID)
    End Sub

    ''' <summary>
    ''' Filters by import ID only. Load and Clear pass an empty string to get the unfiltered list.
    ''' </summary>
    Private Sub p_RefreshDataGrid(ByVal strID As String)
        Dim dtbHeader As New DataTable

        ' Data Table for Grid Transaction
        dtbHeader = objLogImportEmployee.GetDataTable(strID)

        ' Assign Data Table to Grid
        Me.dtgHeader.DataSource = dtbHeader
    End Sub

    Private Sub p_DGridCustomize()
        ' Style field names must match the column names of the returned tables for the columns to
        ' bind.
        Dim arrColHeader As ArrayList = Me.dtgHeader.DataGridColumnStyles
        With arrColHeader
            .Add(Me.dtgHeader.DataGridColumnStyle("ImportID", "Import ID", 80, "", True, HorizontalAlignment.Left))
            .Add(Me.dtgHeader.DataGridColumnStyle("BadgeNo", "Badge# - Employee#", 200, "", True, HorizontalAlignment.Left))
            .Add(Me.dtgHeader.DataGridColumnStyle("ErrorMessage", "Error Message", 250, "", True, HorizontalAlignment.Left))
            .Add(Me.dtgHeader.DataGridColumnStyle("dtmDate", "Date", 100, "", True, HorizontalAlignment.Left))
        End With
        dtgHeader.ApplyColumnStyleSetting(arrColHeader)
    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objFormException As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        objFormException.ShowDialog()
        ' Disposed once the modal dialog closes.
        objFormException.Dispose()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim dtbHeader As New DataTable

        ' Both dates are stripped of their time part before the query.
        dtbHeader = objLogImportEmployee.GetDataTableSearch(txtSearchImportID.Text.Trim, txtSearchBadgeNo.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date)
        Me.dtgHeader.DataSource = dtbHeader
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtSearchBadgeNo.Text = String.Empty
        txtSearchImportID.Text = String.Empty

        ' Unlike ActivateFormFromEmployee, which sets Value, this sets the pickers through Text as
        ' a culture-formatted date string.
        dtmStartDate.Text = CStr(Today.Date)
        dtmEndDate.Text = CStr(Today.Date)

        p_RefreshDataGrid(String.Empty)
    End Sub

End Class
