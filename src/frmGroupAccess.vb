' Edits the view, insert, update, delete and print rights that a user group holds on each form of
' a module. AddComboBox fills the group and module combos. Three grid builders (the refresh,
' Select All and Deselect All) each fetch the module's form list, add five Boolean flag columns
' and record the module in the grid's Tag. Save checks that Tag against the module combo, deletes
' the group's stored rights for that module, and inserts one row per grid row. Opening the form
' and saving each add an audit trail entry.
Imports GARVOVAN.ComponentLib
Imports System.Windows.Forms
Imports System.Data.SqlClient
Public Class frmGroupAccess
    Dim objUserGroup As New MsUserGroup.UserGroup
    Dim objUserModule As New MsUserModule.UserModule
    ''' <summary>
    ''' Shared by the grid builders and Save: it supplies the form list, each form's stored rights,
    ''' and the delete and insert of a group's rights.
    ''' </summary>
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddComboBox()
        p_RefreshDataGrid()
        p_DGridCustomize()
        ' Logged only after the combos and grid are built, so an exception while loading leaves no
        ' view entry.
        InsertToAuditTrail("View", "Group Access", "", "", "", "")
    End Sub
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
        ' A fresh data object per entry keeps no value from the previous entry; sub-form, field
        ' and description are always written empty.
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData
        objAuditTrailData.dtmDate = Now
        ' The user ID is read from the main menu form's shared member at the moment of the call.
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
    Private Sub AddComboBox()
        cmbUserGroup.DataSource = objUserGroup.GetDataTableForComboConfiguration()
        cmbUserGroup.DisplayMember = "GroupAccess"
        cmbUserGroup.ValueMember = "GroupAccess"
        ' Binding picks the first entry, and Mono keeps it picked under a text that matches no
        ' entry, so the pick is cleared before the placeholder is shown.
        cmbUserGroup.SelectedIndex = -1
        cmbUserGroup.Text = "-Select-"

        cmbUserModule.DataSource = objUserModule.GetDataTableForComboConfiguration()
        cmbUserModule.DisplayMember = "strModuleName"
        ' The module's ID, not its display name, is what the grid builders and Save pass to the
        ' group access calls.
        cmbUserModule.ValueMember = "strModuleID"
        cmbUserModule.SelectedIndex = -1
        cmbUserModule.Text = "-Select-"
    End Sub
    Private Sub p_RefreshDataGrid()
        Dim dtb As New DataTable()
        ' During form load both combos were just cleared, so this first pass runs with no module
        ' or group picked.
        dtb = objGroupAccess.GetDataTable(CStr(cmbUserModule.SelectedValue))
        dtb.Columns.Add(New DataColumn("bolView", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolInsert", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolUpdate", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolDelete", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolPrint", GetType(Boolean)))

        ' Stored rights are fetched per form for the currently picked group. A module with 20
        ' forms therefore costs 20 lookups on top of the list query.
        For Each drData As DataRow In dtb.Rows
            Dim strFormName As String = drData.Item("FormName").ToString

            Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
            objGroupAccessData = objGroupAccess.getDatByID(Convert.ToString(cmbUserGroup.SelectedValue), strFormName, CStr(cmbUserModule.SelectedValue))

            ' Any value not equal to True shows as an unticked box, so every flag cell ends up
            ' holding a Boolean.
            If objGroupAccessData.strView = True Then
                drData.Item("bolView") = True
            Else
                drData.Item("bolView") = False
            End If

            If objGroupAccessData.strInsert = True Then
                drData.Item("bolInsert") = True
            Else
                drData.Item("bolInsert") = False
            End If

            If objGroupAccessData.strUpdate = True Then
                drData.Item("bolUpdate") = True
            Else
                drData.Item("bolUpdate") = False
            End If

            If objGroupAccessData.strDelete = True Then
                drData.Item("bolDelete") = True
            Else
                drData.Item("bolDelete") = False
            End If

            If objGroupAccessData.strPrint = True Then
                drData.Item("bolPrint") = True
            Else
                drData.Item("bolPrint") = False
            End If
        Next

        dtgHeader.DataSource = dtb
        ' Recording the module here lets Save notice that the combo was changed after the grid was
        ' built.
        dtgHeader.Tag = CStr(cmbUserModule.SelectedValue)
    End Sub
    Private Sub p_DGridCustomize()
        ' The flag names used here must match the columns the builders add and the names Save
        ' reads, or the columns would not line up.
        Dim arrStyle As ArrayList = dtgHeader.DataGridColumnStyles
        arrStyle.Add(dtgHeader.DataGridColumnStyle("FormName", "Form Name", 120, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.StringType, Nothing, Nothing, "", Nothing))
        arrStyle.Add(dtgHeader.DataGridColumnStyle("FormAction", "Action", 250, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.StringType, Nothing, Nothing, "", Nothing))
        arrStyle.Add(dtgHeader.DataGridColumnStyle("bolView", "View", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.BooleanType, Nothing, Nothing, "", Nothing))
        arrStyle.Add(dtgHeader.DataGridColumnStyle("bolInsert", "Insert", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.BooleanType, Nothing, Nothing, "", Nothing))
        arrStyle.Add(dtgHeader.DataGridColumnStyle("bolUpdate", "Update", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.BooleanType, Nothing, Nothing, "", Nothing))
        arrStyle.Add(dtgHeader.DataGridColumnStyle("bolDelete", "Delete", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.BooleanType, Nothing, Nothing, "", Nothing))
        arrStyle.Add(dtgHeader.DataGridColumnStyle("bolPrint", "Print", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.BooleanType, Nothing, Nothing, "", Nothing))
        dtgHeader.ApplyColumnStyleSetting(arrStyle)
    End Sub
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim frm As frmExceptionHandlerMsgBox = New frmExceptionHandlerMsgBox(objEx)
        frm.ShowDialog()
        ' ShowDialog does not dispose the form when it closes, so it is disposed explicitly here.
        frm.Dispose()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim strgroupaccess As String = String.Empty
        strgroupaccess = Convert.ToString(cmbUserGroup.SelectedValue)
        ' Save returns silently, without the message Load Data shows, when the group is empty or
        ' still the placeholder.
        If strgroupaccess = "" Or strgroupaccess = "-Select-" Then
            Return
        End If
        Dim strModuleID As String = String.Empty
        strModuleID = Convert.ToString(cmbUserModule.SelectedValue)
        If strModuleID = "" Or strModuleID = "-Select-" Then
            Return
        End If
        ' Only the rights of the module whose forms the grid shows are replaced.
        If Convert.ToString(dtgHeader.Tag) <> strModuleID Then Return

        ' The delete runs before the loop, so the rows inserted below form the group's full set
        ' for this module rather than adding to what was stored.
        objGroupAccess.Delete(strgroupaccess, strModuleID)

        ' The rows come from the table bound to the grid, so they carry the ticks as edited on
        ' screen.
        Dim dtb As DataTable = CType(dtgHeader.DataSource, DataTable)

        For Each dr As DataRow In dtb.Rows
            Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
            objGroupAccessData.GroupAccess = strgroupaccess
            objGroupAccessData.strModuleID = strModuleID
            objGroupAccessData.FormID = CType(dr.Item("FormName"), String)
            ' The direct casts rely on the builders having filled every flag cell with True or
            ' False.
            objGroupAccessData.strView = CType(dr.Item("bolView"), Boolean)
            objGroupAccessData.strInsert = CType(dr.Item("bolInsert"), Boolean)
            objGroupAccessData.strUpdate = CType(dr.Item("bolUpdate"), Boolean)
            objGroupAccessData.strDelete = CType(dr.Item("bolDelete"), Boolean)
            objGroupAccessData.strPrint = CType(dr.Item("bolPrint"), Boolean)
            objGroupAccess.Insert(objGroupAccessData)
        Next
        Notification.ShowMessage("Data has been saved successfully")
        ' The entry records only that an update happened. It does not say which group, module or
        ' rights changed.
        InsertToAuditTrail("Update", "Group Access", "", "", "", "")

    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim dtb As New DataTable()
        ' Select All ignores stored rights and ticks every flag on the module's forms. Nothing is
        ' written to storage until Save.
        dtb = objGroupAccess.GetDataTable(CStr(cmbUserModule.SelectedValue))
        dtb.Columns.Add(New DataColumn("bolView", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolInsert", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolUpdate", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolDelete", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolPrint", GetType(Boolean)))

        For Each dr As DataRow In dtb.Rows
            dr.Item("bolView") = True
            dr.Item("bolInsert") = True
            dr.Item("bolUpdate") = True
            dr.Item("bolDelete") = True
            dr.Item("bolPrint") = True
        Next
        dtgHeader.DataSource = dtb
        ' Setting the Tag here lets Save accept this table just as it accepts one from the
        ' refresh.
        dtgHeader.Tag = CStr(cmbUserModule.SelectedValue)
    End Sub

    Private Sub btnDeselectAll_Click(sender As Object, e As EventArgs) Handles btnDeselectAll.Click
        Dim dtb As New DataTable()
        ' Deselect All rebuilds the same form list with every flag cleared. Saving it replaces the
        ' group's rights with all-false rows.
        dtb = objGroupAccess.GetDataTable(CStr(cmbUserModule.SelectedValue))
        dtb.Columns.Add(New DataColumn("bolView", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolInsert", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolUpdate", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolDelete", GetType(Boolean)))
        dtb.Columns.Add(New DataColumn("bolPrint", GetType(Boolean)))

        For Each dr As DataRow In dtb.Rows
            dr.Item("bolView") = False
            dr.Item("bolInsert") = False
            dr.Item("bolUpdate") = False
            dr.Item("bolDelete") = False
            dr.Item("bolPrint") = False
        Next
        dtgHeader.DataSource = dtb
        dtgHeader.Tag = CStr(cmbUserModule.SelectedValue)
    End Sub

    Private Sub btnLoadData_Click(sender As Object, e As EventArgs) Handles btnLoadData.Click
        ' These checks test the combos' Text, which starts as the placeholder set in AddComboBox,
        ' rather than their selected values.
        If cmbUserModule.Text = String.Empty Or cmbUserModule.Text = "-Select-" Then
            Notification.ShowMessage("User module can't be empty")
            Return
        End If
        If cmbUserGroup.Text = String.Empty Or cmbUserGroup.Text = "-Select-" Then
            Notification.ShowMessage("User group can't be empty")
            Return
        End If
        ' The grid is rebuilt from stored rights, so any unsaved ticks are discarded.
        p_RefreshDataGrid()
    End Sub
End Class
