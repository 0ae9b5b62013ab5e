' Lets the user pick employees from a grid and print their badges through a report template, and
' can also write a semicolon-separated badge file with a checksum on each row. The grid's
' DataTable is the shared state. p_RefreshDataGrid and btnSearch_Click build it with an added
' bolSelect column, the select buttons flip that column, and btnPrint_Click and ExportToDatatrack
' read only the checked rows from it. Form1_Load must run before printing, because it caches the
' setting parameters, the company template ID and the employer name that btnPrint_Click reads.
' Printing fills a per-user report table and writes history and audit rows, exports unless a
' setting forbids it, then picks a template by report ID and shows a modal preview.
Imports GARVOVAN.ComponentLib
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports System.IO

''' <summary>
''' The business objects and cached company values live in fields for the whole life of the form, so
''' values read in Form1_Load stay in force until the form loads again.
''' </summary>
Public Class frmPrintMultiBadge
#Region "Objects.."
    Dim objEmployee As New MsEmployees.Employees
    Dim objEmployeeData As New MsEmployees.EmployeesData
    Dim objCompanyInformation As New MsCompanyInformation.CompanyInformation
    ''' <summary>
    ''' Created without New; btnPrint_Click and ExportToDatatrack each fill it from
    ''' objCompanyInformation.getData before they read it.
    ''' </summary>
    Dim objCompanyInformationData As MsCompanyInformation.CompanyInformationData
    Dim objPrintBadgeHistory As New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistory
    Dim objPrintBadgeHistoryData As New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistoryData
    Dim objSettingParameter As New MsSettingParameter.SettingParameter
    ''' <summary>
    ''' Filled once in Form1_Load, where btnPrint_Click reads bolDontAutoCreateMrg from it, so a
    ''' changed setting takes effect only after the form loads again.
    ''' </summary>
    Dim objSettingParameterData As New MsSettingParameter.SettingParameterData
    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData
    Dim objCompanyName As New MsCompanyName.CompanyName
    Dim objUser As New MsUser.User
    Dim objUserData As New MsUser.UserData
    ''' <summary>
    ''' The template ID of the user's company, set in Form1_Load. btnPrint_Click uses it in place of
    ''' the company information ReportID only when frmMainMenu.GetCompanyNameInReport is also
    ''' non-empty.
    ''' </summary>
    Dim strCompanyReportID As String = ""
    Dim strCompanyCompanyNameInReport As String = ""
    ''' <summary>
    ''' The employer's business organization name, set in Form1_Load. Only the prmCompanyName
    ''' parameter of template 16 reads it, and it stays "" when no employer is set.
    ''' </summary>
    Dim strCompanyEmployerName As String = ""
    ''' <summary>
    ''' Used only to look up the phone number that is passed to template 16.
    ''' </summary>
    Private objFarm As New MsFarm.Farm
    Dim objEmployer As New MsEmployer.Employer
    ' Set by ShowList: the list holds only the employees whose Supervisor mark is this value (""
    ' lists everybody).
    Public strSupervisor As String = ""
