Imports System.Data.SqlClient
Imports GARVOVAN.ComponentLib
Imports GARVOVAN.ConfigurationLib

''' <summary>
''' Lists employee records for tablet entry, filtered by a sent / not sent / all choice, and lets
''' the user search them, open one for editing, create one, or pull application updates. Load checks
''' view permission first, then writes the tablet keyboard layout preference from setup, sizes the
''' grid columns, loads data through RefreshData and logs a view entry to the audit trail. Changing
''' any status radio button reloads the table, while typing in the filter box narrows the loaded
''' rows without querying again. The update check runs pending SQL scripts one at a time, then
''' starts an external updater executable if a newer build is reported.
''' </summary>
Public Class frmEmployeeTablet
    Dim objEmployee As New MsEmployeesTablet.EmployeesTablet
    Dim objEmployeeData As New MsEmployeesTablet.EmployeesTabletData
    ''' <summary>
    ''' Columns searched by the text filter: the first entry starts the expression and each later
    ''' entry is joined with OR.
    ''' </summary>
    Private m_strColNameField() As String = {"BadgeID", "EmpID", "FirstName", "MiddleName", "LastName", "CreatedOn", "SS"}

    Private objSetupData As New MsSetup.SetupData
    Private objSetup As New MsSetup.Setup

    Dim objImportScript As New MsImportScript.ImportScript
    Dim objOptions As New MsOptions.Options

    Private objGroupAccess As New MsGroupAccess.GroupAccess
    Private objGroupAccessData As New MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Form key passed to the group access lookup in CheckAuthorize.
    ''' </summary>
    Const strFormName As String = "NewHire"

    Private objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Private objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Call StartKeyboard(1)
    End Sub

    ''' <summary>
    ''' Builds a fresh audit record on each call, stamped with the current time and the signed-in
    ''' user ID from the main menu, then inserts it.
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


    Private Sub frmEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If CheckAuthorize() = False Then
            Call Notification.ShowMessage("You do not have authorize to access this form!")
            ' BeginInvoke puts off Close until Load has returned, and Exit Sub skips the rest of
            ' the setup for a user without access.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        objSetupData = objSetup.getDatByID
        ' An empty setup value becomes 0; any other value is converted to Integer, so a
        ' non-numeric value would throw here.
        Dim strLanguage As Integer = IIf(objSetupData.str1 = String.Empty, 0, objSetupData.str1)
        ' Written as a DWORD under the current user's hive, so it changes only this Windows user's
        ' touch keyboard preference.
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\TabletTip\1.7", "KeyboardLayoutPreference", strLanguage, Microsoft.Win32.RegistryValueKind.DWord)

        Call GridCustomize()
        Call RefreshData()

        Call InsertToAuditTrail("View", "Field Hire Main", "", "", "", "")
    End Sub

    Private Function CheckAuthorize() As Boolean
        ' Profile "1" skips the group access check entirely.
        If frmMainMenu.GetProfileID() = "1" Then Return True

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID(), strFormName, frmMainMenu.GetUserModuleID())
        ' Access depends on the view flag stored for this user's group, this form key and the
        ' user's module.
        If objGroupAccessData.strView = False Then Return False

        Return True
    End Function

    Public Sub RefreshData()
        ' Status code sent to the query: 0 not sent, 1 sent, 2 all; it stays 0 if no button is
        ' checked.
        Dim intStatus As Integer = 0
        If rbNotSent.Checked Then
            intStatus = 0
        ElseIf rbSent.Checked Then
            intStatus = 1
        ElseIf rbAll.Checked Then
            intStatus = 2
        End If

        Dim dtb As New DataTable
        dtb = objEmployee.GetDataTable(intStatus)

        ' Adds a Boolean column derived from the text of Exported, e.g. " 1 " gives True, while
        ' "0" or a null value (which converts to an empty string) gives False.
        dtb.Columns.Add("bolExported", GetType(Boolean))

        Dim dr As DataRow
        For Each dr In dtb.Rows
            dr("bolExported") = IIf(dr("Exported").ToString.Trim = "1", True, False)
        Next
        dtgOverview.DataSource = dtb

        ' RowCount counts the rows the grid view shows, so it changes when a filter is applied.
        lblTotalData.Text = "Total Data : " & gridView.RowCount

    End Sub

    Private Sub GridCustomize()
        gridView.BestFitColumns()
    End Sub


    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        frmEmployeeInput.strStatus = "Insert"
        frmEmployeeInput.strID = ""
        frmEmployeeInput.Show()
    End Sub
    Private Sub gridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridView.DoubleClick
        ' This local variable hides the form's gridView field inside this handler.
        Dim gridView As DevExpress.XtraGrid.Views.Grid.GridView = sender
        ' The RowCount check keeps GetFocusedRow from being read on an empty grid; the chosen
        ' RowID opens the shared input form in Update mode.
        If gridView.RowCount > 0 Then
            Dim drv As DataRowView = gridView.GetFocusedRow()
            frmEmployeeInput.strID = drv("RowID").ToString.Trim
            frmEmployeeInput.strStatus = "Update"
            frmEmployeeInput.Show()
        End If
    End Sub

    Private Sub btnSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSync.Click

    End Sub

    Private Sub gridView_ColumnFilterChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridView.ColumnFilterChanged

    End Sub


    Private Sub txtFilter_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.Enter
        Call StartKeyboard(0)
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        Try

            Dim strFilter As String = String.Empty
            Dim bolString As Boolean = False

            Dim dv As DataView = gridView.DataSource
            ' Builds an OR expression over every column in m_strColNameField; bolString comes back
            ' unchanged.
            strFilter = p_GenerateFilter("[" + String.Empty + "]", bolString)
            dv.RowFilter = String.Empty 'always clear the rowfilter at the first place
            dv.RowFilter = strFilter

            lblTotalData.Text = "Total Data : " & gridView.RowCount
        Catch ex As Exception
            ' The exception is passed on to the caller, so a bad filter still surfaces as an
            ' error.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' For the text O'Neil the quote is doubled, which gives "BadgeID LIKE '%O''Neil%' OR EmpID
    ''' LIKE '%O''Neil%' ... OR SS LIKE '%O''Neil%'", seven clauses in all; empty text gives LIKE
    ''' '%%', which matches every non-null value.
    ''' </summary>
    Private Function p_GenerateFilter(ByVal strColName As String, ByRef bolIsString As Boolean) As String
        Dim tmpFilter As String = String.Empty
        Dim strText As String = txtFilter.Text.Trim.Replace("'", "''")
        If Not txtFilter.Text.Trim.StartsWith("%") And Not txtFilter.Text.Trim.EndsWith("%") Then
        End If
        tmpFilter = m_strColNameField(0).Trim & " LIKE '%" & strText & "%'"
        Dim i As Integer
        For i = 1 To m_strColNameField.Length - 1
            tmpFilter = tmpFilter & " OR " & m_strColNameField(i).Trim & " LIKE '%" & strText & "%'"
        Next

        Return tmpFilter
    End Function

    Private Sub btnSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetup.Click
        frmSetup.Show()
    End Sub

    Private Sub rbStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshData()
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons, so switching the selection raises CheckedChanged on
    ''' both the old and the new button and reloads the data twice.
    ''' </summary>
    Private Sub rbNotSent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNotSent.CheckedChanged, rbSent.CheckedChanged, rbAll.CheckedChanged
        RefreshData()
    End Sub

    Private Sub btnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArchive.Click
    End Sub

    Private Sub btnExportToBadgeOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportToBadgeOnline.Click
        frmExportToBadgeOnline.Show()
    End Sub

    Friend Sub btnCheckUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckUpdate.Click

        ' Both update paths need the network, so nothing runs without a successful ping.
        If IsConnected() = False Then
            MsgBox("You must have internet connection to update application!")
            Exit Sub
        End If

        Dim dtUpdate As New DataTable

        Dim strLastUpdate As String = objOptions.getLastUpdate()
        If strLastUpdate = String.Empty Then
            ' With no update recorded, every script dated after this default time is fetched.
            strLastUpdate = "2016-01-01 00:00:00"
        End If

        'Update Script
        dtUpdate = objImportScript.GetDataTableLastUpdate(strLastUpdate)
        ' Counts the kinds of update found, 0 to 2, to decide whether the "no update" alert is
        ' shown.
        Dim intCount As Integer = 0
        If dtUpdate.Rows.Count > 0 Then
            intCount += 1
            ProgressBar1.Increment(0)
            ProgressBar1.Maximum = dtUpdate.Rows.Count
            ProgressBar1.Value = 0
            ProgressBar1.Refresh()
            ProgressBar1.Visible = True

            Dim objImport As New MsImportScript.ImportScript
            Dim bolScriptFailed As Boolean = False
            For Each dr As DataRow In dtUpdate.Rows
                ' With Resume Next, a failing script only sets Err; clearing Err before each run
                ' means an earlier failure can't mark the next script as failed.
                On Error Resume Next
                Dim strScript As String = dr("strScript").ToString
                Err.Clear()
                objImport.executeQuery(strScript)
                If Err.Number <> 0 Then bolScriptFailed = True
                ProgressBar1.Increment(1)
                ProgressBar1.Refresh()
            Next
            ' The timestamp is saved even when some scripts failed, so those scripts are not
            ' fetched by the next check.
            Dim strUpdate As String = Now.ToString("yyyy-MM-dd HH:mm:ss")
            objOptions.Update(strUpdate)

            ProgressBar1.Visible = False
            If bolScriptFailed Then
                SetAlertControl(Me, alert, Me.Text, "Some scripts could not be imported.")
            Else
                SetAlertControl(Me, alert, Me.Text, "Script has been imported successfully")
            End If
        End If

        'Update EXE
        strLastUpdate = objOptions.getLastUpdateExe
        If strLastUpdate = String.Empty Then
            strLastUpdate = "2016-01-01 00:00:00"
        End If

        If objImportScript.isThereExeUpdate(strLastUpdate) Then
            intCount += 1
            ' CodeBase is a URI, so the directory comes back as, say, "file:\server\share\app";
            ' once the prefix is removed, a path with no drive colon and no leading "/" is taken
            ' as a network share and becomes "\\server\share\app".
            Dim strPath As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            strPath = strPath.Replace("file:\", "").Replace("file:", "")
            If Not strPath.Contains(":") And Not strPath.StartsWith("/") Then
                strPath = "\\" & strPath
            End If
            strPath = strPath & "\ApplicationUpdaterTablet.Exe"
            Dim objUpdater As Process = Nothing
            If IO.File.Exists(strPath) Then objUpdater = Diagnostics.Process.Start(strPath)
            ' The exe timestamp is saved and the form closed only when the updater process
            ' actually started.
            If objUpdater IsNot Nothing Then
                Dim strUpdate As String = Now.ToString("yyyy-MM-dd HH:mm:ss")
                objOptions.UpdateExe(strUpdate)
                Me.Close()
            Else
                SetAlertControl(Me, alert, Me.Text, "Application updater could not be started!")
            End If
        End If

        If intCount = 0 Then
            SetAlertControl(Me, alert, Me.Text, "There is no update!")
        End If


    End Sub

    ''' <summary>
    ''' Runs the program with a hidden window and blocks the calling thread until it exits; a
    ''' failure to start only shows a message.
    ''' </summary>
    Public Sub ShellandWait(ByVal ProcessPath As String)
        Try
            Dim myProcess As New Process
            myProcess.StartInfo.FileName = ProcessPath
            myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            myProcess.Start()
            myProcess.WaitForExit()
            myProcess.Close()
        Catch e As Exception
            MessageBox.Show("Could not start process " & ProcessPath, "Error")
        End Try
    End Sub

    Public Function IsConnected() As Boolean
        Dim result As Boolean
        Try
            ' The ping target comes from the application settings; any exception, such as a
            ' missing setting or an unreachable host, counts as not connected.
            result = My.Computer.Network.Ping(System.Configuration.ConfigurationManager.AppSettings("PingTarget"))
            Return result
        Catch ex As Exception
            result = False
        End Try
        Return result
    End Function
End Class
