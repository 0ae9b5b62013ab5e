''' <summary>
''' Windows form that lists past script imports, searches them, and runs a chosen text or SQL script
''' file line by line against the database. Loading checks group access unless strPass is already
''' filled, then fills and styles the grid and writes a "View" audit entry. An import asks for
''' confirmation and a file, then p_Import reads the file twice: once to count lines for the
''' progress bar, then again to run each line as its own query. Each line that runs without error is
''' stored under one new import ID, and an "Import" audit entry follows.
''' </summary>
Public Class frmImportScript

#Region " PRIVATE DATA MEMBERS "

    Private objImportScript As New MsImportScript.ImportScript
    Private objGroupAccess As New MsGroupAccess.GroupAccess
    Private objGroupAccessData As New MsGroupAccess.GroupAccessData
    Private Const strFormName As String = "ImportScript"
    Private objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Private objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData
    Public strPass As String = ""

#End Region

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A caller that sets strPass before showing the form skips the access check entirely.
        If strPass = "" Then
            If CheckAuthorize() = False Then
                GARVOVAN.ComponentLib.Notification.ShowMessage("You do not have authorize to access this form!")
                ' Close is queued with BeginInvoke so that it runs after the Load handler returns,
                ' and the Return stops the grid and audit steps for a refused user.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                Return
            End If
        End If
        p_RefreshDataGrid(0)
        p_DGridCustomize()
        InsertToAuditTrail("View", "Import Script", "", "", "", "")
    End Sub

    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
        ' A fresh record per call keeps values from an earlier entry from carrying into this one.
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

    Private Function CheckAuthorize() As Boolean
        ' Profile "1" is granted access without looking up group rights for this form.
        If frmMainMenu.GetProfileID() = "1" Then
            Return True
        Else
            objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID(), strFormName, frmMainMenu.GetUserModuleID())
            If Not objGroupAccessData.strView Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    Private Sub p_RefreshDataGrid(ByVal strID As String)
        Dim dtb As New DataTable
        dtb = objImportScript.GetDataTable(0)
        dtgHeader.DataSource = dtb
    End Sub

    Private Sub p_DGridCustomize()
        Dim s As ArrayList = dtgHeader.DataGridColumnStyles
        s.Add(dtgHeader.DataGridColumnStyle("ImportScriptID", "Import ID", 80, "", True, HorizontalAlignment.Left, , Nothing, Nothing, "", Nothing))
        s.Add(dtgHeader.DataGridColumnStyle("ImportScriptDate", "Import Date", 80, "", True, HorizontalAlignment.Left, , Nothing, Nothing, "", Nothing))
        s.Add(dtgHeader.DataGridColumnStyle("UserID", "Import By", 250, "", True, HorizontalAlignment.Left, , Nothing, Nothing, "", Nothing))
        s.Add(dtgHeader.DataGridColumnStyle("Query", "Query", 500, "", True, HorizontalAlignment.Left, , Nothing, Nothing, "", Nothing))

        dtgHeader.ApplyColumnStyleSetting(s)
    End Sub

    Private Sub p_ShowEx(ByVal objEx As System.Exception)
        Dim objFrmError As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        objFrmError.ShowDialog()
        objFrmError.Dispose()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim dtbSearch As New DataTable

        ' Only the date part of each picker is passed, so the time of day set on the pickers has
        ' no effect on the search.
        dtbSearch = objImportScript.GetDataTableSearch(txtSearchImportID.Text.Trim, txtSearchUserID.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date)
        dtgHeader.DataSource = dtbSearch
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtSearchUserID.Text = String.Empty
        txtSearchImportID.Text = String.Empty
        ' Both pickers are reset to today before the unfiltered list is reloaded.
        dtmStartDate.Text = Today.Date
        dtmEndDate.Text = Today.Date

        p_RefreshDataGrid(String.Empty)
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Dim ctr As Integer
        Dim fd As System.Windows.Forms.OpenFileDialog
        Dim str As String
        Dim strPathFileName As String
        Dim strFilter As String

        Try
            ' DefaultButton2 makes "No" the default, so pressing Enter cancels the import.
            If MsgBox("This procedure will import script to application, are you sure?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.No Then
                Exit Sub
            End If

            strFilter = String.Empty
            str = String.Empty
            strFilter = "Txt File (*.txt)|*.txt|Sql File (*.sql)|*.sql"

            fd = New OpenFileDialog
            fd.RestoreDirectory = True
            With fd
                .Title = "Choose location And Input File Name."
                .AddExtension = True
                ' With existence checks off, the dialog accepts a name for a file that does not
                ' exist; StreamReader then throws in p_Import, and the Catch below shows the
                ' error.
                .CheckFileExists = False
                .CheckPathExists = False
                .ValidateNames = False
                .Filter = strFilter
                .FileName = ""
            End With
            If fd.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then Exit Sub

            strPathFileName = fd.FileName.Trim
            strPathFileName = strPathFileName.ToUpper
            ctr = strPathFileName.Length
            If strPathFileName.Substring(ctr - 4, 4) <> "." & str.Trim.ToUpper Then strPathFileName = strPathFileName & "." & str.Trim

            ' Windows ignores the case and the trailing dot of the name built above; other systems
            ' don't, so the file is read by the name as chosen.
            p_Import(fd.FileName.Trim)

            ' Line failures inside p_Import do not throw, so this entry is written even when some
            ' lines failed; only an exception, such as a file that cannot be opened, skips it.
            InsertToAuditTrail("Import", "Import Script", "", "", "", "")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_Import(ByVal strPathFileName As String)
        Dim strQuery As String
        Dim intImportID As String
        Dim intCount As Integer
        Dim intMaxData As Integer
        Dim bolFailed As Boolean = False


        ' This local instance hides the form-level objImportScript for the rest of the method.
        Dim objImportScript As New MsImportScript.ImportScript
        Dim objImportScriptData As New MsImportScript.ImportScriptData
        Dim reader As System.IO.StreamReader

        ProgressBar1.Increment(0)
        ProgressBar1.Maximum = 0
        ProgressBar1.Refresh()
        ProgressBar1.Visible = True

        reader = New System.IO.StreamReader(strPathFileName.Trim)
        ' The count equals the number of lines: for a file of three lines, the first is read here,
        ' the loop adds 1 for the second and the third, and then adds 1 more when it reaches the
        ' end, giving 3. An empty file gives 0.
        Dim strline As String = reader.ReadLine
        intMaxData = 0
        Do While Not strline Is Nothing
            strline = reader.ReadLine
            If strline Is Nothing Then
                intMaxData = intMaxData + 1
                Exit Do
            End If
            intMaxData = intMaxData + 1
        Loop

        ProgressBar1.Maximum = intMaxData

        reader.Close()
        ' The file is reopened so that executing starts again from the first line.
        reader = New System.IO.StreamReader(strPathFileName.Trim)

        intCount = 0
        ' All lines of this run share one ID, the last count plus one, and the same date and user.
        ' Only Query changes per inserted record.
        intImportID = objImportScript.GetLastImportLogCount + 1

        objImportScriptData.ImportScriptID = intImportID
        objImportScriptData.ImportScriptDate = Today.Date
        objImportScriptData.UserID = frmMainMenu.GetUserID

        Do

            ' From here an error in a line is passed over, so the loop goes on; a line that fails
            ' is not recorded in the history and no success message is shown.
            On Error Resume Next
            strline = reader.ReadLine
            If strline Is Nothing Then Exit Do ' End of file
            ' Clearing here means Err.Number below reflects only executeQuery, not an earlier
            ' Insert or read.
            Err.Clear()
            ' Each line is sent as a separate statement, including blank lines, so a statement
            ' spread over several lines is sent piece by piece.
            objImportScript.executeQuery(strline)
            If Err.Number = 0 Then
                objImportScriptData.Query = strline
                objImportScript.Insert(objImportScriptData)
            Else
                bolFailed = True
            End If

            intCount = intCount + 1
            ' The bar advances once per line, whether it ran or failed, so it ends at the Maximum
            ' counted above.
            ProgressBar1.Increment(1)
            ProgressBar1.Refresh()
        Loop
        reader.Close()
        ProgressBar1.Visible = False
        If bolFailed Then
            GARVOVAN.ComponentLib.Notification.ShowMessage("Some lines of the script could not be executed")
        Else
            GARVOVAN.ComponentLib.Notification.ShowMessage("Script has been executed successfully")
        End If
    End Sub

End Class
