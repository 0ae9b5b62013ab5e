' Imports employee records from a sheet named Sheet1 in a user-chosen Excel workbook into the
' employee store. It inserts badges it has not seen and can optionally update existing ones. The
' browse button fills the path box; the import button passes the path's extension to ImportExcel
' and then writes one audit trail entry, and any exception from either step is shown through
' p_ShowEx. ImportExcel loads the sheet into a DataTable over OLE DB, maps each row to an
' EmployeesData, and reports progress on ProgressBar1 and a final count.
Imports GARVOVAN.ComponentLib
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Data.OleDb

Public Class frmImportFromExcelCustom2
    Dim objEmployee As New MsEmployees.Employees
    ''' <summary>
    ''' Replaced with a new object for each imported row, so after an import it holds the last row
    ''' processed.
    ''' </summary>
    Dim objEmployeeData As New MsEmployees.EmployeesData
    Dim objCrew As New MsCrew.Crew
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Serves both as the form key for the group access lookup and as the form name in audit
    ''' entries.
    ''' </summary>
    Const strFormName As String = "Import From Excel"
    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    Private Function CheckAuthorize() As Boolean
        ' Profile "1" bypasses the lookup; any other profile is authorized only when its group's
        ' entry for this form has strView set.
        If frmMainMenu.GetProfileID() = "1" Then Return True

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID(), strFormName, frmMainMenu.GetUserModuleID())
        If objGroupAccessData.strView = False Then
            Return False
        End If
        Return True
    End Function

    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
        ' A new object per call keeps values from an earlier entry from carrying over; subform,
        ' field and description are always stored blank.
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

    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim msg As New frmExceptionHandlerMsgBox(objEx)
        msg.ShowDialog()
        msg.Dispose()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            Dim extension As String = String.Empty
            extension = System.IO.Path.GetExtension(txtFileExcelPath.Text.Trim)
            extension = extension.Replace(".", "")
            ImportExcel(txtFileExcelPath.Text.Trim, extension)
            ' Reached only when ImportExcel returns without throwing, so an import that stops
            ' midway leaves its earlier rows saved but writes no audit entry.
            InsertToAuditTrail("Import", strFormName, "", "", "", "")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub ImportExcel(ByVal filePath As String, ByVal fileExtention As String)
        Dim ProviderString As String = ""

        ' The match is case-sensitive; any other extension leaves the connection string empty, so
        ' cn.Open throws and the click handler shows the error.
        Select Case fileExtention
            Case "xls"
                ProviderString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Extended Properties='Excel 8.0;HDR={1}'"
            Case "xlsx"
                ProviderString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Extended Properties='Excel 8.0;HDR={1}'"
        End Select

        ' HDR=Yes makes the sheet's first row the column names that the loop reads, such as empid
        ' and dob.
        ProviderString = String.Format(ProviderString, filePath, "Yes")
        Dim cn As OleDbConnection = New OleDbConnection(ProviderString)
        Dim adoCmd As OleDbCommand = New OleDbCommand
        Dim adp As OleDbDataAdapter = New OleDbDataAdapter
        Dim dtDatInExcel As New DataTable
        Dim dt As DataTable
        Dim tableNameStr As String

        adoCmd.Connection = cn

        Try
        cn.Open()
        dt = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
        tableNameStr = dt.Rows(0)("TABLE_NAME").ToString
        cn.Close()

        cn.Open()
        ' The query always names Sheet1, so a workbook without a sheet of that name makes Fill
        ' throw.
        adoCmd.CommandText = ("SELECT * From [Sheet1$]")
        adp.SelectCommand = adoCmd
        adp.Fill(dtDatInExcel)
        cn.Close()
        Finally
            ' Disposes the connection even when Open or Fill throws.
            cn.Dispose()
        End Try

        Dim sum As Integer = 0
        Dim counter As Integer = 0

        sum = dtDatInExcel.Rows.Count
        ' With an empty sheet the loop is skipped and the message reads "0 of 0".
        ProgressBar1.Maximum = sum
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        For Each row As DataRow In dtDatInExcel.Rows

            objEmployeeData = New MsEmployees.EmployeesData

            ' Badge numbers are zero-padded to six digits for the duplicate check, e.g. empid
            ' "123" gives BadgeNo "000123" while EmployeeNo stays "123".
            objEmployeeData.BadgeNo = row("empid").ToString.Trim.PadLeft(6, "0")

            objEmployeeData.EmployeeNo = row("empid").ToString.Trim
            objEmployeeData.FirstName = row("firstname").ToString.Trim
            objEmployeeData.MiddleName = ""
            objEmployeeData.LastName = row("lastname").ToString.Trim
            objEmployeeData.PhoneNo = ""
            objEmployeeData.Address = ""
            objEmployeeData.City = ""
            objEmployeeData.State = ""
            objEmployeeData.PostalCode = ""
            ' Dashes are removed, so "123-45-6789" is stored as "123456789".
            objEmployeeData.SocialSecurityNo = row("socsec").ToString.Trim.Replace("-", "")
            Dim gender As String = row("gender").ToString.Trim
            objEmployeeData.Gender = gender
            objEmployeeData.strCrew = ""
            objEmployeeData.NewHire = "0"
            objEmployeeData.Training = "0"

            Dim strDateOfBirth As String = row("dob").ToString.Trim
            ' A dob of "3/7/1985 12:00:00 AM" splits into "3", "7" and "1985 12:00:00 AM"; padding
            ' and the first four characters of the year give "03/07/1985". Fewer than three parts
            ' throws and ends the import at that row.
            Dim spDateOfBirth As String() = strDateOfBirth.Split("/")
            strDateOfBirth = spDateOfBirth(0).PadLeft(2, "0") + "/" + _
                     spDateOfBirth(1).PadLeft(2, "0") + "/" + _
                     spDateOfBirth(2).Substring(0, 4)
            strDateOfBirth = strDateOfBirth.Replace(" 12:00:00 AM", "")
            ' CDate parses the rebuilt text using the current culture's date order.
            objEmployeeData.dtmBOD = CDate(strDateOfBirth)

            Dim strMaritalstatus As String = row("MStatus").ToString.Trim
            Dim maritalstatus As String = ""
            ' "S" maps to "1" and "M" to "2"; any other value passes an empty string. The status
            ' is passed to inserts only, not to updates.
            If strMaritalstatus = "S" Then
                maritalstatus = "1"
            ElseIf strMaritalstatus = "M" Then
                maritalstatus = "2"
            End If
            objEmployeeData.dtmCreatedDate = Today.Date


            ' Counts inserts and, when the checkbox is set, updates; existing badges skipped
            ' without updating are not counted.
            If objEmployee.isDatExist(objEmployeeData.BadgeNo, "BadgeNo") = False Then
                objEmployee.InsertFromExcelCustom(objEmployeeData, maritalstatus)
                counter = counter + 1
            Else
                If chkUpdateExistingRecord.Checked = True Then
                    objEmployee.UpdateDataFromExcel(objEmployeeData)
                    counter = counter + 1
                End If
            End If


            ProgressBar1.Increment(1)
        Next
        If counter > sum Then counter = sum
        ProgressBar1.Visible = False
        Notification.ShowMessage(counter.ToString + " of " + sum.ToString + " datas have been imported successfully")
    End Sub

    Private Sub btnBrowse4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse4.Click
        Try
            Dim AllFile As String = String.Empty
            Dim strFileName As String = String.Empty
            AllFile = "(*.xlsx)|*.xlsx|(*.xls)|*.xls"
            Dim objFileDialog As New System.Windows.Forms.OpenFileDialog
            objFileDialog.RestoreDirectory = True

            With objFileDialog
                .Title = "Choose location And Input File Name."
                .AddExtension = True
                ' With these checks off, a typed name for a file that does not exist is still
                ' accepted and only fails later at import.
                .CheckFileExists = False
                .CheckPathExists = False
                .ValidateNames = False
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                .Filter = AllFile
                .FileName = ""
            End With

            ' Cancelling leaves the current path in the text box unchanged.
            If objFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            strFileName = objFileDialog.FileName.Trim

            txtFileExcelPath.Text = strFileName

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub frmImportFromExcel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
