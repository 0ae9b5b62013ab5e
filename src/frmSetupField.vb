' Shows the SetupField table in an editable grid and writes the grid back on save. On load the
' grid is bound to a view of the table, styled with three columns, and a View entry is logged. On
' save the table is emptied and every grid row not marked deleted is inserted again, then an
' Update entry is logged. Each audit entry carries the current user and time.
Imports System.Data.SqlClient

Public Class frmSetupField

    Private objSetupField As New MsSetupField.SetupField
    Private objSetupFieldData As New MsSetupField.SetupFieldData

    Private objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Private objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    Private Sub SetupField_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        p_RefreshDataGrid()
        p_CustomizeDataGrid()

        InsertToAuditTrail("View", "Setup Field", "", "", "", "")
    End Sub

    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, _
                                  ByVal strField As String, ByVal strOldValue As String, _
                                  ByVal strNewValue As String, ByVal strKey As String)

        ' A fresh data object per call keeps values from an earlier entry out of this one.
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

    Private Sub p_RefreshDataGrid()
        Dim dtb As DataTable
        Dim dtv As New DataView
        dtb = objSetupField.GetDataTable()
        dtv = dtb.DefaultView
        ' These let the user add and remove rows in the grid; save reads the same underlying table
        ' back through this view.
        dtv.AllowNew = True
        dtv.AllowDelete = True
        dtgDetail.DataSource = dtv

    End Sub

    Private Sub p_CustomizeDataGrid()
        Dim objTableStyle As New GARVOVAN.ComponentLib.EnhancedDataGridTableStyle

        ' Columns are mapped by field name to a header and pixel width; these are the three fields
        ' save copies.
        objTableStyle.AddColumnStyle("strID", "ID", 100, "", False, GARVOVAN.ComponentLib.EnhancedDataGridTableStyle.enumType.EnumeratedColumnType)
        objTableStyle.AddColumnStyle("strDescription", "Description", 200, "", False, GARVOVAN.ComponentLib.EnhancedDataGridTableStyle.enumType.EnumeratedColumnType)
        objTableStyle.AddColumnStyle("strValue", "Value", 200, "", False, GARVOVAN.ComponentLib.EnhancedDataGridTableStyle.enumType.EnumeratedColumnType)

        dtgDetail.AddTableStyle(objTableStyle)

    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim frmHandler As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        frmHandler.ShowDialog()
        frmHandler.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        ' Stored entries are removed first, so the grid's rows become the whole SetupField table.
        ' Both run in one transaction, so a failure keeps the stored entries.

        Dim strSQL As String
        Dim cBuilder As SqlCommandBuilder
        Using Conn As New SqlConnection(Setting.strConnection)
        Dim SDA As SqlDataAdapter
        Dim ds As DataSet
        Dim dtb As DataTable

        strSQL = "SELECT * FROM SetupField"
        Conn.Open()
        Dim tran As SqlTransaction = Conn.BeginTransaction()
        Call New SqlCommand("DELETE FROM SetupField", Conn, tran).ExecuteNonQuery()

        SDA = New SqlDataAdapter(strSQL, Conn)
        SDA.SelectCommand.Transaction = tran
        cBuilder = New SqlCommandBuilder(SDA)

        ds = New DataSet()
        ' Fill supplies the schema so NewRow has the SetupField columns; Clear then empties the
        ' table, so each copied row is Added and Update sends only inserts.
        SDA.Fill(ds, "SetupField")
        ds.Clear()

        dtb = CType(dtgDetail.DataSource, DataView).Table()

        For Each rowRow As DataRow In dtb.Rows
            ' A deleted row's fields can't be read from its current version, and those entries
            ' must not be saved again.
            If rowRow.RowState = DataRowState.Deleted Then Continue For
            Dim row As DataRow = ds.Tables("SetupField").NewRow()

            ' ToString turns a null cell into an empty string, so a row with no Value is stored
            ' with Value ''.
            row("strID") = rowRow.Item("strID").ToString
            row("strDescription") = rowRow.Item("strDescription").ToString
            row("strValue") = rowRow.Item("strValue").ToString
            ds.Tables("SetupField").Rows.Add(row)
        Next

        SDA.Update(ds, "SetupField")
        tran.Commit()
        End Using

        ' Reached only when no exception left the Using block, so the message and log follow a
        ' committed save.
        GARVOVAN.ComponentLib.Notification.ShowMessage("Data has been saved successfully")
        InsertToAuditTrail("Update", "Setup Field", "", "", "", "")

    End Sub

End Class
