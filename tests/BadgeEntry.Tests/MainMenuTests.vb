Imports System.Windows.Forms
Imports Xunit
Imports BadgeEntry

''' <summary>
''' The start, login and logout through the program's own forms (their default instances, as the
''' program joins them) against the SQL Server stand-in.
''' </summary>
<Collection("Database")>
Public Class MainMenuTests

    ''' <summary>
    ''' Shows the main menu, clicks Logout first when a session is open so that the next click opens
    ''' the login form, types the two values and clicks login while a MessageBoxWatcher is active.
    ''' It returns the texts of the message boxes that were shown, so an empty list means the login
    ''' raised no message.
    ''' </summary>
    Private Shared Function LogIn(ByVal strUser As String, ByVal strPassword As String) As List(Of String)
        Dim frmMain As frmMainMenu = Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        frmMain.Show()
        ' The button's text switches between "Login" and "Logout" with the session, so every call
        ' starts from a logged-out menu whatever the previous test left behind.
        If frmMain.btnLogin.Text = "Logout" Then frmMain.btnLogin.PerformClick()
        frmMain.btnLogin.PerformClick()
        Dim frmLogin As frmLogin = Global.BadgeEntry.My.MyProject.Forms.frmLogin
        frmLogin.txtUsername.Text = strUser
        frmLogin.txtPassword.Text = strPassword
        Using objWatcher As New MessageBoxWatcher
            frmLogin.btnLogin.PerformClick()
            ' DoEvents runs the queued UI work before the watcher is disposed, so boxes raised by
            ' the click are still recorded.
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
        ' After an administrator login, the module panel and both menus are shown and the
        ' offline-badge panel stays hidden.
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
        ' Each refused login shows exactly one box, with the expected text, and leaves the session
        ' closed.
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
        ' The search takes user "admin", form "Logout", action "Logout" and today as both range
        ' ends, so any logout by admin today satisfies it.
        Dim dtbAudit As DataTable = New MsAuditTrailHistory.AuditTrailHistory().GetDataTableSearch("admin", "Logout", "Logout", "", "", Today, Today)
        Assert.NotEmpty(dtbAudit.Rows)
    End Sub
    <Fact>
    Public Sub EveryMainMenuEntryOpensItsScreen()
        Dim frmMain As frmMainMenu = Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        LogIn("admin", "admin")
        Dim lstEntries As New List(Of Object)
        ' Walks the whole menu tree depth-first with a stack. Only leaf items, those without a
        ' drop-down, count as entries, and the login item is skipped.
        Dim stkItems As New Stack(Of ToolStripItem)(frmMain.MenuStrip1.Items.Cast(Of ToolStripItem))
        Do While stkItems.Count > 0
            ' TryCast yields Nothing for separators and other non-menu items, so they are dropped.
            Dim objItem As ToolStripMenuItem = TryCast(stkItems.Pop(), ToolStripMenuItem)
            If objItem Is Nothing OrElse objItem Is frmMain.mnuLogin Then Continue Do
            If objItem.DropDownItems.Count = 0 Then lstEntries.Add(objItem)
            For Each objChild As ToolStripItem In objItem.DropDownItems
                stkItems.Push(objChild)
            Next
        Loop
        ' All panel buttons and Button1 are added whether or not they are visible, because
        ' visibility depends on module and settings.
        lstEntries.AddRange(frmMain.pnlGarvovanFR.Controls.OfType(Of Button))
        lstEntries.AddRange(frmMain.pnlBadgeOffline.Controls.OfType(Of Button))
        lstEntries.Add(frmMain.Button1)

        Dim lstFailures As New List(Of String)
        For Each objEntry As Object In lstEntries
            ' Snapshot of the forms open before this entry, used to tell the forms it opened from
            ' the ones that were already there.
            Dim lstBefore As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
            Using objWatcher As New MessageBoxWatcher
                Try
                    If TypeOf objEntry Is Button Then
                        ' a click as the button's own (hidden buttons too: panels and buttons show by module and settings)
                        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(objEntry, {EventArgs.Empty})
                    Else
                        ' The late-bound PerformClick on an Object here is a ToolStripMenuItem's
                        ' click.
                        objEntry.PerformClick()
                    End If
                    Application.DoEvents()
                Catch ex As Exception
                    lstFailures.Add(objEntry.Name & ": " & ex.Message)
                End Try
                ' An entry passes if the watcher saw a dialog or a visible form appeared that was
                ' not in the snapshot.
                Dim bolOpened As Boolean = objWatcher.Dialogs.Count > 0 OrElse Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible AndAlso Not lstBefore.Contains(f))
                If Not bolOpened Then lstFailures.Add(objEntry.Name & ": no screen opened")
                ' ToList copies the collection because closing a form changes
                ' Application.OpenForms. Closing every new form lets the next entry start from the
                ' same set.
                For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToList
                    If Not lstBefore.Contains(frmOpen) Then frmOpen.Close()
                Next
                Application.DoEvents()
                ' Message boxes count as failures even when a screen did open.
                If objWatcher.Messages.Count > 0 Then lstFailures.Add(objEntry.Name & ": " & String.Join(" / ", objWatcher.Messages))
            End Using
        Next
        ' All failures are gathered first, so a single run reports every broken entry at once.
        Assert.True(lstFailures.Count = 0, String.Join(Environment.NewLine, lstFailures))
    End Sub
End Class
