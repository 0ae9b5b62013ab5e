' Edits the single settings record read through MsSetup.Setup, plus a two-column override list
' shown in a grid. InitData fills the editors and grid when the form loads. On save, btnSave_Click
' copies the editors back into the same objSetupData instance, logs each changed field, writes the
' record, and then rebuilds the override list from the grid. Flags are stored as "1"/"0" strings,
' and languages as "2" for Spanish and "1" otherwise. Entering certain inputs calls
' StartKeyboard(0), and cancelling calls StartKeyboard(1).
Imports DevExpress.XtraEditors.Repository

Public Class frmSetup
    Dim objSetup As New MsSetup.Setup
    ''' <summary>
    ''' Loaded in InitData and reused by btnSave_Click, so save overwrites the fields of the loaded
    ''' record rather than building a new one.
    ''' </summary>
    Dim objSetupData As New MsSetup.SetupData

    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    Private Sub frmEmployee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitData()
        ' Every load writes a "View" entry whose field, values and key are empty.
        InsertToAuditTrail("View", "Setup New Hire", "", "", "", "")
    End Sub

    Private Sub InsertToAuditTrail(strAction As String, strForm As String, strField As String, strOldValue As String, strNewValue As String, strKey As String)
        ' A new data object is created on each call so that no field carries over from the
        ' previous entry. Each entry is stamped with the current time and the user id held by
        ' frmMainMenu.
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData
        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = ""
        objAuditTrailData.strField = strField
        objAuditTrailData.strID = strKey
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = ""
        objAuditTrail.Insert(objAuditTrailData)
    End Sub

    Private Sub InitData()
        ' getDatByID takes no argument, so the form always works on the one setup record.
        objSetupData = objSetup.getDatByID
        With objSetupData
            txtArchiveDays.Text = .intArchiveDays
            txtOnlineFolder.Text = .strOnlineFolder
            chkIncludeI9.Checked = .bolIncludeI9
            cmbKeyboardPreference.EditValue = .str1
            Dim dt As DataTable = objSetup.GetOverrideList()
            For Each row As DataRow In dt.Rows
                ' Rows are appended without clearing the grid, and only the first two columns are
                ' read, each trimmed.
                dgOverrideList.Rows.Add(row(0).ToString.Trim, row(1).ToString.Trim)
            Next
            Dim strKeyboardPreference() As String = {"0", "1", "2", "3", "4", "5"}
            cmbKeyboardPreference.Properties.DataSource = strKeyboardPreference

            Dim strLanguage() As String = {"English", "Spanish"}
            cmbDefaultLanguage.Properties.DataSource = strLanguage
            cmbDefaultPDF.Properties.DataSource = strLanguage
            ' Only "1" ticks the box; any other stored value, including empty, leaves it unticked.
            chkGenerateZ.Checked = IIf(.str2 = "1", True, False)
            ' Only "2" shows Spanish, so any other code is displayed as English.
            cmbDefaultLanguage.EditValue = IIf(.str3 = "2", "Spanish", "English")
            cmbDefaultPDF.EditValue = IIf(.strDefaultPDFDoc = "2", "Spanish", "English")
            chkOpenPDF.Checked = IIf(.strOpenPDFAfterSave = "1", True, False)
            txtCompanyNameOnline.Text = .strCompanyNameOnline

            txtDefaultCrew.Text = .str4
            chkHideH2A.Checked = IIf(.strHideH2A = "1", True, False)
            chkAllowDuplicateSSNo.Checked = IIf(.strAllowDuplicateSSNo = "1", True, False)
        End With
    End Sub
    ''' <summary>
    ''' Also handles btnClose.Click. The keyboard call runs before the form closes.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        StartKeyboard(1)
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        With objSetupData
            .bolIncludeI9 = chkIncludeI9.Checked
            ' Val reads the leading number, so "30 days" gives 30 and "abc" gives 0.
            .intArchiveDays = Val(txtArchiveDays.Text.Trim)
            .strOnlineFolder = txtOnlineFolder.Text.Trim
            .strCompanyNameOnline = txtCompanyNameOnline.Text.Trim
            .str1 = cmbKeyboardPreference.EditValue.ToString().Trim
            .str2 = IIf(chkGenerateZ.Checked, "1", "0")
            ' This reverses the load mapping. A stored "0" was shown as English, so it is saved
            ' back as "1" and then logged as a change.
            .str3 = IIf(cmbDefaultLanguage.EditValue = "Spanish", "2", "1")
            .str4 = txtDefaultCrew.Text
            .strOpenPDFAfterSave = IIf(chkOpenPDF.Checked, "1", "0")
            .strDefaultPDFDoc = IIf(cmbDefaultPDF.EditValue = "Spanish", "2", "1")
            .strHideH2A = IIf(chkHideH2A.Checked, "1", "0")
            .strAllowDuplicateSSNo = IIf(chkAllowDuplicateSSNo.Checked, "1", "0")
        End With
        ' The changes are logged against the stored values, so before they are written.
        AuditTrailUpdate(objSetupData)
        objSetup.Update(objSetupData)

        ' All stored overrides are deleted and every complete grid row is reinserted, so the grid
        ' becomes the whole list.
        objSetup.DeleteOverrideList()
        For Each row As DataGridViewRow In dgOverrideList.Rows
            ' Rows where either cell is Nothing, such as a blank new row, are skipped and so are
            ' not reinserted.
            If Not (Not row.Cells(0).Value Is Nothing AndAlso Not row.Cells(1).Value Is Nothing) Then

            Else
                objSetup.InsertOverrideList(row.Cells(0).Value.ToString().Trim(), row.Cells(1).Value.ToString().Trim())
            End If

        Next
        ' The confirmation appears only after the record and override list have been written.
        SetAlertControl(Me, alertControl, Me.Text, "Data has been saved successfully")
    End Sub

    Private Sub AuditTrailUpdate(objData As MsSetup.SetupData)
        Dim objSetupOldData As MsSetup.SetupData
        ' The stored record is read again and compared field by field. Each difference adds one
        ' "Update" entry with the old and new values, so changing archive days from 30 to 45 logs
        ' "Archive Days", "30", "45". Boolean fields are passed to string parameters and are
        ' logged as "True" or "False".
        objSetupOldData = objSetup.getDatByID()

        If objSetupOldData.intArchiveDays <> objData.intArchiveDays Then
            InsertToAuditTrail("Update", "Setup New Hire", "Archive Days", objSetupOldData.intArchiveDays, objData.intArchiveDays, "")
        End If
        If objSetupOldData.str1 <> objData.str1 Then
            InsertToAuditTrail("Update", "Setup New Hire", "Keyboard Preference", objSetupOldData.str1, objData.str1, "")
        End If
        If objSetupOldData.strOnlineFolder <> objData.strOnlineFolder Then
            InsertToAuditTrail("Update", "Setup New Hire", "Online Folder", objSetupOldData.strOnlineFolder, objData.strOnlineFolder, "")
        End If
        If objSetupOldData.strCompanyNameOnline <> objData.strCompanyNameOnline Then
            InsertToAuditTrail("Update", "Setup New Hire", "Company Name Online", objSetupOldData.strCompanyNameOnline, objData.strCompanyNameOnline, "")
        End If
        If objSetupOldData.bolIncludeI9 <> objData.bolIncludeI9 Then
            InsertToAuditTrail("Update", "Setup New Hire", "Include I9", objSetupOldData.bolIncludeI9, objData.bolIncludeI9, "")
        End If
        If objSetupOldData.str2 <> objData.str2 Then
            InsertToAuditTrail("Update", "Setup New Hire", "Generate Z in front of Emp #", objSetupOldData.str2, objData.str2, "")
        End If
        If objSetupOldData.str3 <> objData.str3 Then
            InsertToAuditTrail("Update", "Setup New Hire", "Default Language For Custom Doc", objSetupOldData.str3, objData.str3, "")
        End If
        If objSetupOldData.str4 <> objData.str4 Then
            InsertToAuditTrail("Update", "Setup New Hire", "Default Crew", objSetupOldData.str4, objData.str4, "")
        End If
        If objSetupOldData.strOpenPDFAfterSave <> objData.strOpenPDFAfterSave Then
            InsertToAuditTrail("Update", "Setup New Hire", "Open PDF after save data", objSetupOldData.strOpenPDFAfterSave, objData.strOpenPDFAfterSave, "")
        End If
        If objSetupOldData.strDefaultPDFDoc <> objData.strDefaultPDFDoc Then
            InsertToAuditTrail("Update", "Setup New Hire", "Default PDF", objSetupOldData.strDefaultPDFDoc, objData.strDefaultPDFDoc, "")
        End If
        If objSetupOldData.strHideH2A <> objData.strHideH2A Then
            InsertToAuditTrail("Update", "Setup New Hire", "Hide H2A", objSetupOldData.strHideH2A, objData.strHideH2A, "")
        End If
        If objSetupOldData.strAllowDuplicateSSNo <> objData.strAllowDuplicateSSNo Then
            InsertToAuditTrail("Update", "Setup New Hire", "Allow Duplicate SS#", objSetupOldData.strAllowDuplicateSSNo, objData.strAllowDuplicateSSNo, "")
        End If

    End Sub

    Private Sub dgOverrideList_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgOverrideList.CellEnter
        ' Entering any grid cell, as well as the two text boxes handled below, calls
        ' StartKeyboard(0). The other editors do not make this call.
        StartKeyboard(0)
    End Sub

    Private Sub txt_Enter(sender As Object, e As EventArgs) Handles txtArchiveDays.Enter, txtOnlineFolder.Enter
        StartKeyboard(0)
    End Sub
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click

    End Sub

    Private Sub btnImportScript_Click(sender As Object, e As EventArgs) Handles btnImportScript.Click

    End Sub
End Class
