' Lets an authorized user mark employees in a grid and package them for badge entry. The marked
' rows are written to a worksheet through Excel automation. That workbook and each employee's
' photo file go into one zip archive in the folder read from company information. Load checks
' access, fills the grid, normalizes that folder path and logs a view entry. The search, clear and
' select buttons rebuild or edit the grid's DataTable, whose added bolSelect column is the only
' record of which rows get exported.
Imports GARVOVAN.ComponentLib
Imports GARVOVAN.ConfigurationManager
Imports GARVOVAN.ConfigurationConstant
Imports GARVOVAN.ComponentLib.Notification
Imports GARVOVAN.DataAccessManager

Imports System
Imports Microsoft.Office.Interop
Imports Ionic
Imports Ionic.Zip
Imports System.Net.Mail
Imports BarcodeLib.Barcode

Public Class frmExportToBadgeOnline

    '------------------------------------------------------------------------------------
    ' 1. Data elements
    '------------------------------------------------------------------------------------

    Private objEmployee As New MsEmployees.Employees
    Private objEmployeeData As New MsEmployees.EmployeesData
    Private objFormI9 As New MsFormI9.FormI9
    Private objFormW4 As New MsFormW4.FormW4
    Private objState As New MsState.State
    Private objGroupAccess As New MsGroupAccess.GroupAccess
    Private objGroupAccessData As New MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Passed as the form key to the group-access lookup, so access rights are found by this exact
    ''' string.
    ''' </summary>
    Private Const strFormName As String = "ExportToBadgeOnline"
    Private objCompanyInformation As New MsCompanyInformation.CompanyInformation
    Private objCompanyInformationData As New MsCompanyInformation.CompanyInformationData
    Private objQuestionaire As New MsQuestionaire.Questionaire
    ''' <summary>
    ''' Export folder, set only on load: trimmed and, when not empty, ending in a backslash so file
    ''' names can be appended directly.
    ''' </summary>
    Private strPathBadgeOnline As String

    Private objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Private objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' Close is queued with BeginInvoke rather than called here, so the form closes after
            ' the Load handler returns instead of while it is still running.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        Else
            p_RefreshDataGrid()
            p_DGridCustomize()

            objCompanyInformationData = objCompanyInformation.getData()
            strPathBadgeOnline = objCompanyInformationData.ExportToBadgeOnline.Trim

            ' A setting of "Exports" becomes "Exports\"; one that already ends in a backslash is
            ' left alone, and an empty one stays empty.
            If strPathBadgeOnline.Length > 0 Then
                If strPathBadgeOnline.Substring(strPathBadgeOnline.Length - 1, 1) <> "\" Then
                    strPathBadgeOnline = strPathBadgeOnline & "\"
                End If
            End If

            ' The default search range runs from 01/01/1990 to today; Clear restores the same
            ' range.
            dtmStartDate.Text = "01/01/1990"
            dtmEndDate.Text = CStr(Today.Date)

            InsertToAuditTrail("View", "Export To Badge Online", "", "", "", "")
        End If
    End Sub

    ''' <summary>
    ''' A new record is built on each call so no value from an earlier entry carries over; the
    ''' timestamp and user come from the clock and the main menu, and sub-form, field and
    ''' description are stored empty.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, _
                                    ByVal strOldValue As String, ByVal strNewValue As String, _
                                    ByVal strKey As String)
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

    Private Function CheckAuthorize() As Boolean
        ' Profile ID "1" is granted access without the group lookup; any other profile needs the
        ' View flag for this form in its group and module.
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        Else
            objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
            If objGroupAccessData.strView = False Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Reloads the full employee list and adds the bolSelect column that the check boxes and the
    ''' export read; every row starts unmarked.
    ''' </summary>
    Private Sub p_RefreshDataGrid()
        Dim dt_InternalDTG As DataTable
        dt_InternalDTG = objEmployee.GetDataTable()
        dt_InternalDTG.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each dr As DataRow In dt_InternalDTG.Rows
            dr("bolSelect") = False
        Next
        dtgHeader.DataSource = dt_InternalDTG
    End Sub

    Private Sub p_DGridCustomize()
        ' Select is the only check-box column; it is bound to the bolSelect column that the
        ' refresh and search routines add.
        Dim cst As ArrayList = dtgHeader.DataGridColumnStyles
        cst.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxGrid, Nothing, Nothing, "", Nothing))
        cst.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxGrid, Nothing, Nothing, "", Nothing))
        cst.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxGrid, Nothing, Nothing, "", Nothing))
        cst.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxGrid, Nothing, Nothing, "", Nothing))
        cst.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxGrid, Nothing, Nothing, "", Nothing))
        cst.Add(dtgHeader.DataGridColumnStyle("ID", "ID", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxGrid, Nothing, Nothing, "", Nothing))
        cst.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 120, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxGrid, Nothing, Nothing, "", Nothing))
        cst.Add(dtgHeader.DataGridColumnStyle("dtmLastUpdateTime", "Last Update", 120, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBoxGrid, Nothing, Nothing, "", Nothing))
        cst.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.CheckBoxGrid, Nothing, Nothing, "", Nothing))
        dtgHeader.ApplyColumnStyleSetting(cst)
    End Sub

    ''' <summary>
    ''' The exception dialog is modal and is disposed as soon as the user closes it.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim frmException As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        frmException.ShowDialog()
        frmException.Dispose()
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim dt_Internal As DataTable
        ' The rows are changed in place on the bound table, and assigning it back rebinds the grid
        ' so the check boxes redraw.
        dt_Internal = dtgHeader.DataSource
        For Each dr As DataRow In dt_Internal.Rows
            dr("bolSelect") = True
        Next
        dtgHeader.DataSource = dt_Internal
    End Sub

    Private Sub btnDeselectAll_Click(sender As Object, e As EventArgs) Handles btnDeselectAll.Click
        Dim dt_Internal As New DataTable
        dt_Internal = dtgHeader.DataSource
        For Each dr As DataRow In dt_Internal.Rows
            dr("bolSelect") = False
        Next
        dtgHeader.DataSource = dt_Internal
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            ' The export catches its own errors and shows them, so this audit entry is written
            ' even when the export fails.
            ExportToBadgeOnline()
            InsertToAuditTrail("Export", "Export To Badge Online", "", "", "", "")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim dt_Internal As New DataTable
        dt_Internal = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, _
                                                     txtSearchEmployeeNo.Text.Trim, _
                                                     txtSearchFirstName.Text.Trim, _
                                                     txtSearchMiddleName.Text.Trim, _
                                                     txtSearchLastName.Text.Trim, _
                                                     dtmStartDate.Value.Date, _
                                                     dtmEndDate.Value.Date, "")
        ' Search results start with every row marked, unlike the initial load, where all rows
        ' start unmarked.
        dt_Internal.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each dr As DataRow In dt_Internal.Rows
            dr("bolSelect") = True
        Next
        dtgHeader.DataSource = dt_Internal
    End Sub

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

    Private Sub ExportToBadgeOnline()
        Dim strFileNameExcel As String = String.Empty
        Dim strFileNameOnlineBadgeFolder As String = strPathBadgeOnline

        strFileNameExcel = "BadgeOnline.xlsx"

        ' The bar counts setup steps first; once the selected count is known, it is resized to
        ' count rows.
        ProgressBar1.Maximum = 2
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ProgressBar1.Increment(1)

        ' The Using block disposes the archive whether or not the export succeeds; the Excel
        ' objects are created inside it and cleaned up in the Finally below.
        Using zip As New ZipFile
        Dim xlAp As New Excel.Application
        Dim missing As Object = System.Reflection.Missing.Value
        Dim xlWb As Excel.Workbook = xlAp.Workbooks.Add(missing)
        ' A new workbook is assumed to contain a sheet named "sheet1".
        Dim xlWs As Excel.Worksheet = xlWb.Sheets("sheet1")

        xlWs.Cells(1, 1) = "Badge #"
        xlWs.Cells(1, 2) = "Employee #"
        xlWs.Cells(1, 3) = "First Name"
        xlWs.Cells(1, 4) = "Middle Name"
        xlWs.Cells(1, 5) = "Last Name"
        xlWs.Cells(1, 6) = "Image Name"

        ' The workbook and the archive both go to the export folder; the workbook keeps a fixed
        ' name and is overwritten on each export.
        strFileNameExcel = strPathBadgeOnline & strFileNameExcel
        strFileNameOnlineBadgeFolder = strPathBadgeOnline & "BadgeEntryOnline.zip"

        ' Removing an earlier workbook first means SaveAs does not meet an existing file.
        If System.IO.File.Exists(strFileNameExcel) = True Then
            Kill(strFileNameExcel)
            System.IO.File.Delete(strFileNameExcel)
        End If

        ProgressBar1.Increment(1)

        Try
            Dim dt_Internal As DataTable
            dt_Internal = dtgHeader.DataSource

            Dim dvSelected As DataView
            Dim intSelectedCount As Integer = 0
            dvSelected = New DataView(dt_Internal)
            ' Only rows whose check box is set pass this filter; its count decides whether
            ' anything is exported.
            dvSelected.RowFilter = "bolSelect='True'"
            intSelectedCount = dvSelected.Count()

            ' Row 1 holds the headers, so data starts at row 2.
            Dim intIncrement As Integer = 2
            If intSelectedCount > 0 Then
                ' With 3 rows selected, the maximum is 5, and the rows are written to sheet rows
                ' 2, 3 and 4.
                ProgressBar1.Maximum = intSelectedCount + 2
                ProgressBar1.Visible = True

                For Each dr As DataRow In dt_Internal.Rows
                    If dr("bolSelect") = True Then
                        xlWs.Cells(intIncrement, 1) = dr("BadgeNo").ToString()
                        xlWs.Cells(intIncrement, 2) = dr("EmployeeNo").ToString()
                        xlWs.Cells(intIncrement, 3) = dr("FirstName").ToString()
                        xlWs.Cells(intIncrement, 4) = dr("MiddleName").ToString()
                        xlWs.Cells(intIncrement, 5) = dr("LastName").ToString()
                        ' The folder prefix is stripped so only the file name is listed, e.g.
                        ' "Employee Image\a.jpg" becomes "a.jpg".
                        xlWs.Cells(intIncrement, 6) = dr("EmployeeImage").ToString.Replace("Employee Image\", "")

                        Dim strPathImageTemp As String = String.Empty
                        strPathImageTemp = dr("EmployeeImageReport").ToString()
                        ' "file:\" is removed before "file:" so the backslash does not stay in
                        ' front of the path.
                        strPathImageTemp = strPathImageTemp.Replace("file:\", "").Replace("file:", "")

                        ' When a photo file is missing, its row is still written to the sheet, but
                        ' no image is added to the archive.
                        If System.IO.File.Exists(strPathImageTemp) = True Then
                            ' Photos and the workbook share the "GarvovanFR" folder inside the
                            ' archive.
                            zip.AddFile(strPathImageTemp, "GarvovanFR")
                        End If

                        intIncrement += 1
                        ProgressBar1.Increment(1)
                    End If
                Next

                ' The bar is reset to two steps for saving the workbook and writing the archive.
                ProgressBar1.Maximum = 2
                ProgressBar1.Visible = True
                ProgressBar1.Increment(1)

                ' The workbook must be saved and Excel closed before the file is added to the
                ' archive.
                xlWs.SaveAs(System.IO.Path.GetFullPath(strFileNameExcel))
                xlWb.Close()
                xlAp.Quit()

                releaseObject(xlAp)
                releaseObject(xlWb)
                releaseObject(xlWs)
                ' Clearing xlAp tells the Finally block that Excel has already been shut down on
                ' this path.
                xlAp = Nothing

                If System.IO.File.Exists(strFileNameExcel) = True Then
                    zip.AddFile(strFileNameExcel, "GarvovanFR")
                End If

                ' The archive is written only after all photos and the workbook have been added to
                ' it.
                zip.Save(strFileNameOnlineBadgeFolder)

                ProgressBar1.Increment(1)
                ProgressBar1.Visible = False
                Notification.ShowMessage("Export to Badge Online Finish!")

            End If
        Catch ex As Exception
            ' Errors end the export here and are shown in the exception dialog rather than passed
            ' on to the caller.
            p_ShowEx(ex)
        Finally
            ' This runs when Excel is still open: after an error before shutdown, or when no rows
            ' were selected. In that case the workbook is closed unsaved and no archive is
            ' written.
            If xlAp IsNot Nothing Then
                xlWb.Close(False)
                xlAp.Quit()
                releaseObject(xlWs)
                releaseObject(xlWb)
                releaseObject(xlAp)
            End If
        End Try
        End Using
    End Sub

    ''' <summary>
    ''' ReleaseComObject drops the runtime's hold on the Excel object; any error is swallowed, and
    ''' GC.Collect then forces a collection so the released wrappers are cleared.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

End Class
