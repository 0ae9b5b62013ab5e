' Lists employees in a grid with a checkbox column so the user can pick several of them and print
' their W-4 forms together. The grid's DataSource table is the shared state: the load, clear and
' search handlers replace it, adding a client-side bolSelect column, and the select-all,
' deselect-all and print handlers read or edit it in place. Printing clears the current user's
' staged report rows, stages the ID of each ticked employee, then fetches the multi-employee
' report data and opens the report form.
Imports GARVOVAN.ComponentLib
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsFormW4

Public Class frmPrintMultiFormW4
    ''' <summary>
    ''' objEmployee supplies the grid rows and writes the per-user report staging rows; objFormW4
    ''' reads the report data back.
    ''' </summary>
    Private objEmployee As New Employees
    Private objEmployeeData As New EmployeesData
    Private objFormW4 As New FormW4

    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        p_RefreshDataGrid()
        p_DGridCustomize()
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
    End Sub
    ''' <summary>
    ''' Loads the unfiltered employee list and adds bolSelect, which the select buttons and printing
    ''' depend on in every table placed in the grid.
    ''' </summary>
    Private Sub p_RefreshDataGrid()
        Dim dt As New DataTable
        dt = objEmployee.GetDataTable
        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        ' A newly added column holds DBNull in existing rows, so each row gets an explicit False
        ' and starts unselected.
        For Each dtr As DataRow In dt.Rows
            dtr.Item("bolSelect") = False
        Next
        dtgHeader.DataSource = dt
    End Sub
    Private Sub p_DGridCustomize()
        Dim arCol As ArrayList = dtgHeader.DataGridColumnStyles

        arCol.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, "", True, _
                                        HorizontalAlignment.Left))
        arCol.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, "", True, _
                                        HorizontalAlignment.Left))
        arCol.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100, "", True, _
                                        HorizontalAlignment.Left))
        arCol.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100, "", True, _
                                        HorizontalAlignment.Left))
        arCol.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100, "", True, _
                                        HorizontalAlignment.Left))
        arCol.Add(dtgHeader.DataGridColumnStyle("ID", "ID", 80, "", True, _
                                        HorizontalAlignment.Left))
        arCol.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 100, "", True, _
                                         HorizontalAlignment.Left))
        ' Checkbox column bound to bolSelect, the flag btnPrint_Click reads to decide which
        ' employees to stage.
        arCol.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, "", False, _
                                        HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.CheckBoxControlType))


        dtgHeader.ApplyColumnStyleSetting(arCol)


    End Sub
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objerror As New frmExceptionHandlerMsgBox(objEx)
        objerror.ShowDialog()
        objerror.Dispose()
    End Sub
    ''' <summary>
    ''' Edits the bound table's rows in place; assigning the same table back refreshes the display.
    ''' </summary>
    Private Sub btnSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectAll.Click
        Dim dt As New DataTable
        dt = dtgHeader.DataSource
        For Each dtr As DataRow In dt.Rows
            dtr.Item("bolSelect") = True
        Next
        dtgHeader.DataSource = dt
    End Sub
    Private Sub btnDeselectAll_Click(sender As System.Object, e As System.EventArgs) Handles btnDeselectAll.Click
        Dim dt As New DataTable
        dt = dtgHeader.DataSource
        For Each dtr As DataRow In dt.Rows
            dtr.Item("bolSelect") = False
        Next
        dtgHeader.DataSource = dt
    End Sub
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Try
            Dim dt As DataTable = dtgHeader.DataSource
            ' Staging rows for this user are removed first so the report holds only the current
            ' selection; if nothing is ticked, nothing is staged.
            objEmployee.DeleteDataFromReportFormW4(frmMainMenu.m_strUserID)
            For Each dtr As DataRow In dt.Rows
                If dtr.Item("bolSelect") = True Then
                    ' Any failure here jumps to the Catch, leaving the rows staged so far in place
                    ' and the report unopened.
                    objEmployee.InsertDataToReportFormW4(CInt(dtr.Item("ID")), frmMainMenu.m_strUserID)
                End If
            Next
            ' The report table is assigned before Show is called.
            frmRptPrintFormW4.dtReport = objFormW4.GetReportMultiEmployee
            frmRptPrintFormW4.Show()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the initial load, every search result starts ticked, so printing straight after a
    ''' search prints all matches.
    ''' </summary>
    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click

        Dim dt As New DataTable
        dt = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim, txtSearchMiddleName.Text.Trim, _
                                      txtSearchLastName.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date, "")
        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each dtr As DataRow In dt.Rows
            dtr.Item("bolSelect") = True
        Next
        dtgHeader.DataSource = dt
    End Sub
    ''' <summary>
    ''' Resets the filters and date range to the same values as on load and reloads the full,
    ''' unselected list.
    ''' </summary>
    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        txtSearchBadgeNo.Text = String.Empty
        txtSearchEmployeeNo.Text = String.Empty
        txtSearchFirstName.Text = String.Empty
        txtSearchLastName.Text = String.Empty
        txtSearchMiddleName.Text = String.Empty
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
        p_RefreshDataGrid()
    End Sub
End Class
