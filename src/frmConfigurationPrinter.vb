''' <summary>
''' Form for viewing and editing two printer settings, PrinterLabel and PrinterDocument, kept under
''' "appSettings" through a ConfigurationPrinter object. On load it checks group access and closes
''' itself when the view right is missing; otherwise it fills the two text boxes with GetValue.
''' Apply copies the trimmed text into a ConfigurationPrinterData object, writes each value back
''' with SetValue, then disables the button. Profile "1" skips every group check. Any exception
''' appears in a message box with its full text.
''' </summary>
Public Class frmConfigurationPrinter
#Region "Member Vars"
  Private m_bolDoIt As Boolean
  Private m_strProvider As String
  Private m_strSecurityInfo As String
  Private m_objConfigurationPrinter As GARVOVAN.SystemManager.ConfigurationPrinter
  Private m_objConfigurationPrinterData As GARVOVAN.SystemManager.ConfigurationPrinterData


  Const MAX_ITEMS As Integer = 10
  Dim objGroupAccess As New MsGroupAccess.GroupAccess
  ''' <summary>
  ''' Starts empty and is replaced in CheckAuthorize; for profile "1" it keeps its defaults, but
  ''' Load never reads it then.
  ''' </summary>
  Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
  Const strFormName As String = "ConfigurationPrinter"
#End Region

  Private Sub frmConfigurationPrinter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try

      If CheckAuthorize() = False Then
        GARVOVAN.ComponentLib.Notification.ShowMessage("You do not have authorize to access this form!")
        ' Close is queued with BeginInvoke because the form is still inside its Load handler;
        ' Return skips creating the settings objects.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        Return
      Else

        m_objConfigurationPrinter = New GARVOVAN.SystemManager.ConfigurationPrinter
        m_objConfigurationPrinterData = New GARVOVAN.SystemManager.ConfigurationPrinterData

        p_SetUIValuesFromDataGrid()
        ' Saving needs the update right; administrators skip the group check.
        If My.Forms.frmMainMenu.GetProfileID() <> "1" Then btnApply.Visible = objGroupAccessData.strUpdate

      End If


    Catch ex As Exception
      p_ShowEx(ex)
    End Try
  End Sub

  Private Function CheckAuthorize() As Boolean

    If My.Forms.frmMainMenu.GetProfileID() = "1" Then Return True

    ' Rights are looked up by the user's group, this form's name and the user's module.
    objGroupAccessData = objGroupAccess.getDatByID(My.Forms.frmMainMenu.GetUserGroupID(), strFormName, My.Forms.frmMainMenu.GetUserModuleID())
    ' The view right opens the form; Load shows Apply only with the update right.
    If objGroupAccessData.strView = False Then
      Return False
    End If

    Return True

  End Function

  Private Sub p_SetUIValuesFromDataGrid()
    Me.txtPrinterLabel.Text = m_objConfigurationPrinter.GetValue("appSettings", "PrinterLabel")
    Me.txtPrinterDocument.Text = m_objConfigurationPrinter.GetValue("appSettings", "PrinterDocument")
  End Sub

  Private Sub p_UIToData()
    m_objConfigurationPrinterData.strPrinterLabel = Me.txtPrinterLabel.Text.Trim
    m_objConfigurationPrinterData.strPrinterDocument = Me.txtPrinterDocument.Text.Trim
  End Sub

  Private Sub p_ShowEx(ByVal objEx As Exception)
    MessageBox.Show(objEx.ToString)
  End Sub

  Private Sub p_SaveData()

    p_UIToData()

    m_objConfigurationPrinter.SetValue("appSettings", "PrinterLabel", m_objConfigurationPrinterData.strPrinterLabel)
    m_objConfigurationPrinter.SetValue("appSettings", "PrinterDocument", m_objConfigurationPrinterData.strPrinterDocument)
  End Sub

  Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
    Try
      p_SaveData()
      ' Runs only after both values save; if SetValue throws, Apply stays enabled so the user can
      ' retry.
      btnApply.Enabled = False
    Catch ex As Exception
      p_ShowEx(ex)
    End Try
  End Sub

End Class
