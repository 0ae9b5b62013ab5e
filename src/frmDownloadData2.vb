Imports System.IO
Imports GARVOVAN.ComponentLib

''' <summary>
''' Downloads the data uploaded to the server folder (SettingParameter.strDirectoryOnServer):
''' copies each new file into the import folder and moves the original into
''' strDirectoryArchieveOnServer, then opens the import of employee data.
''' </summary>
Public Class frmDownloadData2

    Private Const strFormName As String = "DownloadData"
    ''' <summary>
    ''' Left empty when no archive folder is set, and then the originals stay on the server after
    ''' copying.
    ''' </summary>
    Private m_strArchive As String = String.Empty
    Private m_strTarget As String = String.Empty
    ''' <summary>
    ''' Full server paths, in the same order as the names shown in lstFiles.
    ''' </summary>
    Private m_lstFiles As New List(Of String)

    ''' <summary>
    ''' The files of the server folder whose name is not in the import folder yet (what
    ''' frmMainMenu.checkingFileServer counts).
    ''' </summary>
    Friend Shared Function GetNewServerFiles() As List(Of String)
        Dim lstNew As New List(Of String)
        Dim objSettingParameterData As MsSettingParameter.SettingParameterData = New MsSettingParameter.SettingParameter().getData()
        Dim strServer As String = objSettingParameterData.strDirectoryOnServer.Trim
        ' An unset or missing server folder yields an empty list, not an error.
        If strServer = String.Empty OrElse Not Directory.Exists(strServer) Then Return lstNew

        Dim strTarget As String = frmImportEmployeeData.GetImportPath()
        For Each strFile As String In Directory.GetFiles(strServer)
            ' A file counts as new by name only, so one whose name is already in the import folder
            ' is skipped even if its contents differ; with no import path, every server file is
            ' listed.
            If strTarget = String.Empty OrElse Not File.Exists(Path.Combine(strTarget, Path.GetFileName(strFile))) Then lstNew.Add(strFile)
        Next
        lstNew.Sort()
        Return lstNew
    End Function

    Private Sub frmDownloadData2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not frmMasterData.CheckAuthorize(strFormName) Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' Closing is posted to run after Load returns instead of being called inside the
            ' handler.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        Try
            Dim objSettingParameterData As MsSettingParameter.SettingParameterData = New MsSettingParameter.SettingParameter().getData()
            m_strArchive = objSettingParameterData.strDirectoryArchieveOnServer.Trim
            m_strTarget = frmImportEmployeeData.GetImportPath()
            lblServer.Text = "New data on server : " & objSettingParameterData.strDirectoryOnServer.Trim
            lblTarget.Text = "Download to : " & m_strTarget
            p_ListFiles()
            frmMasterData.InsertToAuditTrail("View", "Download Data", "", "", "", "")
        Catch ex As Exception
            frmMasterData.p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_ListFiles()
        lstFiles.Items.Clear()
        m_lstFiles = GetNewServerFiles()
        For Each strFile As String In m_lstFiles
            lstFiles.Items.Add(Path.GetFileName(strFile))
        Next
    End Sub

    Private Sub btnDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDownload.Click
        ' Nothing happens when the last listing found no new files.
        If m_lstFiles.Count = 0 Then Exit Sub
        If m_strTarget = String.Empty Then
            Notification.ShowMessage("The import folder is not set (Import Employee Data)")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim intCount As Integer = 0
        Try
            ' CreateDirectory does nothing when the folder already exists.
            Directory.CreateDirectory(m_strTarget)
            If m_strArchive <> String.Empty Then Directory.CreateDirectory(m_strArchive)
            For Each strFile As String In m_lstFiles
                Dim strName As String = Path.GetFileName(strFile)
                ' Overwrites a same-named file that reached the import folder after the list was
                ' built.
                File.Copy(strFile, Path.Combine(m_strTarget, strName), True)
                If m_strArchive <> String.Empty Then
                    Dim strArchiveFile As String = Path.Combine(m_strArchive, strName)
                    ' File.Move throws when the destination exists, so an older archived copy is
                    ' deleted first.
                    If File.Exists(strArchiveFile) Then File.Delete(strArchiveFile)
                    ' The copy comes before the move, so if the move fails the file is left in
                    ' both folders; it is then no longer listed, because its name is in the import
                    ' folder.
                    File.Move(strFile, strArchiveFile)
                End If
                ' Counts only files fully handled; an exception stops the loop and skips the audit
                ' entry, but files already copied stay copied.
                intCount += 1
            Next
            frmMasterData.InsertToAuditTrail("Download", "Download Data", "", "", "", intCount.ToString)
        Catch ex As Exception
            frmMasterData.p_ShowEx(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try

        ' Runs even after an error, so the list shows only what is still waiting.
        p_ListFiles()
        ' A partial run that copied at least one file still reports the count and opens the import
        ' form.
        If intCount = 0 Then Exit Sub
        Notification.ShowMessage(intCount & " file(s) downloaded to " & m_strTarget)
        frmImportEmployeeData.Show()
        frmImportEmployeeData.Focus()
    End Sub
End Class
