Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports BadgeEntry

''' <summary>
''' The master-data screens (one shared base form, frmMasterData), the tablet new hire and its
''' setup, the import of tablet export files, the import history and the download of new server
''' data, through the program's own forms against the SQL Server stand-in.
''' </summary>
<Collection("Database")>
Public Class MasterDataTests

#Region "Helpers"
    ''' <summary>
    ''' Answers each message box with the button of this text (e.g. "Yes") and keeps its text.
    ''' </summary>
    Private Class MessageBoxAnswer
        Implements IDisposable
        ''' <summary>
        ''' Texts of the answered boxes in the order they appeared, or the Name of a closed modal
        ''' form that had no message text.
        ''' </summary>
        Public ReadOnly Messages As New List(Of String)
        Private ReadOnly m_strButton As String
        ''' <summary>
        ''' A Windows Forms timer ticks every 50 ms on the UI thread. It keeps ticking while a modal
        ''' box runs its own message loop, which lets it answer the box that is blocking the click
        ''' that raised it.
        ''' </summary>
        Private WithEvents m_objTimer As New Timer With {.Interval = 50, .Enabled = True}

        Public Sub New(ByVal strButton As String)
            m_strButton = strButton
        End Sub

        ''' <summary>
        ''' Handles at most one form per tick. A form with a private "msgbox_text" field is treated
        ''' as a message box: its text is recorded, and the button matching the requested answer is
        ''' clicked, falling back to OK, or the form is closed when neither button exists. A form
        ''' without that field is closed only if it is modal, so the main menu and open screens are
        ''' left alone.
        ''' </summary>
        Private Sub m_objTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_objTimer.Tick
            For Each objForm As Form In Application.OpenForms
                Dim objField As FieldInfo = objForm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                If objField Is Nothing Then
                    If Not objForm.Modal Then Continue For
                    Messages.Add(objForm.Name)
                    objForm.Close()
                    ' The loop stops after closing a form because the OpenForms collection has
                    ' just changed. Any further box is handled on a later tick.
                    Exit For
                End If
                Messages.Add(CStr(objField.GetValue(objForm)))
                Dim lstButtons As List(Of Button) = objForm.Controls.OfType(Of Button)().ToList
                ' Removing "&" drops mnemonic markers, so a button showing "&Yes" matches "Yes".
                Dim btnAnswer As Button = lstButtons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = m_strButton)
                If btnAnswer Is Nothing Then btnAnswer = lstButtons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")
                If btnAnswer IsNot Nothing Then btnAnswer.PerformClick() Else objForm.Close()
                Exit For
            Next
        End Sub

        ''' <summary>
        ''' Disposing stops the timer, so no box shown after the Using block is answered.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            m_objTimer.Dispose()
        End Sub
    End Class

    Private Shared ReadOnly Property Forms As Global.BadgeEntry.My.MyProject.MyForms
        Get
            Return Global.BadgeEntry.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Works like the main-menu login, but boxes are answered with strAnswer rather than only
    ''' recorded. "OK" is the default; the tests pass "No" for the clerk and "Yes" to accept the
    ''' download offer.
    ''' </summary>
    Private Shared Function LogIn(ByVal strUser As String, ByVal strPassword As String, Optional ByVal strAnswer As String = "OK") As List(Of String)
        Dim frmMain As frmMainMenu = Forms.frmMainMenu
        frmMain.Show()
        If frmMain.btnLogin.Text = "Logout" Then frmMain.btnLogin.PerformClick()
        frmMain.btnLogin.PerformClick()
        Forms.frmLogin.txtUsername.Text = strUser
        Forms.frmLogin.txtPassword.Text = strPassword
        Using objAnswer As New MessageBoxAnswer(strAnswer)
            Forms.frmLogin.btnLogin.PerformClick()
            Application.DoEvents()
            Return objAnswer.Messages
        End Using
    End Function

    ''' <summary>
    ''' A click as the control's own (menu entries and buttons that settings may hide too).
    ''' </summary>
    Private Shared Sub Click(ByVal objControl As Object)
        ' The signature array picks the OnClick overload that takes EventArgs. GetType on the
        ' runtime object finds it on a ToolStripItem and a Control alike. If no such method
        ' exists, objMethod is Nothing and the Invoke throws.
        Dim objMethod As MethodInfo = objControl.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing)
        objMethod.Invoke(objControl, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens a master-data screen from the main-menu entry named strEntry.
    ''' </summary>
    Private Shared Function OpenScreen(ByVal strEntry As String, ByVal strForm As String) As frmMasterData
        ' strEntry must be the name of a menu-entry property of frmMainMenu, read from its default
        ' instance. strForm is the name of a My.Forms property, so the result is the default
        ' instance that the click opened. CType throws if that form is not a frmMasterData.
        Dim objEntry As Object = GetType(frmMainMenu).GetProperty(strEntry, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Forms.frmMainMenu)
        Click(objEntry)
        Return CType(GetType(Global.BadgeEntry.My.MyProject.MyForms).GetProperty(strForm).GetValue(Forms), frmMasterData)
    End Function

    Private Shared Function Box(ByVal frm As frmMasterData, ByVal strField As String) As Control
        ' Entry boxes are found by "ctl" plus the field name, e.g. "strCrew" gives "ctlstrCrew".
        ' The result is Nothing when there is no such box.
        Return frm.pnlEntry.Controls("ctl" & strField)
    End Function

    ''' <summary>
    ''' Scans the header grid's table in order and compares trimmed text. Setting CurrentRowIndex
    ''' moves the grid to that row, and DoEvents lets the screen fill its entry boxes before the
    ''' caller reads them. The index assumes the grid shows rows in table order. Returns False for
    ''' no match, including on an empty table.
    ''' </summary>
    Private Shared Function SelectRow(ByVal frm As frmMasterData, ByVal strColumn As String, ByVal strValue As String) As Boolean
        Dim dtb As DataTable = CType(frm.dtgHeader.DataSource, DataTable)
        For i As Integer = 0 To dtb.Rows.Count - 1
            If dtb.Rows(i)(strColumn).ToString.Trim = strValue Then
                frm.dtgHeader.CurrentRowIndex = i
                Application.DoEvents()
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' btn is typed Control, so PerformClick is called late-bound on the object. Boxes are answered
    ''' OK, and their texts are returned in order.
    ''' </summary>
    Private Shared Function Save(ByVal btn As Control) As List(Of String)
        Using objAnswer As New MessageBoxAnswer("OK")
            CType(btn, Object).PerformClick()
            Application.DoEvents()
            Return objAnswer.Messages
        End Using
    End Function

    ''' <summary>
    ''' Today's audit rows written by admin for the given form and action.
    ''' </summary>
    Private Shared Function AuditRows(ByVal strAction As String, ByVal strForm As String) As DataTable
        Return New MsAuditTrailHistory.AuditTrailHistory().GetDataTableSearch("admin", strForm, strAction, "", "", Today, Today)
    End Function

    Private Shared Function NewFolder(ByVal strName As String) As String
        ' The "N" format gives 32 hex digits with no dashes, so every call makes a fresh, empty
        ' folder and reruns never collide.
        Dim strPath As String = Path.Combine(Path.GetTempPath(), "masterdata-" & strName & "-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strPath)
        Return strPath
    End Function
#End Region

#Region "Master data: the shared rules of frmMasterData"
    <Fact>
    Public Sub CrewIsAddedEditedAndDeleted()
        LogIn("admin", "admin")
        Dim frm As frmMasterData = OpenScreen("btnGarvovanFRCrew", "frmCrew")
        Dim objCrew As New MsCrew.Crew
        Try
            frm.btnNew.PerformClick()
            Box(frm, "strCrew").Text = "MDA"
            Box(frm, "strDescription").Text = "North field"
            Assert.Equal({"Data has been saved successfully"}, Save(frm.btnSave))
            ' Trim lets a padded stored value still compare equal.
            Assert.Equal("North field", objCrew.GetDataTable().Select("strCrew = 'MDA'").Single()("strDescription").ToString.Trim)
            Assert.NotEmpty(AuditRows("Insert", "Crew").Select("strID = 'MDA'"))

            Assert.True(SelectRow(frm, "strCrew", "MDA"))
            Assert.Equal("North field", Box(frm, "strDescription").Text)
            ' Changing the key of a selected row and saving moves the row: MDA is gone and MDB
            ' holds the new description, as checked below.
            Box(frm, "strCrew").Text = "MDB"
            Box(frm, "strDescription").Text = "South field"
            Save(frm.btnSave)
            Dim dtb As DataTable = objCrew.GetDataTable()
            Assert.Empty(dtb.Select("strCrew = 'MDA'"))
            Assert.Equal("South field", dtb.Select("strCrew = 'MDB'").Single()("strDescription").ToString.Trim)

            Assert.True(SelectRow(frm, "strCrew", "MDB"))
            ' Yes answers the confirmation, so two boxes follow in order: the question, then the
            ' success message.
            Using objAnswer As New MessageBoxAnswer("Yes")
                frm.btnDelete.PerformClick()
                Application.DoEvents()
                Assert.Equal({"Do you want to delete this data ?", "Data has been deleted successfully"}, objAnswer.Messages)
            End Using
            Assert.Empty(objCrew.GetDataTable().Select("strCrew = 'MDB'"))
            Assert.NotEmpty(AuditRows("Delete", "Crew").Select("strID = 'MDB'"))
        Finally
            ' Finally closes the screen even if an assert fails, so the next OpenScreen gets a new
            ' default instance.
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SavingAndDeletingAreRefusedWithTheirMessage()
        LogIn("admin", "admin")
        Dim objCrew As New MsCrew.Crew
        Dim frm As frmMasterData = OpenScreen("btnGarvovanFRCrew", "frmCrew")
        Try
            ' a required box left empty
            frm.btnNew.PerformClick()
            Box(frm, "strDescription").Text = "No code"
            ' Leaving the key box empty is refused before anything is written, as the next assert
            ' checks.
            Assert.Equal({"Please fill in all required fields."}, Save(frm.btnSave))
            Assert.Empty(objCrew.GetDataTable().Select("strDescription = 'No code'"))

            ' a key that exists already
            Box(frm, "strCrew").Text = "MDD"
            ' Saves the still-open entry with key MDD and description "No code". This creates the
            ' row that the second save below collides with.
            Save(frm.btnSave)
            frm.btnNew.PerformClick()
            Box(frm, "strCrew").Text = "MDD"
            Box(frm, "strDescription").Text = "Second"
            Assert.Equal({"Crew already exist"}, Save(frm.btnSave))
            ' The refused duplicate leaves the first row's description as it was.
            Assert.Equal("No code", objCrew.GetDataTable().Select("strCrew = 'MDD'").Single()("strDescription").ToString.Trim)

            ' a delete answered No
            Assert.True(SelectRow(frm, "strCrew", "MDD"))
            ' Answering No to the confirmation keeps the row.
            Using objAnswer As New MessageBoxAnswer("No")
                frm.btnDelete.PerformClick()
                Application.DoEvents()
            End Using
            Assert.NotEmpty(objCrew.GetDataTable().Select("strCrew = 'MDD'"))
        Finally
            frm.Close()
        End Try

        ' a company that an employee still has
        Dim objEmployee As New MsEmployees.Employees
        ' The employee is written before the company, so the company name is already in use when
        ' its deletion is tried.
        Dim objEmployeeData As New MsEmployees.EmployeesData
        objEmployeeData.EmployeeNo = "MDCO"
        objEmployeeData.strCompanyName = "MD Company"
        objEmployee.Insert(objEmployeeData)
        Dim objCompany As New MsCompanyName.CompanyName
        objCompany.Insert(New MsCompanyName.CompanyNameData With {.strCompanyName = "MD Company"})
        frm = OpenScreen("btnGarvovanFRCompanyName", "frmCompanyName")
        Try
            Assert.True(SelectRow(frm, "strCompanyName", "MD Company"))
            Using objAnswer As New MessageBoxAnswer("Yes")
                frm.btnDelete.PerformClick()
                Application.DoEvents()
                ' Last is used because the delete confirmation box comes first.
                Assert.Equal("Company name is still used by an employee", objAnswer.Messages.Last)
            End Using
            Assert.True(objCompany.isDataExist("MD Company", "CompanyName"))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AUserSeesOnlyTheButtonsOfTheirGroupRights()
        Dim objUser As New MsUser.User
        ' The user and its group right are inserted together only when the user is missing, so
        ' reruns add neither twice. The stored hash is made from "CLERK" while the login types
        ' "clerk".
        If Not objUser.isUsernameExist("mdclerk") Then
            objUser.Insert(New MsUser.UserData With {.Username = "mdclerk", .Password = frmLogin.MD5Hash("CLERK"), .Profile = "2", .UserGroup = "MD", .strModuleID = "1"})
            Call New MsGroupAccess.GroupAccess().Insert(New MsGroupAccess.GroupAccessData With {.FormID = "Crew", .GroupAccess = "MD", .strModuleID = "1", .strView = True, .strUpdate = True})
        End If
        ' Any box shown during this login is answered No.
        LogIn("mdclerk", "clerk", "No")
        Try
            Dim frm As frmMasterData = OpenScreen("btnGarvovanFRCrew", "frmCrew")
            Assert.True(frm.Visible)
            ' The group holds view and update rights on Crew only: New and Delete are hidden, Save
            ' is shown, and Farm has no right row at all.
            Assert.False(frm.btnNew.Visible)
            Assert.True(frm.btnSave.Visible)
            Assert.False(frm.btnDelete.Visible)
            frm.Close()

            Using objAnswer As New MessageBoxAnswer("OK")
                frm = OpenScreen("btnGarvovanFRFarm", "frmFarm")
                Assert.Equal({"You do not have authorize to access this form!"}, objAnswer.Messages)
            End Using
            ' The refused screen is never shown.
            Assert.False(frm.Visible)
        Finally
            ' Finally logs admin back in, since the later tests share the default forms and expect
            ' an administrator session.
            LogIn("admin", "admin")
        End Try
    End Sub
#End Region

#Region "Master data: each screen saves its own fields"
    ''' <summary>
    ''' Every box that can be typed gets a value of its own; the row read back by a new copy of the
    ''' screen shows them all.
    ''' </summary>
    <Theory>
    <InlineData("btnGarvovanFRCompanyName", "frmCompanyName", "strCompanyName")>
    <InlineData("btnGarvovanFRCrew", "frmCrew", "strCrew")>
    <InlineData("btnGarvovanFRPosition", "frmPosition", "Positions")>
    <InlineData("btnGarvovanFRFarm", "frmFarm", "strFarm")>
    <InlineData("btnGarvovanFREmployer", "frmEmployer", "strDescription")>
    <InlineData("btnGarvovanFRTaskGroup", "frmTrainingTaskGroup", "strTaskGroup")>
    <InlineData("btnGarvovanFRTrainer", "frmTrainingTrainer", "strTrainer")>
    <InlineData("mnuListI9Documents", "frmDocumentTitle", "strTitle")>
    <InlineData("mnuIssuingAuthority", "frmIssuingAuthority", "strIssuingAuthority")>
    Public Sub EachScreenSavesItsOwnFields(ByVal strEntry As String, ByVal strForm As String, ByVal strFindField As String)
        ' Each row gives the menu entry, the My.Forms name and the field whose typed value finds
        ' the saved row again. For example, "strCrew" is typed as "mdstrCrew" and searched for
        ' under that text.
        LogIn("admin", "admin")
        Dim frm As frmMasterData = OpenScreen(strEntry, strForm)
        Dim dicTyped As New Dictionary(Of String, Object)
        Try
            frm.btnNew.PerformClick()
            For Each ctl As Control In frm.pnlEntry.Controls
                ' Only enabled boxes named "ctl…" are filled; read-only text boxes are skipped as
                ' well.
                If Not ctl.Name.StartsWith("ctl") OrElse Not ctl.Enabled Then Continue For
                Dim strField As String = ctl.Name.Substring(3)
                If TypeOf ctl Is TextBox Then
                    If CType(ctl, TextBox).ReadOnly Then Continue For
                    ctl.Text = "md" & strField
                    dicTyped(strField) = ctl.Text
                ElseIf TypeOf ctl Is CheckBox Then
                    CType(ctl, CheckBox).Checked = True
                    dicTyped(strField) = True
                ElseIf TypeOf ctl Is ComboBox Then
                    Dim cmb As ComboBox = CType(ctl, ComboBox)
                    ' The last item is chosen: with 3 items, index 2. With none, index -1 clears
                    ' the selection and SelectedValue is recorded as Nothing.
                    cmb.SelectedIndex = cmb.Items.Count - 1
                    dicTyped(strField) = cmb.SelectedValue
                End If
            Next
            Assert.Equal({"Data has been saved successfully"}, Save(frm.btnSave))
        Finally
            frm.Close()
        End Try

        ' The default instance was disposed by Close, so this returns a new copy that loads the
        ' row from the database rather than from the typed boxes.
        frm = OpenScreen(strEntry, strForm)
        Try
            Assert.True(SelectRow(frm, strFindField, "md" & strFindField))
            For Each kv As KeyValuePair(Of String, Object) In dicTyped
                Dim ctl As Control = Box(frm, kv.Key)
                If TypeOf ctl Is CheckBox Then
                    Assert.True(CType(ctl, CheckBox).Checked, kv.Key)
                ElseIf TypeOf ctl Is ComboBox Then
                    Assert.Equal(kv.Value, CType(ctl, ComboBox).SelectedValue)
                Else
                    Assert.Equal(kv.Value, ctl.Text)
                End If
            Next
        Finally
            frm.Close()
        End Try
    End Sub
#End Region

#Region "Tablet: setup and new hire"
    <Fact>
    Public Sub TabletSetupIsSavedAndEachChangeAudited()
        LogIn("admin", "admin")
        ' The setup screen is reached only through the tablet screen's Setup button.
        Forms.frmEmployeeTablet.Show()
        Application.DoEvents()
        Forms.frmEmployeeTablet.btnSetup.PerformClick()
        Application.DoEvents()
        Dim frm As frmSetup = Forms.frmSetup
        Try
            ' Adds 7 to the stored value so the save is a real change, e.g. 30 becomes 37. That
            ' new value is then looked for in the audit.
            Dim intDays As Integer = CInt(frm.txtArchiveDays.Text) + 7
            frm.txtArchiveDays.Text = intDays.ToString
            frm.txtDefaultCrew.Text = "MDS"
            frm.chkIncludeI9.Checked = True
            ' After the grid is cleared and one pair is added, the override list reads back as a
            ' single row whose first two columns are "FirstName" and "Ana".
            frm.dgOverrideList.Rows.Clear()
            frm.dgOverrideList.Rows.Add("FirstName", "Ana")
            frm.btnSave.PerformClick()
            Application.DoEvents()

            Dim objSetup As New MsSetup.Setup
            Dim objData As MsSetup.SetupData = objSetup.getDatByID()
            Assert.Equal(intDays, objData.intArchiveDays)
            Assert.Equal("MDS", objData.str4)
            Assert.True(objData.bolIncludeI9)
            Dim dtbOverride As DataTable = objSetup.GetOverrideList()
            Assert.Equal("FirstName;Ana", String.Join(";", dtbOverride.Rows.Cast(Of DataRow).Single().ItemArray.Take(2).Select(Function(o) o.ToString.Trim)))
            ' Each changed setting is audited as its own row, with the field name and the new
            ' value.
            Dim dtbAudit As DataTable = AuditRows("Update", "Setup New Hire")
            Assert.NotEmpty(dtbAudit.Select("strField = 'Archive Days' AND strNewValue = '" & intDays & "'"))
            Assert.NotEmpty(dtbAudit.Select("strField = 'Default Crew' AND strNewValue = 'MDS'"))

            ' archive days left empty are saved as 0
            frm.txtArchiveDays.Text = ""
            frm.btnSave.PerformClick()
            Assert.Equal(0, objSetup.getDatByID().intArchiveDays)
        Finally
            frm.Close()
            Forms.frmEmployeeTablet.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TabletNewHireIsAddedEditedAndDuplicateSsnRefused()
        LogIn("admin", "admin")
        Dim objSetup As New MsSetup.Setup
        Dim objSetupData As MsSetup.SetupData = objSetup.getDatByID()
        ' Set to "0" before the duplicate case below, which expects the second use of the number
        ' to be refused.
        objSetupData.strAllowDuplicateSSNo = "0"
        objSetup.Update(objSetupData)
        Dim objTablet As New MsEmployeesTablet.EmployeesTablet

        Dim frmTablet As frmEmployeeTablet = Forms.frmEmployeeTablet
        frmTablet.Show()
        Application.DoEvents()
        Try
            frmTablet.btnNew.PerformClick()
            Application.DoEvents()
            Dim frm As frmEmployeeInput = Forms.frmEmployeeInput
            frm.txtBadgeID.Text = "MDT1"
            frm.txtEmployeeID.Text = "E2T1"
            frm.txtFirstName.Text = "Rosa"
            frm.txtLastName.Text = "Perez"
            frm.txtSSNo.Text = "222-33-4444"
            frm.cmbState.EditValue = "CA"
            frm.cmbGender.EditValue = "Female"
            frm.chkH2A.Checked = True
            ' A successful save shows no box and hides the input form.
            Assert.Empty(Save(frm.btnSave))
            Assert.False(frm.Visible)

            Dim objData As MsEmployeesTablet.EmployeesTabletData = objTablet.getDatByBadgeID("MDT1")
            Assert.Equal({"E2T1", "Rosa", "Perez", "222-33-4444", "CA", "Female"}, {objData.EmpID, objData.FirstName, objData.LastName, objData.SS, objData.State, objData.Gender})
            ' The checked H2A box is stored as 1.
            Assert.Equal(1, objData.H2A)
            ' The tablet grid is bound to a DataView, so its Table gives the rows behind the list.
            Dim dtbList As DataTable = CType(frmTablet.gridView.DataSource, DataView).Table
            Assert.NotEmpty(dtbList.Select("BadgeID = 'MDT1'"))

            ' a double click on the list opens the row; the changes go over it
            Dim intRow As Integer = Array.IndexOf(dtbList.Rows.Cast(Of DataRow).ToArray, dtbList.Select("BadgeID = 'MDT1'")(0))
            ' The overview control hosts a DataGridView. The current cell is set, then the
            ' protected OnCellDoubleClick is invoked by reflection to open that row.
            Dim dgv As DataGridView = frmTablet.dtgOverview.Controls.OfType(Of DataGridView).Single()
            dgv.CurrentCell = dgv.Rows(intRow).Cells(0)
            GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dgv, {New DataGridViewCellEventArgs(0, intRow)})
            Application.DoEvents()
            frm = Forms.frmEmployeeInput
            Assert.Equal("Rosa", frm.txtFirstName.Text)
            frm.txtFirstName.Text = "Rosalia"
            Save(frm.btnSave)
            Assert.Equal("Rosalia", objTablet.getDatByBadgeID("MDT1").FirstName)
            ' Single shows that the edit rewrote the existing row rather than adding one.
            Assert.Single(objTablet.GetDataTable(2).Select("BadgeID = 'MDT1'"))

            ' another new hire with the same social security number
            frmTablet.btnNew.PerformClick()
            Application.DoEvents()
            frm = Forms.frmEmployeeInput
            frm.txtBadgeID.Text = "MDT2"
            frm.txtSSNo.Text = "222-33-4444"
            Assert.Equal({"Social Security No already exist"}, Save(frm.btnSave))
            ' The refused new hire is not written.
            Assert.False(objTablet.isDatExist("MDT2", "BadgeID"))
            frm.Close()
        Finally
            frmTablet.Close()
        End Try
    End Sub
#End Region

#Region "Import of tablet export files, import history, download of server data"
    ''' <summary>
    ''' Builds a 44-field, semicolon-separated export line with every field empty except those set
    ''' here. For example, index 0 is the employee number, 1 the badge, 10 the social security
    ''' number, 34 the photo and 38 and 39 the crew and apartment, as the asserts in the import test
    ''' read them back.
    ''' </summary>
    Private Shared Function TabletLine(ByVal strEmployeeNo As String, ByVal strBadge As String, ByVal strSSN As String, ByVal strPhoto As String) As String
        Dim arr(43) As String
        For i As Integer = 0 To 43
            arr(i) = ""
        Next
        arr(0) = strEmployeeNo : arr(1) = strBadge : arr(2) = "Maria" : arr(4) = "Lopez"
        arr(7) = "CA" : arr(9) = "03/04/1990" : arr(10) = strSSN : arr(12) = "Alien Authorized to Work"
        arr(13) = "A777" : arr(15) = "-US Passport" : arr(16) = "USDOS" : arr(17) = "P999" : arr(18) = "07/08/2031"
        arr(19) = "null.jpg" : arr(24) = "null.jpg" : arr(26) = "Married" : arr(27) = "2" : arr(28) = "15"
        arr(29) = "Female" : arr(34) = strPhoto : arr(35) = "null.jpg" : arr(36) = "12/01/2026" : arr(38) = "C01" : arr(39) = "4B"
        Return String.Join(";", arr)
    End Function

    <Fact>
    Public Sub TabletExportFilesAreImported()
        LogIn("admin", "admin")
        ' an employee with neither an employee nor a social security number, which the import leaves alone
        Dim objEmployee As New MsEmployees.Employees
        objEmployee.Insert(New MsEmployees.EmployeesData With {.BadgeNo = "MDK1", .FirstName = "Keep"})
        Dim strFolder As String = NewFolder("import")
        ' the second line has neither number either; the third one's created date is outside SQL Server's range;
        ' the fourth one's social security number is short, so its alien number becomes its employee number
        File.WriteAllText(Path.Combine(strFolder, "tablet.txt"), TabletLine("MDE1", "MDB1", "123-45-6789", "mdemp.jpg") & Environment.NewLine & TabletLine("", "", "", "null.jpg").Replace("A777", "") & Environment.NewLine &
                          TabletLine("MDE3", "MDB3", "987-65-4321", "null.jpg").Replace("12/01/2026", "01/01/1600") & Environment.NewLine &
                          TabletLine("", "MDB4", "12345", "null.jpg").Replace("A777", "A4444") & Environment.NewLine)
        ' The photo named in the first line's field 34 is placed next to the export file, and the
        ' import copies it into the application's "Employee Image" folder.
        File.WriteAllBytes(Path.Combine(strFolder, "mdemp.jpg"), {1, 2, 3})
        ' Points the import screen at this folder, so it lists just "tablet.txt".
        Call New MsSettingParameter.SettingParameter().UpdatePathImportEmployeeData(strFolder)

        Dim frm As frmImportEmployeeData = Forms.frmImportEmployeeData
        frm.Show()
        Application.DoEvents()
        Try
            Assert.Equal({"tablet.txt"}, frm.lstFiles.Items.Cast(Of String).ToArray)
            ' The message starts with the number of lines read: 4 here, including the lines that
            ' are then logged as failures.
            Assert.Matches("^4 line\(s\) imported", Save(frm.btnImport).Single())

            Dim intID As Integer = objEmployee.getEmployeeIDByEmployeeNo("MDE1")
            Dim objData As MsEmployees.EmployeesData = objEmployee.getDatByID(intID)
            ' The import converts values: "123-45-6789" is stored as "123456789", "Female" as "F",
            ' the immigration status text as "4", and the crew is taken from field 38.
            Assert.Equal({"MDB1", "Maria", "Lopez", "123456789", "F", "4", "C01"}, {objData.BadgeNo.Trim, objData.FirstName.Trim, objData.LastName.Trim, objData.SocialSecurityNo.Trim, objData.Gender.Trim, objData.ImigrationStatus.Trim, objData.strCrew.Trim})
            ' "03/04/1990" is read month first, giving 4 March 1990.
            Assert.Equal(New Date(1990, 3, 4), objData.dtmBOD)
            Assert.True(File.Exists(Path.Combine(Application.StartupPath, "Employee Image", "mdemp.jpg")))

            Dim objI9 As MsFormI9.FormI9Data = New MsFormI9.FormI9().getDatByID(intID)
            ' The passport title leads to document type "A". Field 13 becomes the alien number and
            ' field 39 the apartment number.
            Assert.Equal({"A", "-US Passport", "P999", "A777", "4B"}, {objI9.strDocumentType.Trim, objI9.S2ListADocTitleID.Trim, objI9.S2ListADocNo1.Trim, objI9.S1AlienNo.Trim, objI9.S1AptNo.Trim})
            Dim objW4 As MsFormW4.FormW4Data = New MsFormW4.FormW4().getDatByID(intID)
            ' "Married" is stored as "2", and the allowance count "2" comes from field 27.
            Assert.Equal("2", objW4.MaritalStatus.Trim)
            Assert.Equal(2D, CDec(objW4.TotalNumberAllowance))
            Assert.NotEmpty(New MsEmployeeHistory.EmployeeHistory().GetDataTable("MDB1").Rows)

            ' the second line's faults are logged, and the log of its import is shown
            Dim dtbLog As DataTable = New MsLogImportEmployee.LogImportEmployee().GetDataTableSearch("", "", Today, Today)
            ' Today's import log, reduced to its trimmed error texts.
            Dim arrErrors() As String = dtbLog.Rows.Cast(Of DataRow).Select(Function(r) r("ErrorMessage").ToString.Trim).ToArray
            Assert.Contains("Badge No is empty", arrErrors)
            Assert.Contains("Social Security No is Empty", arrErrors)
            ' The untouched employee MDK1 survives, even though the second line also has neither
            ' number.
            Assert.True(objEmployee.isDatExist("MDK1", "BadgeNo"))
            Assert.Contains(arrErrors, Function(s) s.StartsWith("Employee insert failed: "))
            ' The third line's created date, 01/01/1600, fails the insert, so MDE3 is absent while
            ' the failure is logged.
            Assert.False(objEmployee.isDatExist("MDE3", "EmployeeNo"))
            ' The fourth line's social security number "12345" is too short, so its alien number
            ' A4444 becomes the employee number.
            Assert.True(objEmployee.isDatExist("A4444", "EmployeeNo"))
            Assert.True(Forms.frmLogImportEmployee.Visible)
            Forms.frmLogImportEmployee.Close()
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ImportHistoryIsSearchedShownAndDeleted()
        LogIn("admin", "admin")
        Dim objHistory As New MsEmployeeHistory.EmployeeHistory
        ' Two history rows with import IDs 77 and 78. Only the first is searched for and deleted;
        ' the second must remain.
        objHistory.Insert(New MsEmployeeHistory.EmployeeHistoryData With {.BadgeNo = "MDH1", .EmployeeNo = "MDHE1", .FirstName = "Luis", .LastName = "Soto", .City = "Yuma", .dtmCreatedDate = Today, .ImportID = "77", .ImportDate = Today})
        objHistory.Insert(New MsEmployeeHistory.EmployeeHistoryData With {.BadgeNo = "MDH2", .EmployeeNo = "MDHE2", .FirstName = "Ana", .LastName = "Ruiz", .dtmCreatedDate = Today, .ImportID = "78", .ImportDate = Today})

        Dim frm As frmMasterData = OpenScreen("mnuEmployeeHistory", "frmEmployeeHistory")
        Try
            Assert.False(frm.btnNew.Visible)
            Assert.False(frm.btnSave.Visible)
            ' The search panel is found as the one holding a "Search" button, and its first text
            ' box takes the badge.
            Dim pnlSearch As Panel = frm.Controls.OfType(Of Panel).Single(Function(p) p.Controls.OfType(Of Button).Any(Function(b) b.Text = "Search"))
            pnlSearch.Controls.OfType(Of TextBox).First().Text = "MDH1"
            pnlSearch.Controls.OfType(Of Button).Single(Function(b) b.Text = "Search").PerformClick()
            Dim dtb As DataTable = CType(frm.dtgHeader.DataSource, DataTable)
            Assert.Equal({"MDH1"}, dtb.Rows.Cast(Of DataRow).Select(Function(r) r("BadgeNo").ToString.Trim).ToArray)

            Assert.True(SelectRow(frm, "BadgeNo", "MDH1"))
            Assert.Equal("Yuma", Box(frm, "City").Text)
            Assert.Equal("77", Box(frm, "ImportID").Text)
            Using objAnswer As New MessageBoxAnswer("Yes")
                frm.btnDelete.PerformClick()
                Application.DoEvents()
            End Using
            Assert.Empty(objHistory.GetDataTable("MDH1").Rows)
            Assert.NotEmpty(objHistory.GetDataTable("MDH2").Rows)

            ' a history row is rewritten by its ID
            Dim objData As MsEmployeeHistory.EmployeeHistoryData = objHistory.getDatByID(objHistory.GetDataTable("MDH2").Rows(0)("ID").ToString)
            objData.City = "Yuma"
            objHistory.Update(objData)
            Assert.Equal("Yuma", objHistory.GetDataTable("MDH2").Rows(0)("City").ToString.Trim)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewServerDataIsOfferedAfterLoginAndDownloaded()
        Dim strServer As String = NewFolder("server")
        ' The archive path points at a "done" subfolder that is not created here; the asserts
        ' after the download look for the file there.
        Dim strArchive As String = Path.Combine(NewFolder("archive"), "done")
        Dim strImport As String = NewFolder("download")
        File.WriteAllText(Path.Combine(strServer, "upload1.txt"), TabletLine("MDD1", "MDDB1", "987-65-4321", "null.jpg"))
        Dim objSettingParameter As New MsSettingParameter.SettingParameter
        Dim objData As MsSettingParameter.SettingParameterData = objSettingParameter.getData()
        objData.strDirectoryOnServer = strServer
        objData.strDirectoryArchieveOnServer = strArchive
        objSettingParameter.Update(objData)
        objSettingParameter.UpdatePathImportEmployeeData(strImport)
        Dim objUser As New MsUser.User
        If Not objUser.isUsernameExist("mdfield") Then
            objUser.Insert(New MsUser.UserData With {.Username = "mdfield", .Password = frmLogin.MD5Hash("FIELD"), .Profile = "2", .UserGroup = "MDF", .strModuleID = "1"})
            Call New MsGroupAccess.GroupAccess().Insert(New MsGroupAccess.GroupAccessData With {.FormID = "DownloadData", .GroupAccess = "MDF", .strModuleID = "1", .strView = True})
        End If

        Try
            ' Answering Yes to the offer opens the download screen listing the server folder.
            Assert.Contains("There is new upload data on server, do you want to download it?", LogIn("mdfield", "field", "Yes"))
            Dim frm As frmDownloadData2 = Forms.frmDownloadData2
            Assert.True(frm.Visible)
            Assert.Equal({"upload1.txt"}, frm.lstFiles.Items.Cast(Of String).ToArray)
            Using objAnswer As New MessageBoxAnswer("OK")
                frm.btnDownload.PerformClick()
                Application.DoEvents()
            End Using
            ' After the download the file exists in the import folder and the archive, and no
            ' longer exists in the server folder. checkingFileServer then returns 0.
            Assert.True(File.Exists(Path.Combine(strImport, "upload1.txt")))
            Assert.True(File.Exists(Path.Combine(strArchive, "upload1.txt")))
            Assert.False(File.Exists(Path.Combine(strServer, "upload1.txt")))
            Assert.Equal(0, Forms.frmMainMenu.checkingFileServer())
            frm.Close()
        Finally
            ' Finally clears the server folder setting so later logins are not offered downloads,
            ' then logs admin back in.
            objData.strDirectoryOnServer = ""
            objSettingParameter.Update(objData)
            LogIn("admin", "admin")
        End Try
    End Sub
#End Region

End Class
