' The form reads database connection and application settings from the "appSettings" section
' through a Configuration object, shows them in text boxes and combo boxes for editing and
' testing, and writes them back. Load fills the controls, and any edit enables Apply. Apply first
' opens a test connection to the master catalog of the chosen server and saves only if that
' succeeds, then disables itself. Run clicks Apply and closes with OK once Apply is disabled.
' Provider and Persist Security Info have no control, so form fields carry them from load to save.
Imports GARVOVAN.CommonExceptionHandler.ExceptionManager
Imports GARVOVAN.SystemManager
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net

Public Class frmConfiguration

    ''' <summary>
    ''' Set by ComboBox_KeyDown and read by ComboBox_TextChanged. It is False after Enter, Backspace
    ''' or Delete so that autocompletion does not refill text the user just removed. TextChanged
    ''' also clears it while it sets the text itself.
    ''' </summary>
    Private m_bolDoIt As Boolean
    ''' <summary>
    ''' Provider and security setting are read at load and written back unchanged at save, because
    ''' no control shows them.
    ''' </summary>
    Private m_strProvider As String
    Private m_strSecurityInfo As String
    'Form-level variable.
    Private m_objConfiguration As GARVOVAN.SystemManager.Configuration
    Private m_objConfigurationData As GARVOVAN.SystemManager.ConfigurationData
    Private Const MAX_ITEMS As Integer = 10

    ''' <summary>
    ''' Used only by CheckAuthorize, which looks up rights by strFormName.
    ''' </summary>
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    Private Const strFormName As String = "Configuration"
    ''' <summary>
    ''' Shared by p_TestConnection and p_GenerateDatabaseList. p_TestConnection replaces it on every
    ''' call and closes and disposes it before returning.
    ''' </summary>
    Private m_objSqlConn As SqlConnection

    ''' <summary>
    ''' The Configuration object must exist before p_SetUIValuesFromDataGrid reads from it. Filling
    ''' the controls raises their TextChanged handlers, which can leave Apply enabled before the
    ''' user edits anything.
    ''' </summary>
    Private Sub frmConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Instantiate the objects.
            m_objConfiguration = New GARVOVAN.SystemManager.Configuration
            m_objConfigurationData = New GARVOVAN.SystemManager.ConfigurationData
            p_GenerateServerList()
            p_SetUIValuesFromDataGrid()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Profile "1" passes without a lookup. Any other user depends on the view flag stored for this
    ''' form name under their group and module.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean

        If frmMainMenu.GetProfileID = "1" Then Return True

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        If objGroupAccessData.strView = False Then Return False

        Return True

    End Function

    Private Sub p_GenerateServerList()
    End Sub

    Private Sub p_SetUIValuesFromDataGrid()

        'From the configuration object get the values
        'Provider
        m_strProvider = m_objConfiguration.GetValue("appSettings", "Provider")
        'Persist Security Info
        m_strSecurityInfo = m_objConfiguration.GetValue("appSettings", "Persist Security Info")
        'User ID
        txtUserID.Text = m_objConfiguration.GetValue("appSettings", "User ID")
        'Password
        txtPassword.Text = m_objConfiguration.GetValue("appSettings", "Password")
        'Initial Catalog
        cmbDatabase.Text = m_objConfiguration.GetValue("appSettings", "Initial Catalog")
        'Data Source
        cmbServer.Text = m_objConfiguration.GetValue("appSettings", "Data Source")
        'Log File
        txtLog.Text = m_objConfiguration.GetValue("appSettings", "Log Path")
        'Company
        txtCompany.Text = m_objConfiguration.GetValue("appSettings", "Company")
        'Copyright 
        txtCopyright.Text = "Northwind Farm Records"

    End Sub
    ''' <summary>
    ''' Text boxes are trimmed but combo box texts are copied as they are, so a server name keeps
    ''' any spaces the user typed.
    ''' </summary>
    Private Sub p_UIToData()

        'Set the properties
        'Provider
        m_objConfigurationData.strProvider = m_strProvider
        'Persist Security Info
        m_objConfigurationData.strPersistSecurityInfo = m_strSecurityInfo
        'User ID
        m_objConfigurationData.strUserID = txtUserID.Text.Trim()
        'Password
        m_objConfigurationData.strPassword = txtPassword.Text.Trim()
        'Initial Catalog
        m_objConfigurationData.strInitialCatalog = cmbDatabase.Text
        'Data Source
        m_objConfigurationData.strDataSource = cmbServer.Text
        'LogFile
        m_objConfigurationData.strLogPath = txtLog.Text.Trim()
        'Copyright
        m_objConfigurationData.strCopyright = txtCopyright.Text.Trim()
        'Company
        m_objConfigurationData.strCompany = txtCompany.Text.Trim()

    End Sub
    ''' <summary>
    ''' ToString includes the exception type and stack trace, not only the message.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        MessageBox.Show(objEx.ToString())
    End Sub
    ''' <summary>
    ''' p_UIToData runs first so the data object reflects the controls at the moment of saving. The
    ''' key names here must match those read in p_SetUIValuesFromDataGrid for the values to reload
    ''' on the next open.
    ''' </summary>
    Private Sub p_SaveData()

        p_UIToData()

        'Call the SetValue function of the Configuration object for each item
        'Provider
        m_objConfiguration.SetValue("appSettings", "Provider", m_objConfigurationData.strProvider)
        'Persist Security Info
        m_objConfiguration.SetValue("appSettings", "Persist Security Info", m_objConfigurationData.strPersistSecurityInfo)
        'User ID
        m_objConfiguration.SetValue("appSettings", "User ID", m_objConfigurationData.strUserID)
        'Password
        m_objConfiguration.SetValue("appSettings", "Password", m_objConfigurationData.strPassword)
        'Initial Catalog
        m_objConfiguration.SetValue("appSettings", "Initial Catalog", m_objConfigurationData.strInitialCatalog)
        'Data Source
        m_objConfiguration.SetValue("appSettings", "Data Source", m_objConfigurationData.strDataSource)
        'Log File
        m_objConfiguration.SetValue("appSettings", "Log Path", m_objConfigurationData.strLogPath)
        'Company
        m_objConfiguration.SetValue("appSettings", "Company", m_objConfigurationData.strCompany)
        'Copyright
        m_objConfiguration.SetValue("appSettings", "Copyright", m_objConfigurationData.strCopyright)

    End Sub
    ''' <summary>
    ''' The Return still runs the Finally block, which closes and disposes m_objSqlConn.
    ''' </summary>
    Private Sub p_GenerateDatabaseList()
        Try
            Return
        Catch ex As Exception
            MsgBox("Connection failed, please reconfigure your connection setting")
        Finally
            m_objSqlConn.Close()
            m_objSqlConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only if Open succeeds. Any exception, such as an unknown server, a bad login or
    ''' a malformed connection string, gives False and the reason is dropped. The Finally block also
    ''' runs after Return True, so no connection stays open.
    ''' </summary>
    Private Function p_TestConnection() As Boolean
        Try

            m_objSqlConn = New SqlConnection(p_ConnectionString)
            m_objSqlConn.Open()
            Return True
        Catch ex As Exception
            Return False

        Finally
            If m_objSqlConn IsNot Nothing Then
                m_objSqlConn.Close()
                m_objSqlConn.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Always targets master rather than cmbDatabase, so the test checks only the server and the
    ''' login. For example, user sa, password pw and server (local) give "Persist Security
    ''' Info=False;User ID=sa;Password=pw;Initial Catalog=master;Data Source=(local);". The password
    ''' is trimmed but the user ID is not.
    ''' </summary>
    Private Function p_ConnectionString() As String

        Return "Persist Security Info=False;User ID=" & txtUserID.Text & ";Password=" & _
                txtPassword.Text.Trim() & ";Initial Catalog=master;Data Source=" & cmbServer.Text & ";"

    End Function

#Region " Control Events "

    'Event handlers
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        'Simulate a click of the Apply button.
        Try
            ' PerformClick runs btnApply_Click before the next line. If btnApply is disabled, the
            ' click does nothing. The dialog closes with OK only when Apply ends up disabled,
            ' that is, after a successful save or when there was nothing left to apply.
            Me.btnApply.PerformClick()
            If Me.btnApply.Enabled = False Then
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' On a failed test nothing is saved and Apply stays enabled, so btnRun_Click will not close
    ''' the dialog.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try

            If p_TestConnection() = False Then
                MsgBox("Connection failed, please reconfigure your connection setting")
            Else
                'Call the data function
                p_SaveData()
                'Deactivate the button. Leave the window open 'cos the user may want to
                'change something else.
                Me.btnApply.Enabled = False
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    ''' <summary>
    ''' On a form shown modally, setting DialogResult closes it.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Setting txtLog also raises its TextChanged handler, which enables Apply.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            If Me.fbd.ShowDialog() = DialogResult.OK Then
                Me.txtLog.Text = Me.fbd.SelectedPath
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    'Variables and events used with other controls
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserID.KeyPress, txtPassword.KeyPress, txtLog.KeyPress, txtCopyright.KeyPress
        Try
            'When ENTER pressed cause TAB and use shortcuts like other apps
            'do. Cart before the horse ...
            If e.KeyChar = ChrW(Keys.Enter) Then
                SendKeys.Send("{TAB}")
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs when the server combo loses focus. It never sets e.Cancel, so focus moves on even when
    ''' the connection fails.
    ''' </summary>
    Private Sub cmbServer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbServer.Validating
        Dim strLocalHostName As String
        Dim strLocalIP As String
        Dim bTest As Boolean
        Try

            strLocalHostName = Dns.GetHostName.ToUpper()
            If SystemInformation.Network = False Then
                If sender.Text.Trim = "127.0.0.1" Then
                    sender.Text = "(local)"
                ElseIf sender.Text.Trim = String.Empty Then
                    sender.Text = "(local)"
                ElseIf sender.Text.Trim = "." Then
                    sender.Text = "(local)"
                End If
            Else

                strLocalIP = Dns.GetHostEntry(strLocalHostName).AddressList(0).ToString

                If sender.Text.Trim = strLocalIP Then
                    sender.Text = "(local)"
                ElseIf sender.Text.Trim = String.Empty Then
                    sender.Text = "(local)"
                ElseIf sender.Text.Trim = "." Then
                    sender.Text = "(local)"
                End If

            End If

            ' The test uses the normalised name, because p_ConnectionString reads cmbServer.Text.
            bTest = p_TestConnection()
            If bTest = True Then
                ' Only servers that accepted a connection are remembered, each one once.
                If sender.Items.Contains(sender.Text.Trim) = False Then
                    sender.Items.Add(sender.Text.Trim)
                End If
                p_GenerateDatabaseList()
            End If
            Me.tltMain.SetToolTip(Me.txtUserID, "User name to connect to server " + sender.Text)
            Me.tltMain.SetToolTip(Me.txtPassword, "Password to connect to server " + sender.Text)
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' KeyDown comes before the TextChanged that the same key causes, so the flag set here decides
    ''' whether that change is autocompleted.
    ''' </summary>
    Private Sub ComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbServer.KeyDown, cmbDatabase.KeyDown
        Try
            If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete Then
                m_bolDoIt = False
            Else
                m_bolDoIt = True
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' FindString returns the first item that begins with the typed text. For example, with the
    ''' item "SERVER01" and the text "ser", selStart is 3, the text becomes "SERVER01" and the last
    ''' 5 characters are selected, so the next key typed replaces the suggested tail.
    ''' </summary>
    Private Sub ComboBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServer.TextChanged, cmbDatabase.TextChanged
        Try
            Dim index As Integer
            Dim selStart As Integer

            If (m_bolDoIt) Then
                index = sender.FindString(sender.Text)
                If (index >= 0) Then
                    selStart = sender.Text.Length
                    ' Setting Text raises this handler again. Clearing the flag stops the nested
                    ' call from autocompleting a second time.
                    m_bolDoIt = False
                    If sender.DisplayMember = String.Empty Then
                        sender.Text = sender.Items.Item(index).ToString
                        sender.Select(selStart, sender.Items.Item(index).ToString.Length - selStart)
                    Else
                        ' When DisplayMember is set, the shown text is the item's field with that
                        ' name rather than its ToString.
                        sender.Text = sender.Items.Item(index).item(sender.DisplayMember)
                        sender.Select(selStart, (sender.Items.Item(index).item(sender.DisplayMember)).Length - selStart)
                    End If
                    m_bolDoIt = True
                End If
            End If

            ' Any change enables Apply, including a change made by autocompletion.
            btnApply.Enabled = True
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    'Test database server connection
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        ' Runs the same test as Apply but saves nothing.
        Try
            If p_TestConnection() = False Then
                MsgBox("Connection failed, please reconfigure your connection setting")
            Else
                MsgBox("Successfully established a test connection.")
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCopyright.TextChanged, txtLog.TextChanged, txtUserID.TextChanged, txtPassword.TextChanged
        Try
            ' txtCompany is not among the handled controls, so an edit to it alone does not enable
            ' Apply.
            Me.btnApply.Enabled = True
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    'TextBox's Events
    Private Sub TextBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCopyright.GotFocus, txtPassword.GotFocus, txtUserID.GotFocus
        Try
            ' Selects the whole text on entry so that typing replaces it.
            sender.SelectionStart = 0
            sender.SelectionLength = sender.Text.Length
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCopyright.LostFocus, txtPassword.LostFocus, txtUserID.LostFocus
        Try
            ' Resetting Modified lets the next click after re-entering the box select all again.
            sender.Modified = False
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    Private Sub TextBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCopyright.Click, txtPassword.Click, txtUserID.Click
        Try
            ' Only the first click after focus selects everything. Setting Modified makes later
            ' clicks place the caret normally, and typing also sets Modified.
            If sender.Modified = False Then
                sender.SelectionStart = 0
                sender.SelectionLength = sender.Text.Length
                sender.Modified = True
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

#End Region

End Class
