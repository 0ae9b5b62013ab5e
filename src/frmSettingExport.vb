' A settings form that shows the SettingExport rows in a grid, lets the user edit each column's
' order and visibility, and writes the whole grid back to the database. Load checks authorization
' first and closes the form if it fails. Otherwise Load binds the grid to a view of the table,
' styles its columns and logs a View audit entry. Saving logs an Update entry, and edits to the
' visible column are forced to "0" or "1".
Imports System.Data.SqlClient
Imports GARVOVAN.ComponentLib

Public Class frmSettingExport

    Dim objSettingExport As New MsSettingExport.SettingExport
    Dim objSettingExportData As New MsSettingExport.SettingExportData
    ''' <summary>
    ''' Access rows are looked up under this key, not under the class name, so group access must be
    ''' granted under this value.
    ''' </summary>
    Const strFormName As String = "DelimitedExport"
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData

    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

#Region "Form Methods"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If CheckAuthorize() = False Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' Close is queued with BeginInvoke so it runs after the Load handler returns, not from
            ' inside it.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        Call p_RefreshDataGrid()
        Call p_CustomizeDataGrid()
        Call InsertToAuditTrail("View", "Setting Export to Excel", "", "", "", "")

    End Sub
#End Region

#Region "Audit"
    ''' <summary>
    ''' Writes one audit row stamped with the current time and user, with strKey stored as strID.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, _
                              ByVal strNewValue As String, ByVal strKey As String)
        ' A new data object is made on each call, so no values carry over from the previous audit
        ' entry.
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
        objAuditTrail.Insert(objAuditTrailData)
    End Sub
#End Region

#Region "Form Function"

    Private Function CheckAuthorize() As Boolean

        ' Profile "1" skips the group lookup and is always allowed.
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        If Not objGroupAccessData.strView Then
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub p_RefreshDataGrid()
        ' refresh datagrid when page load
        Dim dtTable As DataTable = objSettingExport.GetDataTable
        Dim dvTable As New DataView
        dvTable = dtTable.DefaultView
        ' AllowNew and AllowDelete are off, so the grid cannot add or remove rows through this
        ' view and Save writes back the same rows that were loaded.
        dvTable.AllowNew = False
        dvTable.AllowDelete = False
        dtgDetail.DataSource = dvTable
    End Sub

    Private Sub p_CustomizeDataGrid()
        ' customize datagrid
        Dim dtgTableStyle As New EnhancedDataGridTableStyle
        dtgTableStyle.AddColumnStyle("intID", "ID", 80, , True)
        dtgTableStyle.AddColumnStyle("strDesc", "Column Name", 250, , True)
        dtgTableStyle.AddColumnStyle("intOrder", "Order #", 80, , False)
        dtgTableStyle.AddColumnStyle("visible", "Visible", 80, , False)

        dtgDetail.AddTableStyle(dtgTableStyle)
    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objfrmException As New frmExceptionHandlerMsgBox(objEx)
        objfrmException.ShowDialog()
        objfrmException.Dispose()
    End Sub

#End Region


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' The whole table is emptied first, then refilled from the grid. If the grid is empty, the
        ' table ends up empty. Both run in one transaction, so a failure keeps the saved rows.
        Using objConn As New SqlConnection(Setting.strConnection)
        Dim strSQL As String
        Dim objDataAdapter As SqlDataAdapter
        Dim objCmdBuilder As SqlCommandBuilder
        Dim objDataSet As DataSet
        Dim objDataTable As DataTable

        strSQL = "SELECT * FROM SettingExport"

        objConn.Open()
        Dim objTransaction As SqlTransaction = objConn.BeginTransaction()
        ' The delete runs before Fill inside the same transaction, so Fill reads no rows. It
        ' serves only to give the dataset the table schema that NewRow needs.
        Call New SqlCommand("DELETE FROM SettingExport", objConn, objTransaction).ExecuteNonQuery()
        objDataAdapter = New SqlDataAdapter(strSQL, objConn)
        ' SqlClient rejects a command on a connection with a pending transaction unless the
        ' command is enlisted in that transaction.
        objDataAdapter.SelectCommand.Transaction = objTransaction
        objCmdBuilder = New SqlCommandBuilder(objDataAdapter)

        objDataSet = New DataSet
        objDataAdapter.Fill(objDataSet, "SettingExport")
        objDataSet.Clear()

        ' Reads the table behind the grid's view, so every row and any unsaved edit is included.
        objDataTable = DirectCast(dtgDetail.DataSource, DataView).Table

        For Each objDataRow As DataRow In objDataTable.Rows
            Dim objNewDataRow As DataRow
            objNewDataRow = objDataSet.Tables("SettingExport").NewRow
            ' CInt throws on a blank or non-numeric cell, for example an empty Order #. The Using
            ' block is then left before Commit, so nothing is committed.
            objNewDataRow.Item("intID") = CInt(objDataRow.Item("intID"))
            objNewDataRow.Item("strDesc") = objDataRow.Item("strDesc").ToString
            objNewDataRow.Item("intOrder") = CInt(objDataRow.Item("intOrder"))
            objNewDataRow.Item("visible") = CInt(objDataRow.Item("visible"))

            objDataSet.Tables("SettingExport").Rows.Add(objNewDataRow)
        Next
        ' Each row was added as new, so Update sends one INSERT per grid row.
        objDataAdapter.Update(objDataSet, "SettingExport")
        objTransaction.Commit()
        End Using

        ' These run only after Commit has succeeded.
        Notification.ShowMessage("Data has been saved successfully")
        Call InsertToAuditTrail("Update", "Setting Export to Excel", "", "", "", "")

    End Sub

    Private Sub dtgDetail_DataColumnChanging(ByVal sender As System.Data.DataTable, ByVal e As System.Data.DataColumnChangeEventArgs) Handles dtgDetail.DataColumnChanging

        Try
            ' For example, "1" is kept, "2" becomes "0", and a value that cannot be compared
            ' throws and is also set to "0".
            If e.Column.ColumnName.Equals("visible") Then
                Try
                    If e.ProposedValue <> "0" And e.ProposedValue <> "1" Then
                        e.ProposedValue = "0"
                    End If
                Catch ex As Exception
                    e.ProposedValue = "0"
                End Try
            End If

            ' Runs on every column-changing event for any column. Save inserts all rows whatever
            ' their row state, so it does not rely on rows being marked Modified.
            sender.AcceptChanges()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try

    End Sub
End Class
