Imports System.IO
Imports GARVOVAN.ComponentLib

''' <summary>
''' Imports the employee lines that the tablets export (one employee a line, ";"-separated, read by
''' frmEmployeeInput.p_Import) from the chosen files of the import folder. The pictures the lines
''' name are copied from the same folder into "Employee Image" first. Each line gets its own import
''' ID; the errors found go to the import log.
''' </summary>
Public Class frmImportEmployeeData

    ''' <summary>
    ''' CheckAuthorize uses this name at load to decide whether the user may open the form.
    ''' </summary>
    Private Const strFormName As String = "ImportEmployeeData"
    ''' <summary>
    ''' p_IsImage lowercases the extension before looking it up, so "Photo.JPG" gives ".jpg" and
    ''' matches the first entry.
    ''' </summary>
    Private Shared ReadOnly arrImageExtension() As String = {".jpg", ".jpeg", ".png", ".bmp"}
    Private objLogImportEmployee As New MsLogImportEmployee.LogImportEmployee

    ''' <summary>
    ''' The import folder: the one in SettingParameter, else the one in CompanyInformation.
    ''' </summary>
    Friend Shared Function GetImportPath() As String
        Dim strPath As String = New MsSettingParameter.SettingParameter().getPathImportEmployeeData()
        ' A setting holding only spaces counts as empty and falls back to the company path. The
        ' value returned is trimmed in both cases.
        If strPath.Trim = String.Empty Then strPath = New MsCompanyInformation.CompanyInformation().getData().ImportEmployeePath
        Return strPath.Trim
    End Function

    Private Shared Function p_IsImage(ByVal strFile As String) As Boolean
        ' Path.GetExtension returns an empty string for a file with no extension. That is not in
        ' the list, so such a file is treated as a data file and listed for import.
        Return Array.IndexOf(arrImageExtension, Path.GetExtension(strFile).ToLower) >= 0
    End Function

    Private Sub frmImportEmployeeData_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not frmMasterData.CheckAuthorize(strFormName) Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' Close is queued with BeginInvoke so it runs after Load has returned. Exit Sub keeps
            ' the folder and audit steps from running for an unauthorized user.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        Try
            txtFolder.Text = GetImportPath()
            p_ListFiles()
            frmMasterData.InsertToAuditTrail("View", "Import Employee Data", "", "", "", "")
        Catch ex As Exception
            frmMasterData.p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every file of the folder but the pictures, all ticked.
    ''' </summary>
    Private Sub p_ListFiles()
        lstFiles.Items.Clear()
        ' An empty or missing folder leaves the list empty and returns before lblStatus is set, so
        ' the label keeps its earlier text.
        If txtFolder.Text = String.Empty OrElse Not Directory.Exists(txtFolder.Text) Then Exit Sub
        Dim arrFiles() As String = Directory.GetFiles(txtFolder.Text)
        ' All entries share one folder, so sorting the full paths sorts by file name.
        ' btnImport_Click then reads the ticked files in this order.
        Array.Sort(arrFiles)
        For Each strFile As String In arrFiles
            If Not p_IsImage(strFile) Then lstFiles.Items.Add(Path.GetFileName(strFile), True)
        Next
        lblStatus.Text = lstFiles.Items.Count & " file(s)"
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowse.Click
        Try
            fbd.SelectedPath = txtFolder.Text
            ' Cancelling leaves the folder box and both stored paths unchanged.
            If fbd.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim strOldPath As String = txtFolder.Text
            txtFolder.Text = fbd.SelectedPath
            Dim objSettingParameter As New MsSettingParameter.SettingParameter
            Dim objCompanyInformation As New MsCompanyInformation.CompanyInformation
            ' The path is written to both stores, so the next GetImportPath finds the new folder
            ' whichever source it reads.
            objSettingParameter.UpdatePathImportEmployeeData(txtFolder.Text)
            objCompanyInformation.UpdatePathImportEmployeeData(txtFolder.Text)
            frmMasterData.InsertToAuditTrail("Update", "Import Employee Data", "Import Path", strOldPath, txtFolder.Text, "")
            p_ListFiles()
        Catch ex As Exception
            frmMasterData.p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The lines name their pictures as "Employee Image\name" beside the program.
    ''' </summary>
    Private Sub p_CopyImages()
        Dim strTarget As String = Path.Combine(Application.StartupPath, "Employee Image")
        ' GetFullPath and TrimEnd turn a folder such as "C:\App\Employee Image\" into the same
        ' form as strTarget. If the import folder is already the target, the copy is skipped,
        ' since it would copy each picture onto itself.
        If String.Equals(Path.GetFullPath(txtFolder.Text).TrimEnd(Path.DirectorySeparatorChar), strTarget, StringComparison.OrdinalIgnoreCase) Then Exit Sub
        Directory.CreateDirectory(strTarget)
        For Each strFile As String In Directory.GetFiles(txtFolder.Text)
            ' Overwrite is True, so a picture already in the target with the same name is replaced
            ' by the one from the import folder.
            If p_IsImage(strFile) Then File.Copy(strFile, Path.Combine(strTarget, Path.GetFileName(strFile)), True)
        Next
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImport.Click
        ' With no file ticked, nothing is imported and no audit entry is written.
        If lstFiles.CheckedItems.Count = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Try
            ' If copying throws, control goes straight to the Catch, and no line is read.
            p_CopyImages()

            ' The next log ID is derived from the current count. For example, a count of 40 gives
            ' 41 as the first ID of this run.
            Dim intFirstID As Integer = objLogImportEmployee.GetLastImportLogCount + 1
            Dim intLines As Integer = 0
            ' A single input form is reused for every line. The inner Finally disposes it even
            ' when a line throws partway through a file.
            Dim frmInput As New frmEmployeeInput
            Try
                For Each strName As String In lstFiles.CheckedItems
                    For Each strLine As String In File.ReadAllLines(Path.Combine(txtFolder.Text, strName))
                        ' Blank lines are skipped and are not counted in intLines.
                        If strLine.Trim = String.Empty Then Continue For
                        frmInput.p_Import(strLine)
                        intLines += 1
                        lblStatus.Text = intLines & " line(s) imported"
                        ' The import runs on the UI thread, so Refresh is needed to repaint the
                        ' label while the loop is running.
                        lblStatus.Refresh()
                    Next
                Next
            Finally
                frmInput.Dispose()
            End Try

            ' Continuing the example, three imported lines leave the count at 43, so the range is
            ' 41 to 43. If every line was blank, intLastID is 40, which is below intFirstID, and
            ' the loop below does not run.
            Dim intLastID As Integer = objLogImportEmployee.GetLastImportLogCount
            ' An exception during the import jumps to the Catch, so neither this audit entry nor
            ' the summary message is written for a failed run.
            frmMasterData.InsertToAuditTrail("Import", "Import Employee Data", "", "", "", intFirstID & " - " & intLastID)
            Notification.ShowMessage(intLines & " line(s) imported (import ID " & intFirstID & " to " & intLastID & ")")

            ' The log of the first line that had errors.
            For intID As Integer = intFirstID To intLastID
                If objLogImportEmployee.isDatExist(CStr(intID)) Then
                    frmLogImportEmployee.ActivateFormFromEmployee(CStr(intID))
                    ' Exit For means only one log window opens, even when several lines of the run
                    ' have errors.
                    Exit For
                End If
            Next
        Catch ex As Exception
            frmMasterData.p_ShowEx(ex)
        Finally
            ' The cursor is restored in the Finally, so it is reset even after an error.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
