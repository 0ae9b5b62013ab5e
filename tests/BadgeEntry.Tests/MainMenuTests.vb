Imports System.Windows.Forms
Imports Xunit
Imports BadgeEntry

''' <summary>
''' The start, login and logout through the program's own forms (their default instances, as the
''' program joins them) against the SQL Server stand-in.
''' </summary>
<Collection("Database")>
Public Class MainMenuTests

    Private Shared Function LogIn(ByVal strUser As String, ByVal strPassword As String) As List(Of String)
        Dim frmMain As frmMainMenu = Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        frmMain.Show()
        If frmMain.btnLogin.Text = "Logout" Then frmMain.btnLogin.PerformClick()
        frmMain.btnLogin.PerformClick()
        Dim frmLogin As frmLogin = Global.BadgeEntry.My.MyProject.Forms.frmLogin
        frmLogin.txtUsername.Text = strUser
        frmLogin.txtPassword.Text = strPassword
        Using objWatcher As New MessageBoxWatcher
            frmLogin.btnLogin.PerformClick()
            Application.DoEvents()
            Return objWatcher.Messages
        End Using
    End Function

    <Fact>
    Public Sub AdministratorLogsInAndSeesTheModulesMenus()
        Dim frmMain As frmMainMenu = Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        Assert.Empty(LogIn("admin", "Admin"))

        Assert.Equal("Logout", frmMain.btnLogin.Text)
        Assert.Equal("admin", frmMain.GetUserID())
        Assert.True(frmMain.pnlGarvovanFR.Visible)
        Assert.True(frmMain.mnuTransaction.Visible)
        Assert.True(frmMain.mnuAdministration.Visible)
        Assert.False(frmMain.pnlBadgeOffline.Visible)
    End Sub

    <Theory>
    <InlineData("admin", "wrong", "Wrong password")>
    <InlineData("nobody", "admin", "Username doesnt exist")>
    <InlineData("admin", "", "Password cannot be empty")>
    Public Sub LoginIsRefusedWithItsMessage(ByVal strUser As String, ByVal strPassword As String, ByVal strMessage As String)
        Dim frmMain As frmMainMenu = Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        Assert.Equal(New String() {strMessage}, LogIn(strUser, strPassword))
        Assert.Equal("Login", frmMain.btnLogin.Text)
        Assert.False(frmMain.pnlGarvovanFR.Visible)
    End Sub

    <Fact>
    Public Sub LogoutHidesTheMenusAndWritesItsAuditRow()
        Dim frmMain As frmMainMenu = Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        LogIn("admin", "admin")
        frmMain.btnLogin.PerformClick()

        Assert.Equal("Login", frmMain.btnLogin.Text)
        Assert.Equal("", frmMain.GetUserID())
        Assert.False(frmMain.mnuAdministration.Visible)
        Dim dtbAudit As DataTable = New MsAuditTrailHistory.AuditTrailHistory().GetDataTableSearch("admin", "Logout", "Logout", "", "", Today, Today)
        Assert.NotEmpty(dtbAudit.Rows)
    End Sub
End Class
