' On load, the form fills default values, initializes its data, then logs a "View" audit entry for
' "New Hire"; the audit helper builds a record stamped with the current time and the main menu's
' user ID and hands it to the shared audit trail object.
Partial Public Class frmEmployeeInput
    Inherits DevExpress.XtraEditors.XtraForm

#Region "default value"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub frmEmployeeTablet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetDefaultValue()
        InitData()
        ' Runs last so the entry sees the employee ID box after SetDefaultValue and InitData have
        ' run.
        InsertToAuditTrail("View", "New Hire", "", "", "", "", strID, "")
    End Sub
    Private Sub InsertToAuditTrail(strAction As String, strForm As String, strSubForm As String, strField As String, strOldValue As String, strNewValue As String, strKey As String, strDescription As String)
        ' A fresh record per call keeps earlier inserted entries from being overwritten through
        ' the shared field.
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData()
        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = My.Forms.frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = strSubForm
        objAuditTrailData.strField = ""
        ' The record's ID is read from the employee ID box at call time.
        objAuditTrailData.strID = txtEmployeeID.Text
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = strDescription
        objAuditTrail.Insert(objAuditTrailData)
    End Sub
#End Region
End Class
