' Lets the user search audit trail history records and view them in a grid. On load, the form
' checks access through the group access data and closes itself if access is denied. The search
' button passes the trimmed filter boxes and the date pickers' dates to the history object's
' search and binds the returned table to the grid. The clear button resets the filters and rebinds
' the grid.
Imports GARVOVAN.ComponentLib.Notification
Imports GARVOVAN.ComponentLib.MsgBox
Imports GARVOVAN.ComponentLib.ExceptionHandler
Imports BadgeEntry.MsAuditTrailHistory
Imports BadgeEntry.MsAuditTrail
Imports BadgeEntry.MsGroupAccess
Imports BadgeEntry.MsUserSession
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports EnhancedDataGrid

Public Class frmAuditTrailHistory

    Dim objAuditTrail As New AuditTrailHistory
    Dim objAuditTrailData As New AuditTrailHistoryData
    Dim objGroupAccess As New GroupAccess
    Dim objGroupAccessData As New GroupAccessData
    ''' <summary>
    ''' Form key passed to the group access lookup.
    ''' </summary>
    Const strFormName As String = "AuditTrail"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            GARVOVAN.ComponentLib.Notification.ShowMessage("You do not have authorize to access this form!")
            ' Queues Close to run after the Load handler returns instead of closing the form while
            ' it is still loading.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

    End Sub

    Private Function CheckAuthorize() As Boolean
        ' Profile ID "1" skips the group lookup and is always allowed.
        If frmMainMenu.GetProfileID() = "1" Then
            Return True
        Else
            objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
            ' Only a false view flag denies access; otherwise control falls through to the final
            ' True.
            If objGroupAccessData.strView = False Then
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim frm As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        ' Disposed after the modal dialog returns, since a form shown with ShowDialog is not
        ' disposed when it closes.
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtSearchUsername.Text = String.Empty
        txtSearchForm.Text = String.Empty
        txtSearchField.Text = String.Empty
        txtSearchAction.Text = String.Empty
        txtSearchKey.Text = String.Empty
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = CStr(Today.Date)
        ' Passes a fixed literal as the username filter rather than the cleared username box; only
        ' the date part of each reset picker is used.
        dtgAuditTrail.DataSource = objAuditTrail.GetDataTableSearch("XXX000", txtSearchForm.Text.Trim, txtSearchAction.Text.Trim, txtSearchField.Text.Trim, txtSearchKey.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date)
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        dtgAuditTrail.DataSource = objAuditTrail.GetDataTableSearch(txtSearchUsername.Text.Trim, txtSearchForm.Text.Trim, txtSearchAction.Text.Trim, txtSearchField.Text.Trim, txtSearchKey.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date)
    End Sub
End Class
