' Lets an authorized user pick employees in a grid and write their data to a CSV file in the
' folder set in company information. On load the form checks access, fills the grid from the
' employee table with an added bolSelect column, and reads the export folder into strPath. The
' search and select buttons rebind or edit that same DataTable, and the export reads the selected
' rows back from it. For each selected row the export loads employee, I-9 and W-4 data by ID,
' formats the values into numbered slots, and writes them in the column order given by the export
' settings. Views and exports are recorded in the audit trail.
Imports System.IO
Imports GARVOVAN.ComponentLib

Public Class frmExportToExcel

    ''' <summary>
    ''' Data-access objects shared by all handlers of the form; the export creates its own per-row
    ''' data objects instead of reusing these fields.
    ''' </summary>
    Dim objEmployee As New MsEmployees.Employees
    Dim objEmployeeData As New MsEmployees.EmployeesData
    Dim objFormI9 As New MsFormI9.FormI9
    Dim objFormW4 As New MsFormW4.FormW4
    Dim objState As New MsState.State
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Key passed to the group access lookup in CheckAuthorize, so it must match the form's entry
    ''' in the permission data.
    ''' </summary>
    Const strFormName As String = "ExportToDatatech"
    Dim objCompanyInformation As New MsCompanyInformation.CompanyInformation
    Dim objCompanyInformationData As New MsCompanyInformation.CompanyInformationData
    Dim objQuestionaire As New MsQuestionaire.Questionaire
    Dim objSettingExport As New MsSettingExport.SettingExport
    ''' <summary>
    ''' Export folder, set on load. When not empty it ends with a backslash. When empty,
    ''' Path.Combine in the export yields the bare file name, so the file lands in the current
    ''' directory.
    ''' </summary>
    Private strPath As String
    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    ''' <summary>
    ''' An unauthorized user sees a message and the form closes. Close is queued with BeginInvoke so
    ''' it runs after the Load handler returns.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        Else
            ' The grid is bound before the styles are applied; the bolSelect column added while
            ' binding is what the Select checkbox style refers to.
            p_RefreshDataGrid()
            p_DGridCustomize()
            objCompanyInformationData = objCompanyInformation.getData
            strPath = objCompanyInformationData.ExportToExcel.Trim
            ' A trailing backslash is added only if missing, so "D:\Out" becomes "D:\Out\" and
            ' "D:\Out\" is left alone.
            If strPath.Length > 0 Then
                If strPath.Substring(strPath.Length - 1, 1) <> "\" Then
                    strPath = strPath & "\"
                End If
            End If
            ' The search range defaults from a fixed early start date up to today, so a search
            ' with empty text boxes covers every record by date.
            dtmStartDate.Text = "01/01/1990"
            dtmEndDate.Text = Today.Date
            InsertToAuditTrail("View", "Export to Excel", "", "", "", "")
        End If
    End Sub

    ''' <summary>
    ''' Each call builds a fresh record stamped with the current time and the logged-in user, then
    ''' inserts it. The sub-form and description are always written empty.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, _
                                   ByVal strField As String, ByVal strOldValue As String, _
                                   ByVal strNewValue As String, ByVal strKey As String)
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData
        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = ""
        objAuditTrailData.strField = ""
        objAuditTrailData.strID = strKey
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = ""
        objAuditTrail.Insert(objAuditTrailData)
    End Sub

    ''' <summary>
    ''' Profile "1" passes without any lookup. Every other user is allowed only if their group's
    ''' view permission for this form and module is set.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If
        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        If objGroupAccessData.strView = False Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reloads every employee and adds bolSelect as False on each row, so nothing is selected until
    ''' the user picks rows.
    ''' </summary>
    Private Sub p_RefreshDataGrid()
        Dim tblData As New DataTable
        tblData = objEmployee.GetDataTable
        tblData.Columns.Add(New DataColumn("bolSelect", GetType(System.Boolean)))
        For Each row As DataRow In tblData.Rows
            row("bolSelect") = False
        Next
        Me.dtgHeader.DataSource = tblData
    End Sub

    ''' <summary>
    ''' Builds the grid's column styles in display order. Only the Select column uses the checkbox
    ''' field type; the rest are text.
    ''' </summary>
    Private Sub p_DGridCustomize()
        Dim arlColumn As ArrayList
        arlColumn = dtgHeader.DataGridColumnStyles
        arlColumn.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, "", True, _
                                                HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        arlColumn.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, "", True, _
                                               HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        arlColumn.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100, "", True, _
                                                HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        arlColumn.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100, "", True, _
                                               HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        arlColumn.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100, "", True, _
                                                HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        arlColumn.Add(dtgHeader.DataGridColumnStyle("ID", "ID", 80, "", True, _
                                             HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        arlColumn.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 120, "", True, _
                                             HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        arlColumn.Add(dtgHeader.DataGridColumnStyle("dtmLastUpdateTime", "Last Update", 120, "", True, _
                                               HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        arlColumn.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, "", False, _
                                              HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.CheckBox, Nothing, Nothing, "", Nothing))
        dtgHeader.ApplyColumnStyleSetting(arlColumn)
    End Sub

    ''' <summary>
    ''' Shows the exception in a modal dialog and disposes it once the dialog is closed.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objExceptionMsgBox As New frmExceptionHandlerMsgBox(objEx)
        objExceptionMsgBox.ShowDialog()
        objExceptionMsgBox.Dispose()
    End Sub

    ''' <summary>
    ''' Marks every row of the bound table as selected. Setting DataSource again rebinds the grid so
    ''' the checkboxes show the change.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim tblData As New DataTable
        tblData = Me.dtgHeader.DataSource
        For Each row As DataRow In tblData.Rows
            row("bolSelect") = True
        Next
        Me.dtgHeader.DataSource = tblData
    End Sub

    ''' <summary>
    ''' Mirror of select all: clears bolSelect on every row of the bound table.
    ''' </summary>
    Private Sub btnDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeselectAll.Click
        Dim tblData As New DataTable
        tblData = Me.dtgHeader.DataSource
        For Each row As DataRow In tblData.Rows
            row("bolSelect") = False
        Next
        Me.dtgHeader.DataSource = tblData
    End Sub

    ''' <summary>
    ''' Errors raised before the export's own Try, such as an invalid path when the file is opened,
    ''' are caught here and skip the audit entry. Errors inside the row loop are handled within the
    ''' export, so the audit entry is still written after them.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            ExportToFamousSoftware()
            InsertToAuditTrail("Export", "Export to Excel", "", "", "", "")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the table from the search filters. Unlike the full reload, every match is
    ''' preselected, so exporting right after a search includes all results.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim tblData As New DataTable
        tblData = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim, _
                                             txtSearchMiddleName.Text.Trim, txtSearchLastName.Text.Trim, _
                                             dtmStartDate.Value.Date, dtmEndDate.Value.Date, "")
        tblData.Columns.Add(New DataColumn("bolSelect", GetType(System.Boolean)))
        For Each row As DataRow In tblData.Rows
            row("bolSelect") = True
        Next
        Me.dtgHeader.DataSource = tblData
    End Sub

    ''' <summary>
    ''' Resets each filter to its load-time default and reloads all employees with nothing selected.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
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
    ''' Asks for a file name, replaces any existing file, and writes one CSV line per selected grid
    ''' row. Fields come from the employee, I-9 and W-4 records looked up by the row's ID.
    ''' </summary>
    Private Sub ExportToFamousSoftware()
        objCompanyInformationData = objCompanyInformation.getData
        Dim strFileName As String = String.Empty
        Dim strFullPath As String = String.Empty
        Dim strMsg As String = String.Empty

        strFileName = "exporttoexcel.csv"
        Dim strMsgEnter As String
        Dim strTitle As String
        Dim strDefaut As String
        strMsgEnter = "Enter file name"
        strTitle = "GARVOVAN Field Registration"
        strDefaut = "exporttoexcel.csv"
        ' InputBox gives back an empty string when the user cancels or clears the box.
        Dim result As Object = InputBox(strMsgEnter, strTitle, strDefaut)
        If result Is "" Then
            result = strDefaut
        End If
        strFileName = result.ToString
        strFullPath = Path.Combine(strPath, strFileName)
        ' An existing file with the chosen name is removed before the new one is created.
        If (File.Exists(strFullPath)) Then
            Kill(strFullPath)
            File.Delete(strFullPath)
        End If
        ' The writer is opened outside the Try, so a bad name or folder throws to btnExport_Click.
        ' It is closed after the Try whether or not a row failed.
        Dim output As New StreamWriter(strFullPath)
        Try
            Dim tblTimeSheet As DataTable = Me.dtgHeader.DataSource
            Dim nCount As Integer = 0
            Dim dv As New DataView(tblTimeSheet)
            ' The filtered view only counts selected rows to size the progress bar. The loop below
            ' walks the full table and checks bolSelect itself.
            dv.RowFilter = "bolSelect='True'"
            nCount = dv.Count
            ' With no rows selected nothing is written and no message is shown, but the newly
            ' created file is left behind empty.
            If nCount > 0 Then
                ProgressBar1.Maximum = nCount
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                For Each row As DataRow In tblTimeSheet.Rows
                    If row("bolSelect") = True Then
                        ' Slots 0 to 30. Values go into 1 to 29, and the export settings choose
                        ' which slots are written and in what order.
                        Dim strValueArr(30) As String
                        ProgressBar1.Increment(1)
                        Dim objEmployeeData As New MsEmployees.EmployeesData
                        objEmployeeData = objEmployee.getDatByID(row("ID").ToString.Trim)

                        Dim objFormI9Data As New MsFormI9.FormI9Data
                        objFormI9Data = objFormI9.getDatByID(row("ID").ToString.Trim)

                        Dim objFormW4Data As New MsFormW4.FormW4Data
                        objFormW4Data = objFormW4.getDatByID(row("ID").ToString.Trim)

                        Dim strEmpno As String = String.Empty
                        ' The employee number is fitted to exactly six characters: "12345678"
                        ' becomes "123456", and "42" becomes "42" followed by four spaces.
                        If objEmployeeData.EmployeeNo.Trim.Length > 6 Then
                            strEmpno = objEmployeeData.EmployeeNo.Substring(0, 6)
                        Else
                            strEmpno = objEmployeeData.EmployeeNo.Trim.PadRight(6)
                        End If
                        strValueArr(1) = strEmpno

                        Dim tmpSSNo As String = String.Empty
                        Dim strSSNO As String = String.Empty
                        ' Dashes are removed before the number is cut or right-padded to nine
                        ' characters.
                        tmpSSNo = objEmployeeData.SocialSecurityNo.Trim.Replace("-", "")
                        If tmpSSNo.Trim.Length > 9 Then
                            strSSNO = tmpSSNo.Trim.Substring(0, 9)
                        Else
                            strSSNO = tmpSSNo.Trim.PadRight(9)
                        End If
                        strValueArr(2) = strSSNO

                        Dim strFirstName As String = String.Empty
                        strFirstName = objEmployeeData.FirstName.Trim
                        strValueArr(3) = strFirstName

                        Dim strMiddleName As String = String.Empty
                        strMiddleName = objEmployeeData.MiddleName.Trim
                        strValueArr(4) = strMiddleName

                        Dim strLastName As String = String.Empty
                        strLastName = objEmployeeData.LastName.Trim
                        strValueArr(5) = strLastName

                        Dim strFullName As String = String.Empty
                        ' Built from the untrimmed name parts as "Last, First Middle". With no
                        ' middle name it ends in a space, and the comma makes QuoteCsv enclose it
                        ' in quotes.
                        strFullName = objEmployeeData.LastName & ", " & objEmployeeData.FirstName & " " & objEmployeeData.MiddleName
                        strValueArr(28) = strFullName

                        Dim strAddress As String = String.Empty
                        strAddress = objEmployeeData.Address.Trim
                        strValueArr(6) = strAddress

                        Dim strCity As String = String.Empty
                        strCity = objEmployeeData.City.Trim
                        strValueArr(7) = strCity

                        Dim strState1 As String = String.Empty
                        ' The placeholder text "[State]" counts as no state and is exported as
                        ' empty.
                        If objEmployeeData.State.Trim = "[State]" Then
                            strState1 = String.Empty
                        Else
                            strState1 = objEmployeeData.State.Trim
                        End If

                        Dim strState As String = String.Empty
                        strState = strState1.Trim
                        strValueArr(8) = strState

                        Dim strZip As String = String.Empty
                        strZip = objEmployeeData.PostalCode.Trim
                        strValueArr(9) = strZip

                        ' Parentheses, spaces and dashes are stripped. For "(555) 123-4567" the
                        ' area code is "555" and the phone slot holds "5551234567", area code
                        ' included. With fewer than three characters the area code is three
                        ' spaces.
                        Dim tmpPhone As String = objEmployeeData.PhoneNo.Replace("(", "").Replace(")", "").Replace(" ", "").Replace("-", "")
                        Dim strAreaCode As String = String.Empty
                        If tmpPhone.Length > 2 Then
                            strAreaCode = tmpPhone.Substring(0, 3)
                        Else
                            strAreaCode = "".PadRight(3)
                        End If
                        Dim strPhone As String = String.Empty
                        strPhone = tmpPhone
                        strValueArr(10) = strAreaCode
                        strValueArr(11) = strPhone

                        Dim strGender As String = String.Empty
                        ' Gender is exported as its first character, or as a single space when
                        ' empty.
                        If objEmployeeData.Gender.Trim.Length > 1 Then
                            strGender = objEmployeeData.Gender.Trim.Substring(0, 1)
                        Else
                            strGender = objEmployeeData.Gender.Trim.PadRight(1)
                        End If
                        strValueArr(12) = strGender

                        Dim strID7Corps As String = objEmployeeData.strCrew
                        ' A crew value of empty or "0" is exported as empty.
                        If strID7Corps = "" Or strID7Corps.Trim = "0" Then
                            strID7Corps = String.Empty
                        End If

                        strValueArr(13) = strID7Corps

                        Dim strWorkingState As String = String.Empty
                        ' Uppercased and padded to at least two characters. The same value is
                        ' reused below as the filing state in slot 21.
                        strWorkingState = objFormW4Data.WorkingState.ToUpper.PadRight(2)
                        strValueArr(14) = strWorkingState

                        ' Slots 15, 17, 24 and 25 hold fixed values that do not depend on the
                        ' employee.
                        Dim strCOBRADeducted As String = "Y"
                        strValueArr(15) = strCOBRADeducted

                        Dim strH2A As String = String.Empty
                        ' Only an H2A value of "1" exports as "Y"; anything else, including empty,
                        ' exports as "N".
                        If objEmployeeData.H2A.Trim = "1" Then
                            strH2A = "Y"
                        Else
                            strH2A = "N"
                        End If
                        strValueArr(16) = strH2A

                        Dim strL1ISIssue As String = String.Empty
                        strL1ISIssue = "1"
                        strValueArr(17) = strL1ISIssue

                        Dim strL1ISExpiration As String = String.Empty
                        ' For document type "A" the first list A expiration is used, falling back
                        ' to the second. For "BC" list B is used, falling back to list C. A date
                        ' equal to the sentinel counts as not set. When nothing applies, ten
                        ' spaces keep the width of an MM/dd/yyyy date.
                        If objFormI9Data.strDocumentType = "A" Then
                            If objFormI9Data.S2ListADocExpirationDate1 <> Convert.ToDateTime("01/01/1900") Then
                                strL1ISExpiration = Format(objFormI9Data.S2ListADocExpirationDate1, "MM/dd/yyyy")
                            ElseIf objFormI9Data.S2ListADocExpirationDate2 <> Convert.ToDateTime("01/01/1900") Then
                                strL1ISExpiration = Format(objFormI9Data.S2ListADocExpirationDate2, "MM/dd/yyyy")
                            Else
                                strL1ISExpiration = String.Empty.PadRight(10)
                            End If
                        ElseIf objFormI9Data.strDocumentType = "BC" Then
                            If objFormI9Data.S2ListBDocExpirationDate <> Convert.ToDateTime("01/01/1900") Then
                                strL1ISExpiration = Format(objFormI9Data.S2ListBDocExpirationDate, "MM/dd/yyyy")
                            ElseIf objFormI9Data.S2ListCDocExpirationDate <> Convert.ToDateTime("01/01/1900") Then
                                strL1ISExpiration = Format(objFormI9Data.S2ListCDocExpirationDate, "MM/dd/yyyy")
                            Else
                                strL1ISExpiration = String.Empty.PadRight(10)
                            End If
                        Else
                            strL1ISExpiration = String.Empty.PadRight(10)
                        End If
                        strValueArr(18) = strL1ISExpiration

                        Dim strAlienNumber As String = String.Empty
                        strAlienNumber = objFormI9Data.S1AlienNo.Trim
                        strValueArr(19) = strAlienNumber

                        Dim strAllowanceClaimed As String = objFormW4Data.TotalNumberAllowance.ToString
                        strValueArr(20) = strAllowanceClaimed

                        Dim strFillingState As String = strWorkingState
                        strValueArr(21) = strFillingState

                        Dim strFillingStatus As String = String.Empty
                        ' Marital codes "1" to "3" map to labels padded to 16 characters. Any
                        ' other code leaves slot 22 empty.
                        If objFormW4Data.MaritalStatus = "1" Then
                            strFillingStatus = "Single".PadRight(16)
                        ElseIf objFormW4Data.MaritalStatus = "2" Then
                            strFillingStatus = "Married".PadRight(16)
                        ElseIf objFormW4Data.MaritalStatus = "3" Then
                            strFillingStatus = "Hd Hsld".PadRight(16)
                        End If
                        strValueArr(22) = strFillingStatus

                        ' Dependent counts are summed: 2 children and 1 other give "3   ". A zero
                        ' total leaves the slot empty. Non-numeric text makes CInt throw, which
                        ' ends the export at this row; lines already written stay in the file.
                        Dim nNumberChilden As Integer = 0
                        If objFormW4Data.strDependentsNumberChildren.Trim <> "" Then
                            nNumberChilden = CInt(objFormW4Data.strDependentsNumberChildren.Trim)
                        End If
                        Dim nNumberOther As Integer = 0
                        If objFormW4Data.strDependentsOther.Trim <> "" Then
                            nNumberOther = CInt(objFormW4Data.strDependentsOther.Trim)
                        End If
                        Dim tmp As Integer
                        Dim strAllVoluntary As String = String.Empty

                        tmp = nNumberChilden + nNumberOther
                        If tmp <> 0 Then strAllVoluntary = tmp.ToString.Trim.PadRight(4)
                        strValueArr(23) = strAllVoluntary

                        Dim strBirthCountry As String = "US"
                        strValueArr(24) = strBirthCountry

                        Dim strBirthState As String = String.Empty.PadRight(16)
                        strValueArr(25) = strBirthState

                        ' Slot 26 repeats the dependent total from slot 23.
                        Dim strStandAllowance As String = strAllVoluntary
                        strValueArr(26) = strStandAllowance

                        strValueArr(27) = objEmployeeData.BadgeNo

                        Dim strAddtlAllowance As String = String.Empty 'additional amount withheld
                        ' Dependents are turned into dollar amounts, 2000 per child and 500 per
                        ' other, and "00" is appended. For example, 2 children and 1 other give
                        ' 4500, written as "450000" padded to nine characters.
                        nNumberChilden = 0
                        If objFormW4Data.strDependentsNumberChildren.Trim <> "" Then
                            nNumberChilden = CInt(objFormW4Data.strDependentsNumberChildren.Trim) * 2000
                        End If
                        nNumberOther = 0
                        If objFormW4Data.strDependentsOther.Trim <> "" Then
                            nNumberOther = CInt(objFormW4Data.strDependentsOther.Trim) * 500
                        End If

                        tmp = nNumberChilden + nNumberOther
                        If tmp <> 0 Then strAddtlAllowance = (tmp.ToString.Trim & "00").PadRight(9)
                        strValueArr(29) = strAddtlAllowance
                        ' The settings table is read again for every exported row, and its row
                        ' order sets the column order.
                        Dim tblSettingExport As DataTable = objSettingExport.GetDataTableByOrderNo()
                        Dim DataInsert As String = String.Empty
                        Dim count As Integer = 0
                        ' Column order comes from the export settings. Each setting's intID
                        ' indexes strValueArr, so it must be 0 to 30. Indexes 0 and 30 are never
                        ' filled and come out as empty fields. Values holding a comma or quote
                        ' are enclosed in quotes.
                        For Each rowExport As DataRow In tblSettingExport.Rows
                            If count = 0 Then
                                DataInsert &= QuoteCsv(strValueArr(CType(rowExport("intID"), Integer)))
                            Else
                                DataInsert &= "," & QuoteCsv(strValueArr(CType(rowExport("intID"), Integer)))
                            End If
                            count = count + 1
                        Next
                        ' Each selected employee yields one line. No header line is written.
                        output.WriteLine(DataInsert)
                    End If
                Next
                ' The progress bar is hidden and the finish message shown only when the loop
                ' completes without an exception.
                ProgressBar1.Visible = False
                Notification.ShowMessage("Export Finish!")
            End If
        Catch exp As Exception
            p_ShowEx(exp)
        End Try

        output.Close()
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty field. A value with a comma or double quote is wrapped in quotes
    ''' with inner quotes doubled, so a"b is written as "a""b". Other values pass through unchanged.
    ''' </summary>
    Private Function QuoteCsv(ByVal strValue As String) As String
        If strValue Is Nothing Then
            Return String.Empty
        End If
        If strValue.IndexOf(","c) >= 0 Or strValue.IndexOf(""""c) >= 0 Then
            Return """" & strValue.Replace("""", """""") & """"
        End If
        Return strValue
    End Function

    ''' <summary>
    ''' Mixes three strings and a seed into a number. In each term, Seed Mod i binds tighter than
    ''' the additions, so the seed adds 0 when i is 1. The Long result is converted to String on
    ''' return.
    ''' </summary>
    Private Function Equation(ByVal Badge As String, ByVal Button As String, ByVal strType As String, ByVal Seed As Long) As String
        Dim i As Integer
        Dim Value As Long
        Dim Result As Double
        Result = 0

        ' The badge is left-padded with zeros and cut to its last six characters. Its two groups
        ' of three characters (i = 1 and 4) each add twice the cosine of the summed character
        ' codes plus Seed Mod i.
        Badge = ("000000" & Badge)
        Badge = Microsoft.VisualBasic.Right(Badge, 6)
        For i = 1 To 6 Step 3
            Result = Result + (2 * System.Math.Cos(Asc(Microsoft.VisualBasic.Mid(Badge, i, 1)) + Asc(Microsoft.VisualBasic.Mid(Badge, i + 1, 1)) + Asc(Microsoft.VisualBasic.Mid(Badge, i + 2, 1)) + Seed Mod i))
        Next

        ' The button text is fitted to twelve characters the same way, and its four groups (i = 1,
        ' 4, 7, 10) each add a sine.
        Button = ("000000000000" & Button)
        Button = Microsoft.VisualBasic.Right(Button, 12)
        For i = 1 To 12 Step 3
            Result = Result + (System.Math.Sin(Asc(Microsoft.VisualBasic.Mid(Button, i, 1)) + Asc(Microsoft.VisualBasic.Mid(Button, i + 1, 1)) + Asc(Microsoft.VisualBasic.Mid(Button, i + 2, 1)) + Seed Mod i))
        Next

        ' "12" is appended and the first two characters are kept, so a one-character type gains a
        ' "1" and an empty type becomes "12". Each character adds three times a sine.
        strType = (strType & "12")
        strType = Microsoft.VisualBasic.Left(strType, 2)
        For i = 1 To 2 Step 1
            Result = Result + (3 * System.Math.Sin(Asc(Microsoft.VisualBasic.Mid(strType, i, 1)) + (Seed Mod i)))
        Next

        ' The terms bound Result to plus or minus 14, so 2000 * Result lies within plus or minus
        ' 28000. CInt rounds it, and Mod keeps the sign of the dividend, so the value ranges from
        ' -9999 to 9999.
        Value = CInt(2000 * Result) Mod 10000
        Return Value
    End Function
End Class
