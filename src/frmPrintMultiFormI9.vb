' Lets the user choose employees in a grid and then either print a report for them or write one
' filled, flattened PDF per employee from the Fi9.PDF template. On load, the grid is bound to
' every employee plus a local bolSelect check column, the search dates are reset, and the preparer
' combo is built from the saved settings. Search, Clear, Select All and Deselect All all rebuild
' or edit that same bound DataTable, so its bolSelect column is the one record of which employees
' are chosen. Print stages the chosen IDs for the current user and opens the report form. Generate
' PDF calls FillFormI9 once per chosen row.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports GARVOVAN.ComponentLib
Imports BadgeEntry.TSPASystem.CommonFunction
Imports BadgeEntry.TSPASystem.StringNumber
Imports ConfigurationManager
Imports BadgeEntry.ConfigurationConstant
Imports GARVOVAN.DataAccessManager

Public Class frmPrintMultiFormI9


    ''' <summary>
    ''' Shared data-access object used for grid loading, the per-user report staging rows, and the
    ''' per-ID lookup in FillFormI9.
    ''' </summary>
    Dim objEmployee As New BadgeEntry.MsEmployees.Employees
    Dim objEmployeeData As New BadgeEntry.MsEmployees.EmployeesData
    ''' <summary>
    ''' Supplies both the multi-employee report table used by Print and the single form record used
    ''' by FillFormI9.
    ''' </summary>
    Dim objFormI9 As New BadgeEntry.MsFormI9.FormI9

    Private m_objSetting As New BadgeEntry.MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
    ''' <summary>
    ''' Filled by LoadPreparer from m_objSetting and holds up to five preparer name pairs.
    ''' </summary>
    Private m_objSettingData As BadgeEntry.MsSettingPreparerAndEmployer.SettingPreparerAndEmployerData

    ''' <summary>
    ''' The grid is bound before its column styles are applied. The date range defaults to
    ''' 01/01/1990 through today, the same defaults that btnClear restores.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        p_RefreshDataGrid()
        p_DGridCustomize()
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
        LoadPreparer()
    End Sub

    ''' <summary>
    ''' Builds the preparer combo's source table. The first row is always added, with an empty
    ''' strID, and rows "2" to "5" are added only when that slot's PreparerPrintNameN is non-empty.
    ''' For example, if only slots 1 and 3 are filled, the combo holds the values "" and "3". The
    ''' selected one is passed to GetReportMultiEmployee on print.
    ''' </summary>
    Private Sub LoadPreparer()
        Dim drow As DataRow

        m_objSettingData = m_objSetting.getData()

        Dim dtData As New DataTable
        dtData.Columns.Add(New DataColumn("strID", GetType(String)))
        dtData.Columns.Add(New DataColumn("strDescription", GetType(String)))

        ' Slot one is added without checking its names, so the combo always has at least one
        ' entry. Its value is the empty string rather than "1".
        drow = dtData.NewRow
        drow("strID") = ""
        drow("strDescription") = m_objSettingData.PreparerPrintNameFirst & " - " & m_objSettingData.PreparerPrintName
        dtData.Rows.Add(drow)

        If Not m_objSettingData.PreparerPrintName2 = String.Empty Then
            drow = dtData.NewRow
            drow("strID") = "2"
            drow("strDescription") = m_objSettingData.PreparerPrintNameFirst2 & " - " & m_objSettingData.PreparerPrintName2
            dtData.Rows.Add(drow)
        End If

        If Not m_objSettingData.PreparerPrintName3 = String.Empty Then
            drow = dtData.NewRow
            drow("strID") = "3"
            drow("strDescription") = m_objSettingData.PreparerPrintNameFirst3 & " - " & m_objSettingData.PreparerPrintName3
            dtData.Rows.Add(drow)
        End If

        If Not m_objSettingData.PreparerPrintName4 = String.Empty Then
            drow = dtData.NewRow
            drow("strID") = "4"
            drow("strDescription") = m_objSettingData.PreparerPrintNameFirst4 & " - " & m_objSettingData.PreparerPrintName4
            dtData.Rows.Add(drow)
        End If

        If Not m_objSettingData.PreparerPrintName5 = String.Empty Then
            drow = dtData.NewRow
            drow("strID") = "5"
            drow("strDescription") = m_objSettingData.PreparerPrintNameFirst5 & " - " & m_objSettingData.PreparerPrintName5
            dtData.Rows.Add(drow)
        End If

        dtData.AcceptChanges()
        ' With ValueMember set to strID, SelectedValue yields "", "2", "3", "4" or "5", which
        ' btnPrint_Click passes on unchanged.
        cmbPreparer.DataSource = dtData
        cmbPreparer.DisplayMember = "strDescription"
        cmbPreparer.ValueMember = "strID"
    End Sub

    ''' <summary>
    ''' Loads every employee and adds a bolSelect column set to False in each row, so a fresh or
    ''' cleared grid starts with nothing selected. A search, by contrast, starts with everything
    ''' selected.
    ''' </summary>
    Private Sub p_RefreshDataGrid()
        Dim dt As New DataTable
        dt = objEmployee.GetDataTable()
        ' bolSelect does not come from the query; it is added locally. Every handler that reads or
        ' writes the selection depends on this exact column name existing in the bound table.
        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each dataRow As DataRow In dt.Rows
            dataRow("bolSelect") = False
        Next
        dtgHeader.DataSource = dt
    End Sub

#Region "Procedure"
    ''' <summary>
    ''' Each style binds to a DataTable column by name, so renaming a query column or bolSelect
    ''' needs a matching change here. bolSelect is the only column shown as a check box, and the
    ''' only one whose fifth argument is False.
    ''' </summary>
    Private Sub p_DGridCustomize()
        Dim ar As ArrayList = dtgHeader.DataGridColumnStyles
        ar.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxField, Nothing, Nothing, "", Nothing))
        ar.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxField, Nothing, Nothing, "", Nothing))
        ar.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxField, Nothing, Nothing, "", Nothing))
        ar.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxField, Nothing, Nothing, "", Nothing))
        ar.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxField, Nothing, Nothing, "", Nothing))
        ar.Add(dtgHeader.DataGridColumnStyle("ID", "ID", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxField, Nothing, Nothing, "", Nothing))
        ar.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxField, Nothing, Nothing, "", Nothing))
        ar.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.CheckBoxField, Nothing, Nothing, "", Nothing))

        dtgHeader.ApplyColumnStyleSetting(ar)
    End Sub

    ''' <summary>
    ''' Shows the exception in a modal dialog and disposes it once it closes. The catch blocks of
    ''' Print and Generate PDF route their errors here.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim dlg As New frmExceptionHandlerMsgBox(objEx)
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' Sets bolSelect to True in every row of whatever table is currently bound, including search
    ''' results, then assigns the table back to the grid. The cast from DataSource relies on the
    ''' grid always holding a DataTable, which both loaders ensure.
    ''' </summary>
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim dt As New DataTable
        dt = dtgHeader.DataSource

        For Each dataRow As DataRow In dt.Rows
            dataRow("bolSelect") = True
        Next
        dtgHeader.DataSource = dt
    End Sub

    ''' <summary>
    ''' Mirror of Select All: clears bolSelect in every row of the currently bound table.
    ''' </summary>
    Private Sub btnDeselectAll_Click(sender As Object, e As EventArgs) Handles btnDeselectAll.Click
        Dim dt As New DataTable
        dt = dtgHeader.DataSource

        For Each dataRow As DataRow In dt.Rows
            dataRow("bolSelect") = False
        Next
        dtgHeader.DataSource = dt
    End Sub

    ''' <summary>
    ''' Clears this user's staging rows first, then inserts one row per checked employee, so the
    ''' staging rows hold only the current selection. After that it fetches the report table for the
    ''' chosen preparer value and opens the report form. Any exception stops the sequence and is
    ''' shown through p_ShowEx.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Dim dt As DataTable
            dt = dtgHeader.DataSource

            objEmployee.DeleteDataFromReportFormI9(frmMainMenu.m_strUserID)

            For Each dataRow As DataRow In dt.Rows
                ' Comparing the Object cell to True works because both loaders give every row a
                ' Boolean value in bolSelect.
                If dataRow("bolSelect") = True Then

                    ' Rows are keyed by the ID column and by frmMainMenu.m_strUserID, the same
                    ' user value passed to the delete above.
                    objEmployee.InsertDataToReportFormI9(CInt(dataRow("ID")), frmMainMenu.m_strUserID)
                End If

            Next

            ' The report form's data and report name are set before Show, so it opens with this
            ' selection already loaded.
            frmRptPrintFormI9.dtReport = objFormI9.GetReportMultiEmployee(cmbPreparer.SelectedValue)
            Dim strRptName As String = "NewFormI9.rdlc"

            ' The preparer check box switches to the NewFormI9Preparer.rdlc layout; otherwise
            ' NewFormI9.rdlc is used.
            If chkPreparer.Checked = True Then
                strRptName = "NewFormI9Preparer.rdlc"
            End If

            frmRptPrintFormI9.strReportName = strRptName
            frmRptPrintFormI9.Show()

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters on the trimmed text boxes and on the date part of the two pickers, passing "" as the
    ''' last argument. Unlike p_RefreshDataGrid, it marks every result as selected, so Print and
    ''' Generate PDF act on all matches unless the user unchecks some.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim dt As New DataTable
        dt = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim(), txtSearchEmployeeNo.Text.Trim(), txtSearchFirstName.Text.Trim(), _
                                      txtSearchMiddleName.Text.Trim(), txtSearchLastName.Text.Trim(), dtmStartDate.Value.Date, dtmEndDate.Value.Date, "")

        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each dataRow As DataRow In dt.Rows
            dataRow("bolSelect") = True
        Next
        dtgHeader.DataSource = dt
    End Sub

    ''' <summary>
    ''' Resets every filter to the same defaults as Form1_Load, then reloads the unfiltered grid
    ''' with nothing selected.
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
    ''' Counts the checked rows first so the progress bar's Maximum matches the number of FillFormI9
    ''' calls. For example, with 3 of 10 rows checked, Maximum is 3 and the bar advances once per
    ''' generated file. When nothing is checked, nothing happens and no message is shown. An
    ''' exception skips the remaining rows and goes to p_ShowEx; files already written stay on disk.
    ''' </summary>
    Private Sub btnGeneratePdf_Click(sender As Object, e As EventArgs) Handles btnGeneratePdf.Click
        Try
            Dim dt As DataTable
            dt = dtgHeader.DataSource

            Dim countWork As Integer
            countWork = 0

            Dim dv1 As New DataView(dt)
            ' The DataView compares the Boolean column against the string 'True', so only checked
            ' rows are counted.
            dv1.RowFilter = "bolSelect='True'"
            countWork = dv1.Count

            If countWork > 0 Then
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = countWork
                ProgressBar1.Visible = True
                For Each dataRow As DataRow In dt.Rows
                    If dataRow("bolSelect") = True Then
                        ' The ID cell is converted to the String parameter. FillFormI9 trims it
                        ' before both lookups.
                        FillFormI9(dataRow("ID"))
                        ProgressBar1.Increment(1)
                    End If
                Next
                ProgressBar1.Visible = False
                Notification.ShowMessage("Generate PDF Finished!")
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the employee record and the form record by the trimmed ID. It then opens the template,
    ''' sets each AcroField, flattens the form, and writes the result to the Generate PDF folder.
    ''' Both paths are relative, so they resolve against the process's current directory. The output
    ''' name is EmployeeNo - First Middle Last.PDF; for example, EmployeeNo E100, Ann, an empty
    ''' middle name and Lee give "E100 - Ann  Lee.PDF", with two spaces. An existing file with that
    ''' name is replaced, because FileMode.Create overwrites.
    ''' </summary>
    Private Sub FillFormI9(ByVal strID As String)
        Dim dataEmployee As New BadgeEntry.MsEmployees.EmployeesData
        Dim dataFormI9 As New BadgeEntry.MsFormI9.FormI9Data

        dataEmployee = objEmployee.getDatByID(strID.Trim)
        dataFormI9 = objFormI9.getDatByID(strID.Trim)

        Dim pdfTemplate = "PDF/English/Original/Fi9.PDF"
        Dim pdfNameGenerate = dataEmployee.EmployeeNo & " - " & dataEmployee.FirstName & " " & dataEmployee.MiddleName & " " & dataEmployee.LastName & ".PDF"
        Dim newFile As String = "PDF/English/Generate PDF/" + pdfNameGenerate
        ' The reader is opened outside the Try, but the Finally block closes it and disposes the
        ' output stream whether stamping succeeds or throws.
        Dim pdfReader As New PdfReader(pdfTemplate)
        Dim fsOutput As FileStream = Nothing
        Try
        fsOutput = New FileStream(newFile, FileMode.Create)
        Dim pdfStamper As New PdfStamper(pdfReader, fsOutput)
        Dim pdfFormFields As AcroFields = pdfStamper.AcroFields

        ' Every field name is a full path under #subform[3] and must match the template exactly.
        ' ListFieldNames collects the real names from the same template.
        pdfFormFields.SetField("form1[0].#subform[3].maidenname[0]", dataEmployee.MaidenName)
        pdfFormFields.SetField("form1[0].#subform[3].lastname[0]", dataEmployee.LastName)
        pdfFormFields.SetField("form1[0].#subform[3].firstname[0]", dataEmployee.FirstName)
        ' The middleinitial field receives the whole MiddleName value; nothing here shortens it.
        pdfFormFields.SetField("form1[0].#subform[3].middleinitial[0]", dataEmployee.MiddleName)
        pdfFormFields.SetField("form1[0].#subform[3].address[0]", dataEmployee.Address)
        pdfFormFields.SetField("form1[0].#subform[3].apartmentnumber[0]", dataFormI9.S1AptNo)
        pdfFormFields.SetField("form1[0].#subform[3].city[0]", dataEmployee.City)
        pdfFormFields.SetField("form1[0].#subform[3].state[0]", dataEmployee.State)
        pdfFormFields.SetField("form1[0].#subform[3].zipcode[0]", dataEmployee.PostalCode)

        ' 01/01/1900 is treated as "no date" and printed as blank. Every date field below follows
        ' this same pattern. The comparison is made on the formatted string, so any time part is
        ' ignored.
        If dataEmployee.dtmBOD.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].dateofbirth[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].dateofbirth[0]", dataEmployee.dtmBOD.ToString("MM/dd/yyyy"))
        End If

        pdfFormFields.SetField("form1[0].#subform[3].ssnum[0]", dataEmployee.SocialSecurityNo)

        ' Status may be stored as a text label or as a digit, and each branch accepts either.
        ' Exactly one of citizen1, noncitizennational, LPRAlienNumber[0] and
        ' alienauthorizedtowork[0] gets "1", and the other three get "0". For example, "Permanent
        ' Resident" or "3" sets LPRAlienNumber[0] to "1" and writes S1AlienNo into
        ' LPRAlienNumber[1]. A status that matches no branch leaves all of these fields as the
        ' template has them.
        If dataFormI9.ImigrationStatus.Trim = "US Citizen" OrElse dataFormI9.ImigrationStatus.Trim = "1" Then

            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[1]", "")
            pdfFormFields.SetField("form1[0].#subform[3].alienworknumber[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].citizen1[0]", "1")
            pdfFormFields.SetField("form1[0].#subform[3].noncitizennational[0]", "0")
            ' LPRAlienNumber[0] is the checked field and LPRAlienNumber[1] is the text field; only
            ' the index tells them apart.
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].alienauthorizedtowork[0]", "0")
        ElseIf dataFormI9.ImigrationStatus.Trim = "Permanent Resident" OrElse dataFormI9.ImigrationStatus.Trim = "3" Then
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[1]", dataFormI9.S1AlienNo)
            pdfFormFields.SetField("form1[0].#subform[3].alienworknumber[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].citizen1[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].noncitizennational[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[0]", "1")
            pdfFormFields.SetField("form1[0].#subform[3].alienauthorizedtowork[0]", "0")
        ElseIf dataFormI9.ImigrationStatus.Trim = "Resident Alien" OrElse dataFormI9.ImigrationStatus.Trim = "4" Then

            ' This is the only branch that fills expirationdate[0]. Here the alien number goes to
            ' alienworknumber rather than LPRAlienNumber[1].
            If dataFormI9.S1dtmAlienExpDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
                pdfFormFields.SetField("form1[0].#subform[3].expirationdate[0]", "")
            Else
                pdfFormFields.SetField("form1[0].#subform[3].expirationdate[0]", dataFormI9.S1dtmAlienExpDate.ToString("MM/dd/yyyy"))
            End If
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[1]", "")
            pdfFormFields.SetField("form1[0].#subform[3].alienworknumber[0]", dataFormI9.S1AlienNo)
            pdfFormFields.SetField("form1[0].#subform[3].citizen1[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].noncitizennational[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].alienauthorizedtowork[0]", "1")

        ElseIf dataFormI9.ImigrationStatus.Trim = "H2A" OrElse dataFormI9.ImigrationStatus.Trim = "2" Then
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[1]", "")
            pdfFormFields.SetField("form1[0].#subform[3].alienworknumber[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].citizen1[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].noncitizennational[0]", "1")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].alienauthorizedtowork[0]", "0")
        End If
        If dataFormI9.S1EmployeeSignatureDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].signaturedate[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].signaturedate[0]", dataFormI9.S1EmployeeSignatureDate.ToString("MM/dd/yyyy"))
        End If

        ' The preparer fields come from the form record, not from the combo chosen on this screen.
        ' The signature field is always left blank.
        pdfFormFields.SetField("form1[0].#subform[3].printname[0]", dataFormI9.S1PreparerPrintName)
        pdfFormFields.SetField("form1[0].#subform[3].prepareressignature[0]", "")
        pdfFormFields.SetField("form1[0].#subform[3].preparersaddress[0]", dataFormI9.S1PreparerAddress)

        If dataFormI9.S1dtmPreparerSignatureDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].preparerssignaturedate[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].preparerssignaturedate[0]", dataFormI9.S1dtmPreparerSignatureDate.ToString("MM/dd/yyyy"))
        End If

        ' List A takes two document numbers and two expiry dates. The second expiry goes to
        ' expirationdate[1], which shares its base name with expirationdate[0] above and
        ' expirationdate[2] below; only the index selects the field.
        pdfFormFields.SetField("form1[0].#subform[3].documenttitlelistA[0]", dataFormI9.R_S2ListADocTitle)
        pdfFormFields.SetField("form1[0].#subform[3].issuingauthoritylistA[0]", dataFormI9.S2ListAIssuingAuthority)
        pdfFormFields.SetField("form1[0].#subform[3].docnumberlistA[0]", dataFormI9.S2ListADocNo1)
        pdfFormFields.SetField("form1[0].#subform[3].documentnumberlistA[0]", dataFormI9.S2ListADocNo2)

        If dataFormI9.S2ListADocExpirationDate1.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].expirationdatelistA[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].expirationdatelistA[0]", dataFormI9.S2ListADocExpirationDate1.ToString("MM/dd/yyyy"))
        End If

        If dataFormI9.S2ListADocExpirationDate2.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[1]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[1]", dataFormI9.S2ListADocExpirationDate2.ToString("MM/dd/yyyy"))
        End If

        ' The List B and List C fields have positional names: 1 is the title, 2 the issuing
        ' authority, 3 the number and 4 the expiry date.
        pdfFormFields.SetField("form1[0].#subform[3].listb1[0]", dataFormI9.R_S2ListBDocTitle)
        pdfFormFields.SetField("form1[0].#subform[3].listb2[0]", dataFormI9.S2ListBIssuingAuthority)
        pdfFormFields.SetField("form1[0].#subform[3].listb3[0]", dataFormI9.S2ListBDocNo)

        If dataFormI9.S2ListBDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].listb4[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].listb4[0]", dataFormI9.S2ListBDocExpirationDate.ToString("MM/dd/yyyy"))
        End If

        pdfFormFields.SetField("form1[0].#subform[3].listc1[0]", dataFormI9.R_S2ListCDocTitle)
        pdfFormFields.SetField("form1[0].#subform[3].listc2[0]", dataFormI9.S2ListCIssuingAuthority)
        pdfFormFields.SetField("form1[0].#subform[3].listc3[0]", dataFormI9.S2ListCDocNo)

        If dataFormI9.S2ListCDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].listc4[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].listc4[0]", dataFormI9.S2ListCDocExpirationDate.ToString("MM/dd/yyyy"))
        End If

        If dataFormI9.S2dtmCertificationBeganEmploymentDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].certificationdate[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].certificationdate[0]", dataFormI9.S2dtmCertificationBeganEmploymentDate.ToString("MM/dd/yyyy"))
        End If

        pdfFormFields.SetField("form1[0].#subform[3].certtitle[0]", dataFormI9.S2CertificationTitle)
        pdfFormFields.SetField("form1[0].#subform[3].certprintname[0]", dataFormI9.S2CertificationPrintName)
        pdfFormFields.SetField("form1[0].#subform[3].businessnameaddress[0]", dataFormI9.S2CertificationAddress)

        If dataFormI9.S2CertificationDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].businessdate[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].businessdate[0]", dataFormI9.S2CertificationDate.ToString("MM/dd/yyyy"))
        End If

        ' These values fill the rehire fields: new name, document details, expiry, rehire date and
        ' employer signature date.
        pdfFormFields.SetField("form1[0].#subform[3].newname[0]", dataFormI9.S3NewName)
        pdfFormFields.SetField("form1[0].#subform[3].doctitle[0]", dataFormI9.S3DocTitle)
        pdfFormFields.SetField("form1[0].#subform[3].documentnumber[0]", dataFormI9.S3DocNo)

        If dataFormI9.S3dtmExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[2]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[2]", dataFormI9.S3dtmExpirationDate.ToString("MM/dd/yyyy"))
        End If

        If dataFormI9.S3dtmDateOfRehire.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].dateofrehire[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].dateofrehire[0]", dataFormI9.S3dtmDateOfRehire.ToString("MM/dd/yyyy"))
        End If

        If dataFormI9.S3SignatureDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].employersignaturedate[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].employersignaturedate[0]", dataFormI9.S3SignatureDate.ToString("MM/dd/yyyy"))
        End If

        ' Flattening turns the filled fields into static page content, so the output is no longer
        ' editable. It has to be set before Close, which is when the stamped file is written.
        pdfStamper.FormFlattening = True

        pdfStamper.Close()
        Finally
            If fsOutput IsNot Nothing Then fsOutput.Dispose()
            pdfReader.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Opens the same template, appends its path to the window title, and collects every AcroField
    ''' name, one per line, into a StringBuilder. These are the exact names that the SetField calls
    ''' in FillFormI9 must use.
    ''' </summary>
    Private Sub ListFieldNames()
        Dim pdfTemplate = "PDF/English/Original/Fi9.PDF"
        Me.Text = Me.Text & " - " & pdfTemplate

        Dim pdfReader = New PdfReader(pdfTemplate)
        Dim fields As StringBuilder = New StringBuilder()

        For Each fd As KeyValuePair(Of String, AcroFields.Item) In pdfReader.AcroFields.Fields
            fields.Append(fd.Key.ToString() & System.Environment.NewLine)
        Next
    End Sub
End Class
