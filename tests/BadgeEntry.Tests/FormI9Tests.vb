Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports BadgeEntry

''' <summary>
''' Employee entry (module "2", frmEmployee), badge entry (module "3", frmBadgeEntry), the access
''' password, Form I-9 and W-4 entry, the I-9 and W-4 PDFs and the multi-employee I-9 / W-4 prints,
''' through the program's own forms (their default instances) against the SQL Server stand-in.
''' </summary>
<Collection("Database")>
Public Class FormI9Tests
    Implements IDisposable

    ''' <summary>
    ''' Data-layer object for employees, shared by AddEmployee and by the assertions that read back
    ''' what the screens wrote.
    ''' </summary>
    Private ReadOnly m_objEmployee As New MsEmployees.Employees
    ''' <summary>
    ''' User data-layer object that LogIn and Dispose use to write the user's strModuleID before and
    ''' after each test.
    ''' </summary>
    Private ReadOnly m_objUser As New MsUser.User

    ''' <summary>
    ''' Logs admin (or strUser, password admin) in with the given module (the user's strModuleID).
    ''' </summary>
    Private Function LogIn(ByVal strModuleID As String, Optional ByVal strUser As String = "admin") As frmMainMenu
        ' The module has to be on the user's row before the login click. The tests rely on it: the
        ' same Badge Entry menu item opens frmEmployee for "2", frmBadgeEntry for "3" and
        ' frmEmployeeEvdaTor for "1".
        Dim objUserData As MsUser.UserData = m_objUser.getDatByID(strUser)
        objUserData.strModuleID = strModuleID
        m_objUser.Update(objUserData)
        ' The main menu is the default instance and Dispose never closes it, so an earlier test
        ' may have left it logged in.
        Dim frmMain As frmMainMenu = Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        frmMain.Show()
        ' A button reading "Logout" means a session is still open. One click ends it, and the
        ' click on the next line then opens the login screen.
        If frmMain.btnLogin.Text = "Logout" Then frmMain.btnLogin.PerformClick()
        frmMain.btnLogin.PerformClick()
        ' The click above has opened frmLogin as a default instance, so its boxes can be filled
        ' directly.
        Dim frmLogin As frmLogin = Global.BadgeEntry.My.MyProject.Forms.frmLogin
        frmLogin.txtUsername.Text = strUser
        ' Every user in these tests is logged in with the same typed password, including the
        ' noformi9 user created further down.
        frmLogin.txtPassword.Text = "admin"
        ' Any message box during the login fails the test, because the watcher's Messages must
        ' stay empty.
        Using objWatcher As New MessageBoxWatcher
            frmLogin.btnLogin.PerformClick()
            Application.DoEvents()
            Assert.Empty(objWatcher.Messages)
        End Using
        ' Clears the access-password flag so each test starts with the employee information
        ' locked. AccessPasswordUnlocksEmployeeInformation shows a correct password sets it to
        ' True.
        frmMain.SetBolInputPassword(False)
        Return frmMain
    End Function

    ''' <summary>
    ''' Back to module "1" and every screen the test opened closed, so the next test starts fresh.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The open forms are copied to a list first, because closing a form while iterating
        ' Application.OpenForms itself would change the collection during the loop.
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToList
            ' The main menu stays open because LogIn reuses its default instance in the next test.
            If frmOpen IsNot Global.BadgeEntry.My.MyProject.Forms.frmMainMenu Then frmOpen.Close()
        Next
        ' Lets the close handling of the forms just closed run before the user row is changed.
        Application.DoEvents()
        ' Only admin's module is reset here. A test that logs in as another user leaves that
        ' user's row as it set it.
        Dim objUserData As MsUser.UserData = m_objUser.getDatByID("admin")
        objUserData.strModuleID = "1"
        m_objUser.Update(objUserData)
    End Sub

    ''' <summary>
    ''' A click on a toolbar button, as the toolbar raises it.
    ''' </summary>
    Private Shared Sub ClickToolbar(ByVal objToolbar As ToolBar, ByVal objButton As ToolBarButton)
        ' OnButtonClick is protected, so it is invoked through reflection. This raises the
        ' ToolBar's ButtonClick for that button exactly as a real click would, without mouse
        ' coordinates or a visible toolbar.
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(objToolbar, {New ToolBarButtonClickEventArgs(objButton)})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the action while a timer answers the program's message boxes with the button strButton (Yes, No); returns their texts.
    ''' </summary>
    Private Shared Function Answer(ByVal strButton As String, ByVal objAction As Action) As List(Of String)
        ' Texts of every program message box the timer answers, in the order they appeared.
        Dim lstMessages As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread, so it still fires while a modal message
        ' box runs its own message loop inside objAction.
        Using objTimer As New Timer With {.Interval = 50}
            AddHandler objTimer.Tick, Sub()
                                          ' Each tick handles at most one form and then leaves the
                                          ' loop, which also avoids going on over OpenForms after
                                          ' a form in it was closed.
                                          For Each objForm As Form In Application.OpenForms
                                              ' The program's message boxes are recognised by a
                                              ' private msgbox_text field; its value is the text
                                              ' that gets recorded.
                                              Dim objField As FieldInfo = objForm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                              ' A modal form without that field, such as a file or
                                              ' print dialog, is closed so the action can go on.
                                              If objField Is Nothing AndAlso objForm.Modal Then objForm.Close() : Exit For
                                              ' Non-modal forms without the field, such as the
                                              ' screen under test, are skipped.
                                              If objField Is Nothing Then Continue For
                                              lstMessages.Add(CStr(objField.GetValue(objForm)))
                                              ' The button is matched on its caption with the
                                              ' mnemonic "&" removed, so "&Yes" matches "Yes".
                                              Dim btnAnswer As Button = objForm.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = strButton)
                                              ' A box with no such button is closed instead, so
                                              ' the action never hangs on it.
                                              If btnAnswer IsNot Nothing Then btnAnswer.PerformClick() Else objForm.Close()
                                              Exit For
                                          Next
                                      End Sub
            ' The timer starts before the action so the first box raised inside it is answered.
            objTimer.Start()
            ' The action runs synchronously. Boxes it shows block here until a tick answers them,
            ' and any raised after the timer is disposed are not answered.
            objAction()
            Application.DoEvents()
        End Using
        Return lstMessages
    End Function

    ''' <summary>
    ''' A click as the button's own (buttons on a tab that is not shown too).
    ''' </summary>
    Private Shared Sub Click(ByVal ctl As Control)
        ' Control.OnClick raises Click directly. Button.PerformClick does nothing when the button
        ' cannot be selected, for example on a tab page that is not shown.
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Picks the grid row of the badge number, as a click on the row does.
    ''' </summary>
    Private Shared Sub PickRow(ByVal dtgGrid As GARVOVAN.ComponentLib.EnhancedDataGrid, ByVal strBadgeNo As String)
        ' The grid is expected to be bound to a DataTable; any other DataSource makes this cast
        ' fail.
        Dim dtb As DataTable = CType(dtgGrid.DataSource, DataTable)
        ' The first row with the badge number is located in the table, and its position in the
        ' table is used as the grid row. This only matches while the grid shows the rows in the
        ' table's own order. With no match, the (0) index throws.
        dtgGrid.CurrentRowIndex = dtb.Rows.IndexOf(dtb.Select("BadgeNo = '" & strBadgeNo & "'")(0))
        ' Moving the current row makes the form load that employee, which the tests check through
        ' its boxes, for example txtBadgeNo.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Saves a blank 20 x 30 JPEG as strName.jpg in the temp folder, replacing any earlier one, and
    ''' returns its full path for a form's image box.
    ''' </summary>
    Private Shared Function NewPicture(ByVal strName As String) As String
        Dim strPath As String = Path.Combine(Path.GetTempPath(), strName & ".jpg")
        Using bmp As New Drawing.Bitmap(20, 30)
            bmp.Save(strPath, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Return strPath
    End Function

    ''' <summary>
    ''' Folder the program runs from. Saved photos are expected in its "Employee Image" subfolder,
    ''' and the stored EmployeeImage path is relative to it.
    ''' </summary>
    Private Shared ReadOnly Property ProgramFolder As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    ''' <summary>
    ''' An employee added through the data layer (as an import or another screen would); returns its ID.
    ''' </summary>
    Private Function AddEmployee(ByVal strBadgeNo As String, ByVal strLastName As String, Optional ByVal strStatus As String = "1") As String
        Dim objData As New MsEmployees.EmployeesData
        objData.BadgeNo = strBadgeNo
        ' The employee number is always "E" plus the badge, which the I-9 test types back, for
        ' example "E420301".
        objData.EmployeeNo = "E" & strBadgeNo
        objData.FirstName = "Rosa"
        objData.LastName = strLastName
        ' Every employee added here shares the same first name and social security number; tests
        ' tell them apart by badge and last name.
        objData.SocialSecurityNo = "123456789"
        objData.dtmCreatedDate = Today
        objData.dtmBOD = New Date(1990, 5, 1)
        objData.DateHire = Today
        ' The immigration status decides the I-9 boxes later: "1" shows the U.S. citizen box, "2"
        ' the non-citizen national box, and "0" leaves no status so the I-9 save is refused.
        objData.ImigrationStatus = strStatus
        m_objEmployee.Insert(objData)
        ' The new employee's ID is read back through a search on the badge number, whose date
        ' range starts before the birth date given above. The first row's ID column is taken,
        ' trimmed.
        Return m_objEmployee.GetDataTableSearch(strBadgeNo, "", "", "", "", New Date(1990, 1, 1), Today, "").Rows(0)("ID").ToString.Trim
    End Function

    ' ---- employee entry (module "2") ----

    <Fact>
    Public Sub EmployeeEntryAddsEditsAndDeletesAnEmployeeWithApartmentAndPhoto()
        ' In module "2" the Badge Entry menu item opens frmEmployee.
        LogIn("2").mnuBadgeEntry.PerformClick()
        Dim frm As frmEmployee = Global.BadgeEntry.My.MyProject.Forms.frmEmployee
        Assert.True(frm.Visible)
        Dim strPicture As String = NewPicture("employeephoto")
        ' The earlier copy is removed so the File.Exists check below proves this save copied the
        ' picture.
        File.Delete(Path.Combine(ProgramFolder, "Employee Image", "employeephoto.jpg"))

        Using objWatcher As New MessageBoxWatcher
            ' New puts the form into entry mode; the boxes are filled only after it.
            ClickToolbar(frm.Toolbar, frm.btnNew)
            frm.txtBadgeNo.Text = "340001"
            frm.txtEmployeeNo.Text = "34001"
            frm.txtFirstName.Text = "Ana"
            frm.txtLastName.Text = "Lopez"
            frm.txtCrew.Text = "C1"
            frm.txtCustomField1.Text = "Shirt"
            frm.txtCustomFieldValue1.Text = "L"
            frm.txtS1AptNo.Text = "12B"
            ' The image box only points at the temp file; the save copies it into the program's
            ' "Employee Image" folder.
            frm.imgEmployee.ImageLocation = strPicture
            ClickToolbar(frm.Toolbar, frm.btnSave)
            Assert.Empty(objWatcher.Messages)
        End Using

        ' The ID box holds the new employee's ID once the save has run.
        Dim strID As String = frm.txtID.Text
        Dim objData As MsEmployees.EmployeesData = m_objEmployee.getDatByID(strID)
        Assert.Equal("34001", objData.EmployeeNo)
        Assert.Equal("Lopez", objData.LastName)
        Assert.Equal("C1", objData.strCrew)
        Assert.Equal("L", objData.strCustomFieldValue1)
        Assert.Equal("Employee Image\employeephoto.jpg", objData.EmployeeImage)
        Assert.True(File.Exists(Path.Combine(ProgramFolder, "Employee Image", "employeephoto.jpg")))
        ' The apartment number typed on the employee screen is saved to the Form I-9 record of the
        ' same ID, not to the employee row.
        Assert.Equal("12B", New MsFormI9.FormI9().getDatByID(strID).S1AptNo)

        Using objWatcher As New MessageBoxWatcher
            ' Update has to be clicked before editing, just as New before entry.
            ClickToolbar(frm.Toolbar, frm.btnUpdate)
            frm.txtLastName.Text = "Lopez Ruiz"
            ClickToolbar(frm.Toolbar, frm.btnSave)
            Assert.Empty(objWatcher.Messages)
        End Using
        Assert.Equal("Lopez Ruiz", m_objEmployee.getDatByID(strID).LastName)

        ' The delete asks for confirmation naming the badge number; Answer clicks Yes and the
        ' assertion checks that this was the only box shown.
        Assert.Equal(New String() {"Do You Want To Delete Badge # 340001 ?"}, Answer("Yes", Sub() ClickToolbar(frm.Toolbar, frm.btnDelete)))
        Assert.False(m_objEmployee.isDatExist(strID, "EmployeeID"))

        ' the webcam connected, disconnected and connected again handles each frame once
        Const PRIVATE_MEMBER As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        ' Connecting, disconnecting and connecting again must not stack frame handlers. After each
        ' connect, exactly one handler on the device's frame event may belong to this form.
        For Each strButton As String In {"connectButton", "disconnectButton", "connectButton", "disconnectButton"}
            ' The buttons are reached with GetProperty because Visual Basic exposes WithEvents
            ' controls as properties, and OnClick is invoked since it is protected.
            GetType(Button).GetMethod("OnClick", PRIVATE_MEMBER).Invoke(GetType(frmEmployee).GetProperty(strButton, PRIVATE_MEMBER).GetValue(frm), {EventArgs.Empty})
            If strButton = "disconnectButton" Then Continue For
            ' The video device object is held in a private field of the form and read after each
            ' connect.
            Dim objDevice As Object = GetType(frmEmployee).GetField("videoDevice", PRIVATE_MEMBER).GetValue(frm)
            ' NewFrameEvent is the delegate field behind the device's frame event; its invocation
            ' list shows how many handlers are attached.
            Assert.Single(CType(objDevice.GetType().GetField("NewFrameEvent", PRIVATE_MEMBER).GetValue(objDevice), [Delegate]).GetInvocationList(), Function(d) d.Target Is frm)
        Next

        ' at 320 x 240 the preview shows the frame's part of the crop area, and each frame releases the one it replaces
        CType(GetType(frmEmployee).GetProperty("videoResolutionsCombo", PRIVATE_MEMBER).GetValue(frm), ComboBox).SelectedIndex = 1
        Dim picPreview As PictureBox = CType(GetType(frmEmployee).GetProperty("pictureBox", PRIVATE_MEMBER).GetValue(frm), PictureBox)
        GetType(Button).GetMethod("OnClick", PRIVATE_MEMBER).Invoke(GetType(frmEmployee).GetProperty("connectButton", PRIVATE_MEMBER).GetValue(frm), {EventArgs.Empty})
        ' Distinct images seen in the preview box, so a repeated frame is not counted twice.
        Dim lstFrames As New List(Of Drawing.Image)
        Dim dtmUntil As Date = Now.AddSeconds(5)
        ' Waits at most 5 seconds for two different frames, pumping messages so the frame handler
        ' can update the preview.
        Do Until lstFrames.Count = 2 OrElse Now > dtmUntil
            Application.DoEvents()
            If picPreview.Image IsNot Nothing AndAlso Not lstFrames.Contains(picPreview.Image) Then lstFrames.Add(picPreview.Image)
            Threading.Thread.Sleep(20)
        Loop
        Assert.Equal(2, lstFrames.Count)
        ' The second frame is 192 x 240: the full 240 height and a width of 192, giving a 4:5
        ' shape taken from the frame.
        Assert.Equal(New Drawing.Size(192, 240), lstFrames(1).Size)
        ' The first frame is disposed once the second replaces it. Reading the size of a disposed
        ' GDI+ image throws ArgumentException, which proves the release.
        Assert.Throws(Of ArgumentException)(Function() lstFrames(0).Width)
        ' Disconnects so the camera stops before the next test.
        GetType(Button).GetMethod("OnClick", PRIVATE_MEMBER).Invoke(GetType(frmEmployee).GetProperty("disconnectButton", PRIVATE_MEMBER).GetValue(frm), {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub EmployeeEntryRulesMandatoryNumbersDuplicatesAndShowDuplicates()
        ' An existing employee with badge 340100, so the second save below is a duplicate.
        AddEmployee("340100", "First")
        LogIn("2").mnuBadgeEntry.PerformClick()
        Dim frm As frmEmployee = Global.BadgeEntry.My.MyProject.Forms.frmEmployee
        ' Row count before any save, to prove refused saves write nothing.
        Dim intBefore As Integer = m_objEmployee.GetDataTable().Rows.Count

        ' no employee number: refused with its message
        Using objWatcher As New MessageBoxWatcher
            ClickToolbar(frm.Toolbar, frm.btnNew)
            frm.txtBadgeNo.Text = "340100"
            ' Only the badge is filled, so the required-fields check stops the save before any
            ' duplicate check.
            ClickToolbar(frm.Toolbar, frm.btnSave)
            Assert.Equal(New String() {"Please fill in all required fields."}, objWatcher.Messages)
        End Using
        Assert.Equal(intBefore, m_objEmployee.GetDataTable().Rows.Count)

        ' a badge number already used: answered No, nothing is written
        frm.txtEmployeeNo.Text = "34100"
        ' With the employee number filled, the duplicate-badge warning appears; its text, double
        ' space included, must match exactly. Answering No writes nothing.
        Assert.Equal(New String() {"Badge # is already exist in database,  Do you still want to continue?"}, Answer("No", Sub() ClickToolbar(frm.Toolbar, frm.btnSave)))
        Assert.Equal(intBefore, m_objEmployee.GetDataTable().Rows.Count)

        ' with Yes the duplicate is saved, and Function > Show Duplicate lists both rows only
        Answer("Yes", Sub() ClickToolbar(frm.Toolbar, frm.btnSave))
        Assert.Equal(intBefore + 1, m_objEmployee.GetDataTable().Rows.Count)
        ' Show Duplicate replaces the grid's table with the duplicated rows only.
        frm.mnuItemShowDuplicate.PerformClick()
        Dim dtbShown As DataTable = CType(frm.dtgHeader.DataSource, DataTable)
        Assert.Equal(2, dtbShown.Select("BadgeNo = '340100'").Length)
        ' Every row shown must be one of the 340100 pair or share its badge or employee number
        ' with another shown row. Duplicates left by other data do not fail the test.
        Assert.True(dtbShown.Rows.Cast(Of DataRow).All(Function(r) r("BadgeNo").ToString = "340100" OrElse dtbShown.Select("BadgeNo = '" & r("BadgeNo").ToString & "'").Length > 1 OrElse dtbShown.Select("EmployeeNo = '" & r("EmployeeNo").ToString & "'").Length > 1))
        ' The total label counts the rows of the shown table.
        Assert.Equal("Total Data : " & dtbShown.Rows.Count, frm.lblTotalEmployee.Text)
    End Sub

    <Fact>
    Public Sub EmployeeEntryPrintsTheBadgeOfTheEmployeeShown()
        AddEmployee("340200", "Badge")
        LogIn("2").mnuBadgeEntry.PerformClick()
        Dim frm As frmEmployee = Global.BadgeEntry.My.MyProject.Forms.frmEmployee
        PickRow(frm.dtgHeader, "340200")
        Assert.Equal("340200", frm.txtBadgeNo.Text)
        ' Print history rows for this employee before printing; printing must add exactly one.
        Dim intBefore As Integer = New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistory().GetDataTableByID(frm.txtID.Text).Rows.Count

        ' Only the first box text is checked, the confirmation naming the badge; any later box is
        ' also answered Yes.
        Assert.Equal("Do You Want To Print Badge # 340200 ?", Answer("Yes", Sub() ClickToolbar(frm.Toolbar, frm.btnPrint)).First)
        Assert.Equal(intBefore + 1, New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistory().GetDataTableByID(frm.txtID.Text).Rows.Count)
    End Sub

    ' ---- badge entry (module "3") ----

    <Fact>
    Public Sub BadgeEntrySavesRfcNssImssCustomFieldsCrewAndPhoto()
        ' In module "3" the same Badge Entry menu item opens frmBadgeEntry instead of frmEmployee.
        LogIn("3").mnuBadgeEntry.PerformClick()
        Dim frm As frmBadgeEntry = Global.BadgeEntry.My.MyProject.Forms.frmBadgeEntry
        Assert.True(frm.Visible)
        Dim strPicture As String = NewPicture("badgephoto")
        ' Deleted so the File.Exists check below proves this save copied the photo.
        File.Delete(Path.Combine(ProgramFolder, "Employee Image", "badgephoto.jpg"))

        Using objWatcher As New MessageBoxWatcher
            ClickToolbar(frm.Toolbar, frm.btnNew)
            frm.txtBadgeNo.Text = "350001"
            frm.txtEmployeeNo.Text = "35001"
            frm.txtFirstName.Text = "Juan"
            frm.txtLastName.Text = "Perez"
            frm.txtCrew.Text = "C2"
            ' RFC, NSS and IMSS are entered here and each must land in its own field of the
            ' employee row, checked below.
            frm.txtRFC.Text = "RFC01"
            frm.txtNSS.Text = "NSS03"
            frm.txtIMSS.Text = "IMSS02"
            frm.txtCustomField1.Text = "Boots"
            frm.txtCustomFieldValue1.Text = "42"
            frm.imgEmployee.ImageLocation = strPicture
            ClickToolbar(frm.Toolbar, frm.btnSave)
            Assert.Empty(objWatcher.Messages)
        End Using

        Dim objData As MsEmployees.EmployeesData = m_objEmployee.getDatByID(frm.txtID.Text)
        Assert.Equal("350001", objData.BadgeNo)
        Assert.Equal("Perez", objData.LastName)
        Assert.Equal("C2", objData.strCrew)
        Assert.Equal("RFC01", objData.strRFC)
        Assert.Equal("NSS03", objData.strNSS)
        Assert.Equal("IMSS02", objData.strIMSS)
        Assert.Equal("Boots", objData.strCustomField1)
        Assert.Equal("42", objData.strCustomFieldValue1)
        ' Stored path is relative to the program folder, as on the employee screen.
        Assert.Equal("Employee Image\badgephoto.jpg", objData.EmployeeImage)
        Assert.True(File.Exists(Path.Combine(ProgramFolder, "Employee Image", "badgephoto.jpg")))
    End Sub

    <Fact>
    Public Sub EmployeeEntrySearchAndGoNarrowTheListAndClearBringsItBack()
        AddEmployee("340301", "Searcha")
        AddEmployee("340302", "Searchb")
        LogIn("2").mnuBadgeEntry.PerformClick()
        Dim frm As frmEmployee = Global.BadgeEntry.My.MyProject.Forms.frmEmployee
        ' Record count of the unfiltered list, to compare after Clear.
        Dim intAll As Integer = frm.dtgHeader.GetRecordCount

        ' Lower-case input must still find the last name "Searchb", so the search ignores case.
        frm.txtSearchLastName.Text = "searchb"
        Click(frm.btnSearch)
        ' A single match also loads that employee into the boxes.
        Assert.Equal({"1", "340302"}, {frm.dtgHeader.GetRecordCount.ToString, frm.txtBadgeNo.Text})
        Click(frm.btnClear)
        Assert.Equal(intAll, frm.dtgHeader.GetRecordCount)
        ' Quick Search on "3403" matches the two badges added by this test.
        frm.txtFilter.Text = "3403"
        Click(frm.btnFilter)
        Assert.Equal("Total Data : 2", frm.lblTotalEmployee.Text)
    End Sub

    <Fact>
    Public Sub EmployeeEntrySavesIntoAnEmptyOrNarrowedListAndRowsStillLoad()
        LogIn("2").mnuBadgeEntry.PerformClick()
        Dim frm As frmEmployee = Global.BadgeEntry.My.MyProject.Forms.frmEmployee
        ' A search with no match leaves the list empty, which is the case this test saves into.
        frm.txtSearchLastName.Text = "nobody by this name"
        Click(frm.btnSearch)
        Assert.Equal(0, frm.dtgHeader.GetRecordCount)
        Using objWatcher As New MessageBoxWatcher
            ' Three saves into the empty list; each must add a row the grid can show.
            For Each strBadgeNo As String In {"340401", "340402", "340403"}
                ClickToolbar(frm.Toolbar, frm.btnNew)
                frm.txtBadgeNo.Text = strBadgeNo
                frm.txtEmployeeNo.Text = "E" & strBadgeNo
                frm.txtFirstName.Text = "Eva"
                frm.txtLastName.Text = "Empty"
                ClickToolbar(frm.Toolbar, frm.btnSave)
            Next
            ' Picking rows after those saves must still load each employee into the boxes.
            PickRow(frm.dtgHeader, "340401")
            Assert.Equal("340401", frm.txtBadgeNo.Text)
            PickRow(frm.dtgHeader, "340402")
            Assert.Equal("340402", frm.txtBadgeNo.Text)

            ' a list narrowed by Quick Search, which the saved employee leaves: the save ends
            frm.txtFilter.Text = "340401"
            Click(frm.btnFilter)
            ClickToolbar(frm.Toolbar, frm.btnNew)
            frm.txtBadgeNo.Text = "340404"
            frm.txtEmployeeNo.Text = "E340404"
            frm.txtFirstName.Text = "Eva"
            frm.txtLastName.Text = "Narrow"
            ClickToolbar(frm.Toolbar, frm.btnSave)
            ' A hidden Save button means the form left entry mode, so the save ran to its end.
            Assert.False(frm.btnSave.Visible)
            Assert.Empty(objWatcher.Messages)
            ' Neither a message box nor any other dialog may appear during these saves.
            Assert.Empty(objWatcher.Dialogs)
        End Using
    End Sub

    <Fact>
    Public Sub BadgeEntryTakesDigitsForNumbersLettersForNamesAndPadsTheBadge()
        AddEmployee("350301", "Quick")
        LogIn("3").mnuBadgeEntry.PerformClick()
        Dim frm As frmBadgeEntry = Global.BadgeEntry.My.MyProject.Forms.frmBadgeEntry
        ' OnKeyPress is protected; invoking it runs the box's KeyPress handlers, and a Handled
        ' result means the key was refused.
        Dim objKeyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim lstRefused As New List(Of String)
        ' One key per box: a digit for the badge, a letter for the employee number, a letter for
        ' the first name and a digit for the second last name.
        For Each objKey As Tuple(Of TextBox, Char) In {Tuple.Create(frm.txtBadgeNo, "7"c), Tuple.Create(frm.txtEmployeeNo, "x"c),
                                                        Tuple.Create(frm.txtFirstName, "A"c), Tuple.Create(frm.txtSecondLastName, "1"c)}
            Dim objArgs As New KeyPressEventArgs(objKey.Item2)
            objKeyPress.Invoke(objKey.Item1, {objArgs})
            If objArgs.Handled Then lstRefused.Add(objKey.Item1.Name & " " & objKey.Item2)
        Next
        ' Only the letter in the employee number and the digit in the second last name are
        ' refused, so number boxes take digits and name boxes take letters.
        Assert.Equal({"txtEmployeeNo x", "txtSecondLastName 1"}, lstRefused)

        frm.txtBadgeNo.Text = "42"
        ' Validation pads the badge with leading zeros to six digits, so "42" becomes "000042".
        GetType(Control).GetMethod("OnValidated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.txtBadgeNo, {EventArgs.Empty})
        Assert.Equal("000042", frm.txtBadgeNo.Text)

        ' Typing in the filter box narrows the list at once, with no button click, and "quick"
        ' matches the last name "Quick" regardless of case.
        frm.txtFilter.Text = "quick"
        ' With one row left, that employee is also loaded into the boxes.
        Assert.Equal({"1", "350301"}, {frm.dtgHeader.GetRecordCount.ToString, frm.txtBadgeNo.Text})
    End Sub

    ' ---- access password ----

    <Fact>
    Public Sub AccessPasswordUnlocksEmployeeInformation()
        Dim frmMain As frmMainMenu = LogIn("2")
        frmMain.mnuBadgeEntry.PerformClick()
        Dim frm As frmEmployee = Global.BadgeEntry.My.MyProject.Forms.frmEmployee
        ' Selecting the information tab shows only the password panel until the access password is
        ' given.
        frm.tabMain.SelectedTab = frm.tabInformationDetail
        Application.DoEvents()
        Assert.True(frm.panelInformationDetailLogin.Visible)
        Assert.False(frm.panelInformationDetailData.Visible)

        frm.txtPassword.Text = "wrong"
        frm.btnAccessLogin.PerformClick()
        Assert.True(frm.lblMessage.Visible)
        Assert.False(frm.panelInformationDetailData.Visible)
        ' A wrong password shows the message and leaves the menu's password flag False.
        Assert.False(frmMain.GetBolInputPassword())

        frm.txtPassword.Text = "admin"
        frm.btnAccessLogin.PerformClick()
        Assert.False(frm.lblMessage.Visible)
        Assert.True(frm.panelInformationDetailData.Visible)
        Assert.False(frm.panelInformationDetailLogin.Visible)
        ' The correct password shows the data, hides the login panel and sets the flag on the main
        ' menu.
        Assert.True(frmMain.GetBolInputPassword())

        ' The flag is cleared again so the I-9 screen must ask for the password itself.
        frmMain.SetBolInputPassword(False)
        frmMain.mnuFormI9.PerformClick()
        Dim frmI9 As frmFormI9New = Global.BadgeEntry.My.MyProject.Forms.frmFormI9New
        ' The I-9 screen has its own login panel and checks the password in the same way.
        Assert.True(frmI9.panelInformationDetailLogin.Visible)
        frmI9.txtPassword.Text = "nope"
        frmI9.btnLogin.PerformClick()
        Assert.False(frmI9.panelMain.Visible)
        frmI9.txtPassword.Text = "admin"
        frmI9.btnLogin.PerformClick()
        Assert.True(frmI9.panelMain.Visible)
        Assert.False(frmI9.panelInformationDetailLogin.Visible)
    End Sub

    ' ---- Form I-9 ----

    <Fact>
    Public Sub FormI9IsEnteredFromTheEmployeeAndSaved()
        Dim strID As String = AddEmployee("420001", "Nine")
        LogIn("2").mnuBadgeEntry.PerformClick()
        Dim frm As frmEmployee = Global.BadgeEntry.My.MyProject.Forms.frmEmployee
        ' The I-9 button is on the information tab, so the access password is given first.
        PickRow(frm.dtgHeader, "420001")
        frm.tabMain.SelectedTab = frm.tabInformationDetail
        frm.txtPassword.Text = "admin"
        frm.btnAccessLogin.PerformClick()
        ' Go To Form I-9 opens the I-9 screen for the employee shown, passing its ID.
        frm.btnGoToFormI9.PerformClick()
        Dim frmI9 As frmFormI9New = Global.BadgeEntry.My.MyProject.Forms.frmFormI9New
        Assert.True(frmI9.Visible)
        Assert.Equal(strID, frmI9.txtEmployeeID.Text)
        ' The PDF button stays hidden both before and during Update.
        Assert.False(frmI9.btnGeneratePDF.Visible)

        Using objWatcher As New MessageBoxWatcher
            ClickToolbar(frmI9.Toolbar, frmI9.btnUpdate)
            Assert.False(frmI9.btnGeneratePDF.Visible)
            ' Status "1" from AddEmployee shows as the U.S. citizen box.
            Assert.True(frmI9.chkS1USCitizen.Checked)
            frmI9.txtS1AptNo.Text = "7"
            frmI9.cmbs2ADocumentTitle1.Text = "U.S. Passport"
            ClickToolbar(frmI9.Toolbar, frmI9.btnSave)
            Assert.Empty(objWatcher.Messages)
        End Using
        ' The citizenship boxes are saved together as one text field, here "1,2".
        Assert.Equal("1,2", New MsFormI9.FormI9().getDatByID(strID).chkCitizen)
        Assert.Equal("7", New MsFormI9.FormI9().getDatByID(strID).S1AptNo)
        Assert.Equal("U.S. Passport", New MsFormI9.FormI9().getDatByID(strID).S2ListADocTitle)

        ' Clear brings back a non-citizen national's status
        Dim objData As MsEmployees.EmployeesData = m_objEmployee.getDatByID(strID)
        ' The status is changed in the data layer only; nothing on the I-9 screen is touched.
        objData.ImigrationStatus = "2"
        m_objEmployee.Update(objData)
        ' Clear reloads the employee's status, so the non-citizen box now shows.
        frmI9.btnClear.PerformClick()
        Assert.True(frmI9.chkS1NonUSCitizen.Checked)
    End Sub

    <Fact>
    Public Sub FormI9SaveNeedsAnImmigrationStatus()
        ' Status "0" leaves every immigration status box unchecked.
        Dim strID As String = AddEmployee("420100", "NoStatus", "0")
        ' Module "1" is enough here, because the I-9 screen is opened by ID without the menu.
        LogIn("1")
        Dim frmI9 As frmFormI9New = Global.BadgeEntry.My.MyProject.Forms.frmFormI9New
        ' Opens the I-9 screen directly for the given employee ID.
        frmI9.ActivateFormFromEmpID(strID)
        Using objWatcher As New MessageBoxWatcher
            ClickToolbar(frmI9.Toolbar, frmI9.btnUpdate)
            frmI9.txtS1AptNo.Text = "9"
            ClickToolbar(frmI9.Toolbar, frmI9.btnSave)
            Assert.Equal(New String() {"You must check one of the checkbox imigration status!"}, objWatcher.Messages)
        End Using
        ' The refused save leaves the apartment number empty, so nothing was written.
        Assert.Equal("", New MsFormI9.FormI9().getDatByID(strID).S1AptNo.Trim)
    End Sub

    <Fact>
    Public Sub FormI9LoadsTheTypedEmployeeNumberAndFillsTheChosenPreparer()
        ' Both employees have status "4", the case where the alien boxes and resident date apply.
        Dim strFirst As String = AddEmployee("420300", "Shown", "4")
        Dim strTyped As String = AddEmployee("420301", "Typed", "4")
        Dim objSetting As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
        ' Preparer slot 2 is filled in the settings so that choosing preparer "2" below has values
        ' to copy.
        Dim objSettingData As MsSettingPreparerAndEmployer.SettingPreparerAndEmployerData = objSetting.getData()
        objSettingData.PreparerPrintName2 = "Second"
        objSettingData.PreparerCity2 = "Salinas"
        objSetting.Update(objSettingData)
        LogIn("1")
        Dim frmI9 As frmFormI9New = Global.BadgeEntry.My.MyProject.Forms.frmFormI9New
        frmI9.ActivateFormFromEmpID(strFirst)
        Dim mtdKeyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic)

        ' Enter in the number box loads the typed employee
        frmI9.txtEmployeeNo.Text = "E420301"
        ' Setting Text from code leaves Modified False, and the Enter handling only loads an
        ' employee when the box was edited, so Modified is set by hand.
        frmI9.txtEmployeeNo.Modified = True
        ' Keys.Enter is 13, so this is the Enter key character.
        mtdKeyPress.Invoke(frmI9.txtEmployeeNo, {New KeyPressEventArgs(ChrW(Keys.Enter))})
        Assert.Equal(strTyped, frmI9.txtEmployeeID.Text)
        Assert.Equal("Typed", frmI9.txtS1LastName.Text)
        ' Load of another ID leaves the number box as it was; Update + Save then write the loaded employee's I-9 only
        frmI9.txtEmployeeID.Text = strFirst
        frmI9.btnLoadData.PerformClick()
        Using objWatcher As New MessageBoxWatcher
            ClickToolbar(frmI9.Toolbar, frmI9.btnUpdate)
            frmI9.chkAlien2.Checked = True
            frmI9.chkAlien1.Checked = True
            ' The alien boxes exclude each other: checking chkAlien1 clears chkAlien2.
            Assert.False(frmI9.chkAlien2.Checked)
            ' The date is saved as month/day/year text, as checked below.
            frmI9.dtpS1ResidentAlien.Value = New Date(2030, 6, 1)
            frmI9.txtS1AptNo.Text = "5C"
            ' the number box left unchanged keeps what is being entered
            mtdKeyPress.Invoke(frmI9.txtEmployeeNo, {New KeyPressEventArgs(ChrW(Keys.Enter))})
            Assert.Equal("5C", frmI9.txtS1AptNo.Text)
            ClickToolbar(frmI9.Toolbar, frmI9.btnSave)
            Assert.Empty(objWatcher.Messages)
        End Using
        Dim objLoaded As MsFormI9.FormI9Data = New MsFormI9.FormI9().getDatByID(strFirst)
        Assert.Equal("5C", objLoaded.S1AptNo.Trim)
        ' Checking chkAlien1 saves "1" in chkAlienAuthorizedToWork.
        Assert.Equal("1", objLoaded.chkAlienAuthorizedToWork.Trim)
        Assert.Equal("06/01/2030", objLoaded.S1ResidentAlienDate.Trim)
        ' The employee loaded earlier by number keeps an empty I-9, so only the loaded ID was
        ' written.
        Assert.Equal("", New MsFormI9.FormI9().getDatByID(strTyped).S1AptNo.Trim)

        ' a number that no employee has is refused and leaves no employee to update
        Using objWatcher As New MessageBoxWatcher
            ' No employee has this number, so the Enter is refused with a message.
            frmI9.txtEmployeeNo.Text = "E429999"
            frmI9.txtEmployeeNo.Modified = True
            mtdKeyPress.Invoke(frmI9.txtEmployeeNo, {New KeyPressEventArgs(ChrW(Keys.Enter))})
            Assert.Equal({"Data doesn't exist!"}, objWatcher.Messages)
        End Using
        ' After the refusal the ID box is empty, so a later Update has no employee to write to.
        Assert.Equal("", frmI9.txtEmployeeID.Text)
        ' the number of the employee shown before the refusal loads that employee again
        frmI9.txtEmployeeNo.Text = "E420301"
        frmI9.txtEmployeeNo.Modified = True
        ' The refusal must not block reloading a valid number.
        mtdKeyPress.Invoke(frmI9.txtEmployeeNo, {New KeyPressEventArgs(ChrW(Keys.Enter))})
        Assert.Equal(strTyped, frmI9.txtEmployeeID.Text)

        ' Choosing preparer "2" copies that slot's print name and city into the I-9 boxes.
        frmI9.cmbPreparer.SelectedValue = "2"
        Assert.Equal("Second", frmI9.txtS1PrintNameLast.Text)
        Assert.Equal("Salinas", frmI9.txtS1PreparerAddressCity.Text)
    End Sub

    <Fact>
    Public Sub FormI9RefusedToAGroupWithoutTheRightClosesAndTheProgramGoesOn()
        Dim objUser As New MsUser.User
        ' The user is only inserted when missing, so reruns reuse it.
        If Not objUser.isUsernameExist("noformi9") Then
            ' The group NoFormI9 lacks the right to the I-9 form. LogIn types "admin" for this
            ' user and asserts no message, so that password must work with this stored hash.
            objUser.Insert(New MsUser.UserData With {.Username = "noformi9", .Password = frmLogin.MD5Hash("ADMIN"), .Profile = "2", .UserGroup = "NoFormI9", .strModuleID = "2"})
        End If
        Dim frmMain As frmMainMenu = LogIn("2", "noformi9")
        Using objWatcher As New MessageBoxWatcher
            frmMain.mnuFormI9.PerformClick()
            Application.DoEvents()
            ' Opening the I-9 form without the right shows this one message.
            Assert.Equal({"You do not have authorize to access this form!"}, objWatcher.Messages)
        End Using
        ' The refused form must not stay open, and the program goes on.
        Assert.Empty(Application.OpenForms.OfType(Of frmFormI9New))
    End Sub

    ' ---- Form W-4 ----

    <Fact>
    Public Sub FormW4IsEnteredAndSavedForThePickedEmployee()
        Dim strID As String = AddEmployee("430001", "Four")
        ' In module "1" the W-4 menu item opens frmFormW4 with its own employee list.
        LogIn("1").mnuFormW4.PerformClick()
        Dim frm As frmFormW4 = Global.BadgeEntry.My.MyProject.Forms.frmFormW4
        Assert.True(frm.Visible)
        Dim dtb As DataTable = CType(frm.dtgHeader.DataSource, DataTable)
        ' Picks the employee's row the same way PickRow does, loading it into the entry panel.
        frm.dtgHeader.CurrentRowIndex = dtb.Rows.IndexOf(dtb.Select("BadgeNo = '430001'")(0))
        Application.DoEvents()
        ' The entry controls are found by name in pnlEntry rather than through fields.
        Assert.Equal("Four", frm.pnlEntry.Controls("ctlLastName").Text)

        frm.pnlEntry.Controls("ctlTotalNumberAllowance").Text = "3"
        frm.pnlEntry.Controls("ctlWorkingState").Text = "CA"
        Using objWatcher As New MessageBoxWatcher
            ' A successful W-4 save shows exactly this confirmation.
            frm.btnSave.PerformClick()
            Assert.Equal(New String() {"Data has been saved successfully"}, objWatcher.Messages)
        End Using
        Dim objW4 As MsFormW4.FormW4Data = New MsFormW4.FormW4().getDatByID(strID)
        ' Values come back padded, so they are trimmed before comparing.
        Assert.Equal("3", objW4.TotalNumberAllowance.Trim)
        Assert.Equal("CA", objW4.WorkingState.Trim)
    End Sub

    ' ---- W-4 PDF from the employee screen ----

    <Fact>
    Public Sub PrintW4WritesTheFederalW4Pdf()
        AddEmployee("450001", "Wfour")
        LogIn("1").mnuBadgeEntry.PerformClick()
        ' In module "1" the Badge Entry menu item opens frmEmployeeEvdaTor.
        Dim frm As frmEmployeeEvdaTor = Global.BadgeEntry.My.MyProject.Forms.frmEmployeeEvdaTor
        PickRow(frm.dtgHeader, "450001")
        Assert.Equal("450001", frm.txtBadgeNo.Text)

        ' The PDF is written under Export\PDF\W4 of the current directory and named from employee
        ' number, last name, first name and today's date as day_month_year. The double space
        ' before the last dash is part of the name.
        Dim strFile As String = Path.Combine(Directory.GetCurrentDirectory(), "Export", "PDF", "W4", "E450001 - Wfour, Rosa  - " & Today.ToString("dd_MM_yyyy") & ".PDF")
        ' Deleted first so File.Exists proves this click wrote the file.
        File.Delete(strFile)
        Using objWatcher As New MessageBoxWatcher
            Try
                ' Click invokes OnClick by reflection, so an exception from the handler arrives
                ' wrapped in TargetInvocationException.
                Click(frm.btnPrintW4)
            Catch ex As TargetInvocationException When TypeOf ex.InnerException Is System.ComponentModel.Win32Exception
                ' no PDF viewer on this machine: opening the file fails once it is written
            End Try
        End Using
        Assert.True(File.Exists(strFile), strFile)
        ' iTextSharp reads the form fields back to check the employee's last name was filled in.
        Dim objReader As New iTextSharp.text.pdf.PdfReader(strFile)
        Assert.Equal("Wfour", objReader.AcroFields.GetField("txtLastName"))
        ' Closing the reader releases the file so later runs can delete it.
        objReader.Close()
    End Sub

    ' ---- multi-employee prints ----

    <Fact>
    Public Sub PrintMultiFormI9FillsTheReportWithTheTickedEmployees()
        AddEmployee("460001", "Multi")
        LogIn("1")
        Dim frm As frmPrintMultiFormI9 = Global.BadgeEntry.My.MyProject.Forms.frmPrintMultiFormI9
        frm.Show()
        frm.txtSearchBadgeNo.Text = "460001"
        ' The badge search narrows the list to the one employee added here.
        frm.btnSearch.PerformClick()
        ' Select All ticks the found employee for printing.
        frm.btnSelectAll.PerformClick()
        Using objWatcher As New MessageBoxWatcher
            frm.btnPrint.PerformClick()
            Application.DoEvents()
            Assert.Empty(objWatcher.Messages)
        End Using
        Dim frmRpt As frmRptPrintFormI9 = Global.BadgeEntry.My.MyProject.Forms.frmRptPrintFormI9
        Assert.True(frmRpt.Visible)
        ' The multi-employee I-9 print uses the NewFormI9.rdlc report.
        Assert.Equal("NewFormI9.rdlc", frmRpt.strReportName)
        ' Exactly one row reaches the report, the employee found by the search.
        Assert.Equal(1, frmRpt.dtReport.Rows.Count)
        Assert.Equal("Multi", frmRpt.dtReport.Rows(0)("LastName").ToString.Trim)
    End Sub

    <Fact>
    Public Sub PrintMultiFormW4FillsTheReportWithTheTickedEmployees()
        AddEmployee("470001", "Wmulti")
        LogIn("1")
        Dim frm As frmPrintMultiFormW4 = Global.BadgeEntry.My.MyProject.Forms.frmPrintMultiFormW4
        frm.Show()
        frm.txtSearchBadgeNo.Text = "470001"
        ' Unlike the I-9 print, Select All is not clicked, and the report must still get the one
        ' row found.
        frm.btnSearch.PerformClick()
        Using objWatcher As New MessageBoxWatcher
            frm.btnPrint.PerformClick()
            Application.DoEvents()
            Assert.Empty(objWatcher.Messages)
        End Using
        Dim frmRpt As frmRptPrintFormW4 = Global.BadgeEntry.My.MyProject.Forms.frmRptPrintFormW4
        Assert.True(frmRpt.Visible)
        Assert.Equal(1, frmRpt.dtReport.Rows.Count)
        Assert.Equal("Wmulti", frmRpt.dtReport.Rows(0)("LastName").ToString.Trim)
    End Sub
End Class
