' Exports employees, chosen by a date range and an employee ID range, to an Excel workbook, and
' packs it with their image files into a zip archive in the folder set in company information.
' Load checks access and fills defaults; the Export button then runs the export and writes an
' audit entry. Excel is driven through COM interop, so each path through the export closes the
' workbook, quits Excel and releases the COM objects. The export folder path is read once at load
' and kept in a field that the export reuses.
Imports System.Data.SqlClient
Imports GARVOVAN.ComponentLib
Imports System.Globalization

Public Class frmExportToBadgeOnline2
    Dim objEmployee As New MsEmployees.Employees
    Dim objEmployeeData As New MsEmployees.EmployeesData
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    Const strFormName As String = "ExportToBadgeOnline"
    Dim objCompanyInformation As New MsCompanyInformation.CompanyInformation
    Dim objCompanyInformationData As New MsCompanyInformation.CompanyInformationData
    Dim strPathBadgeOnline As String

#Region "Audit Trail"

    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

#End Region

    ''' <summary>
    ''' Users without view rights get a message, and the close is queued with BeginInvoke so it runs
    ''' after the Load handler returns rather than inside it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            Call Notification.ShowMessage("You do not have authorize to access this form!")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        Else
            objCompanyInformationData = objCompanyInformation.getData()
            strPathBadgeOnline = objCompanyInformationData.ExportToBadgeOnline.Trim



            ' The check keeps an empty path empty, so the output files are then named without a
            ' folder and GetFullPath later resolves them against the current directory.
            If strPathBadgeOnline.Length > 0 Then

                ' A trailing backslash is added so plain concatenation with a file name gives a
                ' valid path, e.g. "C:\Out" becomes "C:\Out\" and then "C:\Out\BadgeOnline.xlsx".
                If strPathBadgeOnline.Substring(strPathBadgeOnline.Length - 1, 1) <> "\" Then
                    strPathBadgeOnline = strPathBadgeOnline & "\"
                End If


            End If

            ' The defaults cover 01/01/1990 up to today and IDs 0 to 999999, so an export without
            ' edits takes the widest range these fields offer.
            dtmStartDate.Text = "01/01/1990"
            dtmEndDate.Text = Today.Date

            txtStartID.Text = "0"
            txtEndID.Text = "999999"

            Call InsertToAuditTrail("View", "Export To Badge Online with Large Data", "", "", "", "")
        End If
    End Sub

    ''' <summary>
    ''' Each call writes one audit record stamped with the current time and the logged-in user.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, _
                                   ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)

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
        ' Profile "1" is allowed without a group lookup; every other profile needs the view flag
        ' for this form in its group and module.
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
    ''' Shows the exception in a modal dialog and disposes it once the dialog closes.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objfrmExceptionHandlerMsgBox As New frmExceptionHandlerMsgBox(objEx)
        objfrmExceptionHandlerMsgBox.ShowDialog()
        objfrmExceptionHandlerMsgBox.Dispose()
    End Sub
    Private Sub ExportToBadgeOnline()

        ' The new workbook's default sheet is looked up by name, and under a Spanish culture that
        ' name is "Hoja1" instead of "Sheet1".
        Dim strLanguage As String = "Sheet1"
        If CultureInfo.CurrentCulture.ThreeLetterISOLanguageName = "spa" Then
            strLanguage = "Hoja1"
        End If

        Dim strFileName As String = String.Empty
        strFileName = "BadgeOnline.xlsx"

        Me.ProgressBar1.Maximum = 2
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Visible = True
        Me.ProgressBar1.Increment(1)

        Dim strZipName As String = "BadgeEntryOnline.zip"

        Using archive As New Ionic.Zip.ZipFile

        Dim missing As Object = System.Reflection.Missing.Value


        Dim app As New Microsoft.Office.Interop.Excel.Application
        Dim workbook As Microsoft.Office.Interop.Excel.Workbook = app.Workbooks.Add(missing)
        Dim sheet As Microsoft.Office.Interop.Excel.Worksheet = workbook.Sheets(strLanguage)

        ' Row 1 holds the column headers, which is why the data rows begin at row 2.
        sheet.Cells(1, 1) = "Badge #"
        sheet.Cells(1, 2) = "Employee #"
        sheet.Cells(1, 3) = "First Name"
        sheet.Cells(1, 4) = "Middle Name"
        sheet.Cells(1, 5) = "Last Name"
        sheet.Cells(1, 6) = "Image Name"
        sheet.Cells(1, 7) = "Tandem Element"
        sheet.Cells(1, 8) = "Custom Field 1"
        sheet.Cells(1, 9) = "Custom Field 2"
        sheet.Cells(1, 10) = "Custom Field 3"
        sheet.Cells(1, 11) = "Custom Field 4"
        sheet.Cells(1, 12) = "Custom Field 5"
        sheet.Cells(1, 13) = "Custom Field Value 1"
        sheet.Cells(1, 14) = "Custom Field Value 2"
        sheet.Cells(1, 15) = "Custom Field Value 3"
        sheet.Cells(1, 16) = "Custom Field Value 4"
        sheet.Cells(1, 17) = "Custom Field Value 5"
        sheet.Cells(1, 18) = "Second Last Name"


        Dim strExcelFileName As String = strPathBadgeOnline & strFileName
        strZipName = strPathBadgeOnline & strZipName


        ' An older workbook is removed before the rows are written, so SaveAs does not meet an
        ' existing file.
        If IO.File.Exists(strExcelFileName) Then
            Kill(strExcelFileName)
            IO.File.Delete(strExcelFileName)
        End If

        Me.ProgressBar1.Increment(1)

        ' The four filter values are passed as the raw control text.
        Dim dtbData As DataTable = objEmployee.GetDataTableByDateAndID(dtmStartDate.Text, dtmEndDate.Text, txtStartID.Text, txtEndID.Text)

        Dim intTotalRow As Integer = 0
        Dim intCounter As Integer = 0

        intTotalRow = dtbData.Rows.Count
        intCounter = 2

        Try
        If intTotalRow > 0 Then
            ' The bar is resized so that each data row moves it one step; e.g. for 3 rows the
            ' maximum is 5 and the value, already at 2, reaches 5 after the loop.
            ProgressBar1.Maximum = intTotalRow + 2
            ProgressBar1.Visible = True

            For Each dtrData As DataRow In dtbData.Rows
                sheet.Cells(intCounter, 1) = dtrData("BadgeNo").ToString
                sheet.Cells(intCounter, 2) = dtrData("EmployeeNo").ToString
                sheet.Cells(intCounter, 3) = dtrData("FirstName").ToString
                sheet.Cells(intCounter, 4) = dtrData("MiddleName").ToString
                sheet.Cells(intCounter, 5) = dtrData("LastName").ToString
                ' Only the file name is written to the sheet, so "Employee Image\a.jpg" becomes
                ' "a.jpg".
                sheet.Cells(intCounter, 6) = dtrData("EmployeeImage").ToString.Replace("Employee Image\", "")
                sheet.Cells(intCounter, 7) = dtrData("TandemElement").ToString

                sheet.Cells(intCounter, 8) = dtrData("strCustomField1").ToString
                sheet.Cells(intCounter, 9) = dtrData("strCustomField2").ToString
                sheet.Cells(intCounter, 10) = dtrData("strCustomField3").ToString
                sheet.Cells(intCounter, 11) = dtrData("strCustomField4").ToString
                sheet.Cells(intCounter, 12) = dtrData("strCustomField5").ToString
                sheet.Cells(intCounter, 13) = dtrData("strCustomFieldValue1").ToString
                sheet.Cells(intCounter, 14) = dtrData("strCustomFieldValue2").ToString
                sheet.Cells(intCounter, 15) = dtrData("strCustomFieldValue3").ToString
                sheet.Cells(intCounter, 16) = dtrData("strCustomFieldValue4").ToString
                sheet.Cells(intCounter, 17) = dtrData("strCustomFieldValue5").ToString

                sheet.Cells(intCounter, 18) = dtrData("SecondLastName").ToString


                Dim fileImage As String = String.Empty
                fileImage = dtrData("EmployeeImageReport").ToString
                ' "file:\" is removed before "file:", so "file:\C:\img.jpg" gives "C:\img.jpg" and
                ' not "\C:\img.jpg".
                fileImage = fileImage.Replace("file:\", "").Replace("file:", "")


                If IO.File.Exists(fileImage) Then
                    ' Images that exist are stored in the zip under the "BadgeEntryOfflineApp"
                    ' folder next to the workbook; missing images are skipped silently.
                    archive.AddFile(fileImage, "BadgeEntryOfflineApp")
                End If

                intCounter = intCounter + 1

                ProgressBar1.Increment(1)
            Next

            ProgressBar1.Maximum = 2
            ProgressBar1.Visible = True
            ProgressBar1.Increment(1)

            sheet.SaveAs(System.IO.Path.GetFullPath(strExcelFileName))
            workbook.Close()
            app.Quit()


            releaseObject(app)
            releaseObject(workbook)

            releaseObject(sheet)
            ' Setting app to Nothing lets the Finally block skip a second close once this path has
            ' already released Excel.
            app = Nothing


            If IO.File.Exists(strExcelFileName) Then
                archive.AddFile(strExcelFileName, "BadgeEntryOfflineApp")
            End If
            ' After the zip is saved the loose workbook is deleted, so only the archive stays in
            ' the export folder.
            archive.Save(strZipName)
            Kill(strExcelFileName)
            IO.File.Delete(strExcelFileName)

            Me.ProgressBar1.Increment(1)
            Me.ProgressBar1.Visible = False
            Notification.ShowMessage("Export to Badge Online Finish!")

        Else
            ' With no matching rows, nothing is saved and no zip is written; Excel is closed
            ' without saving and the bar is hidden.
            workbook.Close(False)
            app.Quit()

            releaseObject(app)
            releaseObject(workbook)
            releaseObject(sheet)
            app = Nothing

            Me.ProgressBar1.Visible = False
        End If
        Finally
            ' This cleanup runs only when an exception left Excel open, since both normal paths
            ' set app to Nothing.
            If app IsNot Nothing Then
                workbook.Close(False)
                app.Quit()
                releaseObject(sheet)
                releaseObject(workbook)
                releaseObject(app)
            End If
        End Try

        End Using

    End Sub


    Private Sub releaseObject(ByVal obj As Object)
        Try
            ' Releasing the runtime callable wrapper and forcing a collection lets the Excel
            ' process exit; a failed release is ignored.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing

        Finally
            GC.Collect()
        End Try
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try


            ExportToBadgeOnline()
            ' The export audit entry is written only if the export returned without throwing; any
            ' exception goes to the error dialog instead.
            Call InsertToAuditTrail("Export", "Export To Badge Online with Large Data", "", "", "", "")

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub txtStartID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEndID.KeyPress, txtStartID.KeyPress
        ' Both ID boxes accept Enter (13), Backspace (8) and characters that IsNumeric accepts,
        ' and every other key is dropped.
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
End Class
