' Packs the "Employee Image" folder next to the running assembly into EmployeePictures.zip inside
' a folder the user picks. On load, the form checks the user's group access, closes itself if
' viewing is denied, and otherwise writes a "View" audit entry. The browse button fills the target
' path, and the export button calls Export. Export drives a three-step progress bar, replaces any
' existing zip and logs an "Export" audit entry once the save succeeds. Any exception during
' export is shown in the shared exception dialog.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Excel = Microsoft.Office.Interop.Excel
Imports GARVOVAN.ComponentLib
Imports System.Reflection
Imports GARVOVAN.DevexElements
Imports Ionic
Imports Ionic.Zip
Imports System.Data.SqlClient

Public Class frmDownloadEmployeePictures

    Private objUser As New MsUser.User

    Private objSettingParameter As New MsSettingParameter.SettingParameter
    Private objSettingParameterData As New MsSettingParameter.SettingParameterData
    Private objEmployee As New MsEmployees.Employees
    Private objGroupAccess As New MsGroupAccess.GroupAccess
    Private objGroupAccessData As New MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Passed to the group-access lookup as the form key, so it must match the name stored for this
    ''' form's permissions.
    ''' </summary>
    Private Const strFormName As String = "Download Employee Pictures"

    Private objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Private objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            GARVOVAN.ComponentLib.Notification.ShowMessage("You do not have authorize to access this form!")
            ' Close is queued with BeginInvoke so it runs after the Load handler returns, not
            ' inside it.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        Me.Show()
        Me.Focus()

        InsertToAuditTrail("View", "Export Employee Pictures", "", "", "", "")
    End Sub

#Region "Sub"

#Region "Audit Trail"


    ''' <summary>
    ''' Every entry is stamped with the current time and the main menu's user ID. The key goes into
    ''' strID, while subform, field and description are always stored as empty strings.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, _
                                          ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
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

#End Region

#Region "Function"

    ''' <summary>
    ''' Profile "1" passes without a lookup. Any other profile depends on the view flag of the
    ''' access record for its user group, this form name and its module.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, _
                                                       frmMainMenu.GetUserModuleID)

        If objGroupAccessData.strView = False Then
            Return False
        End If

        Return True
    End Function

    Private Sub Export()
        Dim fn As String = String.Empty
        fn = "EmployeePictures.zip"
        ' The maximum of 3 matches the three Increment calls: one before zipping, one after adding
        ' the folder and one after saving.
        ProgressBar1.Maximum = 3
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        'cetak notifikasi
        ProgressBar1.Increment(1)

        Try

            Using zip As Ionic.Zip.ZipFile = New ZipFile
            Dim strPath = Path.Combine(txtPathDirectory.Text.Trim, fn)

            ' CodeBase is a URI, so the directory part still carries a "file:" prefix, which the
            ' next line strips.
            Dim strPath_Web = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.CodeBase)
            strPath_Web = strPath_Web.Replace("file:\", "").Replace("file:", "")

            ' A path with no drive colon and no leading "/" is treated as a network share. For
            ' example, "server\share\bin" becomes "\\server\share\bin".
            If Not strPath_Web.Contains(":") And Not strPath_Web.StartsWith("/") Then 'pengecekan utk path backend jika sdh diperbaharui dgn localpath
                strPath_Web = "\\" + strPath_Web
            End If

            Dim strPath_Web1 = strPath_Web + "\Employee Image"

            ' Any zip left at the target path is deleted first, so the save writes a fresh
            ' archive.
            If System.IO.File.Exists(strPath) = True Then 'pengecekan file yg akan digenerate, jika ada file tsb dihapus
                Kill(strPath)
                System.IO.File.Delete(strPath)
            End If

            ' If the image folder is missing, nothing is added and the saved zip is empty.
            ' Otherwise its contents sit under "EmployeePictures" inside the archive.
            If System.IO.Directory.Exists(strPath_Web1) Then
                zip.AddDirectory(strPath_Web1, "EmployeePictures")
            End If

            'cetak notifikasi
            ProgressBar1.Increment(1)

            ' If the save fails, control jumps to the Catch, so the progress bar stays visible and
            ' no audit entry is written.
            zip.Save(strPath)

            'cetak notifikasi
            ProgressBar1.Increment(1)

            'cetak notifikasi
            ProgressBar1.Visible = False
            GARVOVAN.ComponentLib.Notification.ShowMessage("Finish!")
            InsertToAuditTrail("Export", "Export Employee Pictures", "", "", "", "")
            End Using
        Catch ex As Exception
            p_ShowEx(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The dialog is modal and is disposed once the user closes it.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objFrmException As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        objFrmException.ShowDialog()
        objFrmException.Dispose()
    End Sub

    Private Sub btnCloseForm_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    'function ini harus disisipkan untuk menjalankan fungsi eksternal.
    Public Function GetFiles(ByVal strPath As String) As String()
        ' Returns full paths of files directly in the folder, without subfolders. A missing folder
        ' raises an exception to the caller.
        Dim astrFiles() As String
        astrFiles = Directory.GetFiles(strPath)
        Return astrFiles
    End Function

    ''' <summary>
    ''' Runs the program with a hidden window and blocks the calling thread until it exits. Any
    ''' failure to start or wait shows a message naming the program path.
    ''' </summary>
    Public Sub ShellandWait(ByVal ProcessPath As String, ByVal FileImport As String)
        Try
            Dim oProcess As New Process
            oProcess.StartInfo.FileName = ProcessPath
            oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden 'ini supaya ga ada tampilan filenya!
            oProcess.StartInfo.Arguments = FileImport
            oProcess.Start()
            oProcess.WaitForExit()
            oProcess.Close()
        Catch
            MessageBox.Show("Could not start process " + ProcessPath, "Error")
        End Try
    End Sub

    Private Sub btnBrowse4_Click(sender As Object, e As EventArgs) Handles btnBrowse4.Click
        Try
            Dim f As New FolderBrowserDialog
            f.Description = "Select the Folder"
            f.RootFolder = Environment.SpecialFolder.MyComputer
            Dim dr = f.ShowDialog
            ' Cancelling the dialog leaves the current path text as it is.
            If dr = DialogResult.OK Then
                txtPathDirectory.Text = f.SelectedPath
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Bound to btnImportEmployeeData's click, even though the handler runs the export.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnImportEmployeeData.Click

        Export()

    End Sub

    ''' <summary>
    ''' ReleaseComObject lowers the COM wrapper's reference count. Because obj is passed ByVal,
    ''' setting it to Nothing clears only the local copy, and the Finally block forces a garbage
    ''' collection either way.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

#End Region

End Class
