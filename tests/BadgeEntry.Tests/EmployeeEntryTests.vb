Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports BadgeEntry

''' <summary>
''' Employee entry of module "1" (frmEmployeeEvdaTor) through the program's own forms: add, edit
''' and delete with the I-9 and W-4 rows, the photo, the signature, the new-hire PDF packet, and
''' the badge printing (one badge, many badges).
''' </summary>
<Collection("Database")>
Public Class EmployeeEntryTests
    Implements IDisposable

    ''' <summary>
    ''' Reads and writes employee rows straight through the data layer, so assertions check what the
    ''' forms saved rather than what they show; xUnit builds a new instance of the class, and so of
    ''' this field, for each test.
    ''' </summary>
    Private ReadOnly m_objEmployee As New MsEmployees.Employees

    ''' <summary>
    ''' Logs in as admin and opens the entry screen; forms come from My.Forms default instances, so
    ''' a test gets the form object an earlier test left open unless that form was closed.
    ''' </summary>
    Private Shared Function OpenEntry() As frmEmployeeEvdaTor
        Dim frmMain As frmMainMenu = Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        frmMain.Show()
        ' A login left by an earlier test shows "Logout" on the button; that click logs out, so
        ' the click below opens the login form.
        If frmMain.btnLogin.Text = "Logout" Then frmMain.btnLogin.PerformClick()
        frmMain.btnLogin.PerformClick()
        Dim frmLogin As frmLogin = Global.BadgeEntry.My.MyProject.Forms.frmLogin
        frmLogin.txtUsername.Text = "admin"
        frmLogin.txtPassword.Text = "admin"
        Using objWatcher As New MessageBoxWatcher
            frmLogin.btnLogin.PerformClick()
            Application.DoEvents()
        End Using
        ' DoEvents lets the entry screen finish loading before its default instance is returned.
        frmMain.btnGarvovanFRBadgeEntry.PerformClick()
        Application.DoEvents()
        Return Global.BadgeEntry.My.MyProject.Forms.frmEmployeeEvdaTor
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the open forms first, since closing a form removes it from
        ' Application.OpenForms during the loop; the main menu stays for the next test's login.
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToList
            If frmOpen IsNot Global.BadgeEntry.My.MyProject.Forms.frmMainMenu Then frmOpen.Close()
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the action while a timer answers Yes to the message boxes and
    ''' closes the badge preview, keeping the preview's report; returns the texts of the boxes and
    ''' the names of other dialogs.
    ''' </summary>
    Private Shared Function Click(ByVal objAction As Action, Optional ByRef objReport As Object = Nothing) As List(Of String)
        ' Message boxes and dialogs are modal, so objAction stays blocked inside them; the timer's
        ' Tick still runs from the modal message loop, which is how it answers them while the
        ' action waits.
        Dim lstShown As New List(Of String)
        Dim objShown As Object = Nothing
        Using objTimer As New Timer With {.Interval = 50}
            AddHandler objTimer.Tick, Sub()
                                          ' Each tick handles at most one form and then leaves the
                                          ' loop, so stacked boxes are dealt with one per 50 ms
                                          ' tick.
                                          For Each objForm As Form In Application.OpenForms
                                              ' The program's message box is recognized by its
                                              ' private msgbox_text field; its text is recorded,
                                              ' then Yes is pressed (ampersands removed so "&Yes"
                                              ' matches) or, with no Yes button, the box is
                                              ' closed.
                                              Dim objField As FieldInfo = objForm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                              If objField IsNot Nothing Then
                                                  lstShown.Add(CStr(objField.GetValue(objForm)))
                                                  Dim btnYes As Button = objForm.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                                  If btnYes IsNot Nothing Then btnYes.PerformClick() Else objForm.Close()
                                                  Exit For
                                              ElseIf objForm.GetType().Name = "ReportPreviewForm" Then
                                                  ' With several previews, the report of the last one
                                                  ' seen wins.
                                                  objShown = objForm.GetType().GetField("m_report", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(objForm)
                                                  objForm.Close()
                                                  Exit For
                                              ElseIf objForm.Modal Then
                                                  ' Other modal dialogs are recorded only by name, so
                                                  ' a caller's Assert.Empty fails when one appears.
                                                  lstShown.Add(objForm.Name)
                                                  objForm.Close()
                                                  Exit For
                                              End If
                                          Next
                                      End Sub
            objTimer.Start()
            objAction()
            Application.DoEvents()
        End Using
        ' A ByRef parameter can't be used inside a lambda, so the Tick handler fills the local
        ' objShown and the report is copied out only after the action has returned.
        objReport = objShown
        Return lstShown
    End Function

    ''' <summary>
    ''' ToolBarButton has no PerformClick, so the toolbar's protected OnButtonClick is invoked
    ''' through reflection; First throws when no button has the caption.
    ''' </summary>
    Private Shared Sub ClickToolbar(ByVal frm As frmEmployeeEvdaTor, ByVal strCaption As String)
        Dim btn As ToolBarButton = frm.Toolbar.Buttons.Cast(Of ToolBarButton).First(Function(b) b.Text = strCaption)
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.Toolbar, {New ToolBarButtonClickEventArgs(btn)})
        Application.DoEvents()
    End Sub

    ''' <summary>A click as the button's own (the information tab's buttons are hidden behind its password panel).</summary>
    Private Shared Sub ClickButton(ByVal btn As Control)
        ' Button.PerformClick raises Click only when the button can be selected, which a hidden
        ' button can't; the protected OnClick raises it regardless.
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(btn, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>New, the fields every save needs, Save; returns the new employee's ID.</summary>
    Private Shared Function AddThroughForm(ByVal frm As frmEmployeeEvdaTor, ByVal strBadgeNo As String) As String
        ' The whole sequence runs inside one Click, so Assert.Empty requires that nothing from New
        ' to Save shows a message box or dialog.
        Assert.Empty(Click(Sub()
                               ClickToolbar(frm, "New")
                               frm.txtBadgeNo.Text = strBadgeNo
                               frm.txtEmployeeNo.Text = strBadgeNo
                               frm.txtFirstName.Text = "Juan"
                               frm.txtMiddleName.Text = "M"
                               frm.txtLastName.Text = "Perez"
                               frm.txtAddress.Text = "12 Main St"
                               frm.txtCity.Text = "Salinas"
                               frm.txtPostalCode.Text = "93901"
                               frm.cmbState.SelectedValue = "CA"
                               ' Badge "330001" gives "1" & "330001" & "00" = "133000100", the
                               ' nine digits the first test reads back.
                               frm.txtSocialSecurityNo.Text = "1" & strBadgeNo & "00"
                               frm.chkS1USCitizen.Checked = True
                               frm.chkSingleW4.Checked = True
                               ClickToolbar(frm, "Save")
                           End Sub))
        Return frm.txtID.Text
    End Function

    ' ---- employee entry ----

    <Fact>
    Public Sub EmployeeIsAddedEditedAndDeletedWithItsFormI9AndW4()
        Dim frm As frmEmployeeEvdaTor = OpenEntry()
        Dim strID As String = AddThroughForm(frm, "330001")
        Dim objData As MsEmployees.EmployeesData = m_objEmployee.getDatByID(strID)
        ' Read back from the database, so these values prove the save, not only the form's
        ' display.
        Assert.Equal({"330001", "Perez", "133000100", "CA"}, {objData.BadgeNo, objData.LastName, objData.SocialSecurityNo, objData.State})
        ' The I-9 and W-4 rows are found by the employee's ID, so Save wrote them along with the
        ' employee; the expected strings are what the ticked citizen and Single boxes are stored
        ' as.
        Assert.Equal("1,2", New MsFormI9.FormI9().getDatByID(strID).chkCitizen)
        Assert.Equal("1", New MsFormW4.FormW4().getDatByID(strID).MaritalStatus)
        ' no comment yet: Delete comment has nothing to ask about
        Assert.Empty(Click(Sub() ClickButton(frm.btnCommentDelete)))

        ' edit: the badge number typed on the information tab, the city and the W-4 status
        Assert.Empty(Click(Sub()
                               ' The badge is changed on the information tab only, 330001 to
                               ' 330002, and the saved BadgeNo must follow it; ticking Married
                               ' must change the stored W-4 status from "1" to "2".
                               ClickToolbar(frm, "Update")
                               frm.txtEIBadgeNo.Text = "330002"
                               frm.txtCity.Text = "Watsonville"
                               frm.chkMarriedW4.Checked = True
                               ClickToolbar(frm, "Save")
                           End Sub))
        objData = m_objEmployee.getDatByID(strID)
        Assert.Equal({"330002", "Watsonville"}, {objData.BadgeNo, objData.City})
        Assert.Equal("2", New MsFormW4.FormW4().getDatByID(strID).MaritalStatus)

        ' Clear Data brings back a non-citizen national's status
        objData.ImigrationStatus = "2"
        ' The row is changed behind the form and the form's box is ticked without saving, so only
        ' a reload from the stored status "2" gives the expected pair of boxes.
        m_objEmployee.Update(objData)
        frm.chkS1LawfullPermanentResident.Checked = True
        Assert.Empty(Click(Sub() ClickToolbar(frm, "Clear Data")))
        Assert.Equal({True, False}, {frm.chkS1NonUSCitizen.Checked, frm.chkS1LawfullPermanentResident.Checked})

        ' Delete asks one question naming the current badge, 330002, which shows the edit took
        ' effect; Click answers Yes, and the I-9 row then reads back with an empty chkCitizen.
        Assert.Equal({"Do You Want To Delete Badge # 330002 ?"}, Click(Sub() ClickToolbar(frm, "Delete")))
        Assert.False(m_objEmployee.isDatExist("330002", "BadgeNo"))
        Assert.Equal("", New MsFormI9.FormI9().getDatByID(strID).chkCitizen)
    End Sub

    <Fact>
    Public Sub SaveIsRefusedWithoutAddressSocialNumberOrImmigrationStatus()
        Dim frm As frmEmployeeEvdaTor = OpenEntry()
        Dim strID As String = AddThroughForm(frm, "330010")
        ' Each case pairs one broken rule with the single message it must raise; "666-45-6789" is
        ' refused for its leading 666.
        For Each objCase As Tuple(Of Action, String) In {
                Tuple.Create(Of Action, String)(Sub() frm.txtAddress.Text = "", "Address is mandatory!"),
                Tuple.Create(Of Action, String)(Sub() frm.txtSocialSecurityNo.Text = "666-45-6789", "Invalid Social #. Social # can't start with '9' or '666'"),
                Tuple.Create(Of Action, String)(Sub() frm.chkS1USCitizen.Checked = False, "You must check one of the checkbox imigration status!")}
            ' After each refusal City must still read "Salinas", proving nothing was written, and
            ' Cancel leaves edit mode before the next case.
            Assert.Equal({objCase.Item2}, Click(Sub()
                                                    ClickToolbar(frm, "Update")
                                                    frm.txtCity.Text = "Changed"
                                                    objCase.Item1.Invoke()
                                                    ClickToolbar(frm, "Save")
                                                End Sub))
            Assert.Equal("Salinas", m_objEmployee.getDatByID(strID).City)
            ClickToolbar(frm, "Cancel")
        Next
    End Sub

    <Fact>
    Public Sub QuickSearchAndSearchNarrowTheListAndClearBringsItBack()
        For Each strLetter As String In {"a", "b"}
            ' Only "a" gets the created date 2001-02-03, "b" today, so the date search below can
            ' tell the two rows apart.
            Dim objData As New MsEmployees.EmployeesData With {.BadgeNo = "33020" & strLetter, .EmployeeNo = "33020" & strLetter, .FirstName = "Ana",
                .LastName = "Findme" & strLetter, .SocialSecurityNo = "123456789", .dtmBOD = New Date(1990, 1, 1), .DateHire = Today,
                .dtmCreatedDate = If(strLetter = "a", New Date(2001, 2, 3), Today)}
            m_objEmployee.Insert(objData)
        Next
        Dim frm As frmEmployeeEvdaTor = OpenEntry()
        ' Taken rather than hard-coded, since the shared database also holds employees from other
        ' tests.
        Dim intAll As Integer = frm.dtgHeader.GetRecordCount

        ' Setting the text filters without a button; the lowercase "findme" must match both
        ' surnames.
        frm.txtFilter.Text = "findme"
        Assert.Equal("Total Data : 2", frm.lblTotalEmployee.Text)
        frm.txtFilter.Text = "Findmeb"
        Assert.Equal(1, frm.dtgHeader.GetRecordCount)
        Assert.Equal("Findmeb", frm.txtLastName.Text)
        ClickButton(frm.btnClear)
        Assert.Equal({intAll.ToString, ""}, {frm.dtgHeader.GetRecordCount.ToString, frm.txtFilter.Text})

        ' A range starting and ending on 2001-02-03 must include that day, while Findmeb, created
        ' today, falls outside.
        frm.dtmStartDate.Value = New Date(2001, 2, 3)
        frm.dtmEndDate.Value = New Date(2001, 2, 3)
        ClickButton(frm.btnSearch)
        Assert.Equal({"Findmea"}, CType(frm.dtgHeader.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("LastName").ToString).ToArray)
    End Sub

    ' ---- photo ----

    <Fact>
    Public Sub TakePictureSavesThePhotoOfTheEmployee()
        Dim frm As frmEmployeeEvdaTor = OpenEntry()
        ClickToolbar(frm, "New")
        ' Badge and employee number are both 370001, so the expected name Emp_370001.JPG holds
        ' whichever field the form uses.
        frm.txtBadgeNo.Text = "370001"
        frm.txtEmployeeNo.Text = "370001"
        frm.btnWebcam.PerformClick()
        Dim frmCamera As frmShowCameraEmployee = Global.BadgeEntry.My.MyProject.Forms.frmShowCameraEmployee
        ' Polls for up to 10 seconds until the camera form enables its button; if it never does,
        ' the PerformClick below does nothing and the assertions fail.
        Dim dtmUntil As Date = Now.AddSeconds(10)
        Do Until frmCamera.btnTakePicture.Enabled OrElse Now > dtmUntil
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        frmCamera.btnTakePicture.PerformClick()
        Application.DoEvents()

        Assert.Equal(Path.Combine("Employee Image", "Emp_370001.JPG"), frm.imgEmployee.ImageLocation)
        Using bmp As New Drawing.Bitmap(frm.imgEmployee.ImageLocation)
            ' the portrait middle of the 640 x 480 frame
            Assert.Equal(New Drawing.Size(400, 480), bmp.Size)
        End Using
        ClickToolbar(frm, "Cancel")
    End Sub

    ' ---- signature ----

    <Fact>
    Public Sub SignatureDrawnOnThePadIsSavedAndShown()
        Dim frm As frmEmployeeEvdaTor = OpenEntry()
        ClickToolbar(frm, "New")
        ' The pad is modal, so the timer starts before btnSign is clicked; Tick waits for the pad,
        ' stops itself so the stroke is drawn once, and the pad's Save lets ClickButton return.
        Using objTimer As New Timer With {.Interval = 50}
            AddHandler objTimer.Tick, Sub()
                                          Dim frmPad As frmShowSignature = Application.OpenForms.OfType(Of frmShowSignature).FirstOrDefault
                                          If frmPad Is Nothing Then Return
                                          objTimer.Stop()
                                          For Each strEvent As String In {"OnMouseDown", "OnMouseMove", "OnMouseUp"}
                                              ' Down at (10, 30), move to (90, 30), up at (90,
                                              ' 30): one horizontal stroke through (50, 30), the
                                              ' pixel checked below.
                                              Dim objArgs As New MouseEventArgs(MouseButtons.Left, 1, If(strEvent = "OnMouseDown", 10, 90), 30, 0)
                                              GetType(Control).GetMethod(strEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmPad.picSignature, {objArgs})
                                          Next
                                          frmPad.btnSave.PerformClick()
                                      End Sub
            objTimer.Start()
            ClickButton(frm.btnSign)
        End Using

        Dim strFile As String = frm.imgSignature.ImageLocation
        Assert.StartsWith(Path.Combine("Employee Image", "EmpSig_"), strFile)
        ' The I-9 and W-4 signature boxes point at the same saved file.
        Assert.Equal(strFile, frm.imgSignatureW4.ImageLocation)
        Using bmp As New Drawing.Bitmap(strFile)
            Assert.True(bmp.GetPixel(50, 30).GetBrightness() < 0.5, "the stroke is in the saved picture")
        End Using
        ClickToolbar(frm, "Cancel")
    End Sub

    ' ---- new-hire packet ----

    <Fact>
    Public Sub NewHirePackIsFilledFromTheEmployee()
        Dim frm As frmEmployeeEvdaTor = OpenEntry()
        Dim strID As String = AddThroughForm(frm, "400001")
        ' The returned list is ignored; the language button of the option form's default instance
        ' is clicked next.
        Click(Sub() ClickButton(frm.btnPDFForm))
        Dim frmOption As frmShowCustomOption = Global.BadgeEntry.My.MyProject.Forms.frmShowCustomOption
        Try
            frmOption.btnLanguageEnglish.PerformClick()
        Catch ex As System.ComponentModel.Win32Exception
            ' opening the written file: no PDF viewer on this machine
        End Try

        ' The file name orders the name "Last, Middle First" ("Perez, M Juan"), while the form
        ' field reads "Last, First Middle" ("Perez, Juan M").
        Dim strName As String = strID & " - Perez, M Juan.pdf"
        Assert.Equal(strName, m_objEmployee.getPDFFileName(strID))
        ' The packet is written to CustomPDF beside the program's assembly, found through its
        ' CodeBase URI.
        Dim strFile As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(frmShowCustomOption).Assembly.CodeBase).LocalPath), "CustomPDF", strName)
        Using objReader As New iTextSharp.text.pdf.PdfReader(strFile)
            Assert.Equal("Perez, Juan M", objReader.AcroFields.GetField("txtEmployeeName"))
            Assert.Equal("400001", objReader.AcroFields.GetField("txtBadgeNo"))
        End Using
        File.Delete(strFile)
    End Sub

    ' ---- one badge, many badges ----

    <Fact>
    Public Sub PrintBadgeShowsTheBadgeAndLogsThePrint()
        Dim frm As frmEmployeeEvdaTor = OpenEntry()
        Dim strID As String = AddThroughForm(frm, "480001")
        Dim objReport As Object = Nothing
        ' One Yes/No question names the badge; Click answers it and hands back the report taken
        ' from the preview.
        Assert.Equal({"Do You Want To Print Badge # 480001 ?"}, Click(Sub() ClickToolbar(frm, "Print Badge"), objReport))

        Assert.Equal("xrBadgeTemplate2", objReport.GetType().Name)
        Assert.Equal("480001", CType(objReport.DataSource, DataTable).Rows(0)("BadgeNo"))
        Assert.Equal(1, New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistory().GetDataTableByID(strID).Rows.Count)
        ' One history row and the sequence "01", stored on the employee and shown on the form,
        ' follow from this single print.
        Assert.Equal("01", m_objEmployee.getDatByID(strID).strSequence)
        Assert.Equal("01", frm.lblSequence.Text)
    End Sub

    <Fact>
    Public Sub PrintMultiBadgePrintsTheTickedEmployeesOnly()
        Dim frm As frmEmployeeEvdaTor = OpenEntry()
        Dim strTicked As String = AddThroughForm(frm, "490001")
        Dim strOther As String = AddThroughForm(frm, "490002")
        Dim objTicked As MsEmployees.EmployeesData = m_objEmployee.getDatByID(strTicked)
        objTicked.strSupervisor = "1"
        m_objEmployee.Update(objTicked)
        ' the user's company has its own badge template, used while a name for the report is chosen
        Dim strTemplate As String = If(New MsCompanyInformation.CompanyInformation().getData().ReportID.Trim = "2", "3", "2")
        Call New MsCompanyName.CompanyName().Insert(New MsCompanyName.CompanyNameData With {.strCompanyName = "EE Multi", .strReportTemplateID = strTemplate})
        Dim objUser As New MsUser.User
        Dim objAdmin As MsUser.UserData = objUser.getDatByID("admin")
        Dim strCompany As String = objAdmin.strCompanyName
        ' The Finally block puts back the admin's company and the report company name, since later
        ' tests share this database and main menu.
        objAdmin.strCompanyName = "EE Multi"
        objUser.Update(objAdmin)
        Global.BadgeEntry.My.MyProject.Forms.frmMainMenu.SetCompanyNameInReport("EE Farm")
        Dim objReport As Object = Nothing
        Try
            Click(Sub() Global.BadgeEntry.My.MyProject.Forms.frmMainMenu.mnuRptSupervisorCard.PerformClick())
            Dim frmMulti As frmPrintMultiBadge = Global.BadgeEntry.My.MyProject.Forms.frmPrintMultiBadge
            ' Ticks are set in the grid's DataTable, comparing each row's ID as a string with the
            ' ticked employee's ID.
            For Each dr As DataRow In CType(frmMulti.dtgHeader.DataSource, DataTable).Rows
                dr("bolSelect") = (dr("ID").ToString = strTicked)
            Next
            ' Unlike the single print, this print must ask nothing and show no dialog.
            Assert.Empty(Click(Sub() frmMulti.btnPrint.PerformClick(), objReport))
        Finally
            objAdmin.strCompanyName = strCompany
            objUser.Update(objAdmin)
            Global.BadgeEntry.My.MyProject.Forms.frmMainMenu.SetCompanyNameInReport("")
        End Try

        ' The report type carries the chosen template number, its rows hold only badge 490001, and
        ' only the ticked employee gets a history row.
        Assert.Equal("xrBadgeTemplate" & strTemplate, objReport.GetType().Name)
        Assert.Equal({"490001"}, CType(objReport.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("BadgeNo").ToString).ToArray)
        Dim objHistory As New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistory
        Assert.Equal(1, objHistory.GetDataTableByID(strTicked).Rows.Count)
        Assert.Equal(0, objHistory.GetDataTableByID(strOther).Rows.Count)
    End Sub
End Class
