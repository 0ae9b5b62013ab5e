' Lists employees in a grid with a Select checkbox column, lets the user narrow or widen that
' selection, and writes the selected employees to a comma-separated file in the export folder
' stored in company information. Load must run first: it checks group access, fills the grid and
' sets strPathDataTech, which both export routines join with the file name the user types. On
' export, each row whose bolSelect is True is looked up by its ID in the employee, I-9 and W-4
' stores. The three records are then flattened into 45 positional strings, written under the fixed
' strHeaderCaption line. Viewing and exporting are each recorded through InsertToAuditTrail, and
' exceptions are shown through p_ShowEx rather than rethrown.
Imports GARVOVAN.ComponentLib
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsFormI9
Imports BadgeEntry.MsFormW4
Imports DevExpress.XtraEditors
Imports BadgeEntry.MsState
Imports BadgeEntry.MsGroupAccess
Imports BadgeEntry.MsCompanyInformation
Imports System.IO
Imports BadgeEntry.MsQuestionaire
Imports BadgeEntry.MsSettingExport
Imports BadgeEntry.MsAuditTrailHistory

Public Class frmExportToDatatech2
    ''' <summary>
    ''' Data-access helpers kept for the form's lifetime; objEmployee serves the full grid list, the
    ''' filtered search and the per-row lookup by ID during export.
    ''' </summary>
    Dim objEmployee As New Employees
    ''' <summary>
    ''' Inside both export loops a local of the same name hides this field, so the per-row employee
    ''' record is never stored here.
    ''' </summary>
    Dim objEmployeeData As New EmployeesData
    Dim objFormI9 As New FormI9
    Dim objFormW4 As New FormW4
    Dim objState As New State
    Dim objGroupAccess As New GroupAccess
    Dim objGroupAccessData As New GroupAccessData
    ''' <summary>
    ''' Form key sent to the group-access lookup in CheckAuthorize; the audit entries use the
    ''' separate label Delimited Export.
    ''' </summary>
    Private Const strFormName As String = "ExportToDatatech"
    Dim objCompanyInformation As New CompanyInformation
    Dim objCompanyInformationData As New CompanyInformationData
    Dim objQuestionaire As New Questionaire
    Dim objSettingExport As New SettingExport
    ''' <summary>
    ''' Export folder, read once in Load and made to end in a backslash when it is not empty; it
    ''' stays empty when the company setting is blank.
    ''' </summary>
    Dim strPathDataTech As String
    ''' <summary>
    ''' Captions for the first line of the file, 45 entries joined by commas in this order. Each
    ''' export loop fills arrString by index, and a value lands under the caption at the same
    ''' position. Inserting or moving a caption therefore shifts every later column unless the
    ''' matching arrString index moves too. Some captions appear more than once, such as STATE_DEP,
    ''' MARITAL_STATUS and IGNORE.
    ''' </summary>
    Dim strHeaderCaption() As String = {"ACCT_NUM", "SS_NUM", "FIRST_NAME", "MIDDLE_INITIAL",
                                        "LAST_NAME", "MAIL_ADDRESS", "CITY", "STATE", "ZIP",
                                        "AREA_CODE", "PHONE_NUM", "SEX", "HOME_CREW",
                                        "STATE_FOR_WHT", "AG_WORKER",
                                        "H2A", "IGNORE", "ALIEN_EXP_DATE", "ALIEN_REG_NUM",
                                        "FED_DEP", "IGNORE", "MARITAL_STATUS", "STATE_DEP",
                                        "IGNORE", "ST_MARITAL_STATUS", "STATE_DEP",
                                        "PIN", "I9_DOC_NUMBER", "HIRE_OR_REHIRE_DATE", "PAY_RATE",
                                        "PAY_TYPE",
                                        "MARITAL_STATUS",
                                        "DATE OF BIRTH",
                                        "LICENSE_NUM",
                                        "DL_EXP_DATE",
                                        "STUB_LANG", "PASSPORT_NUM", "PASSPORT_EXP", "VISA_NUM", "VISA_EXP", "PAY_CYCLE", "SICK_PAY_PLAN_ID",
                                        "DEPARTMENT", "POSITION", "TYPE_OF_EMPL"}

    ''' <summary>
    ''' Audit writer and record; InsertToAuditTrail replaces the record with a fresh instance on
    ''' every call, so no values carry over between entries.
    ''' </summary>
    Dim objAuditTrail As New AuditTrailHistory
    Dim objAuditTrailData As New AuditTrailHistoryData

    ''' <summary>
    ''' Runs authorization before any data is loaded, then fills and styles the grid, reads the
    ''' export folder and logs a View entry. On denial it returns early, so the grid, path and audit
    ''' entry are all skipped.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If CheckAuthorize() = False Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' Close is queued with BeginInvoke so it runs after this Load handler has returned
            ' instead of in the middle of form loading.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Return
        End If
        ' The table is bound before the styles are applied; p_DGridCustomize maps its styles onto
        ' these column names, including the added bolSelect.
        p_RefreshDataGrid()
        p_DGridCustomize()

        ' Company information is fetched here and fetched again at the start of each export.
        objCompanyInformationData = objCompanyInformation.getData()
        strPathDataTech = objCompanyInformationData.ExportToDatatech.Trim
        ' Example: a stored folder D:\Out becomes D:\Out\, while D:\Out\ is left alone. The length
        ' check keeps an empty setting away from Substring, which would otherwise be called with a
        ' start of -1.
        If strPathDataTech.Length > 0 Then
            If Not strPathDataTech.Substring(strPathDataTech.Length - 1, 1) = "\" Then
                strPathDataTech = strPathDataTech & "\"
            End If
        End If
        ' Default search window runs from a fixed early date to today; btnClear_Click restores the
        ' same two values.
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = CStr(Today.Date)
        ' Logged only after authorization has passed; the action and form label are the only
        ' non-empty values sent.
        InsertToAuditTrail("View", "Delimited Export", "", "", "", "")
    End Sub

    ''' <summary>
    ''' Returns True for profile ID 1 without any lookup. Other users are checked against the
    ''' group-access entry for their user group, this form's key and their module. Only a strView
    ''' equal to False denies access.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        If frmMainMenu.GetProfileID = "1" Then Return True
        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        If objGroupAccessData.strView = False Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds a new audit record stamped with Now and the current user ID from frmMainMenu, then
    ''' inserts it. Action, form, old value, new value and key come from the arguments, while
    ''' sub-form, field and description are stored as empty strings. Both call sites in this form
    ''' pass empty old, new and key values.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String,
                                      ByVal strField As String, ByVal strOldValue As String,
                                      ByVal strNewValue As String, ByVal strKey As String)
        objAuditTrailData = New AuditTrailHistoryData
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
    ''' Loads every employee into the grid and appends a Boolean bolSelect column set to False, so
    ''' nothing is selected until the user ticks rows or uses Select All. Both export routines rely
    ''' on this column existing on whatever table is bound.
    ''' </summary>
    Private Sub p_RefreshDataGrid()
        Dim objDataTable As DataTable = New DataTable
        objDataTable = objEmployee.GetDataTable()
        ' The column is added after the data arrives, and existing rows start with DBNull in it,
        ' which is why the loop below sets each row explicitly.
        objDataTable.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each drTemp As DataRow In objDataTable.Rows
            drTemp.Item("bolSelect") = False
        Next
        dtgHeader.DataSource = objDataTable
    End Sub

    ''' <summary>
    ''' Declares the visible columns with caption and width. The fifth argument is True on the ID,
    ''' number and date columns and False on Select, and Select is the one column drawn as a
    ''' checkbox.
    ''' </summary>
    Private Sub p_DGridCustomize()
        Dim arlGridColumn As ArrayList = dtgHeader.DataGridColumnStyles
        arlGridColumn.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, "", True, HorizontalAlignment.Left))
        arlGridColumn.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, "", True))
        arlGridColumn.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100))
        arlGridColumn.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100))
        arlGridColumn.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100))
        arlGridColumn.Add(dtgHeader.DataGridColumnStyle("ID", "ID", 80, "", True))
        arlGridColumn.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 120, "", True))
        arlGridColumn.Add(dtgHeader.DataGridColumnStyle("dtmLastUpdateTime", "Last Update", 120, "", True))
        arlGridColumn.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.CheckBox))

        ' The collected styles take effect only when passed here, after all of them have been
        ' added.
        Me.dtgHeader.ApplyColumnStyleSetting(arlGridColumn)
    End Sub

    ''' <summary>
    ''' Shows the exception in the component library's dialog and disposes the dialog once the modal
    ''' call returns.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objExForm As GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox
        objExForm = New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        objExForm.ShowDialog()
        objExForm.Dispose()
    End Sub

    ''' <summary>
    ''' Ticks every row of the bound table in place; the export sees the change because its loops
    ''' read bolSelect from this same table.
    ''' </summary>
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim dtData As New DataTable
        ' The grid is bound to a DataTable by both p_RefreshDataGrid and btnSearch_Click, so the
        ' table created on the line above is simply replaced.
        dtData = dtgHeader.DataSource
        For Each dr As DataRow In dtData.Rows
            dr.Item("bolSelect") = True
        Next

        dtgHeader.DataSource = dtData
    End Sub

    ''' <summary>
    ''' Clears bolSelect on every row, so an export right after this writes only an empty file.
    ''' </summary>
    Private Sub btnDeselectAll_Click(sender As Object, e As EventArgs) Handles btnDeselectAll.Click
        Dim dtData As New DataTable
        dtData = dtgHeader.DataSource
        For Each dr As DataRow In dtData.Rows
            dr.Item("bolSelect") = False
        Next

        dtgHeader.DataSource = dtData
    End Sub

    ''' <summary>
    ''' The Export audit entry is written only when ExportToFamousSoftware returns normally.
    ''' Failures inside that method's own Try are caught there, so they still lead to this entry.
    ''' Failures before that Try, such as deleting the old file or opening the writer, jump to this
    ''' Catch and skip the entry.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            ExportToFamousSoftware()
            InsertToAuditTrail("Export", "Delimited Export", "", "", "", "")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try

    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim objDataTable As DataTable = New DataTable
        Dim strNewHire As String = ""

        If chkNewHire.Checked = True Then
            strNewHire = "1"
        Else
            strNewHire = "0"
        End If
        ' Filters on the five trimmed text boxes, the date part of both pickers and a new-hire
        ' flag of 1 or 0; how each filter applies is decided inside GetDataTableSearch.
        objDataTable = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim, txtSearchMiddleName.Text.Trim, txtSearchLastName.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date, strNewHire)

        ' Unlike the full list, search results start with every row selected, so an export
        ' straight after a search writes all matches.
        objDataTable.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each drTemp As DataRow In objDataTable.Rows
            drTemp.Item("bolSelect") = True
        Next

        dtgHeader.DataSource = objDataTable
    End Sub


    ''' <summary>
    ''' Resets the text filters and the date range to their Load defaults and reloads the full,
    ''' unselected list; the new-hire checkbox keeps its state.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtSearchBadgeNo.Text = String.Empty
        txtSearchEmployeeNo.Text = String.Empty
        txtSearchFirstName.Text = String.Empty
        txtSearchLastName.Text = String.Empty
        txtSearchMiddleName.Text = String.Empty
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = CStr(Today.Date)

        p_RefreshDataGrid()
    End Sub


    ''' <summary>
    ''' Writes the selected grid rows to a file in strPathDataTech. It asks for a name, deletes any
    ''' existing file of that name, opens a StreamWriter and counts the selected rows, then writes
    ''' the header and one 45-field line per selected row. When no row is selected the file is still
    ''' created but stays empty, because the header is written only inside the count check.
    ''' </summary>
    Private Sub ExportToFamousSoftware()
        Dim strFilename As String = String.Empty
        Dim strHeader As String
        Dim strFullFilename As String
        objCompanyInformationData = objCompanyInformation.getData
        strFilename = String.Empty
        Dim strFullString As String = String.Empty

        strFilename = "importToDatatech.csv"
        Dim strDefaultValue As String = "importToDatatech.csv"
        Dim IncT As Object = ""

        ' The dialog opens with the default name filled in; whatever text comes back is used as
        ' the file name as entered, with no extension added.
        IncT = InputBox("Enter file name", "GARVOVAN Field Registration", strDefaultValue)
        If IncT Is "" Then
            IncT = strDefaultValue
        End If

        strFilename = IncT.ToString
        ' With an empty folder, Path.Combine returns the file name alone, which then resolves
        ' against the process's current directory.
        strFullFilename = Path.Combine(strPathDataTech, strFilename)
        ' Kill removes the old file; File.Delete on a path that no longer exists does not throw,
        ' so the second call has no further effect.
        If System.IO.File.Exists(strFullFilename) Then
            Kill(strFullFilename)
            File.Delete(strFullFilename)
        End If


        Dim swFile As System.IO.StreamWriter
        ' Opened outside the Try, so a missing folder or a locked file raises to btnExport_Click
        ' instead of the Catch below.
        swFile = New StreamWriter(strFullFilename)
        Try
            Dim dtDataTable As DataTable
            Dim dvDataView As DataView
            Dim intCounter As Integer = 0
            Dim intIndex As Integer = 0

            ' Reads whichever table is bound now, so the export reflects the last search or
            ' refresh plus any ticks made since.
            dtDataTable = dtgHeader.DataSource

            intCounter = 0
            dvDataView = New DataView(dtDataTable)
            ' The filtered view is only used to count selected rows for the progress bar and the
            ' empty check; the write loop walks the full table and tests bolSelect itself.
            dvDataView.RowFilter = "bolSelect='True'"
            intCounter = dvDataView.Count()

            If intCounter > 0 Then

                ProgressBar1.Maximum = intCounter
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                intIndex = 0

                ' Example: captions A, B and C join to A,B,C. intIndex marks the first item so no
                ' leading comma is written, and it is reset and reused later for the field join.
                strHeader = String.Empty
                'Add Header label to String
                For Each strCaption As String In strHeaderCaption
                    If intIndex = 0 Then
                        strHeader = strHeader & strCaption
                    Else
                        strHeader = strHeader & "," & strCaption
                    End If
                    intIndex = intIndex + 1
                Next
                'write csv header
                swFile.WriteLine(strHeader)

                ' Rows are visited in table order, which becomes the order of lines in the file.
                For Each drEmployee As DataRow In dtDataTable.Rows
                    If drEmployee.Item("bolSelect") = True Then
                        ' The array has 45 slots, indices 0 to 44, one for each of the 45 header
                        ' captions.
                        Dim arrString(44) As String

                        ProgressBar1.Increment(1)

                        Dim objEmployeeData As New EmployeesData
                        ' The grid row's ID keys all three lookups, so the employee, I-9 and W-4
                        ' values on one line come from records sharing that ID.
                        objEmployeeData = objEmployee.getDatByID(drEmployee.Item("ID").ToString.Trim)

                        Dim objFormI9Data As New FormI9Data
                        objFormI9Data = objFormI9.getDatByID(drEmployee.Item("ID").ToString.Trim)

                        Dim objFormW4Data As New FormW4Data
                        objFormW4Data = objFormW4.getDatByID(drEmployee.Item("ID").ToString.Trim)


                        Dim strAccountNumber As String = String.Empty
                        ' Account number is six characters: longer values are cut to their first
                        ' six and shorter ones padded with spaces, so 42 becomes 42 followed by
                        ' four spaces. The length test uses the trimmed value, while the cut takes
                        ' Substring of the untrimmed one.
                        If objEmployeeData.EmployeeNo.Trim.Length > 6 Then
                            strAccountNumber = objEmployeeData.EmployeeNo.Substring(0, 6)
                        Else
                            strAccountNumber = objEmployeeData.EmployeeNo.Trim.PadRight(6)
                        End If
                        arrString(0) = strAccountNumber

                        Dim strSSNum As String = String.Empty
                        ' Only hyphens are removed, so 123-45-6789 becomes 123456789; the length
                        ' is not forced here, unlike in the CSV variant.
                        Dim strSocialSecurityNo As String = objEmployeeData.SocialSecurityNo.Trim.Replace("-", "")
                        arrString(1) = strSocialSecurityNo


                        Dim strFirstName As String = String.Empty
                        ' First name is fixed at 30 characters, trimmed and then cut or padded
                        ' with trailing spaces; middle and last names below are only trimmed.
                        If objEmployeeData.FirstName.Trim.Length > 30 Then
                            strFirstName = objEmployeeData.FirstName.Trim.Substring(0, 30)
                        Else
                            strFirstName = objEmployeeData.FirstName.Trim.PadRight(30)
                        End If
                        arrString(2) = strFirstName

                        Dim strMiddleName As String = String.Empty
                        strMiddleName = objEmployeeData.MiddleName.Trim
                        arrString(3) = strMiddleName

                        Dim strLastName As String = String.Empty
                        strLastName = objEmployeeData.LastName.Trim
                        arrString(4) = strLastName

                        Dim strAdress As String = String.Empty
                        Dim strAptNo As String = String.Empty

                        ' An apartment is appended only when the I-9 apartment field is neither
                        ' blank nor N/A, giving for example 12 Main St Apt 4B.
                        If objFormI9Data.S1AptNo.Trim <> String.Empty _
                            And objFormI9Data.S1AptNo.Trim <> "N/A" Then
                            strAptNo = " Apt " & objFormI9Data.S1AptNo.Trim
                        End If

                        ' The Trim on the next line drops the leading space of the Apt suffix when
                        ' the street address itself is empty, so the result starts with Apt.
                        strAdress = objEmployeeData.Address.Trim + strAptNo
                        arrString(5) = strAdress.Trim

                        Dim strCity As String = String.Empty
                        strCity = objEmployeeData.City.Trim
                        arrString(6) = strCity

                        Dim strStateFull As String = String.Empty
                        Dim strState As String = String.Empty
                        ' The literal [State] marks an unset state and is written as an empty
                        ' field; any other value is written in full, as stored.
                        If objEmployeeData.State.Trim = "[State]" Then
                            strStateFull = String.Empty
                        Else
                            strStateFull = objEmployeeData.State.Trim
                        End If

                        strState = String.Empty
                        strState = strStateFull.Trim
                        arrString(7) = strState

                        Dim strZipcode As String = String.Empty
                        strZipcode = objEmployeeData.PostalCode.Trim
                        arrString(8) = strZipcode

                        ' Strips parentheses, spaces and hyphens, so (555) 123-4567 becomes
                        ' 5551234567; other characters such as dots stay.
                        Dim strPhoneNo As String = objEmployeeData.PhoneNo.Replace("(", "").Replace(")", "").Replace(" ", "").Replace("-", "")
                        Dim strAreaCode As String = String.Empty
                        Dim strTelephone As String = String.Empty
                        ' The first three characters become the area code; with fewer than three,
                        ' the area code is three spaces.
                        If strPhoneNo.Length > 2 Then
                            strAreaCode = strPhoneNo.Substring(0, 3)
                        Else
                            strAreaCode = String.Empty.PadRight(3)
                        End If

                        ' Everything after the third character becomes the telephone, padded with
                        ' spaces to 17, so 5551234567 gives 1234567 plus ten spaces. Longer values
                        ' are kept whole, and with three or fewer characters the telephone is 17
                        ' spaces.
                        If strPhoneNo.Length > 3 Then
                            strTelephone = strPhoneNo.Substring(3, strPhoneNo.Length - 3)
                            strTelephone = strTelephone.Trim.PadRight(17)
                        Else
                            strTelephone = strTelephone.Trim.PadRight(17)
                        End If
                        arrString(9) = strAreaCode
                        arrString(10) = strTelephone

                        Dim strGender As String = String.Empty
                        ' Keeps only the first character, or a single space when gender is empty.
                        If objEmployeeData.Gender.Trim.Length > 1 Then
                            strGender = objEmployeeData.Gender.Trim.Substring(0, 1)
                        Else
                            strGender = objEmployeeData.Gender.Trim.PadRight(1)
                        End If
                        ' Case-sensitive: M and F expand to MALE and FEMALE, while anything else,
                        ' such as a lowercase m or a space, is written as that single character.
                        Select Case strGender
                            Case "M"
                                strGender = "MALE"
                            Case "F"
                                strGender = "FEMALE"
                        End Select
                        arrString(11) = strGender

                        ' Left-pads the crew with zeros to 2 characters, so "5" becomes "05". The
                        ' blank tests below are applied before padding.
                        Dim strHomeCrew As String = objEmployeeData.strCrew
                        ' Only the trimmed value is tested, but the untrimmed value is padded. A
                        ' stored crew of a space followed by 5 is already two characters long, so
                        ' it is written unchanged.
                        If strHomeCrew.Trim = "" Or strHomeCrew.Trim = "0" Then
                            strHomeCrew = String.Empty
                        Else
                            strHomeCrew = strHomeCrew.PadLeft(2, "0")
                        End If
                        arrString(12) = strHomeCrew

                        Dim strStateTax As String = String.Empty
                        ' Two-letter withholding state. Longer values are cut to their first two
                        ' letters and upper-cased, so California gives CA, while [State] gives two
                        ' spaces. Shorter values are padded to two and upper-cased, so ca gives CA
                        ' and an empty state gives two spaces.
                        If objEmployeeData.State.Trim.Length > 2 Then
                            If objEmployeeData.State.Trim = "[State]" Then
                                strStateTax = String.Empty.PadRight(2)
                            Else
                                strStateTax = objEmployeeData.State.Trim.Substring(0, 2).ToUpper
                            End If
                        Else
                            strStateTax = objEmployeeData.State.Trim.PadRight(2).ToUpper
                        End If
                        arrString(13) = strStateTax

                        ' The agricultural-worker flag is Y for every exported employee.
                        Dim strAgWorker As String = "Y"
                        arrString(14) = strAgWorker
                        Dim strH2A As String = String.Empty
                        ' Only the exact text 1 after trimming maps to Y; every other value,
                        ' including empty, gives N.
                        If objEmployeeData.H2A.Trim = "1" Then
                            strH2A = "Y"
                        Else
                            strH2A = "N"
                        End If
                        arrString(15) = strH2A

                        Dim strFederalTaxMaritalStatus As String = String.Empty
                        ' Maps W-4 status codes 1, 2 and 3 to 2, 3 and 4; any other value,
                        ' including empty, falls to 1, so this field is never blank.
                        If objFormW4Data.MaritalStatus = "1" Then
                            strFederalTaxMaritalStatus = "2"
                        ElseIf objFormW4Data.MaritalStatus = "2" Then
                            strFederalTaxMaritalStatus = "3"
                        ElseIf objFormW4Data.MaritalStatus = "3" Then
                            strFederalTaxMaritalStatus = "4"
                        Else
                            strFederalTaxMaritalStatus = "1"
                        End If
                        arrString(16) = strFederalTaxMaritalStatus

                        Dim strAlienExpirationDate As String = String.Empty
                        ' Type A takes the first list A expiration that differs from the sentinel
                        ' date, checking slot 1 before slot 2. Type BC takes list B before list C,
                        ' and any other type leaves the field empty. The sentinel literal has
                        ' equal day and month, so it parses the same under month-first and
                        ' day-first cultures.
                        If objFormI9Data.strDocumentType = "A" Then
                            If objFormI9Data.S2ListADocExpirationDate1 <> Convert.ToDateTime("01/01/1900") Then
                                strAlienExpirationDate = Format(objFormI9Data.S2ListADocExpirationDate1, "MM/dd/yyyy")
                            ElseIf objFormI9Data.S2ListADocExpirationDate2 <> Convert.ToDateTime("01/01/1900") Then
                                strAlienExpirationDate = Format(objFormI9Data.S2ListADocExpirationDate2, "MM/dd/yyyy")
                            Else
                                strAlienExpirationDate = String.Empty
                            End If
                        ElseIf objFormI9Data.strDocumentType = "BC" Then
                            If objFormI9Data.S2ListBDocExpirationDate <> Convert.ToDateTime("01/01/1900") Then
                                strAlienExpirationDate = Format(objFormI9Data.S2ListBDocExpirationDate, "MM/dd/yyyy")
                            ElseIf objFormI9Data.S2ListCDocExpirationDate <> Convert.ToDateTime("01/01/1900") Then
                                strAlienExpirationDate = Format(objFormI9Data.S2ListCDocExpirationDate, "MM/dd/yyyy")
                            Else
                                strAlienExpirationDate = String.Empty
                            End If

                        Else
                            strAlienExpirationDate = String.Empty
                        End If
                        If strAlienExpirationDate.Trim <> String.Empty Then
                            Dim strDOH1() As String = strAlienExpirationDate.Split("/")
                            ' Rebuilds the date with slashes between month, day and year, so the
                            ' field reads as MM/dd/yyyy.
                            strAlienExpirationDate = strDOH1(0).PadLeft(2, "0") & "/" & strDOH1(1).PadLeft(2, "0") & "/" & strDOH1(2).PadLeft(4, "0")
                        End If
                        arrString(17) = strAlienExpirationDate

                        Dim strAlienRegNum As String = String.Empty
                        strAlienRegNum = objFormI9Data.S1AlienNo.Trim
                        arrString(18) = strAlienRegNum

                        ' Federal allowances are the default ToString text of the W-4 total, and
                        ' the same text is written again as the state exemptions in slot 22.
                        Dim strFedDep As String = objFormW4Data.TotalNumberAllowance.ToString
                        arrString(19) = strFedDep

                        ' Slot 20 repeats the two-letter withholding state from slot 13.
                        Dim strStateDep As String = strStateTax
                        arrString(20) = strStateDep

                        ' Text form of the W-4 status: 1 gives SINGLE, 2 and 3 give MARRIED, and
                        ' any other value leaves it empty, unlike the numeric code in slot 16,
                        ' which defaults to 1. The same text is written again in slot 24.
                        Dim strSingle1 As String = String.Empty
                        If objFormW4Data.MaritalStatus = "1" Then 'single
                            strSingle1 = "SINGLE"
                        ElseIf objFormW4Data.MaritalStatus = "2" Then 'Married
                            strSingle1 = "MARRIED"
                        ElseIf objFormW4Data.MaritalStatus = "3" Then 'Married
                            strSingle1 = "MARRIED"
                        End If
                        arrString(21) = strSingle1

                        Dim strStateExemptions As String = strFedDep
                        arrString(22) = strStateExemptions

                        ' Slot 23 holds the constant US for every row.
                        Dim strStateOfficeCode As String = "US"
                        arrString(23) = strStateOfficeCode

                        arrString(24) = strSingle1

                        Dim strDependentCreditAmount As String = String.Empty
                        ' Both branches yield AdditionalAmount.ToString, so the length test does
                        ' not change the value written.
                        If objFormW4Data.AdditionalAmount.ToString.Trim.Length > 4 Then
                            strDependentCreditAmount = objFormW4Data.AdditionalAmount.ToString
                        Else
                            strDependentCreditAmount = objFormW4Data.AdditionalAmount.ToString
                        End If
                        arrString(25) = strDependentCreditAmount

                        ' Badge number is written untrimmed, exactly as stored.
                        arrString(26) = objEmployeeData.BadgeNo

                        Dim IDocNo As String = String.Empty
                        ' The first list A number is trimmed, while the numbers appended after it
                        ' are added as stored, without trimming.
                        IDocNo = objFormI9Data.S2ListADocNo1.Trim
                        ' Each non-empty document number is added in turn, separated by ", ". A
                        ' field holding a comma is written in quotes.
                        If objFormI9Data.S2ListADocNo2.Trim <> String.Empty Then
                            If IDocNo <> String.Empty Then
                                IDocNo = IDocNo & ", " & objFormI9Data.S2ListADocNo2
                            Else
                                IDocNo = objFormI9Data.S2ListADocNo2
                            End If
                        End If

                        If objFormI9Data.S2ListADocNo3.Trim <> String.Empty Then
                            If IDocNo <> String.Empty Then
                                IDocNo = IDocNo & ", " & objFormI9Data.S2ListADocNo3
                            Else
                                IDocNo = objFormI9Data.S2ListADocNo3
                            End If
                        End If

                        If objFormI9Data.S2ListBDocNo.Trim <> String.Empty Then
                            If IDocNo <> String.Empty Then
                                IDocNo = IDocNo & ", " & objFormI9Data.S2ListBDocNo
                            Else
                                IDocNo = objFormI9Data.S2ListBDocNo
                            End If
                        End If


                        If objFormI9Data.S2ListCDocNo.Trim <> String.Empty Then
                            If IDocNo <> String.Empty Then
                                IDocNo = IDocNo & ", " & objFormI9Data.S2ListCDocNo
                            Else
                                IDocNo = objFormI9Data.S2ListCDocNo
                            End If
                        End If

                        ' Example: numbers A1 and B2 join to A1, B2, which contains a comma and is
                        ' therefore written as a quoted field, with any quote inside doubled
                        ' first. This quoting applies to this field alone; values in other slots
                        ' are joined as they are.
                        If IDocNo.Contains(",") Then
                            IDocNo = """" & IDocNo.Replace("""", """""") & """"
                        End If

                        Dim strPayRate As String = ""
                        arrString(27) = IDocNo

                        Dim strEMPDOH As String = String.Empty
                        strEMPDOH = CDate(objEmployeeData.DateHire).ToString("MM/dd/yyyy")
                        Dim strDOH() As String = strEMPDOH.Split("/")
                        ' Same rebuild as the expiration date, so the hire date is written as
                        ' MM/dd/yyyy. CDate throws if DateHire does not
                        ' convert. That exception ends the loop at this row, and rows written so
                        ' far stay in the file.
                        strEMPDOH = strDOH(0).PadLeft(2, "0") & "/" & strDOH(1).PadLeft(2, "0") & "/" & strDOH(2).PadLeft(4, "0")
                        arrString(28) = strEMPDOH

                        ' Slots 29 and 30 are always empty strings.
                        Dim strPayType As String = ""
                        arrString(29) = strPayType

                        Dim strPayPlanID As String = ""
                        arrString(30) = strPayPlanID

                        ' Same SINGLE/MARRIED mapping as slot 21, written here a third time into
                        ' slot 31.
                        Dim strMaritalStatus As String = String.Empty
                        If objFormW4Data.MaritalStatus = "1" Then 'single
                            strMaritalStatus = "SINGLE"
                        ElseIf objFormW4Data.MaritalStatus = "2" Then 'Married
                            strMaritalStatus = "MARRIED"
                        ElseIf objFormW4Data.MaritalStatus = "3" Then 'Married
                            strMaritalStatus = "MARRIED"
                        End If
                        arrString(31) = strMaritalStatus

                        Dim strDOB As String = String.Empty
                        strDOB = Format(objEmployeeData.dtmBOD, "MM/dd/yyyy")
                        Dim strDOBM() As String = strDOB.Split("/")
                        ' Date of birth uses the same MM/dd/yyyy layout as the hire date.
                        strDOB = strDOBM(0).PadLeft(2, "0") & "/" & strDOBM(1).PadLeft(2, "0") & "/" & strDOBM(2).PadLeft(4, "0")
                        arrString(32) = strDOB

                        ' Slots 33 to 44 are empty strings for every row, yet each still adds its
                        ' comma to the output line.
                        Dim strLicenseNo As String = ""
                        arrString(33) = strLicenseNo
                        Dim strLicenseExpDate As String = ""
                        arrString(34) = strLicenseExpDate
                        Dim strStubLanguage As String = ""
                        arrString(35) = strStubLanguage
                        Dim strPassportNo As String = ""
                        arrString(36) = strPassportNo
                        Dim strPassportExpDate As String = ""
                        arrString(37) = strPassportExpDate
                        Dim strVisaNo As String = ""
                        arrString(38) = strVisaNo
                        Dim strVisaExpDate As String = ""
                        arrString(39) = strVisaExpDate
                        Dim strPayCycle As String = ""
                        arrString(40) = strPayCycle
                        Dim strSickPlanID As String = ""
                        arrString(41) = strSickPlanID
                        Dim strDepartment As String = ""
                        arrString(42) = strDepartment
                        Dim strPosition As String = ""
                        arrString(43) = strPosition
                        Dim strEmployeeType As String = ""
                        arrString(44) = strEmployeeType


                        ' Joins all 45 slots with commas in index order after resetting intIndex;
                        ' empty slots still add their separator, so every data line holds 44
                        ' commas plus any inside the quoted document field.
                        strFullString = String.Empty
                        intIndex = 0
                        'Add Custom Field
                        For Each strItem As String In arrString
                            If intIndex = 0 Then
                                strFullString = strFullString & strItem
                            Else
                                strFullString = strFullString & "," & strItem
                            End If
                            intIndex = intIndex + 1
                        Next

                        ' One line per selected employee, ended with the writer's default line
                        ' terminator.
                        swFile.WriteLine(strFullString)

                    End If
                Next
                ' Reached only when at least one row was selected. An exception in the loop skips
                ' both the hide and the finish message, so the bar stays visible.
                ProgressBar1.Visible = False
                Notification.ShowMessage("Export to Datatech Finish!")
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try

        ' Close flushes buffered lines to disk; because it follows the Catch, it also runs after a
        ' row has failed.
        swFile.Close()
    End Sub

    ''' <summary>
    ''' Same flow as ExportToFamousSoftware with different field rules. The SSN is fixed at nine
    ''' characters, gender stays a single letter and marital status is S or M. Dates keep their
    ''' formatted text and crew gets no zero padding. Document numbers are not quoted, and the
    ''' folder is joined with a forward slash instead of Path.Combine.
    ''' </summary>
    Private Sub ExportToFamousSoftwareCSV()
        Dim strFilename As String = String.Empty
        Dim strHeader As String
        Dim strFullFilename As String
        objCompanyInformationData = objCompanyInformation.getData
        strFilename = String.Empty
        Dim strFullString As String = String.Empty

        strFilename = "importToDatatech.csv"
        Dim strDefaultValue As String = "importToDatatech.csv"
        Dim IncT As Object = ""

        IncT = InputBox("Enter file name", "GARVOVAN Field Registration", strDefaultValue)
        If IncT Is "" Then
            IncT = strDefaultValue
        End If

        strFilename = IncT.ToString
        ' When the folder already ends in a backslash, this path contains a backslash followed by
        ' a forward slash before the file name.
        strFullFilename = strPathDataTech & "/" & strFilename

        If System.IO.File.Exists(strFullFilename) Then
            Kill(strFullFilename)
            File.Delete(strFullFilename)
        End If


        Dim swFile As System.IO.StreamWriter
        swFile = New StreamWriter(strFullFilename)

        Try
            Dim dtDataTable As DataTable
            Dim dvDataView As DataView
            Dim intCounter As Integer = 0
            Dim intIndex As Integer = 0

            dtDataTable = dtgHeader.DataSource

            intCounter = 0
            dvDataView = New DataView(dtDataTable)
            dvDataView.RowFilter = "bolSelect='True'"
            intCounter = dvDataView.Count()

            If intCounter > 0 Then

                ProgressBar1.Maximum = intCounter
                ProgressBar1.Visible = True
                intIndex = 0

                strHeader = String.Empty
                'Add Header label to String
                For Each strCaption As String In strHeaderCaption
                    If intIndex = 0 Then
                        strHeader = strHeader & strCaption
                    Else
                        strHeader = strHeader & "," & strCaption
                    End If
                    intIndex = intIndex + 1
                Next
                'write csv header
                swFile.WriteLine(strHeader)

                For Each drEmployee As DataRow In dtDataTable.Rows
                    If drEmployee.Item("bolSelect") = True Then
                        ' This array has 47 slots, indices 0 to 46, but only 0 to 44 are assigned.
                        ' The last two stay Nothing and join as empty text, so each data line ends
                        ' with two more fields than the 45 header captions.
                        Dim arrString(46) As String

                        ProgressBar1.Increment(1)

                        Dim objEmployeeData As New EmployeesData
                        objEmployeeData = objEmployee.getDatByID(drEmployee.Item("ID").ToString.Trim)

                        Dim objFormI9Data As New FormI9Data
                        objFormI9Data = objFormI9.getDatByID(drEmployee.Item("ID").ToString.Trim)

                        Dim objFormW4Data As New FormW4Data
                        objFormW4Data = objFormW4.getDatByID(drEmployee.Item("ID").ToString.Trim)


                        Dim strAccountNumber As String = String.Empty
                        If objEmployeeData.EmployeeNo.Trim.Length > 6 Then
                            strAccountNumber = objEmployeeData.EmployeeNo.Substring(0, 6)
                        Else
                            strAccountNumber = objEmployeeData.EmployeeNo.Trim.PadRight(6)
                        End If
                        arrString(0) = strAccountNumber

                        Dim strSSNum As String = String.Empty
                        Dim strSocialSecurityNo As String = objEmployeeData.SocialSecurityNo.Trim.Replace("-", "")
                        ' Hyphen-free SSN forced to nine characters: longer values are cut and
                        ' shorter ones padded with spaces, so 12345678 gains one trailing space.
                        If strSocialSecurityNo.Trim.Length > 9 Then
                            strSSNum = strSocialSecurityNo.Trim.Substring(0, 9)
                        Else
                            strSSNum = strSocialSecurityNo.Trim.PadRight(9)
                        End If
                        arrString(1) = strSSNum

                        Dim strFirstName As String = String.Empty
                        If objEmployeeData.FirstName.Trim.Length > 30 Then
                            strFirstName = objEmployeeData.FirstName.Trim.Substring(0, 30)
                        Else
                            strFirstName = objEmployeeData.FirstName.Trim.PadRight(30)
                        End If
                        arrString(2) = strFirstName

                        Dim strMiddleName As String = String.Empty
                        strMiddleName = objEmployeeData.MiddleName.Trim
                        arrString(3) = strMiddleName

                        Dim strLastName As String = String.Empty
                        strLastName = objEmployeeData.LastName.Trim
                        arrString(4) = strLastName

                        Dim strAdress As String = String.Empty
                        Dim strAptNo As String = String.Empty

                        If objFormI9Data.S1AptNo.Trim <> String.Empty _
                            And objFormI9Data.S1AptNo.Trim <> "N/A" Then
                            strAptNo = " Apt " & objFormI9Data.S1AptNo.Trim
                        End If

                        strAdress = objEmployeeData.Address.Trim + strAptNo
                        arrString(5) = strAdress

                        Dim strCity As String = String.Empty
                        strCity = objEmployeeData.City.Trim
                        arrString(6) = strCity

                        Dim strStateFull As String = String.Empty
                        Dim strState As String = String.Empty
                        If objEmployeeData.State.Trim = "[State]" Then
                            strStateFull = String.Empty
                        Else
                            strStateFull = objEmployeeData.State.Trim
                        End If

                        strState = String.Empty
                        strState = strStateFull.Trim
                        arrString(7) = strState

                        Dim strZipcode As String = String.Empty
                        strZipcode = objEmployeeData.PostalCode.Trim
                        arrString(8) = strZipcode

                        Dim strPhoneNo As String = objEmployeeData.PhoneNo.Replace("(", "").Replace(")", "").Replace(" ", "").Replace("-", "")
                        Dim strAreaCode As String = String.Empty
                        Dim strTelephone As String = String.Empty
                        If strPhoneNo.Length > 2 Then
                            strAreaCode = strPhoneNo.Substring(0, 3)
                        Else
                            strAreaCode = String.Empty.PadRight(3)
                        End If

                        If strPhoneNo.Length > 3 Then
                            strTelephone = strPhoneNo.Substring(3, strPhoneNo.Length - 3)
                            strTelephone = strTelephone.Trim.PadRight(17)
                        Else
                            strTelephone = strTelephone.Trim.PadRight(17)
                        End If
                        arrString(9) = strAreaCode
                        arrString(10) = strTelephone

                        Dim strGender As String = String.Empty
                        If objEmployeeData.Gender.Trim.Length > 1 Then
                            strGender = objEmployeeData.Gender.Trim.Substring(0, 1)
                        Else
                            strGender = objEmployeeData.Gender.Trim.PadRight(1)
                        End If
                        ' Written as the first character only, without the MALE/FEMALE expansion
                        ' of the other export.
                        arrString(11) = strGender

                        Dim strHomeCrew As String = objEmployeeData.strCrew
                        ' Empty and 0 are cleared, and any other crew is written as stored, with
                        ' no zero padding. The empty test here uses the untrimmed value, so a crew
                        ' of only spaces is written unchanged.
                        If strHomeCrew = "" Or strHomeCrew.Trim = "0" Then
                            strHomeCrew = String.Empty
                        End If
                        arrString(12) = strHomeCrew

                        Dim strStateTax As String = String.Empty
                        If objEmployeeData.State.Trim.Length > 2 Then
                            If objEmployeeData.State.Trim = "[State]" Then
                                strStateTax = String.Empty.PadRight(2)
                            Else
                                strStateTax = objEmployeeData.State.Trim.Substring(0, 2).ToUpper
                            End If
                        Else
                            strStateTax = objEmployeeData.State.Trim.PadRight(2).ToUpper
                        End If
                        arrString(13) = strStateTax

                        Dim strAgWorker As String = "Y"
                        arrString(14) = strAgWorker
                        Dim strH2A As String = String.Empty
                        If objEmployeeData.H2A.Trim = "1" Then
                            strH2A = "Y"
                        Else
                            strH2A = "N"
                        End If
                        arrString(15) = strH2A

                        Dim strFederalTaxMaritalStatus As String = String.Empty
                        If objFormW4Data.MaritalStatus = "1" Then
                            strFederalTaxMaritalStatus = "2"
                        ElseIf objFormW4Data.MaritalStatus = "2" Then
                            strFederalTaxMaritalStatus = "3"
                        ElseIf objFormW4Data.MaritalStatus = "3" Then
                            strFederalTaxMaritalStatus = "4"
                        Else
                            strFederalTaxMaritalStatus = "1"
                        End If
                        arrString(16) = strFederalTaxMaritalStatus

                        Dim strAlienExpirationDate As String = String.Empty
                        If objFormI9Data.strDocumentType = "A" Then
                            If objFormI9Data.S2ListADocExpirationDate1 <> Convert.ToDateTime("01/01/1900") Then
                                strAlienExpirationDate = Format(objFormI9Data.S2ListADocExpirationDate1, "MM/dd/yyyy")
                            ElseIf objFormI9Data.S2ListADocExpirationDate2 <> Convert.ToDateTime("01/01/1900") Then
                                strAlienExpirationDate = Format(objFormI9Data.S2ListADocExpirationDate2, "MM/dd/yyyy")
                            Else
                                strAlienExpirationDate = String.Empty
                            End If
                        ElseIf objFormI9Data.strDocumentType = "BC" Then
                            If objFormI9Data.S2ListBDocExpirationDate <> Convert.ToDateTime("01/01/1900") Then
                                strAlienExpirationDate = Format(objFormI9Data.S2ListBDocExpirationDate, "MM/dd/yyyy")
                            ElseIf objFormI9Data.S2ListCDocExpirationDate <> Convert.ToDateTime("01/01/1900") Then
                                strAlienExpirationDate = Format(objFormI9Data.S2ListCDocExpirationDate, "MM/dd/yyyy")
                            Else
                                strAlienExpirationDate = String.Empty
                            End If
                        Else
                            strAlienExpirationDate = String.Empty
                        End If
                        arrString(17) = strAlienExpirationDate

                        Dim strAlienRegNum As String = String.Empty
                        strAlienRegNum = objFormI9Data.S1AlienNo.Trim
                        arrString(18) = strAlienRegNum

                        Dim strFedDep As String = objFormW4Data.TotalNumberAllowance.ToString
                        arrString(19) = strFedDep

                        Dim strStateDep As String = strStateTax
                        arrString(20) = strStateDep

                        ' Letter form of the W-4 status: 1 gives S, 2 and 3 give M, and other
                        ' values leave it empty; the same value goes to slot 24, and slot 31
                        ' repeats the mapping.
                        Dim strSingle1 As String = String.Empty
                        If objFormW4Data.MaritalStatus = "1" Then 'single
                            strSingle1 = "S"
                        ElseIf objFormW4Data.MaritalStatus = "2" Then 'Married
                            strSingle1 = "M"
                        ElseIf objFormW4Data.MaritalStatus = "3" Then 'Married
                            strSingle1 = "M"
                        End If
                        arrString(21) = strSingle1

                        Dim strStateExemptions As String = strFedDep
                        arrString(22) = strStateExemptions

                        Dim strStateOfficeCode As String = "US"
                        arrString(23) = strStateOfficeCode

                        arrString(24) = strSingle1

                        Dim strDependentCreditAmount As String = String.Empty
                        If objFormW4Data.AdditionalAmount.ToString.Trim.Length > 4 Then
                            strDependentCreditAmount = objFormW4Data.AdditionalAmount.ToString
                        Else
                            strDependentCreditAmount = objFormW4Data.AdditionalAmount.ToString
                        End If
                        arrString(25) = strDependentCreditAmount

                        arrString(26) = objEmployeeData.BadgeNo

                        Dim IDocNo As String = String.Empty
                        IDocNo = objFormI9Data.S2ListADocNo1.Trim
                        ' A later number is appended only when IDocNo already holds text, so when
                        ' list A slot 1 is blank, every other document number is dropped and the
                        ' field stays empty. The joined text is not quoted, so each comma inside
                        ' it reads as a column separator in the written line.
                        If objFormI9Data.S2ListADocNo2.Trim <> String.Empty Then
                            If IDocNo <> String.Empty Then
                                IDocNo = IDocNo & ", " & objFormI9Data.S2ListADocNo2
                            End If
                        End If

                        If objFormI9Data.S2ListADocNo3.Trim <> String.Empty Then
                            If IDocNo <> String.Empty Then
                                IDocNo = IDocNo & ", " & objFormI9Data.S2ListADocNo3
                            End If
                        End If

                        If objFormI9Data.S2ListBDocNo.Trim <> String.Empty Then
                            If IDocNo <> String.Empty Then
                                IDocNo = IDocNo & ", " & objFormI9Data.S2ListBDocNo
                            End If
                        End If


                        If objFormI9Data.S2ListCDocNo.Trim <> String.Empty Then
                            If IDocNo <> String.Empty Then
                                IDocNo = IDocNo & ", " & objFormI9Data.S2ListCDocNo
                            End If
                        End If

                        Dim strPayRate As String = ""
                        arrString(27) = IDocNo

                        Dim strEMPDOH As String = String.Empty
                        ' The hire date is written as formatted, without the split-and-pad step of
                        ' the other export.
                        strEMPDOH = CDate(objEmployeeData.DateHire).ToString("MM/dd/yyyy")
                        arrString(28) = strEMPDOH

                        Dim strPayType As String = ""
                        arrString(29) = strPayType

                        Dim strPayPlanID As String = ""
                        arrString(30) = strPayPlanID

                        Dim strMaritalStatus As String = String.Empty
                        If objFormW4Data.MaritalStatus = "1" Then 'single
                            strMaritalStatus = "S"
                        ElseIf objFormW4Data.MaritalStatus = "2" Then 'Married
                            strMaritalStatus = "M"
                        ElseIf objFormW4Data.MaritalStatus = "3" Then 'Married
                            strMaritalStatus = "M"
                        End If
                        arrString(31) = strMaritalStatus

                        Dim strDOB As String = String.Empty
                        ' Date of birth is likewise written straight from Format, with no split or
                        ' padding.
                        strDOB = Format(objEmployeeData.dtmBOD, "MM/dd/yyyy")
                        arrString(32) = strDOB

                        Dim strLicenseNo As String = ""
                        arrString(33) = strLicenseNo
                        Dim strLicenseExpDate As String = ""
                        arrString(34) = strLicenseExpDate
                        Dim strStubLanguage As String = ""
                        arrString(35) = strStubLanguage
                        Dim strPassportNo As String = ""
                        arrString(36) = strPassportNo
                        Dim strPassportExpDate As String = ""
                        arrString(37) = strPassportExpDate
                        Dim strVisaNo As String = ""
                        arrString(38) = strVisaNo
                        Dim strVisaExpDate As String = ""
                        arrString(39) = strVisaExpDate
                        Dim strPayCycle As String = ""
                        arrString(40) = strPayCycle
                        Dim strSickPlanID As String = ""
                        arrString(41) = strSickPlanID
                        Dim strDepartment As String = ""
                        arrString(42) = strDepartment
                        Dim strPosition As String = ""
                        arrString(43) = strPosition
                        Dim strEmployeeType As String = ""
                        arrString(44) = strEmployeeType


                        ' Joins all 47 slots, so the two unassigned ones add empty trailing
                        ' fields.
                        strFullString = String.Empty
                        intIndex = 0
                        'Add Custom Field
                        For Each strItem As String In arrString
                            If intIndex = 0 Then
                                strFullString = strFullString & strItem
                            Else
                                strFullString = strFullString & "," & strItem
                            End If
                            intIndex = intIndex + 1
                        Next

                        swFile.WriteLine(strFullString)

                    End If
                Next
                ProgressBar1.Visible = False
                Notification.ShowMessage("Export to Datatech Finish!")
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try

        ' Closed after the Catch, so buffered lines are flushed even when a row fails.
        swFile.Close()
    End Sub

    ''' <summary>
    ''' Derives a numeric string from a badge, a button value, a type string and a seed by feeding
    ''' character codes through cosine and sine and summing the results. Each of the three parts is
    ''' padded or cut to a fixed length first, so short inputs never make Mid read past the end. The
    ''' result is CInt of 2000 times the sum, taken Mod 10000, so it can be negative and always lies
    ''' strictly between -10000 and 10000.
    ''' </summary>
    Private Function Equation(ByVal Badge As String, ByVal Button As String, ByVal strType As String, ByVal Seed As Long) As String
        Dim i As Integer
        Dim tmpDelay As Long
        Dim Number As Double

        Number = 0
        ' Left-pads to six characters and keeps the last six, so 123 becomes 000123 and a longer
        ' badge keeps only its last six characters.
        Badge = "000000" & Badge
        Badge = Microsoft.VisualBasic.Right(Badge, 6)
        ' Two passes, i = 1 and 4, each summing the character codes of three consecutive
        ' characters. Seed Mod 1 is always 0, so the seed enters only through Seed Mod 4 on the
        ' second pass.
        For i = 1 To 6 Step 3

            ' Math.Cos reads the sum as radians, and the factor 2 makes each pass add between -2
            ' and 2.
            Number = Number + 2 * Math.Cos((Asc(Mid(Badge, i, 1)) + Asc(Mid(Badge, i + 1, 1)) + Asc(Mid(Badge, i + 2, 1)) + (Seed Mod i)))
        Next i
        ' Same padding, to twelve characters; the loop below runs for i = 1, 4, 7 and 10, adding
        ' four sine terms between -1 and 1 each, with the seed entering as Seed Mod 4, 7 and 10
        ' after the first.
        Button = "000000000000" & Button
        Button = Microsoft.VisualBasic.Right(Button, 12)
        For i = 1 To 12 Step 3

            Number = Number + Math.Sin((Asc(Mid(Button, i, 1)) + Asc(Mid(Button, i + 1, 1)) + Asc(Mid(Button, i + 2, 1)) + (Seed Mod i)))
        Next i

        ' Appending 12 and keeping two characters guarantees a length of two: A becomes A1, and an
        ' empty type becomes 12.
        strType = strType & "12"
        strType = Microsoft.VisualBasic.Left(strType, 2)
        ' Two sine terms weighted by 3, using Seed Mod 1, which is 0, and Seed Mod 2.
        For i = 1 To 2 Step 1

            Number = Number + 3 * Math.Sin(Asc(Mid(strType, i, 1)) + (Seed Mod i))
        Next i
        ' CInt rounds to the nearest integer, with halves going to the even value, before Mod is
        ' applied, and VB's Mod keeps the sign of the dividend.
        tmpDelay = CInt(2000 * Number) Mod 10000
        Return CStr(tmpDelay)
    End Function
End Class