#End Region

    ''' <summary>
    ''' Shows the screen with the employees of the Supervisor mark strMark ("" for everybody, "1"
    ''' for Reports > Supervisor Card); a screen already open is cleared as its Clear button does and
    ''' lists them anew.
    ''' </summary>
    Public Sub ShowList(ByVal strMark As String)
        ' This must be stored before the clear below, because btnClear_Click reloads the grid
        ' through p_RefreshDataGrid, which filters by this field. On the first Show, the Load
        ' handler does that reload instead.
        strSupervisor = strMark
        ' Load fires only on the first Show, so a screen that is already visible would keep its
        ' old list. Clearing it here resets the search fields and reloads the rows for the new
        ' mark.
        If Visible Then btnClear_Click(btnClear, EventArgs.Empty)
        Show()
        Focus()
    End Sub

    ''' <summary>
    ''' The order matters. The grid is filled and styled first, then the date filters get the same
    ''' defaults that btnClear_Click uses, then the settings, template ID and employer name that
    ''' btnPrint_Click relies on are cached.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        p_RefreshDataGrid()
        p_DGridCustomize()
        ' An early fixed start date, so the default range covers creation dates from then until
        ' today.
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
        objSettingParameterData = objSettingParameter.getData()

        'Audit Trail
        InsertToAuditTrail("View", "Print Multi Badge", "", "", "", "", "")

        'Get Company's Report ID
        objUserData = objUser.getDatByID(frmMainMenu.GetUserID)
        ' When the user has a company name, that company's template ID is kept only if it is not
        ' empty. Otherwise strCompanyReportID stays "" and printing falls back to the company
        ' information ReportID.
        If objUserData.strCompanyName.Trim <> String.Empty Then
            Dim objCompanyData As MsCompanyName.CompanyNameData
            objCompanyData = objCompanyName.getDatByID(objUserData.strCompanyName)
            If objCompanyData.strReportTemplateID <> String.Empty Then
                strCompanyReportID = objCompanyData.strReportTemplateID
            End If

            If objCompanyData.strCompanyNameInReport <> String.Empty Then
                strCompanyCompanyNameInReport = objCompanyData.strCompanyNameInReport
            End If
        End If

        Dim strEmployerID As String = frmMainMenu.GetEmployerID
        ' An employer ID of "" or "0" means no employer is set, and strCompanyEmployerName then
        ' stays "".
        If Not strEmployerID = "" And Not strEmployerID = "0" Then
            Dim objEmployerData As MsEmployer.EmployerData
            objEmployerData = objEmployer.getDatByID(strEmployerID)
            If Not objEmployerData.EmployerBusinessOrganizationName = String.Empty Then
                strCompanyEmployerName = objEmployerData.EmployerBusinessOrganizationName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one audit row stamped with the current time and the logged-in user ID. strKey is
    ''' stored as the row's ID, and strSubForm and strField are written as empty strings.
    ''' </summary>
    Private Sub InsertToAuditTrail(strAction As String, strForm As String, strField As String, strOldValue As String, strNewValue As String, strKey As String, strDescription As String)
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData
        objAuditTrailData.dtmDate = Now()
        objAuditTrailData.Username = frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = ""
        objAuditTrailData.strField = ""
        objAuditTrailData.strID = strKey
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = strDescription
        objAuditTrail.Insert(objAuditTrailData)
    End Sub

#Region "Functions.."
    ''' <summary>
    ''' Reloads the grid from the employee table, filtered by strSupervisor. Every row starts
    ''' unchecked, so after a load or a clear nothing prints until the user checks rows.
    ''' </summary>
    Private Sub p_RefreshDataGrid()
        Dim dt As New DataTable
        dt = objEmployee.GetDataTable(strSupervisor)

        ' The column exists only for the grid and is set on every row, so each row holds a Boolean
        ' before printing or export compares it to True.
        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each dr As DataRow In dt.Rows
            dr("bolSelect") = False
        Next
        dtgHeader.DataSource = dt
    End Sub

    ''' <summary>
    ''' The order of the columns here sets the grid layout. bolSelect is the only checkbox column
    ''' and the only one given False in the fifth argument, where every text column passes True.
    ''' </summary>
    Private Sub p_DGridCustomize()
        Dim alTableStyle As ArrayList = dtgHeader.DataGridColumnStyles

        alTableStyle.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeTextBox))
        alTableStyle.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeTextBox))
        alTableStyle.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeTextBox))
        alTableStyle.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeTextBox))
        alTableStyle.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeTextBox))
        alTableStyle.Add(dtgHeader.DataGridColumnStyle("ID", "ID", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeTextBox))
        alTableStyle.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeTextBox))
        alTableStyle.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeCheckBox))
        dtgHeader.ApplyColumnStyleSetting(alTableStyle)
    End Sub

    ''' <summary>
    ''' Shows the exception in the modal error form and disposes that form once the user closes it.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim frmErrMsgBox As New frmExceptionHandlerMsgBox(objEx)
        frmErrMsgBox.ShowDialog()
        frmErrMsgBox.Dispose()
    End Sub

    ''' <summary>
    ''' Sets bolSelect on every row of the bound table and hands the same table back to the grid so
    ''' its checkboxes show the change.
    ''' </summary>
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim dt As New DataTable
        dt = dtgHeader.DataSource
        For Each dr As DataRow In dt.Rows
            dr("bolSelect") = True
        Next

        dtgHeader.DataSource = dt

    End Sub

    ''' <summary>
    ''' Works like btnSelectAll_Click but clears every checkbox instead.
    ''' </summary>
    Private Sub btnDeselectAll_Click(sender As Object, e As EventArgs) Handles btnDeselectAll.Click
        Dim dt As New DataTable
        dt = dtgHeader.DataSource
        For Each dr As DataRow In dt.Rows
            dr("bolSelect") = False
        Next

        dtgHeader.DataSource = dt

    End Sub

    ''' <summary>
    ''' Records one print history row and one audit row for the employee ID. The name is built as
    ''' "Last, First Middle", so an empty middle name leaves a trailing space.
    ''' </summary>
    Private Sub InsertIntoPrintBadgeHistory(strID As String)
        Dim objEmployeeData As MsEmployees.EmployeesData
        objEmployeeData = objEmployee.getDatByID(strID)
        Dim strEmployeeName As String = objEmployeeData.LastName & ", " & objEmployeeData.FirstName & " " & objEmployeeData.MiddleName

        objPrintBadgeHistoryData = New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistoryData
        objPrintBadgeHistoryData.Username = frmMainMenu.m_strUserID
        objPrintBadgeHistoryData.EmployeeID = strID
        objPrintBadgeHistoryData.EmployeeNo = objEmployeeData.EmployeeNo
        objPrintBadgeHistoryData.BadgeNo = objEmployeeData.BadgeNo
        objPrintBadgeHistoryData.EmployeeName = strEmployeeName
        objPrintBadgeHistoryData.dtmDate = Now()
        objPrintBadgeHistory.Insert(objPrintBadgeHistoryData)

        ' Asks frmEmployeeEvdaTor to reload its print badge history so that form includes the row
        ' just inserted.
        frmEmployeeEvdaTor.LoadDataEmployeePrintBadgeHistory()

        'Audit Trail
        InsertToAuditTrail("Print", "Print Multi Badge", "", "", "", objEmployeeData.EmployeeNo, objEmployeeData.BadgeNo & " - " & strEmployeeName)

    End Sub
#End Region

#Region "Buttons.."
    ''' <summary>
    ''' The steps run in a fixed order inside one Try: clear this user's report rows, insert each
    ''' checked row and its history, export unless the setting forbids it, then pick a template and
    ''' preview it. An exception at any step shows the error dialog, and the steps already done stay
    ''' done, for example history rows for badges whose preview never appeared.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Try
            Dim dt As DataTable = dtgHeader.DataSource

            ' Runs before the inserts, so the report rows for this user ID hold only this run's
            ' selection.
            objEmployee.DeleteDataFromReportBadge(frmMainMenu.m_strUserID)

            For Each dr As DataRow In dt.Rows
                ' When nothing is checked, no rows are inserted, but the template below still runs
                ' on whatever GetBadgeReportTemplateMultiEmployee returns.
                If dr("bolSelect") = True Then
                    'Insert data to new temp database
                    objEmployee.InsertDataToReportBadge(dr("ID"), frmMainMenu.m_strUserID)

                    'Insert into print badge history
                    InsertIntoPrintBadgeHistory(dr("ID"))
                End If
            Next

            ' The export reads the checked rows straight from the grid, not from the report table
            ' filled above.
            If objSettingParameterData.bolDontAutoCreateMrg = False Then
                'Export Datatrack
                ExportToDatatrack()
            End If

            objCompanyInformationData = objCompanyInformation.getData

            'Get Data Barcode Export From Badge Report
            Dim dt1 As New DataTable
            ' Fetched after the inserts above. This one table feeds whichever template is chosen
            ' below.
            dt1 = objEmployee.GetBadgeReportTemplateMultiEmployee

            Dim strReportID As String = objCompanyInformationData.ReportID

            Dim strCompanyName As String = objCompanyInformationData.CompanyName

            ' The company information ReportID is the default, and the user's company template
            ' replaces it only when both that template and frmMainMenu.GetCompanyNameInReport are
            ' non-empty. For example, with ReportID "3", company template "7" and an empty name in
            ' report, "3" stays; a non-empty name switches the choice to "7".
            If Not strCompanyReportID = String.Empty Then
                If Not frmMainMenu.GetCompanyNameInReport = String.Empty Then
                    strReportID = strCompanyReportID
                End If
            End If

            ' Only template 16 reads strCompanyName, where it selects the farm whose phone number
            ' is printed.
            If Not frmMainMenu.GetCompanyNameInReport = String.Empty Then
                strCompanyName = frmMainMenu.GetCompanyNameInReport
            End If

            ' A missing or empty ID ends printing with no preview, even though the report rows,
            ' history and export are already written. An ID outside "1" to "25" matches no case
            ' and likewise shows nothing.
            Select Case strReportID
                Case Nothing
                    Exit Sub
                Case String.Empty
                    Exit Sub
                Case "1"
                    ' Each case follows one pattern: build the template, bind dt1, turn off the
                    ' margins warning, generate the document, then show the preview modally.
                    ' Dispose runs only after the user closes the preview. Templates 1 and 4 also
                    ' take the company crew value.
                    Dim report001 As New xrBadgeTemplate1(objCompanyInformationData.UseCompanyNameInReport, objCompanyInformationData.strCrew)
                    report001.DataSource = dt1
                    report001.ShowPrintMarginsWarning = False
                    report001.CreateDocument()
                    Using printTool As New ReportPrintTool(report001)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report001.Dispose()
                Case "2"
                    Dim report As New xrBadgeTemplate2(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "3"
                    Dim report As New xrBadgeTemplate3(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "4"
                    Dim report As New xrBadgeTemplate4(objCompanyInformationData.UseCompanyNameInReport, objCompanyInformationData.strCrew)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "5"
                    Dim report As New xrBadgeTemplate5(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "6"
                    Dim report As New xrBadgeTemplate6(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "7"
                    Dim report As New xrBadgeTemplate7(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "8"
                    Dim report As New xrBadgeTemplate8(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "9"
                    Dim report As New xrBadgeTemplate9(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "10"
                    Dim report As New xrBadgeTemplate10(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "11"
                    Dim report As New xrBadgeTemplate11(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "12"
                    Dim report As New xrBadgeTemplate12(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "13"
                    Dim report As New xrBadgeTemplate13(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "14"
                    Dim report As New xrBadgeTemplate14(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "15"
                    ' Declared without a type so it can hold either template class, and the
                    ' members used below are then resolved at run time. The custom template is
                    ' chosen when the upper-cased company information name contains the fixed text
                    ' below. The check reads that name, not the strCompanyName override.
                    Dim report
                    If objCompanyInformationData.CompanyName.ToUpper.Contains("FENSAVAN FARMS") = True Then
                        report = New xrBadgeTemplateFensavanCustom1(objCompanyInformationData.UseCompanyNameInReport)
                    Else
                        report = New xrBadgeTemplate15(objCompanyInformationData.UseCompanyNameInReport, "")
                    End If
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                Case "16"
                    ' The choice works as in case 15; only the non-custom template gets the two
                    ' parameters below.
                    Dim report
                    If objCompanyInformationData.CompanyName.ToUpper.Contains("FENSAVAN FARMS") = True Then
                        report = New xrBadgeTemplateFensavanCustom2(objCompanyInformationData.UseCompanyNameInReport)
                    Else
                        report = New xrBadgeTemplate16(objCompanyInformationData.UseCompanyNameInReport, "")
                        ' The parameters are looked up by name and must be set before
                        ' CreateDocument so they appear on the generated pages. prmCompanyName
                        ' gets "" when no employer is set.
                        report.Parameters("prmCompanyName").Value = strCompanyEmployerName
                        report.Parameters("prmPhoneNo").Value = objFarm.getPhoneNoByFarm(strCompanyName)
                    End If
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                Case "17"
                    Dim report As New xrBadgeTemplate17(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "18"
                    Dim report As New xrBadgeTemplate18(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "19"
                    Dim report As New xrBadgeTemplate19(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "20"
                    ' Templates 20 and 21, like 15 and 16, take a second constructor argument,
                    ' which is passed here as "".
                    Dim report As New xrBadgeTemplate20(objCompanyInformationData.UseCompanyNameInReport, "")
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "21"
                    Dim report As New xrBadgeTemplate21(objCompanyInformationData.UseCompanyNameInReport, "")
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "22"
                    Dim report As New xrBadgeTemplate22(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "23"
                    Dim report As New xrBadgeTemplate23(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "24"
                    Dim report As New xrBadgeTemplate24(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
                Case "25"
                    Dim report As New xrBadgeTemplate25(objCompanyInformationData.UseCompanyNameInReport)
                    report.DataSource = dt1
                    report.ShowPrintMarginsWarning = False
                    report.CreateDocument()
                    Using printTool As New ReportPrintTool(report)
                        ' Invoke the Ribbon Print Preview form modally, 
                        ' and load the report document to it
                        printTool.ShowRibbonPreviewDialog()
                    End Using
                    report.Dispose()
            End Select
        Catch ex As Exception
            ' Any failure above lands in the error dialog, including folder or file creation in
            ' ExportToDatatrack that happens outside that method's own Try blocks.
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike p_RefreshDataGrid, search results start with every row checked, so printing right
    ''' after a search prints every match. The filters are trimmed, the dates are reduced to their
    ''' Date part, and strSupervisor keeps the same mark as the list.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim dt As New DataTable
        dt = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim,
                                                  txtSearchFirstName.Text.Trim, txtSearchMiddleName.Text.Trim,
                                                  txtSearchLastName.Text.Trim, dtmStartDate.Value.Date,
                                                  dtmEndDate.Value.Date, "", strSupervisor)
        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each dr As DataRow In dt.Rows
            dr("bolSelect") = True
        Next

        dtgHeader.DataSource = dt
    End Sub
    
    ''' <summary>
    ''' Resets every search field to the defaults that Form1_Load sets, then reloads the list
    ''' filtered only by strSupervisor, with all rows unchecked.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtSearchBadgeNo.Text = String.Empty
        txtSearchEmployeeNo.Text = String.Empty
        txtSearchFirstName.Text = String.Empty
        txtSearchLastName.Text = String.Empty
        txtSearchMiddleName.Text = String.Empty
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
        p_RefreshDataGrid()
    End Sub

    ''' <summary>
    ''' Writes one file for the checked rows: a fixed header line, a seed line, then one
    ''' semicolon-separated line per employee. The file is then copied to each further folder listed
    ''' in ExportToDatatrackPath.
    ''' </summary>
    Private Sub ExportToDatatrack()
        objCompanyInformationData = objCompanyInformation.getData
        Dim intSeed As Long
        Dim fileName As String = String.Empty
        Dim strText As String = String.Empty
        Dim strEmployeeName As String = String.Empty
        Dim strExportBadge As String
        Dim strBarcode As Long

        fileName = "Badge Entry.mrg"
        Dim fileNameDest As String = fileName

        ' The name gets a "yyyyMMdd_HHmmss_" prefix, accurate to the second, so two exports in the
        ' same second share a name and the later one replaces the earlier.
        fileName = Now.ToString("yyyyMMdd_HHmmss_") + fileNameDest

        ' The setting is a folder list separated by ";": the file is written in the first folder
        ' and copied to the rest. A single folder gets ";" appended so the split gives at least
        ' two entries. "dirA" becomes {"dirA", ""}, and the empty entry is skipped in the copy
        ' loop; "dirA;dirB" writes in dirA and copies to dirB.
        Dim temppath As String = objCompanyInformationData.ExportToDatatrackPath

        If Not temppath.Contains(";") Then
            temppath = objCompanyInformationData.ExportToDatatrackPath + ";"
        End If

        Dim arr As String() = temppath.Split(";")

        ' The first folder is created if it is missing. A failure here is not caught in this
        ' method and reaches btnPrint_Click's handler.
        If Not System.IO.Directory.Exists(arr(0)) Then
            System.IO.Directory.CreateDirectory(arr(0)) ' create directory datatrack
        End If

        Dim path As String = arr(0) + "/" + fileName

        ' A file with the same name, left by an export in the same second, is removed before the
        ' writer opens the path.
        If System.IO.File.Exists(path) Then
            Kill(path)
            System.IO.File.Delete(path)
        End If

        ' The writer is opened before the Try below, and Close runs after it even when building
        ' rows fails, so a partly written file is still closed and copied.
        Dim sw As New StreamWriter(path)

        sw.WriteLine("This file is encoded and must not be edited!")

        'Seed
        Randomize()
        ' Rnd returns a value from 0 up to but not including 1, and assigning the product to a
        ' Long rounds it, so the seed is a whole number from 0 to 30000. It is written as the
        ' second line and passed to Equation for every row, so all lines in one file share one
        ' seed.
        intSeed = Rnd() * 30000
        sw.WriteLine(intSeed.ToString())

        Try
            Dim dt As DataTable = dtgHeader.DataSource
            Dim TotalData As Integer = 0
            ' The filtered view only counts the checked rows to size the progress bar; the loop
            ' below walks the table itself and tests bolSelect again. With no rows checked, the
            ' file holds just the two header lines and is still copied.
            Dim FilteredData As New DataView(dt)
            FilteredData.RowFilter = "bolSelect='True'"
            TotalData = FilteredData.Count
            If TotalData > 0 Then
                ProgressBar1.Maximum = TotalData
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                For Each dr As DataRow In dt.Rows
                    If dr("bolSelect") = True Then
                        ProgressBar1.Increment(1)
                        Dim objEmployeeData As New MsEmployees.EmployeesData
                        objEmployeeData = objEmployee.getDatByID(dr("ID").ToString.Trim)
                        strEmployeeName = objEmployeeData.LastName & ", " & objEmployeeData.FirstName & " " & objEmployeeData.MiddleName


                        'Default
                        strText = objEmployeeData.BadgeNo.PadLeft(6, "0")

                        ' PadLeft pads but does not shorten. Badge "42" becomes "000042", while a
                        ' 7-character badge stays 7 characters in the line even though Equation
                        ' keeps only its last 6.
                        Dim String1 As String = strText
                        Dim String2 As String = ""
                        String2 = String1.PadLeft(12, "0")
                        ' Equation gets the 6-wide badge, the same badge padded to 12, and
                        ' "Employee", of which it uses only the first two letters. Its string
                        ' result is converted to the Long strBarcode.
                        strBarcode = Equation(strText, String2, "Employee", intSeed)

                        ' Each line has 30 fields separated by ";": date, checksum, "Employee", an
                        ' empty field, the 6-wide badge, "1", the 12-wide badge, name, employee
                        ' number, crew, five pairs of custom field name and value, eight empty
                        ' fields, Active and sequence, with no trailing separator.
                        strExportBadge = ""
                        strExportBadge = strExportBadge & Format(Now(), "yyyyMMdd") & ";"
                        strExportBadge = strExportBadge & strBarcode & ";"
                        strExportBadge = strExportBadge & "Employee" & ";;"

                        strExportBadge = strExportBadge & strText & ";"
                        strExportBadge = strExportBadge & "1;"
                        strExportBadge = strExportBadge & strText.PadLeft(12, "0") & ";"
                        strExportBadge = strExportBadge & strEmployeeName & ";"

                        strExportBadge = strExportBadge & objEmployeeData.EmployeeNo & ";"
                        strExportBadge = strExportBadge & objEmployeeData.strCrew & ";"
                        strExportBadge = strExportBadge & objEmployeeData.strCustomField1 & ";" & objEmployeeData.strCustomFieldValue1 & ";"
                        strExportBadge = strExportBadge & objEmployeeData.strCustomField2 & ";" & objEmployeeData.strCustomFieldValue2 & ";"
                        strExportBadge = strExportBadge & objEmployeeData.strCustomField3 & ";" & objEmployeeData.strCustomFieldValue3 & ";"
                        strExportBadge = strExportBadge & objEmployeeData.strCustomField4 & ";" & objEmployeeData.strCustomFieldValue4 & ";"
                        strExportBadge = strExportBadge & objEmployeeData.strCustomField5 & ";" & objEmployeeData.strCustomFieldValue5
                        ' The first separator ends the fifth custom value, and the other eight
                        ' produce the eight empty fields.
                        strExportBadge = strExportBadge & ";;;;;;;;;"
                        strExportBadge = strExportBadge & objEmployeeData.Active & ";"
                        strExportBadge = strExportBadge & objEmployeeData.strSequence

                        sw.WriteLine(strExportBadge)

                        'Audit Trail
                        InsertToAuditTrail("Export Barcode System", "Print Multi Badge", "", "", "", objEmployeeData.EmployeeNo, strEmployeeName)

                    End If
                Next
            End If
        Catch ex As Exception
            ' A failure while building rows shows the error dialog and stops adding lines, but the
            ' lines already written stay in the file.
            p_ShowEx(ex)
        End Try

        sw.Close()

        Try
            ' Copies overwrite any file with the same name. Entries that are blank after trimming
            ' are skipped, so a trailing ";" is harmless. The progress bar is reset to one step
            ' per list entry.
            If arr.Length > 1 Then
                ProgressBar1.Maximum = arr.Length
                ProgressBar1.Value = 0
                For i As Integer = 1 To arr.Length - 1
                    If arr(i).Trim <> String.Empty Then
                        If Not System.IO.Directory.Exists(arr(i)) Then
                            System.IO.Directory.CreateDirectory(arr(i)) ' create directory datatrack
                        End If
                        Dim fileNameDest1 As String = arr(i) + "/" + fileName
                        System.IO.File.Copy(path, fileNameDest1, True)
                        ProgressBar1.Increment(1)
                    End If
                Next
            End If
        Catch ex As Exception
            ' Copy errors are shown with the full exception text through the library notification
            ' rather than the error dialog. Folders after the one that failed get no copy.
            GARVOVAN.ComponentLib.Notification.ShowMessage(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Returns a whole-number check value, as a string, from the badge, a 12-character value, a
    ''' type and the seed. The badge and the 12-character value are padded with zeros and cut to
    ''' their last 6 and 12 characters. The type is padded with "12" and cut to its first 2
    ''' characters, so "Employee" gives "Em" and "" gives "12".
    ''' </summary>
    Private Function Equation(Badge As String, Button As String, strType As String, Seed As Long) As String
        Dim E As Integer
        Dim dblEquation, MyEq As Double
        Dim Checksum As Double
        Dim lngChecksum As Long

        Badge = "000000" & Badge
        Badge = Microsoft.VisualBasic.Right(Badge, 6)

        Button = "000000000000" & Button
        Button = Microsoft.VisualBasic.Right(Button, 12)

        strType = strType & "12"
        strType = Microsoft.VisualBasic.Left(strType, 2)

        'First 6 digits
        For E = 1 To 6 Step 3
            ' Step 3 gives E = 1 and 4, so two groups of three characters whose codes are summed.
            ' For "000042" that is 48+48+48 = 144 and 48+52+50 = 150, with seed terms Seed Mod 1
            ' (always 0) and Seed Mod 4. Each group adds 2 times a cosine, between -2 and 2.
            MyEq = (Asc(Mid(Badge, E, 1)) + Asc(Mid(Badge, E + 1, 1)) + Asc(Mid(Badge, E + 2, 1)))
            dblEquation = 2 * Math.Cos(MyEq + (Seed Mod E))
            Checksum = Checksum + dblEquation
        Next

        'Box 12 digits
        For E = 1 To 12 Step 3
            ' E = 1, 4, 7 and 10 give four groups of three, with seed terms Seed Mod 1, 4, 7 and
            ' 10. Each group adds a sine between -1 and 1.
            MyEq = (Asc(Mid(Button, E, 1)) + Asc(Mid(Button, E + 1, 1)) + Asc(Mid(Button, E + 2, 1)))
            dblEquation = Math.Sin(MyEq + (Seed Mod E))
            Checksum = Checksum + dblEquation
        Next

        'Type
        For E = 1 To 2
            ' Each of the two type characters adds 3 times a sine. For "Em", that is 69 plus Seed
            ' Mod 1, then 109 plus Seed Mod 2.
            MyEq = (Asc(Mid(strType, E, 1)) + (Seed Mod E))
            dblEquation = 3 * Math.Sin(MyEq)
            Checksum = Checksum + dblEquation
        Next


        ' Badge checksum
        lngChecksum = CInt(2000 * Checksum) Mod 10000

        ' The sum lies between -14 and 14, so 2000 times it lies between -28000 and 28000. CInt
        ' rounds and Mod keeps the sign, so the value lies between -9999 and 9999. For example,
        ' 3.14159 gives 6283.18, rounded to 6283; 7.5 gives 15000 and then 5000; -2.5 gives -5000.
        Return CStr(lngChecksum)
    End Function

#End Region

End Class
