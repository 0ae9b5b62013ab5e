Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports BadgeEntry

''' <summary>
''' The reports (new hire, daily, incomplete data, questionnaire), the questionnaire fix, the
''' import error log, the upload list and the update scripts (beside the program at login, from
''' the update server) through the program's own forms.
''' </summary>
<Collection("Database")>
Public Class ReportImportTests

    ''' <summary>
    ''' Brings the shared main menu to a logged-in state and returns it, whatever state an earlier
    ''' test left it in.
    ''' </summary>
    Private Shared Function LogIn() As frmMainMenu
        Dim frmMain As frmMainMenu = Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        frmMain.Show()
        ' The default form instance stays alive between tests, so a session that is still open is
        ' logged out first; the next click then opens the login form.
        If frmMain.btnLogin.Text = "Logout" Then frmMain.btnLogin.PerformClick()
        frmMain.btnLogin.PerformClick()
        Dim frmLogin As frmLogin = Global.BadgeEntry.My.MyProject.Forms.frmLogin
        frmLogin.txtUsername.Text = "admin"
        frmLogin.txtPassword.Text = "admin"
        ' The watcher closes any message box that login shows, so PerformClick can return.
        ' DoEvents lets its timer and any queued form events run before the watcher is disposed
        ' and stops watching.
        Using objWatcher As New MessageBoxWatcher
            frmLogin.btnLogin.PerformClick()
            Application.DoEvents()
        End Using
        Return frmMain
    End Function

    Private Shared Sub Execute(ByVal strConnection As String, ByVal strSql As String, ByVal ParamArray objValues() As Object)
        Using objConnection As New SqlConnection(strConnection)
            objConnection.Open()
            Dim objCommand As New SqlCommand(strSql, objConnection)
            For i As Integer = 0 To objValues.Length - 1
                objCommand.Parameters.AddWithValue("@p" & i, objValues(i))
            Next
            objCommand.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Reads the description of one crew row. The tests use it to see what their SQL or update
    ''' scripts did to that row.
    ''' </summary>
    Private Shared Function Crew(ByVal strCrew As String) As String
        Using objConnection As New SqlConnection(BadgeEntry.strConnection)
            objConnection.Open()
            Dim objCommand As New SqlCommand("SELECT strDescription FROM MsCrew WHERE strCrew = @p0", objConnection)
            objCommand.Parameters.AddWithValue("@p0", strCrew)
            Return CStr(objCommand.ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' Inserts an employee through the program's own data class and returns its database ID as
    ''' text. The badge number is always "B" plus the employee number, so employee "RPQST" gets
    ''' badge "BRPQST", which is how the questionnaire rows below reach it. The optional address and
    ''' social security number let a caller store them empty.
    ''' </summary>
    Private Shared Function AddEmployee(ByVal strEmployeeNo As String, ByVal strNewHire As String, Optional ByVal strAddress As String = "1 Main St", Optional ByVal strSocialSecurityNo As String = "123-45-6789") As String
        Dim objEmployees As New MsEmployees.Employees
        Dim objData As New MsEmployees.EmployeesData
        objData.EmployeeNo = strEmployeeNo
        objData.BadgeNo = "B" & strEmployeeNo
        objData.FirstName = "Ana"
        objData.LastName = "Lopez"
        objData.Address = strAddress
        objData.City = "Salinas"
        objData.State = "CA"
        objData.PostalCode = "93901"
        objData.SocialSecurityNo = strSocialSecurityNo
        objData.NewHire = strNewHire
        objData.dtmCreatedDate = Today
        objEmployees.Insert(objData)
        ' The ID is not returned by the insert itself; it is read back by employee number
        ' afterwards.
        Return objEmployees.getEmployeeIDByEmployeeNo(strEmployeeNo).ToString
    End Function

    ''' <summary>Clicks a button and returns the rows of the report preview it shows (the preview is closed).</summary>
    Private Shared Function PreviewRows(ByVal btnPrint As Button) As DataTable
        ' The preview opens inside the click, so the rows are captured by a timer that ticks
        ' within that window's loop. Every 20 ms it looks for a form whose type is named
        ' ReportPreviewForm. It reads the DataSource of the report in that form's private m_report
        ' field, then closes the form so the click can return.
        Dim dtbShown As DataTable = Nothing
        Using tmrPreview As New Timer With {.Interval = 20, .Enabled = True}
            AddHandler tmrPreview.Tick, Sub()
                                            For Each frmOpen As Form In Application.OpenForms
                                                If frmOpen.GetType().Name = "ReportPreviewForm" Then
                                                    ' GetValue returns Object, so DataSource is resolved
                                                    ' late-bound at run time, and the result is used as
                                                    ' a DataTable.
                                                    dtbShown = frmOpen.GetType().GetField("m_report", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(frmOpen).DataSource
                                                    frmOpen.Close()
                                                    Exit For
                                                End If
                                            Next
                                        End Sub
            ' This watcher closes any message box the click raises and keeps its text; the test
            ' then fails if any box appeared. It also catches errors a form's event lets through,
            ' which would otherwise end the run.
            Using objWatcher As New MessageBoxWatcher
                btnPrint.PerformClick()
                Application.DoEvents()
                Assert.Empty(objWatcher.Messages)
            End Using
        End Using
        ' This is still Nothing if no preview form opened during the click and DoEvents.
        Return dtbShown
    End Function

    ''' <summary>
    ''' Returns the EmployeeNo value of each row, as text and in row order. A table without that
    ''' column throws here.
    ''' </summary>
    Private Shared Function EmployeeNos(ByVal dtbRows As DataTable) As String()
        Return dtbRows.Rows.Cast(Of DataRow).Select(Function(r) r("EmployeeNo").ToString).ToArray
    End Function

    <Fact>
    Public Sub UpdateScriptBesideTheProgramRunsAtLoginAndIsLogged()
        ' The script is written next to the program's assembly. That folder comes from the
        ' assembly's CodeBase URI, turned into a local path, and it is where the test expects
        ' login to find UpdateScript.upd.
        Dim strFile As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(frmLogin).Assembly.CodeBase).LocalPath), "UpdateScript.upd")
        Dim strInsert As String = "INSERT INTO MsCrew (strCrew, strDescription) VALUES ('RPUPD', 'first')"
        Dim strUpdate As String = "UPDATE MsCrew SET strDescription = 'second' WHERE strCrew = 'RPUPD'"
        ' The insert comes before the update. Ending with 'second' shows both lines ran in file
        ' order: if the update ran first, it would match no row and the insert would leave
        ' 'first'.
        File.WriteAllLines(strFile, {strInsert, strUpdate})
        Try
            LogIn()
        Finally
            File.Delete(strFile)
        End Try

        Assert.Equal("second", Crew("RPUPD"))
        ' Searches the history of executed scripts for user admin over today only. Each line of
        ' the file must appear there as its own query.
        Dim dtbHistory As DataTable = New MsImportScript.ImportScript().GetDataTableSearch("", "admin", Today, Today)
        Dim lstQueries As List(Of String) = dtbHistory.Rows.Cast(Of DataRow).Select(Function(r) r("Query").ToString).ToList
        Assert.Contains(strInsert, lstQueries)
        Assert.Contains(strUpdate, lstQueries)
    End Sub

    <Fact>
    Public Sub UpdateRunsTheServerScriptsNewerThanTheLastUpdateOnce()
        Dim frmMain As frmMainMenu = LogIn()
        ' The crew starts with an empty description, and each run of the server script appends one
        ' 'x'. So 'x' shows one run and 'xx' would show two.
        Execute(BadgeEntry.strConnection, "INSERT INTO MsCrew (strCrew, strDescription) VALUES ('RPSRV', '')")
        ' The script is stored on the update server, dated one minute in the past.
        Execute(ConfigurationManager.AppSettings("UpdateServerConnection"), "INSERT INTO EvdaTorSqlExpress (strScript, dtmDate) VALUES (@p0, @p1)",
                "UPDATE MsCrew SET strDescription = strDescription + 'x' WHERE strCrew = 'RPSRV'", Now.AddMinutes(-1))

        Using objWatcher As New MessageBoxWatcher
            frmMain.mnuUpdate.PerformClick()
            Application.DoEvents()
            Assert.Equal("x", Crew("RPSRV"))
            ' After the update, a last-update value must be stored; the second update attempt
            ' below is checked against it.
            Assert.NotEqual("", New MsOptions.Options().getLastUpdate())

            ' The tablet form's check-update button is a second way to reach the same server
            ' scripts. No message box may appear, and the description must still be 'x'
            ' afterwards, so the script did not run again.
            Global.BadgeEntry.My.MyProject.Forms.frmEmployeeTablet.btnCheckUpdate.PerformClick()
            Application.DoEvents()
            Assert.Empty(objWatcher.Messages)
        End Using
        Global.BadgeEntry.My.MyProject.Forms.frmEmployeeTablet.Close()
        Assert.Equal("x", Crew("RPSRV"))
    End Sub

    <Fact>
    Public Sub NewHireReportListsTheNewHiresOrTheOthers()
        Dim frmMain As frmMainMenu = LogIn()
        AddEmployee("RPNH1", "1")
        AddEmployee("RPNH0", "0")
        ' created ten days ago and edited today: listed by its update
        Using objConnection As New SqlConnection(BadgeEntry.strConnection)
            objConnection.Open()
            Dim objCommand As New SqlCommand("UPDATE Employee SET dtmCreatedDate = @p0, dtmUpdatedDate = @p1 WHERE ID = @p2", objConnection)
            objCommand.Parameters.AddWithValue("@p0", Today.AddDays(-10))
            objCommand.Parameters.AddWithValue("@p1", Now)
            ' The ID returned by AddEmployee is bound to @p2. This back-dates the row just added
            ' by ten days and stamps it as updated now.
            objCommand.Parameters.AddWithValue("@p2", AddEmployee("RPNH2", "1"))
            objCommand.ExecuteNonQuery()
        End Using
        frmMain.mnuRptNewHire.PerformClick()
        Dim frmReport As frmReportNewHire = Global.BadgeEntry.My.MyProject.Forms.frmReportNewHire

        ' With the box checked, the new hires RPNH1 and RPNH2 must appear, RPNH2 through its
        ' update today. The non-new-hire RPNH0 must not.
        frmReport.chkNewHire.Checked = True
        Dim dtbShown As DataTable = PreviewRows(frmReport.btnPrint)
        Assert.Contains("RPNH1", EmployeeNos(dtbShown))
        Assert.Contains("RPNH2", EmployeeNos(dtbShown))
        Assert.DoesNotContain("RPNH0", EmployeeNos(dtbShown))
        Dim drRow As DataRow = dtbShown.Rows.Cast(Of DataRow).Single(Function(r) r("EmployeeNo").ToString = "RPNH1")
        ' The report builds the name as "Last, First" and joins the address parts with ", ". With
        ' AddEmployee's defaults that gives "1 Main St, Salinas, CA, 93901".
        Assert.Equal("Lopez, Ana", drRow("strEmployeeName"))
        Assert.Equal("1 Main St, Salinas, CA, 93901", drRow("strAddress"))

        ' With the box unchecked the report lists the others instead: RPNH0 appears and RPNH1 does
        ' not.
        frmReport.chkNewHire.Checked = False
        dtbShown = PreviewRows(frmReport.btnPrint)
        frmReport.Close()
        Assert.Contains("RPNH0", EmployeeNos(dtbShown))
        Assert.DoesNotContain("RPNH1", EmployeeNos(dtbShown))
    End Sub

    <Fact>
    Public Sub DailyReportShowsTheEmployeesCreatedInTheRange()
        Dim frmMain As frmMainMenu = LogIn()
        AddEmployee("RPDAY", "0")
        frmMain.mnuRptDailyReport.PerformClick()
        Dim frmReport As frmReportDaily = Global.BadgeEntry.My.MyProject.Forms.frmReportDaily
        ' This report opens its own form rather than the preview. Last takes the newest open
        ' instance, and its default range must include today's RPDAY.
        frmReport.btnPrint.PerformClick()
        Application.DoEvents()
        Dim frmShown As frmRptDailyReport = Application.OpenForms.OfType(Of frmRptDailyReport).Last
        Assert.Contains("RPDAY", EmployeeNos(frmShown.dtReport))
        frmShown.Close()

        ' A range from ten days ago to yesterday leaves out today, when RPDAY was created.
        frmReport.dtmStartDate.Value = Today.AddDays(-10)
        frmReport.dtmEndDate.Value = Today.AddDays(-1)
        frmReport.btnPrint.PerformClick()
        Application.DoEvents()
        frmShown = Application.OpenForms.OfType(Of frmRptDailyReport).Last
        Assert.DoesNotContain("RPDAY", EmployeeNos(frmShown.dtReport))
        frmShown.Close()
        frmReport.Close()
    End Sub

    <Fact>
    Public Sub IncompleteDataReportNamesEachMissingField()
        Dim frmMain As frmMainMenu = LogIn()
        ' The address and social security number are stored empty, and an I-9 row is added holding
        ' only the employee ID.
        Dim strID As String = AddEmployee("RPINC", "0", "", "")
        Call New MsFormI9.FormI9().Insert(New MsFormI9.FormI9Data With {.EmployeeID = strID})
        frmMain.mnuRptEmployeeIncompleteData.PerformClick()
        Dim frmReport As frmReportEmployeeDataIncomplete = Global.BadgeEntry.My.MyProject.Forms.frmReportEmployeeDataIncomplete
        Dim dtbShown As DataTable = PreviewRows(frmReport.btnPrint)
        frmReport.Close()

        Dim lstFields As List(Of String) = dtbShown.Rows.Cast(Of DataRow).Where(Function(r) r("EmployeeNo").ToString = "RPINC").Select(Function(r) r("FieldName").ToString).ToList
        ' Assert.Equal on sequences also checks order, so exactly these two field names must be
        ' listed, in this order.
        Assert.Equal({"Badge Entry - Address", "Badge Entry - Social Security #"}, lstFields)
    End Sub

    <Fact>
    Public Sub QuestionaireReportShowsTheAnswersOfTheChosenEmployeeInItsLanguage()
        Dim frmMain As frmMainMenu = LogIn()
        Dim strID As String = AddEmployee("RPQST", "0")
        ' The answer is keyed by badge 'BRPQST', which AddEmployee gave to employee RPQST. That
        ' link is what puts the answer on this employee's report.
        Execute(BadgeEntry.strConnection, "INSERT INTO QuestionaireQuestion (ItemID, EnglishText, SpanishText, OrderNo, DataType, strGroup) VALUES ('RPQ1', 'Do you drive?', 'Maneja usted?', 1, 1, 1)")
        Execute(BadgeEntry.strConnection, "INSERT INTO QuestionaireAnswer (BadgeID, ItemID, Answer) VALUES ('BRPQST', 'RPQ1', 'Yes')")
        frmMain.mnuRptQuestionaire.PerformClick()
        Dim frmReport As frmReportQuestionaire = Global.BadgeEntry.My.MyProject.Forms.frmReportQuestionaire
        ' The report is chosen by the database ID returned from AddEmployee, not by the employee
        ' number.
        frmReport.txtEmployeeID.Text = strID

        frmReport.rdBtnEnglish.Checked = True
        frmReport.btnPrint.PerformClick()
        Application.DoEvents()
        Dim frmEnglish As frmRptQuestionaireEnglish = Global.BadgeEntry.My.MyProject.Forms.frmRptQuestionaireEnglish
        ' Single fails unless exactly one row is shown, so answers of other employees or questions
        ' must not leak in.
        Dim drRow As DataRow = frmEnglish.dtReport.Rows.Cast(Of DataRow).Single()
        Assert.Equal({"Do you drive?", "Yes", "RPQST"}, {drRow("EnglishText"), drRow("Answer"), drRow("EmployeeNo")})
        frmEnglish.Close()

        frmReport.rdBtnSpanish.Checked = True
        frmReport.btnPrint.PerformClick()
        Application.DoEvents()
        Dim frmSpanish As frmRptQuestionaireSpanish = Global.BadgeEntry.My.MyProject.Forms.frmRptQuestionaireSpanish
        ' Choosing Spanish must show the Spanish form with the question's SpanishText.
        Assert.True(frmSpanish.Visible)
        Assert.Equal("Maneja usted?", frmSpanish.dtReport.Rows.Cast(Of DataRow).Single()("SpanishText"))
        frmSpanish.Close()
        frmReport.Close()
    End Sub

    <Fact>
    Public Sub FixCopiesTheEmployeeColumnIntoTheSelectedAnswers()
        Dim frmMain As frmMainMenu = LogIn()
        AddEmployee("RPFX1", "0")
        AddEmployee("RPFX2", "0")
        Execute(BadgeEntry.strConnection, "INSERT INTO QuestionaireAnswer (BadgeID, ItemID, Answer) VALUES ('BRPFX1', 'RPFIX', 'old')")
        ' Both employees start with the answer 'old' to item RPFIX.
        Execute(BadgeEntry.strConnection, "INSERT INTO QuestionaireAnswer (BadgeID, ItemID, Answer) VALUES ('BRPFX2', 'RPFIX', 'old')")
        frmMain.mnuFixQuestionaireAnswer.PerformClick()
        Dim frmFix As frmFixedQuestionaireAnswer = Global.BadgeEntry.My.MyProject.Forms.frmFixedQuestionaireAnswer
        frmFix.txtSearchItemID.Text = "RPFIX"
        ' The column named here is the one whose value the fix copies into the answers of the
        ' ticked rows.
        frmFix.txtSearchColumn.Text = "EmployeeNo"
        frmFix.btnSearch.PerformClick()
        Dim dtbRows As DataTable = frmFix.dtgHeader.DataSource
        ' Unticks RPFX2's row in the table behind the grid, so only RPFX1 is changed.
        dtbRows.Rows.Cast(Of DataRow).Single(Function(r) r("BadgeID").ToString = "BRPFX2")("bolSelect") = False
        Dim lstMessages As List(Of String)
        Using objWatcher As New MessageBoxWatcher
            frmFix.btnExport.PerformClick()
            Application.DoEvents()
            ' The list reference is kept, and it stays readable after the watcher is disposed.
            lstMessages = objWatcher.Messages
        End Using
        frmFix.Close()

        Assert.Equal({"DONE!"}, lstMessages)
        Dim dtbAnswers As DataTable = New MsQuestionaire.Questionaire().GetAnswer("RPFIX", "EmployeeNo")
        ' RPFX1's answer is replaced by its employee number and RPFX2's stays 'old'. This is
        ' checked in the row order that GetAnswer returns.
        Assert.Equal({"RPFX1", "old"}, dtbAnswers.Rows.Cast(Of DataRow).Select(Function(r) r("Answer").ToString).ToArray)
    End Sub

    <Fact>
    Public Sub ErrorLogSearchFindsTheImportErrorsOfTheRange()
        Dim frmMain As frmMainMenu = LogIn()
        Dim objLog As New MsLogImportEmployee.LogImportEmployee
        ' Two errors are logged under one import ID, one dated today and one five days ago. A
        ' search that keeps the form's default dates must return only today's.
        objLog.Insert(New MsLogImportEmployee.LogImportEmployeeData With {.ImportID = "RPIMP", .BadgeNo = "Badge# : 77 - Emp# : 7", .ErrorMessage = "Badge No is empty", .dtmDate = Today.Date})
        objLog.Insert(New MsLogImportEmployee.LogImportEmployeeData With {.ImportID = "RPIMP", .BadgeNo = "Badge# : 78", .ErrorMessage = "Employee No is empty", .dtmDate = Today.AddDays(-5).Date})
        frmMain.mnuLogError.PerformClick()
        Dim frmLog As frmLogImportEmployee = Global.BadgeEntry.My.MyProject.Forms.frmLogImportEmployee
        frmLog.txtSearchImportID.Text = "RPIMP"
        frmLog.btnSearch.PerformClick()
        Dim dtbRows As DataTable = frmLog.dtgHeader.DataSource
        frmLog.Close()

        Assert.Equal({"Badge No is empty"}, dtbRows.Rows.Cast(Of DataRow).Select(Function(r) r("ErrorMessage").ToString).ToArray)
    End Sub

    <Fact>
    Public Sub UploadListsTheEmployeesAndSelectAllTicksThem()
        Dim frmMain As frmMainMenu = LogIn()
        AddEmployee("RPUPL", "0")
        frmMain.mnuUpload.PerformClick()
        Dim frmUp As frmUpload = Global.BadgeEntry.My.MyProject.Forms.frmUpload
        ' Select All must tick bolSelect on every listed row, not just the new employee's.
        frmUp.btnSelectAll.PerformClick()
        Dim dtbRows As DataTable = frmUp.dtgHeader.DataSource
        frmUp.Close()

        Assert.Contains("RPUPL", EmployeeNos(dtbRows))
        Assert.True(dtbRows.Rows.Cast(Of DataRow).All(Function(r) CBool(r("bolSelect"))))
    End Sub

    <Fact>
    Public Sub SupervisorCardListsOnlyTheEmployeesMarkedSupervisor()
        Dim frmMain As frmMainMenu = LogIn()
        ' AddEmployee's ID is bound to @p0, which marks RPSUP as a supervisor; RPWRK stays
        ' unmarked.
        Execute(BadgeEntry.strConnection, "UPDATE Employee SET strSupervisor = '1' WHERE ID = @p0", AddEmployee("RPSUP", "0"))
        AddEmployee("RPWRK", "0")
        frmMain.mnuRptSupervisorCard.PerformClick()
        Dim frmMulti As frmPrintMultiBadge = Global.BadgeEntry.My.MyProject.Forms.frmPrintMultiBadge
        ' The grid is read before searching, because opening from this menu already lists only
        ' supervisors. The search that follows must give the same list.
        Dim dtbRows As DataTable = frmMulti.dtgHeader.DataSource
        frmMulti.btnSearch.PerformClick()
        Dim dtbSearched As DataTable = frmMulti.dtgHeader.DataSource
        ' Print Multi Badge of the badge entry while the supervisors are listed lists everybody
        Dim frmEntry As frmBadgeEntry = Global.BadgeEntry.My.MyProject.Forms.frmBadgeEntry
        ' A ToolBar button has no PerformClick, so the protected OnButtonClick is invoked by
        ' reflection to raise ButtonClick for btnPrintMulti. This reuses the open multi-badge
        ' form, whose grid must then list everybody.
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frmEntry.Toolbar, {New ToolBarButtonClickEventArgs(frmEntry.btnPrintMulti)})
        Dim dtbEverybody As DataTable = frmMulti.dtgHeader.DataSource
        frmEntry.Close()
        frmMulti.Close()

        Assert.Contains("RPSUP", EmployeeNos(dtbRows))
        Assert.DoesNotContain("RPWRK", EmployeeNos(dtbRows))
        Assert.Equal(EmployeeNos(dtbRows), EmployeeNos(dtbSearched))
        Assert.Contains("RPWRK", EmployeeNos(dtbEverybody))
    End Sub
End Class
