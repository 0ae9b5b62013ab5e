' Lets a user choose a module and edit a grid of menu permission flags for it, then write those
' flags back to the store. Loading the form fills the module combo, binds and styles three grids,
' one for each module ID "1", "2" and "3", and hides them. Load Data queries the chosen module and
' shows only that module's grid. Select All and Deselect All reload the module's rows and set the
' flags in memory. Save deletes the module's stored rows and re-inserts every row from the visible
' grid's table, and both views and saves are logged through InsertToAuditTrail.
Imports GARVOVAN.ComponentLib
Public Class frmMainMenuAccess
    Dim objUserGroup As New MsUserGroup.UserGroup
    Dim objUserModule As New MsUserModule.UserModule
    Dim objMainMenuAccess As New MsMainMenuAccess.MainMenuAccess
    Dim objMainMenuAccessData As New MsMainMenuAccess.MainMenuAccessData
    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    ''' <summary>
    ''' Replaced with a new instance on each InsertToAuditTrail call, so no values carry over from
    ''' one audit entry to the next.
    ''' </summary>
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddComboBox()

        Dim dtTemp As New DataTable
        ' The empty module ID gives all three grids one shared table before p_DGridCustomize adds
        ' column styles. The grids then stay hidden until Load Data picks a module and
        ' p_RefreshDataGrid binds that module's own table.
        dtTemp = objMainMenuAccess.GetDataTable("")
        dtgHeader1.DataSource = dtTemp
        dtgHeader2.DataSource = dtTemp
        dtgHeader3.DataSource = dtTemp

        p_DGridCustomize()
        dtgHeader1.Visible = False
        dtgHeader2.Visible = False
        dtgHeader3.Visible = False

        ' A "View" entry is written on each load of the form, with no key or values.
        InsertToAuditTrail("View", "Main Menu Access", "", "", "", "")
    End Sub

    ''' <summary>
    ''' Builds a fresh record stamped with the current time and the user ID held by frmMainMenu,
    ''' then inserts it. The subform, field and description are written as empty strings whatever
    ''' strField holds, so only action, form, key and the old and new values come from the caller.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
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
    Private Sub AddComboBox()
        ' Module IDs come from ValueMember, and the rest of the form relies on them;
        ' p_RefreshDataGrid, Save, Select All and Deselect All all branch on the trimmed
        ' SelectedValue being "1", "2" or "3".
        cmbUserModule.DataSource = objUserModule.GetDataTableForComboConfiguration()
        cmbUserModule.DisplayMember = "strModuleName"
        cmbUserModule.ValueMember = "strModuleID"
        ' The "-Select-" text is a placeholder that btnLoadData rejects, so nothing is queried
        ' until a module is chosen. Binding picks the first module, and Mono keeps it picked under
        ' a text that matches no module, so the pick is cleared first.
        cmbUserModule.SelectedIndex = -1
        cmbUserModule.Text = "-Select-"
    End Sub

    Private Sub RefreshModule()
        p_RefreshDataGrid()
    End Sub

    Private Sub p_RefreshDataGrid()
        ' All three grids are hidden first, so at most one is visible afterwards. btnSave relies
        ' on this when it checks that the visible grid matches the selected module.
        dtgHeader1.Visible = False
        dtgHeader2.Visible = False
        dtgHeader3.Visible = False
        Dim dtTemp As New DataTable
        ' ToString needs a selected module. RefreshModule is reached from btnLoadData, which
        ' checks the combo text before calling it.
        Dim strTempCase As String = cmbUserModule.SelectedValue.ToString().Trim()
        dtTemp = objMainMenuAccess.GetDataTable(cmbUserModule.SelectedValue)
        ' Only IDs 1, 2 and 3 have a grid. Any other ID, for example "4", is still queried, but
        ' all three grids stay hidden and Save will refuse it.
        If strTempCase = "1" Then
            dtgHeader1.DataSource = dtTemp
            dtgHeader1.Visible = True
        ElseIf strTempCase = "2" Then
            dtgHeader2.DataSource = dtTemp
            dtgHeader2.Visible = True
        ElseIf strTempCase = "3" Then
            dtgHeader3.DataSource = dtTemp
            dtgHeader3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sets which flags each module's grid shows as check boxes, all 100 wide and left-aligned.
    ''' Grid 1 gets all 18 flags, grid 2 gets nine, and grid 3 gets five, with the first four shared
    ''' by every grid.
    ''' </summary>
    Private Sub p_DGridCustomize()
        Dim objColumnArrayList11 As ArrayList = dtgHeader1.DataGridColumnStyles
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolBadgeEntry", "Badge Entry", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolSetting", "Setting", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolExportToDT", "Export to DT", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolExportToBadgeOnline", "Export to Badge Online", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolFormI9", "Form I9", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolFormW4", "Form W4", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolDelimitedExport", "Delimited Export", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolExportToFamousSoftware", "Export to Famous", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolExportToPDF", "Export to PDF", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolReportTemplate", "Report Template", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolSettingBadge", "Setting Badge", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolNewHire", "New Hire", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolCrew", "Crew", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolTaskGroup", "Task Group", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolTrainer", "Trainer", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolPosition", "Position", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolAuditTrail", "Audit Trail", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList11.Add(dtgHeader1.DataGridColumnStyle("bolCompanyName", "Company Name", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        dtgHeader1.ApplyColumnStyleSetting(objColumnArrayList11)

        Dim objColumnArrayList2 As ArrayList = dtgHeader2.DataGridColumnStyles
        objColumnArrayList2.Add(dtgHeader2.DataGridColumnStyle("bolBadgeEntry", "Badge Entry", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList2.Add(dtgHeader2.DataGridColumnStyle("bolSetting", "Setting", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList2.Add(dtgHeader2.DataGridColumnStyle("bolExportToDT", "Export to DT", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList2.Add(dtgHeader2.DataGridColumnStyle("bolExportToBadgeOnline", "Export to Badge Online", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList2.Add(dtgHeader2.DataGridColumnStyle("bolFormI9", "Form I9", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList2.Add(dtgHeader2.DataGridColumnStyle("bolFormW4", "Form W4", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList2.Add(dtgHeader2.DataGridColumnStyle("bolDelimitedExport", "Delimited Export", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList2.Add(dtgHeader2.DataGridColumnStyle("bolExportToFamousSoftware", "Export to Famous", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList2.Add(dtgHeader2.DataGridColumnStyle("bolExportToPDF", "Export to PDF", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        dtgHeader2.ApplyColumnStyleSetting(objColumnArrayList2)

        Dim objColumnArrayList3 As ArrayList = dtgHeader3.DataGridColumnStyles
        objColumnArrayList3.Add(dtgHeader3.DataGridColumnStyle("bolBadgeEntry", "Badge Entry", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList3.Add(dtgHeader3.DataGridColumnStyle("bolSetting", "Setting", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList3.Add(dtgHeader3.DataGridColumnStyle("bolExportToDT", "Export to DT", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList3.Add(dtgHeader3.DataGridColumnStyle("bolExportToBadgeOnline", "Export to Badge Online", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        objColumnArrayList3.Add(dtgHeader3.DataGridColumnStyle("bolReportTemplate", "Report Template", 100, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridCheckBox))
        dtgHeader3.ApplyColumnStyleSetting(objColumnArrayList3)
    End Sub

    ''' <summary>
    ''' Shows the exception in a modal dialog and disposes it once the dialog closes.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objfrmExceptionHandlerMsgBox As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        objfrmExceptionHandlerMsgBox.ShowDialog()
        objfrmExceptionHandlerMsgBox.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim strTempCase As String = String.Empty
        ' Convert.ToString turns a null SelectedValue into "", so an empty selection lands in the
        ' first branch instead of throwing.
        strTempCase = Convert.ToString(cmbUserModule.SelectedValue).Trim()
        ' With no module chosen, the click does nothing, without any message.
        If strTempCase = "" Or strTempCase = "-Select-" Then
        ElseIf Not ((strTempCase = "1" And dtgHeader1.Visible) Or (strTempCase = "2" And dtgHeader2.Visible) Or (strTempCase = "3" And dtgHeader3.Visible)) Then

        Else
            ' Delete runs before the loop, so the save replaces the module's stored rows with
            ' exactly the rows in the grid. If an Insert throws partway through, the old rows are
            ' already gone and only the rows before it have been written.
            objMainMenuAccess.Delete(strTempCase)
            Dim dtTemp As New System.Data.DataTable
            If strTempCase = "1" Then
                ' The grid's DataSource is taken back as a DataTable, and it holds the user's
                ' check box edits.
                dtTemp = dtgHeader1.DataSource
            ElseIf strTempCase = "2" Then
                dtTemp = dtgHeader2.DataSource
            ElseIf strTempCase = "3" Then
                dtTemp = dtgHeader3.DataSource
            End If
            ' Each row is read for all 18 flags, even those its grid has no column for, so the
            ' table must carry every column. For example, a row of module "3" has no Crew column
            ' in its grid, and its bolCrew is written back with whatever value was loaded.
            For Each drTemp As DataRow In dtTemp.Rows
                Dim objDataMainMenuAccessData1 As New MsMainMenuAccess.MainMenuAccessData
                objDataMainMenuAccessData1.strModuleID = strTempCase
                objDataMainMenuAccessData1.bolBadgeEntry = drTemp("bolBadgeEntry")
                objDataMainMenuAccessData1.bolFormI9 = drTemp("bolFormI9")
                objDataMainMenuAccessData1.bolFormW4 = drTemp("bolFormW4")
                objDataMainMenuAccessData1.bolSetting = drTemp("bolSetting")
                objDataMainMenuAccessData1.bolDelimitedExport = drTemp("bolDelimitedExport")
                objDataMainMenuAccessData1.bolSettingBadge = drTemp("bolSettingBadge")
                objDataMainMenuAccessData1.bolExportToDT = drTemp("bolExportToDT")


                objDataMainMenuAccessData1.bolExportToFamousSoftware = drTemp("bolExportToFamousSoftware")
                objDataMainMenuAccessData1.bolExportToPDF = drTemp("bolExportToPDF")
                objDataMainMenuAccessData1.bolExportToBadgeOnline = drTemp("bolExportToBadgeOnline")
                objDataMainMenuAccessData1.bolReportTemplate = drTemp("bolReportTemplate")


                objDataMainMenuAccessData1.bolNewHire = drTemp("bolNewHire")
                objDataMainMenuAccessData1.bolCrew = drTemp("bolCrew")
                objDataMainMenuAccessData1.bolTaskGroup = drTemp("bolTaskGroup")
                objDataMainMenuAccessData1.bolTrainer = drTemp("bolTrainer")
                objDataMainMenuAccessData1.bolPosition = drTemp("bolPosition")
                objDataMainMenuAccessData1.bolAuditTrail = drTemp("bolAuditTrail")
                objDataMainMenuAccessData1.bolCompanyName = drTemp("bolCompanyName")
                objMainMenuAccess.Insert(objDataMainMenuAccessData1)
            Next
            ' The message and the "Update" audit entry come only after every row has been
            ' inserted.
            Notification.ShowMessage("Data has been saved successfully")
            InsertToAuditTrail("Update", "Main Menu Access", "", "", "", "")
        End If
    End Sub

    Private Sub btnSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectAll.Click
        Dim dtTemp As New DataTable
        Dim strTempCase As String = String.Empty
        ' A null selection becomes "" here. The table is then fetched with an empty ID and bound
        ' to no grid.
        strTempCase = Convert.ToString(cmbUserModule.SelectedValue).Trim()
        ' The rows are reloaded from the store instead of taken from the grid, so unsaved check
        ' box edits are replaced by stored values before the flags are set.
        dtTemp = objMainMenuAccess.GetDataTable(strTempCase)
        For Each drTemp As DataRow In dtTemp.Rows
            ' Sets 17 flags to True. bolCompanyName keeps its loaded value.
            drTemp("bolBadgeEntry") = True
            drTemp("bolFormI9") = True
            drTemp("bolFormW4") = True
            drTemp("bolSetting") = True
            drTemp("bolDelimitedExport") = True
            drTemp("bolSettingBadge") = True
            drTemp("bolExportToDT") = True

            drTemp("bolExportToFamousSoftware") = True
            drTemp("bolExportToPDF") = True
            drTemp("bolExportToBadgeOnline") = True
            drTemp("bolReportTemplate") = True

            drTemp("bolNewHire") = True
            drTemp("bolCrew") = True
            drTemp("bolTaskGroup") = True
            drTemp("bolTrainer") = True
            drTemp("bolPosition") = True
            drTemp("bolAuditTrail") = True

        Next
        ' Only binds the table. Visibility is left as it was, and nothing is stored until Save. If
        ' the grid is still hidden because Load Data was not used, Save will also refuse this
        ' module.
        If strTempCase = "1" Then
            dtgHeader1.DataSource = dtTemp
        ElseIf strTempCase = "2" Then
            dtgHeader2.DataSource = dtTemp
        ElseIf strTempCase = "3" Then
            dtgHeader3.DataSource = dtTemp
        End If
    End Sub

    Private Sub btnDeselectAll_Click(sender As System.Object, e As System.EventArgs) Handles btnDeselectAll.Click
        Dim dtTemp As New DataTable
        Dim strTempCase As String = String.Empty
        strTempCase = Convert.ToString(cmbUserModule.SelectedValue).Trim()
        ' As in Select All, this reloads the stored rows and drops unsaved edits before clearing
        ' the flags.
        dtTemp = objMainMenuAccess.GetDataTable(strTempCase)
        For Each drTemp As DataRow In dtTemp.Rows
            ' Clears the same 17 flags that Select All sets, and bolCompanyName again keeps its
            ' loaded value.
            drTemp("bolBadgeEntry") = False
            drTemp("bolFormI9") = False
            drTemp("bolFormW4") = False
            drTemp("bolSetting") = False
            drTemp("bolDelimitedExport") = False
            drTemp("bolSettingBadge") = False
            drTemp("bolExportToDT") = False

            drTemp("bolExportToFamousSoftware") = False
            drTemp("bolExportToPDF") = False
            drTemp("bolExportToBadgeOnline") = False
            drTemp("bolReportTemplate") = False

            drTemp("bolNewHire") = False
            drTemp("bolCrew") = False
            drTemp("bolTaskGroup") = False
            drTemp("bolTrainer") = False
            drTemp("bolPosition") = False
            drTemp("bolAuditTrail") = False
        Next
        ' Binds the cleared table to the selected module's grid without changing its visibility.
        ' The stored flags stay as they were until Save deletes and re-inserts the module's rows.
        If strTempCase = "1" Then
            dtgHeader1.DataSource = dtTemp
        ElseIf strTempCase = "2" Then
            dtgHeader2.DataSource = dtTemp
        ElseIf strTempCase = "3" Then
            dtgHeader3.DataSource = dtTemp
        End If
    End Sub

    Private Sub btnLoadData_Click(sender As System.Object, e As System.EventArgs) Handles btnLoadData.Click
        ' This check reads the combo's Text, not its SelectedValue, so the placeholder set in
        ' AddComboBox is refused here before p_RefreshDataGrid calls ToString on the selection.
        If cmbUserModule.Text = String.Empty Or cmbUserModule.Text = "-Select-" Then
            Notification.ShowMessage("User module can't be empty")
            Exit Sub
        End If
        ' RefreshModule hides all grids, queries the chosen module and shows its grid. Showing the
        ' grid is what makes Save accept this module.
        RefreshModule()
    End Sub

End Class
