' Lets an authorized user pick employees in a grid and write each selected one as a fixed-width
' text line to a file in the company export folder. Load checks group access, fills the grid from
' the employee table with an added "bolSelect" checkbox column, and logs a view in the audit
' trail. Search, clear and the select buttons rebuild or flip that column. Export reads the grid's
' DataTable back, keeps the checked rows, loads each employee's employee, I-9 and W-4 records by
' ID, and joins padded or cut fields into one line. Every button casts DataSource back to a
' DataTable and indexes "bolSelect", so the grid must always be bound to a table built by this
' form.
Imports System.IO
Imports BadgeEntry.MsCompanyInformation
Imports BadgeEntry.MsSettingParameter
Imports System.Convert
Imports BadgeEntry.MsAuditTrailHistory
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsState
Imports GARVOVAN.ComponentLib
Imports BadgeEntry.MsGroupAccess
Imports BadgeEntry.MsQuestionaire
Imports BadgeEntry.MsPosition
Imports BadgeEntry.MsCompanyName
Imports BadgeEntry.MsFormI9
Imports BadgeEntry.MsFormW4

Public Class frmExportToFamousSoftware
    Dim objEmployee As New Employees
    ''' <summary>
    ''' The export loop declares a local of the same name, so this field is not the one filled
    ''' during export.
    ''' </summary>
    Dim objEmployeeData As New EmployeesData
    Dim objFormI9 As New FormI9
    Dim objFormW4 As New FormW4

    Dim objState As New State
    Dim objGroupAccess As New GroupAccess
    Dim objGroupAccessData As New GroupAccessData
    ''' <summary>
    ''' Combined with the user's group and module IDs in CheckAuthorize to find this form's access
    ''' row.
    ''' </summary>
    Const strFormName As String = "ExportToFamous"
    Dim objCompanyInformation As New CompanyInformation
    ''' <summary>
    ''' Filled at each export; its ExportToFamousPath property gives the folder the file is written
    ''' to.
    ''' </summary>
    Dim objCompanyInformationData As New CompanyInformationData
    Dim objSettingParameter As New SettingParameter
    ''' <summary>
    ''' Filled at each export; strParam2 is offered as the default file name and used when the reply
    ''' is empty.
    ''' </summary>
    Dim objSettingParameterData As New SettingParameterData
    Dim objQuestionaire As New Questionaire
    Dim objAuditTrail As New AuditTrailHistory
    Dim objAuditTrailData As New AuditTrailHistoryData
    Dim objPosition As New Position
    Dim objCompanyName As New CompanyName

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If access is refused, the close is queued with BeginInvoke, so it runs after this Load
        ' handler returns rather than during the form's load.
        If CheckAuthorize() = False Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        Else
            ' The grid is filled before the column styles are applied, because the style list
            ' includes the "bolSelect" column that only exists after the refresh.
            Call p_RefreshDataGrid()
            Call p_DGridCustomize()

            ' Default date range for the search, from 1990-01-01 through today.
            dtmStartDate.Text = "01/01/1990"
            dtmEndDate.Text = Today.Date

            InsertToAuditTrail("View", "Export to Famous Software", "", "", "", "")
        End If
    End Sub

    Private Sub InsertToAuditTrail(strAction As String, strForm As String, strField As String, strOldValue As String, strNewValue As String, strKey As String)
        ' A new record is created on each call, so no values carry over from an earlier entry.
        ' strField is not copied; the sub-form, field and description are stored empty.
        objAuditTrailData = New AuditTrailHistoryData()
        objAuditTrailData.dtmDate = Now()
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

    Private Function CheckAuthorize() As Boolean
        ' Profile "1" gets access without a group lookup. Any other profile needs a group-access
        ' row whose strView flag is set.
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        If objGroupAccessData.strView = False Then
            Return False
        End If

        Return True
    End Function

    Private Sub p_RefreshDataGrid()
        Dim dtgData As New DataTable

        ' Loads the full employee list with no filters, unlike btnSearch_Click.
        dtgData = objEmployee.GetDataTable()
        ' The column exists only in the client-side table, not in the database.
        dtgData.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))

        For Each objRows As DataRow In dtgData.Rows
            ' Every row gets an explicit False instead of the new column's DBNull, because the
            ' export compares each row's value directly to True.
            objRows("bolSelect") = False
        Next

        dtgHeader.DataSource = dtgData
    End Sub

    Private Sub p_DGridCustomize()
        ' Each field name must match a column in the tables returned by GetDataTable and
        ' GetDataTableSearch, and "bolSelect" must already have been added.
        Dim listAddColumn As ArrayList = dtgHeader.DataGridColumnStyles
        listAddColumn.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        listAddColumn.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        listAddColumn.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        listAddColumn.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        listAddColumn.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        listAddColumn.Add(dtgHeader.DataGridColumnStyle("ID", "ID", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        listAddColumn.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 120, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))
        listAddColumn.Add(dtgHeader.DataGridColumnStyle("dtmLastUpdateTime", "Last Update", 120, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.Text, Nothing, Nothing, "", Nothing))

        listAddColumn.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.CheckBoxNullable, Nothing, Nothing, "", Nothing))
        dtgHeader.ApplyColumnStyleSetting(listAddColumn)
    End Sub

    Private Sub p_ShowEx(objEx As Exception)
        ' Shown modally and disposed as soon as the user closes it.
        Dim objExceptionHandler As New frmExceptionHandlerMsgBox(objEx)
        objExceptionHandler.ShowDialog()
        objExceptionHandler.Dispose()
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim dtgData As New DataTable
        ' Changes the bound table in place. Assigning the same table back afterward makes the grid
        ' show the new values.
        dtgData = dtgHeader.DataSource

        For Each objRows As DataRow In dtgData.Rows
            objRows("bolSelect") = True
        Next

        dtgHeader.DataSource = dtgData
    End Sub

    Private Sub btnDeselectAll_Click(sender As Object, e As EventArgs) Handles btnDeselectAll.Click
        Dim dtgData As New DataTable
        dtgData = dtgHeader.DataSource

        For Each objRows As DataRow In dtgData.Rows
            objRows("bolSelect") = False
        Next

        dtgHeader.DataSource = dtgData
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' ExportToFamousSoftware handles errors raised inside its own loop, so those still reach
        ' the audit line. An error while deleting the old file or opening the writer comes here
        ' instead and skips the audit entry.
        Try
            Call ExportToFamousSoftware()
            InsertToAuditTrail("Export", "Export to Famous Software", "", "", "", "")
        Catch ex As Exception
            Call p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim dtgData As New DataTable
        Dim strNewHire As String = ""

        ' The new-hire filter is passed as the string "1" or "0".
        If chkNewHire.Checked = True Then
            strNewHire = "1"
        Else
            strNewHire = "0"
        End If

        ' Uses .Date on both pickers so the time of day is dropped from the range bounds.
        dtgData = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim, txtSearchMiddleName.Text.Trim, txtSearchLastName.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date, strNewHire)
        dtgData.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))

        For Each objRows As DataRow In dtgData.Rows
            ' Search results start with every row checked, while the full list from
            ' p_RefreshDataGrid starts with every row unchecked.
            objRows("bolSelect") = True
        Next

        dtgHeader.DataSource = dtgData
    End Sub


    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' The new-hire checkbox keeps its state. The grid is reloaded with the full list, all rows
        ' unchecked.
        txtSearchBadgeNo.Text = String.Empty
        txtSearchEmployeeNo.Text = String.Empty
        txtSearchFirstName.Text = String.Empty
        txtSearchLastName.Text = String.Empty
        txtSearchMiddleName.Text = String.Empty

        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date

        p_RefreshDataGrid()
    End Sub


    Private Sub ExportToFamousSoftware()
        ' Company and setting data are read again at every export, so changes to the folder or
        ' default name apply without reopening the form.
        objCompanyInformationData = objCompanyInformation.getData
        objSettingParameterData = objSettingParameter.getData

        Dim strFileName As String = String.Empty
        Dim strText As String
        Dim str_Header As String = String.Empty

        Dim strAdditionalInfo As String = String.Empty

        ' Replaced below by the name the user enters.
        strFileName = "importemp.dat"

        Const strUserInput As String = "Enter file name"
        Dim vResult

        ' InputBox returns an empty string when the user cancels or clears the box.
        vResult = InputBox(strUserInput, "GARVOVAN Field Registration", objSettingParameterData.strParam2)

        If vResult Is "" Then
            vResult = objSettingParameterData.strParam2
        End If
        strFileName = vResult.ToString()

        ' By Path.Combine rules, an absolute path typed by the user replaces the configured
        ' folder.
        Dim strFileNamewithPath As String = Path.Combine(objCompanyInformationData.ExportToFamousPath, strFileName)

        ' Any earlier file of the same name is removed, so the writer starts a new file.
        If File.Exists(strFileNamewithPath) = True Then
            Kill(strFileNamewithPath)
            File.Delete(strFileNamewithPath)
        End If

        ' Opened outside the Try so the Close after the End Try can always reach it. The loop's
        ' Catch swallows errors, so lines written before a failure stay in the file.
        Dim sw As New StreamWriter(strFileNamewithPath)

        Try
            Dim dtgData As DataTable

            dtgData = dtgHeader.DataSource

            Dim TotalRow As Integer = 0
            ' The view only counts checked rows, for the progress-bar maximum. If none are
            ' checked, the file is left empty and no message is shown.
            Dim view As New DataView(dtgData)
            view.RowFilter = "bolSelect='True'"
            TotalRow = view.Count

            If TotalRow > 0 Then
                ProgressBar1.Maximum = TotalRow
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True

                ' Walks the table itself rather than the view, so lines come out in the grid's row
                ' order.
                For Each Row As DataRow In dtgData.Rows
                    If Row("bolSelect") = True Then
                        ProgressBar1.Increment(1)

                        Dim objEmployeeData As New EmployeesData
                        ' All three lookups use the grid's ID column as the key.
                        objEmployeeData = objEmployee.getDatByID(Row("ID").ToString.Trim)

                        Dim objFormI9Data As New FormI9Data
                        objFormI9Data = objFormI9.getDatByID(Row("ID").ToString.Trim)

                        Dim objFormW4Data As New FormW4Data
                        objFormW4Data = objFormW4.getDatByID(Row("ID").ToString.Trim)


                        Dim strEmployeeNo As String = String.Empty

                        ' Each text field below follows the same rule: trim it, cut it to its
                        ' width if longer, otherwise pad it on the right with spaces. For example
                        ' "12345" becomes "12345 " and "1234567" becomes "123456".
                        If objEmployeeData.EmployeeNo.Trim.Length > 6 Then
                            strEmployeeNo = objEmployeeData.EmployeeNo.Substring(0, 6)
                        Else
                            strEmployeeNo = objEmployeeData.EmployeeNo.Trim.PadRight(6)
                        End If


                        Dim strSocSecNo As String = String.Empty

                        Dim strSSN As String = String.Empty
                        ' Dashes are removed before the 9-character width is applied, so a dashed
                        ' 11-character number fits exactly.
                        strSSN = objEmployeeData.SocialSecurityNo.Trim.Replace("-", "")

                        If strSSN.Trim.Length > 9 Then
                            strSocSecNo = strSSN.Trim.Substring(0, 9)
                        Else
                            strSocSecNo = strSSN.Trim.PadRight(9)
                        End If


                        ' Fixed contents: three blank spaces and the letter "N".
                        Dim strMaidenName As String = String.Empty.PadRight(3)
                        Dim strDeductionType As String = "N".PadRight(1)


                        Dim strFirstName As String = String.Empty
                        If objEmployeeData.FirstName.Trim.Length > 20 Then
                            strFirstName = objEmployeeData.FirstName.Trim.Substring(0, 20)
                        Else
                            strFirstName = objEmployeeData.FirstName.Trim.PadRight(20)
                        End If

                        Dim strNickName As String = String.Empty.PadRight(20)


                        Dim strMiddleName As String = String.Empty
                        ' Only the middle initial is kept. An empty middle name becomes one space.
                        If objEmployeeData.MiddleName.Trim.Length > 1 Then
                            strMiddleName = objEmployeeData.MiddleName.Trim.Substring(0, 1)
                        Else
                            strMiddleName = objEmployeeData.MiddleName.Trim.PadRight(1)
                        End If


                        Dim strLastName As String = String.Empty
                        If objEmployeeData.LastName.Trim.Length > 40 Then
                            strLastName = objEmployeeData.LastName.Trim.Substring(0, 40)
                        Else
                            strLastName = objEmployeeData.LastName.Trim.PadRight(40)
                        End If


                        Dim strAptNo As String = String.Empty
                        Dim strApt As String = String.Empty


                        ' The I-9 apartment number is added only when it is neither empty nor
                        ' "N/A". For example, address "100 Main St" with apartment "4B" gives "100
                        ' Main St Apt 4B", padded to 240.
                        If objFormI9Data.S1AptNo.Trim <> String.Empty And objFormI9Data.S1AptNo.Trim <> "N/A" Then
                            strApt = " Apt " & objFormI9Data.S1AptNo.Trim
                        End If


                        strAptNo = objEmployeeData.Address.Trim + strApt

                        If strAptNo.Trim.Length > 240 Then
                            strAptNo = strAptNo.Trim.Substring(0, 240)
                        Else
                            strAptNo = strAptNo.Trim.PadRight(240)
                        End If


                        Dim strCity As String = String.Empty

                        If objEmployeeData.City.Trim.Length > 20 Then
                            strCity = objEmployeeData.City.Trim.Substring(0, 20)
                        Else
                            strCity = objEmployeeData.City.Trim.PadRight(20)
                        End If

                        Dim str_State As String = String.Empty
                        ' The "[State]" placeholder is treated as no state and exported as 20
                        ' spaces.
                        If objEmployeeData.State.Trim = "[State]" Then
                            str_State = String.Empty
                        Else
                            str_State = objEmployeeData.State.Trim
                        End If


                        Dim strState As String = String.Empty
                        If str_State.Trim.Length > 20 Then
                            strState = str_State.Trim.Substring(0, 20)
                        Else
                            strState = str_State.Trim.PadRight(20)
                        End If


                        Dim strZipCode As String = String.Empty
                        If objEmployeeData.PostalCode.Trim.Length > 10 Then
                            strZipCode = objEmployeeData.PostalCode.Trim.Substring(0, 10)
                        Else
                            strZipCode = objEmployeeData.PostalCode.Trim.PadRight(10)
                        End If

                        ' Parentheses, spaces and dashes are stripped first, so "(555) 123-4567"
                        ' becomes "5551234567". That gives area code "555" and "1234567" padded to
                        ' 17.
                        Dim strPhoneNoDB As String = objEmployeeData.PhoneNo.Replace("(", "").Replace(")", "").Replace(" ", "").Replace("-", "")
                        Dim strAreaCode As String = String.Empty
                        ' A number with fewer than three digits gives a blank area code. A number
                        ' of exactly three digits gives an area code and a blank 17-space phone
                        ' field.
                        If strPhoneNoDB.Length > 2 Then
                            strAreaCode = strPhoneNoDB.Substring(0, 3)
                        Else
                            strAreaCode = String.Empty.PadRight(3)
                        End If


                        Dim strWorkPhone As String = String.Empty
                        If strPhoneNoDB.Length > 3 Then
                            strWorkPhone = strPhoneNoDB.Substring(3, strPhoneNoDB.Length - 3)
                            strWorkPhone = strWorkPhone.Trim.PadRight(17)
                        Else
                            strWorkPhone = strWorkPhone.Trim.PadRight(17)
                        End If


                        Dim strSex As String = String.Empty
                        If objEmployeeData.Gender.Trim.Length > 1 Then
                            strSex = objEmployeeData.Gender.Trim.Substring(0, 1)
                        Else
                            strSex = objEmployeeData.Gender.Trim.PadRight(1)
                        End If


                        ' Hire date is always exported blank.
                        Dim strDateHired As String = String.Empty.PadRight(20)

                        Dim strCBW As String = objEmployeeData.strCrew
                        ' An empty crew or a crew of "0" is exported as 12 spaces.
                        If strCBW = "" Or strCBW.Trim = "0" Then
                            strCBW = String.Empty
                        End If
                        strCBW = strCBW.PadRight(12)


                        Dim strState_FUI As String = String.Empty
                        ' The W-4 working state is upper-cased. It fills the two-character state
                        ' field and also feeds strStateResFederal below.
                        strState_FUI = objFormW4Data.WorkingState.ToUpper.PadRight(2)


                        Dim strUS_Citizen As String = "Y"


                        Dim strAlienQ2A As String = String.Empty
                        ' Only an H2A value of "1" gives "Y". Anything else gives "N".
                        If objEmployeeData.H2A.Trim = "1" Then
                            strAlienQ2A = "Y"
                        Else
                            strAlienQ2A = "N"
                        End If


                        Dim strH1B1Q2B As String = String.Empty
                        ' Fixed values: the US-citizen flag is always "Y" and this field is always
                        ' "1".
                        strH1B1Q2B = "1"


                        Dim strEADNo As String = String.Empty.PadLeft(9)
                        Dim strReceiptNo As String = String.Empty.PadLeft(11)
                        Dim strI9DocCode As String = String.Empty.PadRight(8)
                        Dim strStateRes As String = String.Empty.PadRight(1)


                        Dim strEXP_ALN_No As String = String.Empty

                        ' Document type "A" uses the first list-A expiration date, then the
                        ' second. Type "BC" uses the list-B date, then the list-C date. 1900-01-01
                        ' means no date. Any other type, or no date found, gives 10 spaces, the
                        ' same width as an MM/dd/yyyy date.
                        If objFormI9Data.strDocumentType = "A" Then
                            If objFormI9Data.S2ListADocExpirationDate1 <> Convert.ToDateTime("01/01/1900") Then
                                strEXP_ALN_No = Format(objFormI9Data.S2ListADocExpirationDate1, "MM/dd/yyyy")
                            ElseIf objFormI9Data.S2ListADocExpirationDate2 <> Convert.ToDateTime("01/01/1900") Then
                                strEXP_ALN_No = Format(objFormI9Data.S2ListADocExpirationDate2, "MM/dd/yyyy")
                            Else
                                strEXP_ALN_No = String.Empty.PadRight(10)
                            End If
                        ElseIf objFormI9Data.strDocumentType = "BC" Then

                            If objFormI9Data.S2ListBDocExpirationDate <> Convert.ToDateTime("01/01/1900") Then
                                strEXP_ALN_No = Format(objFormI9Data.S2ListBDocExpirationDate, "MM/dd/yyyy")
                            ElseIf objFormI9Data.S2ListCDocExpirationDate <> Convert.ToDateTime("01/01/1900") Then
                                strEXP_ALN_No = Format(objFormI9Data.S2ListCDocExpirationDate, "MM/dd/yyyy")
                            Else
                                strEXP_ALN_No = String.Empty.PadRight(10)
                            End If
                        Else
                            strEXP_ALN_No = String.Empty.PadRight(10)
                        End If


                        Dim strAlienRegNo As String = String.Empty
                        If objFormI9Data.S1AlienNo.Trim.Length > 12 Then
                            strAlienRegNo = objFormI9Data.S1AlienNo.Trim.Substring(0, 12)
                        Else
                            strAlienRegNo = objFormI9Data.S1AlienNo.Trim.PadRight(12)
                        End If


                        Dim strFilter As String = String.Empty.PadRight(6)
                        Dim strPassportNo As String = String.Empty.PadRight(12)
                        Dim strForeignCountry As String = String.Empty.PadRight(12)
                        Dim strFormNoted As String = String.Empty.PadRight(6)
                        Dim strSSAINC_Insur As String = String.Empty.PadRight(1)
                        Dim strEICACode As String = String.Empty.PadRight(2)
                        Dim strHandicap As String = String.Empty.PadRight(1)
                        Dim strCaseID As String = String.Empty.PadRight(1)
                        Dim strAdditionalW4 As String = String.Empty.PadRight(1)


                        Dim strFilling_Status As String = String.Empty.PadRight(16)
                        ' Any marital status other than "1", "2" or "3" leaves this field as
                        ' 16 spaces.
                        If objFormW4Data.MaritalStatus = "1" Then
                            strFilling_Status = "Single".PadRight(16)
                        ElseIf objFormW4Data.MaritalStatus = "2" Then
                            strFilling_Status = "Married".PadRight(16)
                        ElseIf objFormW4Data.MaritalStatus = "3" Then
                            strFilling_Status = "Hd Hsld".PadRight(16)
                        End If

                        ' The W-4 allowance total is padded but not cut to 4 characters.
                        Dim strAllowences As String = objFormW4Data.TotalNumberAllowance.ToString.PadRight(4)

                        Dim strStateResFederal As String = ""
                        ' The working state with "FL" removed. Florida becomes two spaces, and any
                        ' other code is repeated as-is.
                        strStateResFederal = strState_FUI
                        strStateResFederal = strStateResFederal.Replace("FL", "")
                        strStateResFederal = strStateResFederal.PadRight(2)

                        Dim strStateFilling_Status As String = String.Empty.PadRight(16)
                        ' Same mapping as the federal filing status above, kept as a separate
                        ' field in the line.
                        If objFormW4Data.MaritalStatus = "1" Then
                            strStateFilling_Status = "Single".PadRight(16)
                        ElseIf objFormW4Data.MaritalStatus = "2" Then
                            strStateFilling_Status = "Married".PadRight(16)
                        ElseIf objFormW4Data.MaritalStatus = "3" Then
                            strStateFilling_Status = "Hd Hsld".PadRight(16)
                        End If

                        Dim strNoOfAllowencesState As String = String.Empty.PadRight(4)

                        Dim int_DependentsNoOfChildrenx2000 As Integer = 0
                        If objFormW4Data.strDependentsNumberChildren.Trim <> "" Then
                            ' Non-numeric text here makes CType throw. The outer Catch then shows
                            ' the error and ends the export, keeping the lines already written.
                            int_DependentsNoOfChildrenx2000 = CType(objFormW4Data.strDependentsNumberChildren.Trim, Integer)
                        End If

                        Dim int_DependentsOtherX500 As Integer = 0
                        If objFormW4Data.strDependentsOther.Trim <> "" Then
                            int_DependentsOtherX500 = CType(objFormW4Data.strDependentsOther.Trim, Integer)
                        End If

                        ' These are the raw counts. For example 2 children and 1 other gives "3"
                        ' padded to 4. A total of zero leaves the field as 4 spaces.
                        Dim int_STATEDependentsNoOfAllowencesState As Integer = int_DependentsNoOfChildrenx2000 + int_DependentsOtherX500

                        If int_STATEDependentsNoOfAllowencesState <> 0 Then
                            strNoOfAllowencesState = (int_STATEDependentsNoOfAllowencesState.ToString.Trim).PadRight(4)
                        End If


                        Dim strAddlFedWithHeld As String = String.Empty.PadRight(2)
                        Dim strAddlStateWithHeld As String = String.Empty.PadRight(16)
                        Dim strBlank_Add As String = String.Empty
                        ' Repeats the unweighted state count, so that value appears twice in a row
                        ' in the line.
                        strBlank_Add = strNoOfAllowencesState
                        Dim strBlank_Add3 As String = String.Empty.PadRight(60)
                        Dim strBlank_Add2 As String = String.Empty.PadRight(80)
                        Dim strBlank_Add1 As String = String.Empty.PadRight(1)

                        Dim str_STATEDependentsNoOfAllowencesState As String = String.Empty
                        Dim int_STATEDependentsNoOfChildrenx2000 As Integer = 0
                        If objFormW4Data.strDependentsNumberChildren.Trim <> "" Then
                            ' Weighted total: children × 2000 plus others × 500, with "00"
                            ' appended and the result padded to 9. For example, 2 children and 1
                            ' other give 4000 + 500 = 4500, which becomes "450000" followed by
                            ' three spaces.
                            int_STATEDependentsNoOfChildrenx2000 = CType(objFormW4Data.strDependentsNumberChildren.Trim, Integer) * 2000
                        End If

                        Dim int_STATEDependentsOtherX500 As Integer = 0
                        If objFormW4Data.strDependentsOther.Trim <> "" Then
                            int_STATEDependentsOtherX500 = CType(objFormW4Data.strDependentsOther.Trim, Integer) * 500
                        End If
                        int_STATEDependentsNoOfAllowencesState = int_STATEDependentsNoOfChildrenx2000 + int_STATEDependentsOtherX500

                        If int_STATEDependentsNoOfAllowencesState <> 0 Then
                            str_STATEDependentsNoOfAllowencesState = (int_STATEDependentsNoOfAllowencesState.ToString.Trim & "00").PadRight(9)
                        End If

                        strText = String.Empty
                        ' The concatenation order is the record layout. Moving a piece or changing
                        ' a width shifts every column after it. The only pieces that can change
                        ' length are the empty-when-zero weighted dependents field at the end
                        ' and any value padded but not cut.
                        strText = strEmployeeNo + strSocSecNo + strMaidenName + strDeductionType + strFirstName + strNickName + _
                                  strMiddleName + strLastName + strAptNo + strCity

                        strText = strText + strState + strZipCode + strAreaCode + strWorkPhone + strSex + strDateHired + strCBW + strState_FUI + _
                                  strUS_Citizen + strAlienQ2A

                        strText = strText + strH1B1Q2B + strEADNo + strReceiptNo + strI9DocCode + strStateRes + strEXP_ALN_No + strAlienRegNo + strFilter + strPassportNo + _
                                  strForeignCountry

                        strText = strText + strFormNoted + strSSAINC_Insur + strEICACode + strHandicap + strCaseID + strAdditionalW4 + strFilling_Status + strAllowences + strStateResFederal + _
                                    strStateFilling_Status

                        strText = strText + strNoOfAllowencesState & strAddlFedWithHeld + strAddlStateWithHeld + strBlank_Add

                        strText = strText + strBlank_Add3 + strBlank_Add2 + strBlank_Add1 + str_STATEDependentsNoOfAllowencesState


                        ' Writes one line per checked employee, ended by the system newline.
                        sw.WriteLine(strText)


                    End If
                Next

                ProgressBar1.Visible = False

                Notification.ShowMessage("Export to Famous Software Finish!")
            End If

        Catch ex As Exception
            Call p_ShowEx(ex)
        End Try
        ' Closing flushes buffered lines to disk, including when the loop stopped on an error.
        sw.Close()
    End Sub

    ''' <summary>
    ''' Builds a number string from a badge, a button value, a type and a seed by summing
    ''' trigonometric terms of character codes.
    ''' </summary>
    Private Function Equation(ByVal Badge As String, ByVal Button As String, ByVal strType As String, ByVal Seed As Long) As String
        Dim PsuedoSeed As Double = 0
        Dim i As Integer

        ' Left-pads with zeros to six characters. A longer badge keeps only its last six, so "42"
        ' becomes "000042".
        Badge = "000000" & Badge
        Badge = Microsoft.VisualBasic.Right(Badge, 6)
        ' Runs for i = 1 and 4, each time taking three characters. Seed Mod 1 is always 0, so only
        ' the second group is shifted by the seed.
        For i = 1 To 6 Step 3
            PsuedoSeed = PsuedoSeed + 2 * System.Math.Cos(Asc(Mid(Badge, i, 1)) + Asc(Mid(Badge, i + 1, 1)) + Asc(Mid(Badge, i + 2, 1)) + (Seed Mod i))
        Next

        ' Same padding to 12 characters. The loop then runs for i = 1, 4, 7 and 10, covering four
        ' groups of three characters.
        Button = "000000000000" & Button
        Button = Microsoft.VisualBasic.Right(Button, 12)
        For i = 1 To 12 Step 3
            PsuedoSeed = PsuedoSeed + System.Math.Sin(Asc(Mid(Button, i, 1)) + Asc(Mid(Button, i + 1, 1)) + Asc(Mid(Button, i + 2, 1)) + (Seed Mod i))
        Next

        ' Appends "12" and keeps the first two characters, so an empty type becomes "12" and "A"
        ' becomes "A1".
        strType = strType & "12"
        strType = Microsoft.VisualBasic.Left(strType, 2)
        For i = 1 To 2
            PsuedoSeed = PsuedoSeed + 3 * System.Math.Sin(Asc(Mid(strType, i, 1)) + (Seed Mod i))
        Next

        ' The terms can add up to between −14 and 14. Scaled by 2000, that is at most ±28000, and
        ' VB's Mod keeps the sign of the dividend, so the result lies in −9999..9999. CInt rounds
        ' halves to the nearest even number.
        Equation = CStr(CInt(2000 * PsuedoSeed) Mod 10000)
    End Function

End Class
