' Exports the employee list to an Excel workbook in a folder the user picks, after an access check
' on load. Load checks the user's group rights and closes the form if viewing is denied; otherwise
' it selects the with-images option and records a view in the audit trail. The export button
' builds a header row and one worksheet row per employee through Excel interop, saves and closes
' Excel, releases the COM objects and records the export. The two radio buttons keep each other
' opposite, and that choice drives both the file name and the data source.
Imports System.IO
Imports Microsoft.Office.Interop

Public Class frmDownloadListEmployee
    Dim objUser As New MsUser.User
    Dim objSettingParameter As New MsSettingParameter.SettingParameter
    Dim objSettingParameterData As New MsSettingParameter.SettingParameterData
    Dim objEmployee As New MsEmployees.Employees
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Passed to getDatByID as the form key when looking up the group's rights.
    ''' </summary>
    Const strFormName As String = "Download List Employee"
    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If CheckAuthorize() = False Then
            GARVOVAN.ComponentLib.Notification.ShowMessage("You do not have authorize to access this form!")
            ' Close is queued with BeginInvoke so it runs after the Load handler returns, not
            ' while the form is still loading.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        rdWithImages.Checked = True
        Me.Show()
        Me.Focus()

        InsertToAuditTrail("View", "Export List Employee into Excel", "", "", "", "")
    End Sub

    ''' <summary>
    ''' A fresh data object is built on each call so values from an earlier record do not carry
    ''' over; sub-form, field and description are always written blank.
    ''' </summary>
    Private Sub InsertToAuditTrail(strAction As String, strForm As String, strField As String, strOldValue As String, strNewValue As String, strKey As String)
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
        ' Profile "1" skips the group lookup and is always allowed in.
        If frmMainMenu.GetProfileID = "1" Then Return True
        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        ' A zero view flag denies access; any other value allows it.
        If objGroupAccessData.strView = 0 Then
            Return False
        End If

        Return True
    End Function

    Private Sub Export()
        Dim FileName As String = String.Empty
        If rdWithImages.Checked = True Then
            FileName = "ListEmployeeWithImages.xlsx"
        Else
            FileName = "ListEmployeeWithoutImages.xlsx"
        End If

        ' The bar starts at a maximum of 2 to cover the two setup steps before the row count is
        ' known, and is re-ranged once the data arrives.
        ProgressBar1.Maximum = 2
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ProgressBar1.Increment(1)

        Dim missing As Object = System.Reflection.Missing.Value
        Dim excelApp As New Excel.Application
        Dim excelWorkbook As Excel.Workbook = excelApp.Workbooks.Add(missing)
        Dim excelWorksheet = CType(excelWorkbook.Sheets("sheet1"), Excel.Worksheet)

        excelWorksheet.Cells(1, 1) = "Badge #"
        excelWorksheet.Cells(1, 2) = "Employee #"
        excelWorksheet.Cells(1, 3) = "First Name"
        excelWorksheet.Cells(1, 4) = "Middle Name"
        excelWorksheet.Cells(1, 5) = "Last Name"
        excelWorksheet.Cells(1, 6) = "Image Name"

        ' The target folder comes from txtPathDirectory, filled by the browse button.
        Dim PathFile As String = Path.Combine(txtPathDirectory.Text, FileName)
        ' Any earlier export with the same name is removed before the new workbook is saved there.
        If File.Exists(PathFile) Then
            Kill(PathFile)
            File.Delete(PathFile)
        End If

        ProgressBar1.Increment(1)
        ProgressBar1.Visible = True

        Try
            Dim dtEmployee As New DataTable
            If rdWithImages.Checked = True Then
                dtEmployee = objEmployee.GetDataTableWithImages
            Else
                dtEmployee = objEmployee.GetDataTableWithOutImages
            End If

            Dim CountImportData As Integer = 0
            CountImportData = dtEmployee.Rows.Count
            Me.ProgressBar1.Maximum = CountImportData
            Dim idx As Integer = 2

            ' Saving, closing Excel, the finish message and the export audit happen only when at
            ' least one row came back.
            If CountImportData > 0 Then
                ' Each row adds one step and cleanup adds one more. For example, 10 rows give a
                ' maximum of 12, and the value reaches 11 just before the bar is hidden.
                ProgressBar1.Maximum = CountImportData + 2
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True

                For Each row As DataRow In dtEmployee.Rows
                    excelWorksheet.Cells(idx, 1) = row("BadgeNo").ToString
                    excelWorksheet.Cells(idx, 2) = row("EmployeeNo").ToString
                    excelWorksheet.Cells(idx, 3) = row("FirstName").ToString
                    excelWorksheet.Cells(idx, 4) = row("MiddleName").ToString
                    excelWorksheet.Cells(idx, 5) = row("LastName").ToString
                    ' Strips the folder prefix so only the file name is written, e.g. "Employee
                    ' Image\a.jpg" becomes "a.jpg".
                    excelWorksheet.Cells(idx, 6) = row("EmployeeImage").ToString.Replace("Employee Image\", "")
                    idx = idx + 1
                    ProgressBar1.Increment(1)
                Next
                excelWorksheet.SaveAs(PathFile)

                ' Excel is closed and quit before each COM reference is released, so the Excel
                ' process has nothing left holding it open.
                excelWorkbook.Close()
                excelApp.Quit()
                releaseObject(excelApp)
                releaseObject(excelWorkbook)
                releaseObject(excelWorksheet)
                ProgressBar1.Increment(1)
                ProgressBar1.Visible = False

                GARVOVAN.ComponentLib.Notification.ShowMessage("Finish!")
                InsertToAuditTrail("Export", "Export List Employee into Excel", "", "", "", "")
            End If
        Catch ex As Exception
            ' Any failure during the data fetch or the Excel writing ends up in the exception
            ' dialog.
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the exception modally and disposes the dialog once the user closes it.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As System.Exception)
        Dim objExceptionHandler As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        objExceptionHandler.ShowDialog()
        objExceptionHandler.Dispose()
    End Sub

    Private Sub btnCloseForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the paths of the files directly inside strPath; subfolders are not searched.
    ''' </summary>
    Public Function GetFiles(ByVal strPath As String) As String()
        Return System.IO.Directory.GetFiles(strPath)
    End Function

    ''' <summary>
    ''' Starts the program hidden and blocks the calling thread until it exits. Any failure to start
    ''' it is reported by message box instead of being thrown.
    ''' </summary>
    Public Sub ShellandWait(ByVal ProcessPath As String, ByVal FileImport As String)
        Try
            Dim myprocess As New Process

            myprocess.StartInfo.FileName = ProcessPath
            myprocess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            myprocess.StartInfo.Arguments = FileImport
            myprocess.Start()
            myprocess.WaitForExit()
            myprocess.Close()

        Catch
            MessageBox.Show("Could not start process " & ProcessPath, "Error")
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' The chosen folder becomes the export target. Exceptions from the dialog are caught and
    ''' discarded.
    ''' </summary>
    Private Sub btnBrowse4_Click(sender As Object, e As EventArgs) Handles btnBrowse4.Click
        Try
            Dim fbd As New FolderBrowserDialog()
            fbd.Description() = "Select the Folder"
            fbd.RootFolder() = Environment.SpecialFolder.MyComputer

            Dim result As DialogResult
            result = fbd.ShowDialog()
            If result = System.Windows.Forms.DialogResult.OK Then
                txtPathDirectory.Text = fbd.SelectedPath
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Setting the other button to the opposite state keeps exactly one option on. The echoed event
    ''' stops because a CheckedChanged event is only raised when the value actually changes.
    ''' </summary>
    Private Sub rdWithImages_CheckedChanged(sender As Object, e As EventArgs) Handles rdWithImages.CheckedChanged
        rdWithoutImages.Checked = Not rdWithImages.Checked
    End Sub

    Private Sub rdWithoutImages_CheckedChanged(sender As Object, e As EventArgs) Handles rdWithoutImages.CheckedChanged
        rdWithImages.Checked = Not rdWithoutImages.Checked
    End Sub

    ''' <summary>
    ''' The export runs on the UI thread, so the form does not respond until it finishes.
    ''' </summary>
    Private Sub btnImportEmployeeData_Click(sender As Object, e As EventArgs) Handles btnImportEmployeeData.Click
        Export()
    End Sub

    ''' <summary>
    ''' ReleaseComObject lowers the runtime wrapper's reference count. GC.Collect sits in Finally so
    ''' it runs whether or not the release succeeded.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

End Class
