Imports GARVOVAN.ComponentLib
Imports GARVOVAN.Constant
Imports BadgeEntry.MsUser
Imports BadgeEntry.MsCompanyInformation
Imports BadgeEntry.MsSettingPreparerAndEmployer
Imports BadgeEntry.MsSettingParameter

Partial Public Class frmSetting
    Inherits System.Windows.Forms.Form

    Private Sub p_ShowEx(ByVal objEx As Exception)
        MessageBox.Show(objEx.ToString())
    End Sub

    Private Sub p_SaveData()
        ' Copy the screen values into the three data objects first, or each Update below writes
        ' stale values.
        p_UIToData()


        ' Each audit entry follows its own Update. If an Update throws, the remaining saves, the
        ' main menu change and the success message are all skipped.
        m_objCompanyInformation.Update(m_objCompanyInformationData, "MainSetting")
        AuditTrailUpdateCompanyInformation(m_objCompanyInformationData)

        m_objSetting.Update(m_objSettingData)
        AuditTrailUpdateSetting(m_objSettingData)

        m_objSettingParameter.Update(m_objSettingParameterData)
        AuditTrailUpdateSettingParameter(m_objSettingParameterData)

        ' The main menu's company filter changes only after all three saves have completed.
        If chkShowDataFromAllCompany.Checked Then
            frmMainMenu.m_strCompanyName = ""
        Else
            frmMainMenu.m_strCompanyName = objUserData.strCompanyName
        End If
        GARVOVAN.ComponentLib.Notification.ShowMessage("Data has been save successfully")
    End Sub

End Class
