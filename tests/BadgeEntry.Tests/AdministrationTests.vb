Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports BadgeEntry

''' <summary>
''' Session and administration jobs through the program's own forms (their default instances):
''' farm choice, password change, script import, users, groups, group and main-menu access, audit
''' trail and the connection configuration.
''' </summary>
<Collection("Database")>
Public Class AdministrationTests

    ''' <summary>
    ''' Gives back the My.Forms default instance, so every test drives one shared main menu; its
    ''' login button text and button visibility carry over from test to test, which is why each test
    ''' ends by logging out in Finally.
    ''' </summary>
    Private Shared ReadOnly Property frmMain As frmMainMenu
        Get
            Return Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        End Get
    End Property

    ''' <summary>
    ''' Runs a click while a timer hands every open form to fncAnswer (to fill a dialog and close
    ''' it); message boxes are answered Yes when they ask, otherwise closed, and their texts kept.
    ''' </summary>
    Private Shared Function p_Click(ByVal objClick As Action, Optional ByVal fncAnswer As Action(Of Form) = Nothing) As List(Of String)
        ' Message box texts are added in the order the timer finds the boxes, and the tests
        ' compare whole arrays against that order; an empty list means no message box appeared
        ' during the click.
        Dim lstMessages As New List(Of String)
        ' A Windows Forms timer ticks only while a message loop runs on this thread, so its ticks
        ' come from inside the modal loop of a dialog or message box that the click opens, or from
        ' DoEvents; the Using block disposes it when the click returns so it cannot act on later
        ' tests.
        Using objTimer As New Timer With {.Interval = 50}
            AddHandler objTimer.Tick, Sub()
                                          ' The open forms are copied to a list first because
                                          ' answering one can close it, and closing would change
                                          ' Application.OpenForms while it is being enumerated.
                                          For Each objForm As Form In Application.OpenForms.Cast(Of Form).ToList
                                              ' A form counts as a message box when its type has a
                                              ' non-public instance field named msgbox_text, whose
                                              ' value is the text that is recorded.
                                              Dim objField = objForm.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                              If objField IsNot Nothing Then
                                                  lstMessages.Add(CStr(objField.GetValue(objForm)))
                                                  ' The ampersand is removed so a mnemonic such as
                                                  ' "&Yes" still matches; a box with Yes gets Yes, and
                                                  ' any other box is closed, which ends its modal loop
                                                  ' and lets the clicked code go on.
                                                  Dim btnYes As Button = p_Find(Of Button)(objForm, Function(b) b.Text.Replace("&", "") = "Yes")
                                                  If btnYes IsNot Nothing Then btnYes.PerformClick() Else objForm.Close()
                                              ElseIf fncAnswer IsNot Nothing AndAlso objForm.Visible Then
                                                  fncAnswer(objForm)
                                              End If
                                          Next
                                      End Sub
            objTimer.Start()
            ' objClick runs synchronously: while a modal form it opens is showing, this call does
            ' not return until the timer has answered that form.
            objClick()
            ' One DoEvents pass lets queued messages run, and a pending tick may fire, before the
            ' timer is disposed.
            Application.DoEvents()
        End Using
        Return lstMessages
    End Function

    ''' <summary>
    ''' The search is depth-first: a child is tested before its own children, controls are visited
    ''' in Controls order, the first match is returned, and Nothing comes back when nothing matches.
    ''' The type test runs first, so fncMatch only ever receives a T.
    ''' </summary>
    Private Shared Function p_Find(Of T As Control)(ByVal objParent As Control, ByVal fncMatch As Func(Of T, Boolean)) As T
        For Each objChild As Control In objParent.Controls
            If TypeOf objChild Is T AndAlso fncMatch(CType(objChild, T)) Then Return CType(objChild, T)
            Dim objFound As T = p_Find(Of T)(objChild, fncMatch)
            If objFound IsNot Nothing Then Return objFound
        Next
        Return Nothing
    End Function

    Private Shared Function p_Scalar(ByVal strSql As String, ParamArray arrValues() As Object) As Object
        Using cn As New SqlConnection(Global.BadgeEntry.Setting.strConnection)
            cn.Open()
            Using cmd As New SqlCommand(strSql, cn)
                For i As Integer = 0 To arrValues.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, arrValues(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' A user as frmUser stores one: the password is the MD5 of its upper-case text.
    ''' </summary>
    Private Shared Sub p_AddUser(ByVal strUser As String, ByVal strPassword As String, ByVal strProfile As String, ByVal strGroup As String, Optional ByVal strCompany As String = "", Optional ByVal bolUseFarm As Boolean = False)
        ' Any user of that name is deleted first so a rerun starts from a known row; every user
        ' added here gets module "1". For example, "farm1" is stored as MD5Hash("FARM1").
        Dim objUser As New MsUser.User
        If objUser.isUsernameExist(strUser) Then objUser.Delete(strUser)
        objUser.Insert(New MsUser.UserData With {.Username = strUser, .Password = frmLogin.MD5Hash(strPassword.ToUpper), .Profile = strProfile,
                                                 .UserGroup = strGroup, .strModuleID = "1", .strCompanyName = strCompany, .strPreparerDefault = "",
                                                 .strState = "", .strDefaultDate = "", .bolUseFarm = bolUseFarm})
    End Sub

    ''' <summary>
    ''' The login form's default instance is filled in before its button is pressed through p_Click,
    ''' so a farm-choice dialog or message box that appears after login is answered; the returned
    ''' list holds any message texts.
    ''' </summary>
    Private Shared Function p_LogIn(ByVal strUser As String, ByVal strPassword As String, Optional ByVal fncAnswer As Action(Of Form) = Nothing) As List(Of String)
        frmMain.Show()
        ' A session left open would turn the next click into a logout, so it is closed first; the
        ' click that follows then opens the login form.
        If frmMain.btnLogin.Text = "Logout" Then frmMain.btnLogin.PerformClick()
        frmMain.btnLogin.PerformClick()
        Dim frmLogin As frmLogin = Global.BadgeEntry.My.MyProject.Forms.frmLogin
        frmLogin.txtUsername.Text = strUser
        frmLogin.txtPassword.Text = strPassword
        Return p_Click(Sub() frmLogin.btnLogin.PerformClick(), fncAnswer)
    End Function

    ''' <summary>
    ''' Does nothing when no session is open, so it can be called from every Finally, including
    ''' after a failed login.
    ''' </summary>
    Private Shared Sub p_LogOut()
        If frmMain.btnLogin.Text = "Logout" Then frmMain.btnLogin.PerformClick()
    End Sub

    <Fact>
    Public Sub FarmUserChoosesFarmAndEmployerAtLogin()
        ' The farms are deleted before they are inserted so reruns do not pile up rows. The
        ' employer row is never deleted, so MAX(ID) picks the newest row of that description.
        p_Scalar("DELETE FROM MsFarm WHERE strFarm IN (@p0, @p1)", "Valley Farm", "Packing House")
        p_Scalar("INSERT INTO MsFarm (strFarm, strLocation) VALUES (@p0, @p1)", "Valley Farm", "Salinas")
        p_Scalar("INSERT INTO MsFarm (strFarm, strLocation) VALUES (@p0, @p1)", "Packing House", "Yuma")
        p_Scalar("INSERT INTO MsEmployer (strDescription) VALUES (@p0)", "Acme Growers")
        Dim intEmployer As Integer = CInt(p_Scalar("SELECT MAX(ID) FROM MsEmployer WHERE strDescription = @p0", "Acme Growers"))
        ' With no WHERE, every settings row turns the farm choice on; Finally turns it off again
        ' so other tests log in without the farm dialog.
        p_Scalar("UPDATE SettingParameter SET bolUseFarm = @p0", True)
        p_AddUser("farmer", "farm1", "1", "Administrator", "Valley Farm", True)
        Try
            Dim frmSelect As frmSelectFarm = Nothing
            ' The answer acts only on the farm dialog. The employer is chosen through
            ' SelectedIndex, using the index of the matching row in the combo's DataTable, which
            ' relies on the combo listing the rows in table order.
            Dim lstMessages = p_LogIn("farmer", "farm1", Sub(objForm)
                                                            If TypeOf objForm Is frmSelectFarm Then
                                                                frmSelect = CType(objForm, frmSelectFarm)
                                                                Dim dtbEmployer As DataTable = CType(frmSelect.cmbEmployer.DataSource, DataTable)
                                                                frmSelect.cmbEmployer.SelectedIndex = dtbEmployer.Rows.IndexOf(dtbEmployer.Select("EmployerName = 'Acme Growers'")(0))
                                                                frmSelect.cmbFarm.SelectedValue = "Valley Farm"
                                                                frmSelect.btnDone.PerformClick()
                                                            End If
                                                        End Sub)

            ' No message box at login, together with a captured dialog, shows that the farm choice
            ' ran instead of a warning.
            Assert.Empty(lstMessages)
            Assert.NotNull(frmSelect)
            ' the user's company holds "farm": only farm sites are offered
            Dim arrFarms As String() = CType(frmSelect.cmbFarm.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("strFarm"))).ToArray
            Assert.Contains("Valley Farm", arrFarms)
            ' Each offered farm must contain "farm" in any case; for example "Valley Farm" passes,
            ' while the "Packing House" row inserted above would fail.
            Assert.All(arrFarms, Sub(strFarm) Assert.Contains("farm", strFarm.ToLower))
            Assert.True(frmMain.btnSelectFarm.Visible)
            Assert.Equal(intEmployer.ToString, frmMain.GetEmployerID)
            Assert.Equal("Valley Farm", frmMain.GetCompanyNameInReport)
            ' The title is expected to end with user, farm and employer joined by " - ".
            Assert.EndsWith(" - farmer - Valley Farm - Acme Growers", frmMain.Text)

            ' a packing house clears the farm of the session
            p_Scalar("UPDATE MsUser SET strCompanyName = @p0 WHERE Username = @p1", "Packing Co", "farmer")
            ' The company is changed in the database behind the open session and the dialog is
            ' only confirmed, so the result depends on the dialog reading the user's company again
            ' when it opens.
            p_Click(Sub() frmMain.btnSelectFarm.PerformClick(), Sub(objForm)
                                                                    If TypeOf objForm Is frmSelectFarm Then CType(objForm, frmSelectFarm).btnDone.PerformClick()
                                                                End Sub)
            Assert.Equal("", frmMain.GetCompanyNameInReport)
            Assert.Contains(" - PACKING HOUSE", frmMain.Text)
        Finally
            ' Restored before logging out so later logins in other tests get no farm dialog.
            p_Scalar("UPDATE SettingParameter SET bolUseFarm = @p0", False)
            p_LogOut()
        End Try
    End Sub

    <Fact>
    Public Sub UserChangesOwnPassword()
        p_AddUser("pwuser", "old", "1", "Administrator")
        p_LogIn("pwuser", "old")
        Dim objUser As New MsUser.User
        Try
            frmMain.mnuChangePassword.PerformClick()
            Dim frmChange As frmChangePassword = Global.BadgeEntry.My.MyProject.Forms.frmChangePassword

            ' The new and confirm values differ only in case, yet the reply is about the old
            ' password, so that check is expected to come before the comparison.
            frmChange.txtOldPassword.Text = "wrong"
            frmChange.txtNewPassword.Text = "New1"
            frmChange.txtConfirmPassword.Text = "new1"
            Assert.Equal({"Wrong old password"}, p_Click(Sub() frmChange.btnSave.PerformClick()))

            ' "OLD" is accepted for a password created as "old" because both are hashed
            ' upper-cased; the mismatched confirmation then must leave the stored hash unchanged.
            frmChange.txtOldPassword.Text = "OLD"
            frmChange.txtConfirmPassword.Text = "new2"
            Assert.Equal({"New password and confirm password are not the same"}, p_Click(Sub() frmChange.btnSave.PerformClick()))
            Assert.True(objUser.isPasswordCorrect("pwuser", frmLogin.MD5Hash("OLD")))

            ' "new1" against "New1" passes, so the comparison ignores case, and the stored hash is
            ' that of "NEW1".
            frmChange.txtConfirmPassword.Text = "new1"
            Assert.Equal({"Password has been changed successfully"}, p_Click(Sub() frmChange.btnSave.PerformClick()))
            Assert.True(objUser.isPasswordCorrect("pwuser", frmLogin.MD5Hash("NEW1")))
        Finally
            p_LogOut()
        End Try
        ' Logging in with the new password in lower case gives no message box, that is, a clean
        ' login.
        Assert.Empty(p_LogIn("pwuser", "new1"))
        p_LogOut()
    End Sub

    <Fact>
    Public Sub ImportScriptRunsEveryLineAndKeepsItsHistory()
        ' A new GUID in its 32-digit "N" form makes the file name unique for each run. The
        ' script's second line updates the row that its first line inserts, so the final "updated"
        ' value shows that both lines ran in order.
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "Script" & Guid.NewGuid().ToString("N") & ".sql")
        File.WriteAllLines(strFile, {"INSERT INTO MsCrew (strCrew, strDescription) VALUES ('Crew Script', 'from a script')",
                                     "UPDATE MsCrew SET strDescription = 'updated' WHERE strCrew = 'Crew Script'"})
        p_LogIn("admin", "admin")
        Try
            frmMain.mnuImportScript.PerformClick()
            Dim frmImport As frmImportScript = Global.BadgeEntry.My.MyProject.Forms.frmImportScript
            Dim lstMessages = p_Click(Sub() frmImport.btnImport.PerformClick(),
                                      Sub(objForm)
                                          ' the open-file dialog: its file name box and Open button
                                          Dim btnOpen As Button = p_Find(Of Button)(objForm, Function(b) b.Text.Replace("&", "") = "Open")
                                          ' The exact type test leaves out ComboBox subclasses,
                                          ' and the DropDown style leaves out drop-down lists; any
                                          ' form without both controls, the main menu for example,
                                          ' is skipped.
                                          Dim cmbName As ComboBox = p_Find(Of ComboBox)(objForm, Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                          If btnOpen Is Nothing OrElse cmbName Is Nothing Then Exit Sub
                                          cmbName.Text = strFile
                                          btnOpen.PerformClick()
                                      End Sub)

            ' The confirmation is answered Yes by p_Click before the success message appears.
            Assert.Equal({"This procedure will import script to application, are you sure?", "Script has been executed successfully"}, lstMessages)
            Assert.Equal("updated", p_Scalar("SELECT strDescription FROM MsCrew WHERE strCrew = @p0", "Crew Script"))
            Dim dtbHistory As DataTable = New MsImportScript.ImportScript().GetDataTableSearch("", "admin", Today, Today)
            ' Both script lines contain "Crew Script", so two history rows from today by admin
            ' mean that each line was stored on its own.
            Assert.Equal(2, dtbHistory.Select("Query LIKE '%Crew Script%'").Length)
            frmImport.Close()
        Finally
            p_LogOut()
            File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub AdministratorAddsAndEditsAUser()
        Dim objUser As New MsUser.User
        ' Removed first so that New and Save do not run into the duplicate-name refusal that is
        ' tested further down.
        If objUser.isUsernameExist("clerk1") Then objUser.Delete("clerk1")
        p_LogIn("admin", "admin")
        Try
            frmMain.mnuUser.PerformClick()
            Dim frmUser As frmUser = Global.BadgeEntry.My.MyProject.Forms.frmUser
            ' Looks up an edit control by the name "ctl" followed by the argument; for example
            ' "Username" finds ctlUsername.
            Dim fncBox = Function(strField As String) p_Find(Of Control)(frmUser, Function(c) c.Name = "ctl" & strField)

            frmUser.btnNew.PerformClick()
            fncBox("Username").Text = "clerk1"
            fncBox("Password").Text = "pw1"
            fncBox("Profile").Text = "2"
            CType(fncBox("strModuleID"), ComboBox).SelectedValue = "1"
            fncBox("strState").Text = "CA"
            CType(fncBox("bolUseFarm"), CheckBox).Checked = True
            Assert.Equal({"Data has been saved successfully"}, p_Click(Sub() frmUser.btnSave.PerformClick()))

            Dim objData As MsUser.UserData = objUser.getDatByID("clerk1")
            ' The plain "pw1" typed into the form is expected to be stored as the MD5 of "PW1".
            Assert.Equal(frmLogin.MD5Hash("PW1"), objData.Password)
            Assert.Equal("2", objData.Profile)
            Assert.Equal("1", objData.strModuleID)
            Assert.Equal("CA", objData.strState)
            Assert.True(objData.bolUseFarm)

            ' a second user of the same name is refused
            frmUser.btnNew.PerformClick()
            fncBox("Username").Text = "clerk1"
            fncBox("Password").Text = "other"
            Assert.Equal({"Username already exist"}, p_Click(Sub() frmUser.btnSave.PerformClick()))

            ' editing with the password box empty keeps the password
            Dim dtb As DataTable = CType(frmUser.dtgHeader.DataSource, DataTable)
            ' Moving the grid's current row, then pumping messages, lets the form fill the edit
            ' boxes from that row; the next assertion checks that this happened.
            frmUser.dtgHeader.CurrentRowIndex = dtb.Rows.IndexOf(dtb.Select("Username = 'clerk1'")(0))
            Application.DoEvents()
            Assert.Equal("clerk1", fncBox("Username").Text)
            fncBox("strState").Text = "AZ"
            Assert.Equal({"Data has been saved successfully"}, p_Click(Sub() frmUser.btnSave.PerformClick()))
            objData = objUser.getDatByID("clerk1")
            Assert.Equal("AZ", objData.strState)
            ' The hash stays that of "PW1" even though this save ran with the password box empty.
            Assert.Equal(frmLogin.MD5Hash("PW1"), objData.Password)
            frmUser.Close()
        Finally
            p_LogOut()
        End Try
    End Sub

    <Fact>
    Public Sub AdministratorAddsAGroupAndCannotDeleteOneInUse()
        Dim objUserGroup As New MsUserGroup.UserGroup
        ' Removed first so that the New and Save that follow add a fresh group.
        If objUserGroup.isDataExist("Pickers") Then objUserGroup.Delete("Pickers")
        p_LogIn("admin", "admin")
        Try
            frmMain.mnuUserGroup.PerformClick()
            Dim frmGroup As frmUserGroup = Global.BadgeEntry.My.MyProject.Forms.frmUserGroup
            frmGroup.btnNew.PerformClick()
            p_Find(Of TextBox)(frmGroup, Function(c) c.Name = "ctlUserGroup").Text = "Pickers"
            Assert.Equal({"Data has been saved successfully"}, p_Click(Sub() frmGroup.btnSave.PerformClick()))
            Assert.True(objUserGroup.isDataExist("Pickers"))

            ' "Administrator" is admin's group
            Dim dtb As DataTable = CType(frmGroup.dtgHeader.DataSource, DataTable)
            frmGroup.dtgHeader.CurrentRowIndex = dtb.Rows.IndexOf(dtb.Select("UserGroup = 'Administrator'")(0))
            Application.DoEvents()
            ' Yes is given to the delete confirmation, so the refusal that follows comes from the
            ' in-use check and not from the user saying No.
            Assert.Equal({"Do you want to delete this data ?", "User group is still used by a user"}, p_Click(Sub() frmGroup.btnDelete.PerformClick()))
            Assert.True(objUserGroup.isDataExist("Administrator"))
            frmGroup.Close()
        Finally
            p_LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' A click on a check box cell as the user's own (mouse down on the cell).
    ''' </summary>
    Private Shared Sub p_ClickCell(ByVal dtg As DataGrid, ByVal intRow As Integer, ByVal intColumn As Integer)
        ' Control.OnMouseDown is protected, so it is reached through reflection; Invoke dispatches
        ' it virtually, so DataGrid's own override handles a left press at the cell's centre. For
        ' example, a cell at X 100 with width 75 gets X 100 + 37 = 137. DoEvents then lets the
        ' grid process what follows from the press.
        Dim rct As Drawing.Rectangle = dtg.GetCellBounds(intRow, intColumn)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dtg,
            {New MouseEventArgs(MouseButtons.Left, 1, rct.X + rct.Width \ 2, rct.Y + rct.Height \ 2, 0)})
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub GroupAccessTicksAreSavedAndOpenTheFormToTheGroup()
        Dim objUserGroup As New MsUserGroup.UserGroup
        ' The group is created only if it is missing and is never deleted, so reruns reuse it; its
        ' user is re-created each time with profile "2".
        If Not objUserGroup.isDataExist("Auditors") Then objUserGroup.Insert(New MsUserGroup.UserGroupData With {.UserGroup = "Auditors"})
        p_AddUser("auditor", "audit", "2", "Auditors")
        p_LogIn("admin", "admin")
        Try
            frmMain.mnuGroupAccess.PerformClick()
            Dim frmAccess As frmGroupAccess = Global.BadgeEntry.My.MyProject.Forms.frmGroupAccess
            ' with nothing chosen yet Save is refused; then as a user picks them from the lists
            Assert.Empty(p_Click(Sub() frmAccess.btnSave.PerformClick()))
            frmAccess.cmbUserModule.SelectedValue = "1"
            frmAccess.cmbUserGroup.SelectedValue = "Auditors"
            ' The combos are set through SelectedValue, as a choice from the list would set them,
            ' before Load Data fills the grid.
            Assert.Empty(p_Click(Sub() frmAccess.btnLoadData.PerformClick()))
            Dim dtb As DataTable = CType(frmAccess.dtgHeader.DataSource, DataTable)
            Dim intRow As Integer = dtb.Rows.IndexOf(dtb.Select("FormName = 'AuditTrail'")(0))
            ' Grid column 2 is expected to be the View tick, which the next assertion reads from
            ' the bound row.
            p_ClickCell(frmAccess.dtgHeader, intRow, 2)
            Assert.True(CBool(dtb.Rows(intRow)("bolView")))
            Assert.Equal({"Data has been saved successfully"}, p_Click(Sub() frmAccess.btnSave.PerformClick()))
            frmAccess.Close()

            Dim objData = New MsGroupAccess.GroupAccess().getDatByID("Auditors", "AuditTrail", "1")
            ' Only the clicked right is set: Insert stays off, and another form's View stays off.
            Assert.True(objData.strView)
            Assert.False(objData.strInsert)
            Assert.False(New MsGroupAccess.GroupAccess().getDatByID("Auditors", "ImportScript", "1").strView)
        Finally
            p_LogOut()
        End Try

        ' the group's user opens the audit trail (shown by the module's main menu access) and finds
        ' the logins; the import script screen stays closed to the group
        p_LogIn("auditor", "audit")
        Try
            Assert.True(frmMain.mnuAuditTrail.Available)
            frmMain.mnuAuditTrail.PerformClick()
            Dim frmAudit As frmAuditTrailHistory = Global.BadgeEntry.My.MyProject.Forms.frmAuditTrailHistory
            Assert.True(frmAudit.Visible)
            frmAudit.txtSearchUsername.Text = "auditor"
            frmAudit.txtSearchAction.Text = "Login"
            frmAudit.btnSearch.PerformClick()
            ' The search is expected to find rows because the auditor's own login just before was
            ' recorded.
            Assert.NotEmpty(CType(frmAudit.dtgAuditTrail.DataSource, DataTable).Rows)
            frmAudit.btnSearch.PerformClick()
            frmAudit.Close()

            ' The form is shown directly, without the menu, so the refusal must come from the form
            ' itself.
            Assert.Equal({"You do not have authorize to access this form!"}, p_Click(Sub() Global.BadgeEntry.My.MyProject.Forms.frmImportScript.Show()))
        Finally
            p_LogOut()
        End Try
    End Sub

    <Fact>
    Public Sub MainMenuAccessDecidesTheButtonsOfAModuleUser()
        p_AddUser("menuuser", "menu", "2", "Administrator")
        p_LogIn("admin", "admin")
        ' Taken before Try so Finally can reach it; Finally fetches it again because Close can
        ' dispose the default instance.
        Dim frmAccess As frmMainMenuAccess = Global.BadgeEntry.My.MyProject.Forms.frmMainMenuAccess
        Try
            frmMain.mnuMainMenu.PerformClick()
            ' With no module chosen, Save is expected to show no message at all.
            Assert.Empty(p_Click(Sub() frmAccess.btnSave.PerformClick()))
            frmAccess.cmbUserModule.SelectedValue = "1"
            ' before Load Data the module's rights are not shown, so Save keeps them
            Assert.Empty(p_Click(Sub() frmAccess.btnSave.PerformClick()))
            ' The stored I-9 right is still on after the Save made before Load Data.
            Assert.True(New MsMainMenuAccess.MainMenuAccess().getDatByID("1").bolFormI9)
            Assert.Empty(p_Click(Sub() frmAccess.btnLoadData.PerformClick()))
            Assert.True(frmAccess.dtgHeader1.Visible)
            Dim dtb As DataTable = CType(frmAccess.dtgHeader1.DataSource, DataTable)
            ' Row 0, column 0 is the Badge Entry tick; the click turns its stored true to false.
            p_ClickCell(frmAccess.dtgHeader1, 0, 0)
            Assert.False(CBool(dtb.Rows(0)("bolBadgeEntry")))
            ' The Crew flag is set straight in the bound table, and Save is expected to store it
            ' just like a clicked tick.
            dtb.Rows(0)("bolCrew") = False
            Assert.Equal({"Data has been saved successfully"}, p_Click(Sub() frmAccess.btnSave.PerformClick()))

            Dim objData = New MsMainMenuAccess.MainMenuAccess().getDatByID("1")
            Assert.False(objData.bolBadgeEntry)
            Assert.False(objData.bolCrew)
            ' Rights that were not touched are expected to stay on after the save.
            Assert.True(objData.bolCompanyName)
            Assert.True(objData.bolFormI9)
        Finally
            p_LogOut()
        End Try

        Try
            p_LogIn("menuuser", "menu")
            ' A profile "2" user with module "1" is expected to see exactly the buttons that
            ' module's row now allows, and no Administration menu.
            Assert.False(frmMain.mnuAdministration.Visible)
            Assert.False(frmMain.btnGarvovanFRBadgeEntry.Visible)
            Assert.False(frmMain.btnGarvovanFRCrew.Visible)
            Assert.True(frmMain.btnGarvovanFRFormI9.Visible)
            Assert.True(frmMain.btnGarvovanFRCompanyName.Visible)
            ' the administrator after them sees the buttons of a first login again
            p_LogOut()
            p_LogIn("admin", "admin")
            Assert.True(frmMain.btnGarvovanFRBadgeEntry.Visible)
            Assert.True(frmMain.btnGarvovanFRCrew.Visible)
            ' The I-9 button hidden for the administrator shows that the previous user's button
            ' state is not reused.
            Assert.False(frmMain.btnGarvovanFRFormI9.Visible)
        Finally
            ' Module "1" is restored by loading its rights, ticking every column through Select
            ' All and saving, so later tests again find Badge Entry, Crew and the others on.
            p_LogOut()
            p_LogIn("admin", "admin")
            frmMain.mnuMainMenu.PerformClick()
            frmAccess = Global.BadgeEntry.My.MyProject.Forms.frmMainMenuAccess
            frmAccess.cmbUserModule.SelectedValue = "1"
            p_Click(Sub() frmAccess.btnLoadData.PerformClick())
            frmAccess.btnSelectAll.PerformClick()
            p_Click(Sub() frmAccess.btnSave.PerformClick())
            frmAccess.Close()
            p_LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' The dark pixels of a cell as the grid draws it (a ticked box has its tick, an unticked none).
    ''' </summary>
    Private Shared Function p_DarkPixels(ByVal dtg As DataGrid, ByVal intRow As Integer, ByVal intColumn As Integer) As Integer
        ' The whole grid is rendered to a bitmap, and pixels darker than 0.3 brightness are
        ' counted inside the cell, two pixels in from each edge so that grid lines are skipped.
        ' Right is exclusive, so for a cell from X 0 with width 20 the columns scanned are 2 to
        ' 17.
        Dim rct As Drawing.Rectangle = dtg.GetCellBounds(intRow, intColumn)
        Dim intDark As Integer = 0
        Using bmp As New Drawing.Bitmap(dtg.Width, dtg.Height)
            dtg.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, dtg.Width, dtg.Height))
            For intX As Integer = rct.X + 2 To rct.Right - 3
                For intY As Integer = rct.Y + 2 To rct.Bottom - 3
                    If bmp.GetPixel(intX, intY).GetBrightness() < 0.3 Then intDark += 1
                Next
            Next
        End Using
        Return intDark
    End Function

    <Fact>
    Public Sub MainMenuAccessDrawsTheFirstRowAsStoredAndAClickStoresTheToggle()
        ' Setting is switched off for module "3" so the first row starts with that column
        ' unticked.
        p_Scalar("UPDATE MainMenuAccess SET bolSetting = 0 WHERE strModuleID = @p0", "3")
        p_LogIn("admin", "admin")
        Try
            frmMain.mnuMainMenu.PerformClick()
            Dim frmAccess As frmMainMenuAccess = Global.BadgeEntry.My.MyProject.Forms.frmMainMenuAccess
            frmAccess.cmbUserModule.SelectedValue = "3"
            Assert.Empty(p_Click(Sub() frmAccess.btnLoadData.PerformClick()))
            ' one row per module: Badge Entry (column 0) is stored ticked, Setting (column 1) not
            Assert.True(p_DarkPixels(frmAccess.dtgHeader3, 0, 0) > 0)
            Assert.Equal(0, p_DarkPixels(frmAccess.dtgHeader3, 0, 1))
            p_ClickCell(frmAccess.dtgHeader3, 0, 1)
            Assert.True(p_DarkPixels(frmAccess.dtgHeader3, 0, 1) > 0)
            Assert.Equal({"Data has been saved successfully"}, p_Click(Sub() frmAccess.btnSave.PerformClick()))
            frmAccess.Close()
            Dim objData = New MsMainMenuAccess.MainMenuAccess().getDatByID("3")
            Assert.True(objData.bolSetting)
            ' The other tick in the row survives the save.
            Assert.True(objData.bolBadgeEntry)
        Finally
            p_LogOut()
        End Try
    End Sub

    <Fact>
    Public Sub ModuleWithoutMainMenuAccessStillLogsItsUserIn()
        p_AddUser("norow", "menu", "2", "Administrator")
        ' Renaming module "1" to "1-" leaves no access row for module "1", which is the module
        ' p_AddUser gives this user; Finally renames it back.
        p_Scalar("UPDATE MainMenuAccess SET strModuleID = @p0 WHERE strModuleID = @p1", "1-", "1")
        Try
            p_LogIn("norow", "menu")
            ' The login form closing shows that the login completed, and Badge Entry stays hidden
            ' because the module has no access row.
            Assert.False(Global.BadgeEntry.My.MyProject.Forms.frmLogin.Visible)
            Assert.False(frmMain.btnGarvovanFRBadgeEntry.Visible)
        Finally
            p_LogOut()
            p_Scalar("UPDATE MainMenuAccess SET strModuleID = @p0 WHERE strModuleID = @p1", "1", "1-")
        End Try
    End Sub

    <Fact>
    Public Sub SettingSavesAPreparerSignatureAndShowsItAgain()
        ' A blank 40 by 20 PNG under a unique temp name stands for the chosen signature file.
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "sig" & Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Drawing.Bitmap(40, 20)
            bmp.Save(strFile, Drawing.Imaging.ImageFormat.Png)
        End Using
        p_LogIn("admin", "admin")
        Try
            frmMain.btnGarvovanFRSetting.PerformClick()
            Dim frmSet As frmSetting = Global.BadgeEntry.My.MyProject.Forms.frmSetting
            ' the picture as Browse loads it (Mono's file dialog can hang when Open is clicked at once)
            frmSet.imgPreparerSignature.Load(strFile)
            Assert.Equal({"Data has been save successfully"}, p_Click(Sub() frmSet.btnApply.PerformClick()))
            frmSet.Close()
            ' The stored path is relative and uses a backslash whatever the platform, with the
            ' file's own name kept.
            Assert.Equal("Employee Image\" & Path.GetFileName(strFile), New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer().getData().PreparerSignature)
            ' opened again, the screen shows the stored signature
            frmMain.btnGarvovanFRSetting.PerformClick()
            Assert.NotNull(Global.BadgeEntry.My.MyProject.Forms.frmSetting.imgPreparerSignature.Image)

            ' another picture of the same name replaces it
            Dim strOther As String = Path.Combine(Directory.CreateDirectory(strFile & ".d").FullName, Path.GetFileName(strFile))
            Using bmp As New Drawing.Bitmap(30, 10)
                bmp.Save(strOther, Drawing.Imaging.ImageFormat.Png)
            End Using
            Global.BadgeEntry.My.MyProject.Forms.frmSetting.imgPreparerSignature.Load(strOther)
            p_Click(Sub() Global.BadgeEntry.My.MyProject.Forms.frmSetting.btnApply.PerformClick())
            Global.BadgeEntry.My.MyProject.Forms.frmSetting.Close()
            ' The backslashes of the stored relative path become the platform's separator before
            ' it is joined to the program folder, since a backslash does not separate folders
            ' outside Windows.
            Dim strStored As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer().getData().PreparerSignature.Replace("\", Path.DirectorySeparatorChar))
            Assert.Equal(File.ReadAllBytes(strOther), File.ReadAllBytes(strStored))
            File.Delete(strStored)
        Finally
            p_LogOut()
            File.Delete(strFile)
            If Directory.Exists(strFile & ".d") Then Directory.Delete(strFile & ".d", True)
            ' Removes the copy made in the program's Employee Image folder along with the temp
            ' files.
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Employee Image", Path.GetFileName(strFile)))
        End Try
    End Sub

    <Fact>
    Public Sub ConfigurationWritesTheConnectionSettingsAndTestsThem()
        ' This is the test domain's own config file; its text is saved here and written back in
        ' Finally, and RefreshSection makes ConfigurationManager read appSettings again instead of
        ' keeping cached values.
        Dim strConfig As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Dim strSaved As String = File.ReadAllText(strConfig)
        Try
            frmMain.Show()
            frmMain.mnuConfiguration.PerformClick()
            Dim frmConfig As frmConfiguration = Global.BadgeEntry.My.MyProject.Forms.frmConfiguration
            Assert.Equal("BadgeEntry", frmConfig.cmbDatabase.Text)
            Assert.Equal({"Successfully established a test connection."}, p_Click(Sub() frmConfig.btnTest.PerformClick()))

            ' Apply with nothing changed is expected to show no message; changing the database
            ' name enables it.
            Assert.Empty(p_Click(Sub() frmConfig.btnApply.PerformClick()))
            frmConfig.cmbDatabase.Text = "BadgeEntryCopy"
            Assert.True(frmConfig.btnApply.Enabled)
            Assert.Empty(p_Click(Sub() frmConfig.btnApply.PerformClick()))
            frmConfig.Close()
            Assert.Equal("BadgeEntryCopy", New GARVOVAN.SystemManager.Configuration().GetValue("appSettings", "Initial Catalog"))
            ' The server entry that was written stays in the file alongside the new database name.
            Assert.Contains("127.0.0.1,14331", File.ReadAllText(strConfig))

            ' a server that does not answer is refused and nothing is written
            frmConfig = Global.BadgeEntry.My.MyProject.Forms.frmConfiguration
            frmConfig.Show()
            Assert.Equal("BadgeEntryCopy", frmConfig.cmbDatabase.Text)
            frmConfig.cmbServer.Text = "127.0.0.1,1"
            frmConfig.cmbDatabase.Text = "Other"
            ' Apply is enabled by hand so the unreachable server reaches the connection test; the
            ' expected failure must leave the stored database name unchanged.
            frmConfig.btnApply.Enabled = True
            Assert.Equal({"Connection failed, please reconfigure your connection setting"}, p_Click(Sub() frmConfig.btnApply.PerformClick()))
            frmConfig.Close()
            Assert.Equal("BadgeEntryCopy", New GARVOVAN.SystemManager.Configuration().GetValue("appSettings", "Initial Catalog"))
        Finally
            File.WriteAllText(strConfig, strSaved)
            Configuration.ConfigurationManager.RefreshSection("appSettings")
        End Try
    End Sub
    <Fact>
    Public Sub SettingFtpStoresServerLoginAndPassword()
        p_LogIn("admin", "admin")
        Try
            frmMain.mnuSettingFTP.PerformClick()
            Dim frmFtp As frmSettingFTP = Global.BadgeEntry.My.MyProject.Forms.frmSettingFTP
            frmFtp.txtFTPServer.Text = "ftp.example.test"
            frmFtp.txtFTPLogin.Text = "farmftp"
            frmFtp.txtFTPPassword.Text = " s3cret "
            Assert.Equal({"Data has been saved successfully"}, p_Click(Sub() frmFtp.btnApply.PerformClick()))
            frmFtp.Close()
            Dim objData = New MsSettingParameter.SettingParameter().getData()
            Assert.Equal("ftp.example.test", objData.strFTPServer)
            Assert.Equal("farmftp", objData.strFTPLogin)
            ' The password was typed with spaces around it and is expected to be stored trimmed.
            Assert.Equal("s3cret", objData.strFTPPassword)
        Finally
            p_LogOut()
        End Try
    End Sub

    <Fact>
    Public Sub SettingExportStoresOrderAndVisibility()
        p_LogIn("admin", "admin")
        Try
            frmMain.mnuSettingExport.PerformClick()
            Dim frmExport As frmSettingExport = Global.BadgeEntry.My.MyProject.Forms.frmSettingExport
            ' The grid is bound to a DataView, so the edits go to its underlying table, which Save
            ' reads.
            Dim dtb As DataTable = CType(frmExport.dtgDetail.DataSource, DataView).Table
            Dim intRows As Integer = dtb.Rows.Count
            dtb.Select("intID = 2")(0)("intOrder") = 30
            dtb.Select("intID = 4")(0)("visible") = 0
            p_Click(Sub() frmExport.btnSave.PerformClick())
            frmExport.Close()
            Assert.Equal(30, CInt(p_Scalar("SELECT intOrder FROM SettingExport WHERE intID = @p0", 2)))
            Assert.Equal(0, CInt(p_Scalar("SELECT visible FROM SettingExport WHERE intID = @p0", 4)))
            ' An unchanged row count shows that the save neither added nor dropped rows.
            Assert.Equal(intRows, CInt(p_Scalar("SELECT COUNT(*) FROM SettingExport")))

            ' a save that fails on an empty order keeps the stored rows
            frmMain.mnuSettingExport.PerformClick()
            frmExport = Global.BadgeEntry.My.MyProject.Forms.frmSettingExport
            CType(frmExport.dtgDetail.DataSource, DataView).Table.Select("intID = 3")(0)("intOrder") = DBNull.Value
            ' The exception is expected to come straight out of PerformClick with no message box
            ' first; none could be answered here, because p_Click is not used.
            Assert.Throws(Of InvalidCastException)(Sub() frmExport.btnSave.PerformClick())
            frmExport.Close()
            Assert.Equal(intRows, CInt(p_Scalar("SELECT COUNT(*) FROM SettingExport")))
        Finally
            ' Every row's order is reset to its ID and every row is made visible again.
            p_Scalar("UPDATE SettingExport SET intOrder = intID, visible = 1")
            p_LogOut()
        End Try
    End Sub

    <Fact>
    Public Sub ReportTemplateChoiceIsSavedAsTheCompanysBadge()
        p_LogIn("admin", "admin")
        Try
            frmMain.btnGarvovanFRReportTemplate.PerformClick()
            Dim frmTemplate As frmReportTemplateNew = Global.BadgeEntry.My.MyProject.Forms.frmReportTemplateNew
            frmTemplate.lookupReportTemplate.EditValue = "5"
            Assert.Equal({"Data has been saved successfully"}, p_Click(Sub() frmTemplate.btnApply.PerformClick()))
            frmTemplate.Close()
            ' Trim lets the stored value match "5" even when it comes back with trailing spaces.
            Assert.Equal("5", New MsCompanyInformation.CompanyInformation().getData().ReportID.Trim)
        Finally
            p_LogOut()
        End Try
    End Sub

    <Fact>
    Public Sub SettingBadgeGivesACompanyItsBadgeLayout()
        ' The company row is rebuilt on each run with template "2", so the combo's starting value
        ' is known.
        p_Scalar("DELETE FROM MsCompanyName WHERE strCompanyName = @p0", "Hill Ranch")
        p_Scalar("INSERT INTO MsCompanyName (strCompanyName, strReportTemplateID) VALUES (@p0, @p1)", "Hill Ranch", "2")
        p_LogIn("admin", "admin")
        Try
            frmMain.btnGarvovanFRSettingBadge.PerformClick()
            Dim frmBadge As frmSettingBadge = Global.BadgeEntry.My.MyProject.Forms.frmSettingBadge
            Dim dtb As DataTable = CType(frmBadge.dtgHeader.DataSource, DataTable)
            ' Choosing the grid row, then pumping messages, makes the form load that company into
            ' its edit controls, including the template combo.
            frmBadge.dtgHeader.CurrentRowIndex = dtb.Rows.IndexOf(dtb.Select("strCompanyName = 'Hill Ranch'")(0))
            Application.DoEvents()
            Dim cmbTemplate As ComboBox = p_Find(Of ComboBox)(frmBadge, Function(c) c.Name = "ctlstrReportTemplateID")
            Assert.Equal("2", CStr(cmbTemplate.SelectedValue))
            cmbTemplate.SelectedValue = "6"
            Assert.Equal({"Data has been saved successfully"}, p_Click(Sub() frmBadge.btnSave.PerformClick()))
            frmBadge.Close()
            Assert.Equal("6", p_Scalar("SELECT strReportTemplateID FROM MsCompanyName WHERE strCompanyName = @p0", "Hill Ranch"))
        Finally
            p_LogOut()
        End Try
    End Sub

    <Fact>
    Public Sub CustomPdfFieldValuesAreSavedFromExportToPdf()
        p_LogIn("admin", "admin")
        Try
            frmMain.mnuExportToPDF.PerformClick()
            Dim frmPdf As frmExportToPDF = Global.BadgeEntry.My.MyProject.Forms.frmExportToPDF
            frmPdf.btnCustomField.PerformClick()
            Dim frmField As frmSetupField = Global.BadgeEntry.My.MyProject.Forms.frmSetupField
            Dim dtb As DataTable = CType(frmField.dtgDetail.DataSource, DataView).Table
            dtb.Rows.Add("R1", "Ranch", "Valley")
            ' The result of this first save is not checked; the stored value is checked below.
            p_Click(Sub() frmField.btnSave.PerformClick())
            frmField.Close()
            Assert.Equal("Valley", p_Scalar("SELECT strValue FROM SetupField WHERE strID = @p0", "R1"))

            ' a stored row deleted in the grid, and another added
            frmPdf.btnCustomField.PerformClick()
            frmField = Global.BadgeEntry.My.MyProject.Forms.frmSetupField
            dtb = CType(frmField.dtgDetail.DataSource, DataView).Table
            ' Delete only marks the stored row as deleted, so it stays in the table for Save to
            ' remove from the database.
            dtb.Select("strID = 'R1'")(0).Delete()
            dtb.Rows.Add("R2", "Crew", "North")
            Assert.Equal({"Data has been saved successfully"}, p_Click(Sub() frmField.btnSave.PerformClick()))
            frmField.Close()
            Assert.Null(p_Scalar("SELECT strValue FROM SetupField WHERE strID = @p0", "R1"))
            Assert.Equal("North", p_Scalar("SELECT strValue FROM SetupField WHERE strID = @p0", "R2"))

            ' a key entered twice fails the whole save: the stored rows stay, and no new one is kept
            frmPdf.btnCustomField.PerformClick()
            frmField = Global.BadgeEntry.My.MyProject.Forms.frmSetupField
            dtb = CType(frmField.dtgDetail.DataSource, DataView).Table
            dtb.Rows.Add("R3", "Crew", "South")
            dtb.Rows.Add("R3", "Crew", "East")
            ' The duplicate key makes SQL Server reject the save, and the SqlException comes
            ' straight out of PerformClick. The checks that follow expect the whole save to fail:
            ' the earlier row stays and no R3 row is stored.
            Assert.Throws(Of SqlClient.SqlException)(Sub() frmField.btnSave.PerformClick())
            frmField.Close()
            frmPdf.Close()
            Assert.Equal("North", p_Scalar("SELECT strValue FROM SetupField WHERE strID = @p0", "R2"))
            Assert.Null(p_Scalar("SELECT strValue FROM SetupField WHERE strID = @p0", "R3"))
        Finally
            p_LogOut()
        End Try
    End Sub
End Class
