Imports GARVOVAN.ComponentLib

''' <summary>
''' The logged-in user changes their own password. Passwords are compared and stored as the login
''' does: the MD5 hex of the trimmed, upper-case text.
''' </summary>
Public Class frmChangePassword

    Private objUser As New MsUser.User
    Private Const strFormName As String = "ChangePassword"

    Private Sub frmChangePassword_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not frmMasterData.CheckAuthorize(strFormName) Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' BeginInvoke defers Close until the Load handler has returned, so the form is not
            ' closed from inside its own Load event; Exit Sub then skips the audit entry.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        frmMasterData.InsertToAuditTrail("View", "Change Password", "", "", "", "")
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            ' Blank means empty after trimming, so a password of only spaces counts as missing; an
            ' empty confirm box fails the comparison below instead.
            If txtOldPassword.Text.Trim = String.Empty Or txtNewPassword.Text.Trim = String.Empty Then
                Notification.FillRequired()
                Exit Sub
            End If
            ' Both sides are trimmed and upper-cased before comparing, so "abc " and "ABC" match,
            ' just as they would hash alike.
            If txtNewPassword.Text.Trim.ToUpper <> txtConfirmPassword.Text.Trim.ToUpper Then
                Notification.ShowMessage("New password and confirm password are not the same")
                txtConfirmPassword.Focus()
                Exit Sub
            End If

            Dim strUserID As String = frmMainMenu.GetUserID
            ' The old password is hashed the same way as the stored one; a wrong password stops
            ' here, before anything is written.
            If Not objUser.isPasswordCorrect(strUserID, frmLogin.MD5Hash(txtOldPassword.Text.Trim.ToUpper)) Then
                Notification.ShowMessage("Wrong old password")
                txtOldPassword.Focus()
                Exit Sub
            End If

            objUser.changePassword(strUserID, frmLogin.MD5Hash(txtNewPassword.Text.Trim.ToUpper))
            ' The audit entry records only the user ID, never the password or its hash.
            frmMasterData.InsertToAuditTrail("Update", "Change Password", "Password", "", "", strUserID)
            Notification.ShowMessage("Password has been changed successfully")
            Me.Close()
        Catch ex As Exception
            ' Any failure in the checks or the save is shown here, and the form stays open for
            ' another try.
            frmMasterData.p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
