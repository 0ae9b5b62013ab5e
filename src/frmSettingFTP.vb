' Edits the FTP server address, login and password held in the settings store. On load the form
' reads the stored record into three text boxes and writes a "View" audit entry. Apply copies the
' trimmed box values back into that same record, saves it through UpdateFTP, then writes an
' "Update" audit entry. Load must run first, because saving reuses the record object it fetched.
' Any exception on either path is shown in full in a message box.
Imports BadgeEntry.MsSettingParameter
Imports BadgeEntry.MsGroupAccess
Imports BadgeEntry.MsAuditTrailHistory


Public Class frmSettingFTP
    Private m_objSettingParameter As SettingParameter
    ''' <summary>
    ''' Holds the record fetched at load; p_UIToDataSave changes its FTP fields in place rather than
    ''' building a new record.
    ''' </summary>
    Private m_objSettingParameterData As SettingParameterData


    Private objGroupAccess As New GroupAccess
    Private objGroupAccessData As New GroupAccessData

    Private Const strFormName As String = "SettingFTP"
    Private objAuditTrail As New AuditTrailHistory
    Private objAuditTrailData As New AuditTrailHistoryData

    Private Sub frmConfigurationPrinter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            m_objSettingParameter = New SettingParameter
            m_objSettingParameterData = New SettingParameterData

            p_SetUIValuesFromDataGrid()

            InsertToAuditTrail("View", "Setting FTP", "", "", "", "")

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new audit record on each call, stamped with the current time and the main menu's
    ''' user ID, and inserts it at once.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
        objAuditTrailData = New AuditTrailHistoryData

        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = My.Forms.frmMainMenu.m_strUserID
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

    ''' <summary>
    ''' Profile ID "1" skips the lookup; any other user gets the view flag stored for their group
    ''' and module on this form's name.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        If My.Forms.frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        objGroupAccessData = objGroupAccess.getDatByID(My.Forms.frmMainMenu.GetUserGroupID, strFormName, My.Forms.frmMainMenu.GetUserModuleID)

        If objGroupAccessData.strView = False Then
            Return False
        Else
            Return True
        End If
    End Function


    Private Sub p_SetUIValuesFromDataGrid()
        m_objSettingParameterData = m_objSettingParameter.getData()
        txtFTPServer.Text = m_objSettingParameterData.strFTPServer
        txtFTPLogin.Text = m_objSettingParameterData.strFTPLogin
        txtFTPPassword.Text = m_objSettingParameterData.strFTPPassword
    End Sub

    Private Sub p_UIToDataSave()
        ' Trimming means leading or trailing spaces, even in the password, are never saved.
        m_objSettingParameterData.strFTPServer = txtFTPServer.Text.Trim
        m_objSettingParameterData.strFTPLogin = txtFTPLogin.Text.Trim
        m_objSettingParameterData.strFTPPassword = txtFTPPassword.Text.Trim
        m_objSettingParameter.UpdateFTP(m_objSettingParameterData)
    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        MessageBox.Show(objEx.ToString())
    End Sub

    Private Sub p_SaveData()
        p_UIToDataSave()
    End Sub


    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            p_SaveData()
            GARVOVAN.ComponentLib.Notification.ShowMessage("Data has been saved successfully")
            ' Runs after the success message, so if this insert throws, the user sees both
            ' messages, though the settings are already saved.
            InsertToAuditTrail("Update", "Setting FTP", "", "", "", "")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub



End Class
