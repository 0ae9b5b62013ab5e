' Lets a user search employees, tick which ones to export, and write the chosen forms for each of
' them to PDF. A search fills the grid with a DataTable to which a Boolean bolSelect column is
' added. The select, deselect and export handlers all read that same table back from the grid's
' DataSource. Export filters the table on bolSelect, reloads the employee record for each ticked
' row, calls one render routine per ticked form check box, and can merge the results. Errors are
' shown through a modal exception dialog.
Partial Public Class frmExportToPDF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the grid's column styles. Each mapping name must match a column of the search table,
    ''' and bolSelect must be the column added by the search handler, or the check box column has
    ''' nothing to bind to.
    ''' </summary>
    Private Sub p_DGridCustomize()
        With dtgHeader
            Dim arlStyle As ArrayList = .DataGridColumnStyles

            arlStyle.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, "", True, HorizontalAlignment.Left))
            arlStyle.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, "", True))
            arlStyle.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100))
            arlStyle.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100))
            arlStyle.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100))
            arlStyle.Add(dtgHeader.DataGridColumnStyle("ID", "ID", 80))
            arlStyle.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 120))
            arlStyle.Add(dtgHeader.DataGridColumnStyle("dtmLastUpdateTime", "Last Update", 120))

            arlStyle.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50,, False,, GARVOVAN.ComponentLib.EnhancedDataGrid.GridFieldType.CheckBoxColumn))

            ' Styles are gathered in the list first and then applied in one call.
            .ApplyColumnStyleSetting(arlStyle)

        End With
    End Sub
    ''' <summary>
    ''' Shows the exception in a modal dialog and disposes it once the user closes it.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim frmEx As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        frmEx.ShowDialog()
        frmEx.Dispose()
    End Sub
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim tblData As New DataTable
        ' The new table is discarded, and rows are changed in place on the grid's own table. A
        ' search must have run first, or DataSource is Nothing and the loop throws.
        tblData = dtgHeader.DataSource
        For Each row As DataRow In tblData.Rows
            row("bolSelect") = True
        Next
        ' Reassigns the same table so the grid shows the new check states.
        dtgHeader.DataSource = tblData
    End Sub
    Private Sub btnDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeselectAll.Click
        Dim tblData As New DataTable
        ' Same pattern as select all: edits the grid's own table in place, so it also needs a
        ' prior search.
        tblData = dtgHeader.DataSource
        For Each row As DataRow In tblData.Rows
            row("bolSelect") = False
        Next
        dtgHeader.DataSource = tblData

    End Sub
    ''' <summary>
    ''' Wired to the Export button. It exports without opening the generated files.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try

            ExportToPDF(bolOpen:=False)
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim tblData As New DataTable
        ' The new-hire filter is passed as the text "1" or "0", not as a Boolean.
        Dim strNewHire As String = ""
        If chkNewHire.Checked = True Then
            strNewHire = "1"
        Else
            strNewHire = "0"
        End If

        ' Both dates are passed with their time part dropped.
        tblData = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim, txtSearchMiddleName.Text.Trim, txtSearchLastName.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date, strNewHire)
        ' Adds the selection column that the grid style and the export filter rely on. Every row
        ' starts ticked, so a plain search followed by an export covers all results.
        tblData.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each row As DataRow In tblData.Rows
            row("bolSelect") = True
        Next
        dtgHeader.DataSource = tblData
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtSearchBadgeNo.Text = String.Empty
        txtSearchEmployeeNo.Text = String.Empty
        txtSearchFirstName.Text = String.Empty
        txtSearchLastName.Text = String.Empty
        txtSearchMiddleName.Text = String.Empty
        ' Resets the date range to a fixed start date through today. The new-hire box and the form
        ' check boxes are left as they are.
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
        p_RefreshDataGrid()
    End Sub
    Private Sub ExportToPDF(ByVal bolOpen As Boolean)
        Try

            Dim tblData As DataTable = dtgHeader.DataSource
            Dim intItemCount As Integer = 0
            Dim dv As DataView = New DataView(tblData)
            ' The ticked count only sizes the progress bar and decides whether to run at all. With
            ' no row ticked, nothing is exported and no message appears.
            dv.RowFilter = "bolSelect='True'"
            intItemCount = dv.Count
            ' The four merge paths are cleared once here, before the loop, not for each employee.
            strCombineFilesPath(0) = String.Empty
            strCombineFilesPath(1) = String.Empty
            strCombineFilesPath(2) = String.Empty
            strCombineFilesPath(3) = String.Empty


            If intItemCount > 0 Then
                ProgressBar1.Maximum = intItemCount
                ProgressBar1.Value = ProgressBar1.Minimum
                ProgressBar1.Visible = True
                ' Walks the full table and skips unticked rows, so the progress bar advances once
                ' per ticked row and ends at its Maximum.
                For Each dtrow As DataRow In tblData.Rows
                    If dtrow("bolSelect") = True Then
                        ProgressBar1.Increment(1)
                        Dim objEmployeeData As New MsEmployees.EmployeesData

                        ' Reloads the employee record by ID, so the renders use stored data rather
                        ' than the grid's columns.
                        objEmployeeData = objEmployee.getDatByID(dtrow("ID").ToString.Trim)
                        If chkI9.Checked = True Then
                            ' The I9, W4, questionnaire and EWAC calls receive the name as "Last,
                            ' First Middle". With an empty middle name it ends in a trailing
                            ' space.
                            RenderReportI9New(objEmployeeData.ID, objEmployeeData.EmployeeNo, objEmployeeData.LastName + ", " + objEmployeeData.FirstName + " " + objEmployeeData.MiddleName, bolOpen)
                        End If

                        If chkW4.Checked = True Then
                            Dim strState As String = String.Empty
                            ' The state starts as the W4 working state. A company state replaces
                            ' it only when it is set and is not the "-Select-" placeholder, so a
                            ' missing company record keeps the W4 value.
                            strState = objFormW4.getDatByID(objEmployeeData.ID).WorkingState
                            objCompanyNameData = objCompanyName.getDatByID(objEmployeeData.strCompanyName)
                            If objCompanyNameData IsNot Nothing Then
                                If objCompanyNameData.strState <> "" And objCompanyNameData.strState <> "-Select-" Then
                                    strState = objCompanyNameData.strState
                                End If
                            End If
                            ' Both W4 render calls receive the same resolved state.
                            RenderReportW4New(objEmployeeData.ID, objEmployeeData.EmployeeNo, objEmployeeData.LastName + ", " + objEmployeeData.FirstName + " " + objEmployeeData.MiddleName, bolOpen, strState)
                            RenderReportW4State(objEmployeeData.ID, objEmployeeData.EmployeeNo, objEmployeeData.LastName + ", " + objEmployeeData.FirstName + " " + objEmployeeData.MiddleName, bolOpen, strState)
                        End If

                        If chkQAEnglish.Checked = True Then
                            RenderReportQuestionaireEnglish(objEmployeeData.ID, objEmployeeData.EmployeeNo, objEmployeeData.LastName + ", " + objEmployeeData.FirstName + " " + objEmployeeData.MiddleName, objEmployeeData.BadgeNo, bolOpen)
                        End If

                        If chkQASpanish.Checked = True Then
                            RenderReportQuestionaireSpanish(objEmployeeData.ID, objEmployeeData.EmployeeNo, objEmployeeData.LastName + ", " + objEmployeeData.FirstName + " " + objEmployeeData.MiddleName, objEmployeeData.BadgeNo, bolOpen)
                        End If

                        If chkPDF.Checked Then
                            ' The custom PDF gets the whole employee record, its stored file name
                            ' and its signature rather than the formatted name.
                            RenderCustomPDF(objEmployeeData.strPDFFileName, objEmployeeData.EmployeeSignature, objEmployeeData, bolOpen)
                        End If

                        If chkEWAC.Checked Then
                            RenderReportEWAC(objEmployeeData.ID, objEmployeeData.EmployeeNo, objEmployeeData.LastName + ", " + objEmployeeData.FirstName + " " + objEmployeeData.MiddleName, bolOpen)
                        End If

                        ' When combining, the merge runs after each employee's renders, using the
                        ' shared path array and strW4Combine. One audit entry is written per
                        ' merged employee.
                        If chkCombine.Checked Then
                            MergePdfFilesNew(strCombineFilesPath, strW4Combine, bolOpen)
                            InsertToAuditTrail("PDF COMBINE", "Export to PDF", "", "", "", objEmployeeData.EmployeeNo, objEmployeeData.LastName + ", " + objEmployeeData.FirstName + " " + objEmployeeData.MiddleName)
                        End If


                    End If
                Next
                ' Reached only when at least one row was ticked. An exception inside the loop
                ' jumps to the catch and leaves the progress bar visible.
                ProgressBar1.Visible = False
                GARVOVAN.ComponentLib.Notification.ShowMessage("Export to PDF Finish!")
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
End Class
