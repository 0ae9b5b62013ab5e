' Imports employee rows from an Excel workbook into the employee store and records crew codes,
' with a browse step, an optional update of existing records and an audit entry per import. The
' browse button fills the path text box. The import button takes the file extension from that path
' to pick an OLE DB provider, loads the Sheet1 worksheet into a DataTable, then walks the rows in
' order, inserting or updating employees and inserting crews while advancing the progress bar. An
' audit entry is written only when the whole import returns without throwing.
Imports Microsoft.Office.Interop
Imports GARVOVAN.ComponentLib.Notification
Imports System.Data.OleDb
Imports System.IO

Public Class frmImportFromExcelCustom
    Dim objEmployee As New MsEmployees.Employees
    ''' <summary>
    ''' Replaced with a new instance for each imported row, so it holds the last row's data after an
    ''' import.
    ''' </summary>
    Dim objEmployeeData As New MsEmployees.EmployeesData
    Dim objCrew As New MsCrew.Crew
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Serves both as the form key in the group-access lookup and as the form name in audit
    ''' entries.
    ''' </summary>
    Const strFormName As String = "Import From Excel"

    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    ''' <summary>
    ''' Profile "1" is granted access without a lookup; any other profile depends on the group's
    ''' view flag for this form and module.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        If frmMainMenu.GetProfileID() = "1" Then
            Return True
        Else
            objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID(), strFormName, frmMainMenu.GetUserModuleID)
            If Not objGroupAccessData.strView Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Each call builds a fresh record stamped with the current time and user, so nothing carries
    ''' over between entries.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, _
                                   ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)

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
        objAuditTrailData.strDescription = ""
        objAuditTrail.Insert(objAuditTrailData)
    End Sub

    Private Sub p_ShowEx(objEx As Exception)
        Dim msgErr As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        msgErr.ShowDialog()
        msgErr.Dispose()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        Try
            Dim fileType As String = String.Empty
            Dim fileExtention As String = String.Empty

            ' For example "C:\data\staff.xlsx " is trimmed, gives ".xlsx", then "xlsx", which
            ' selects the ACE provider.
            fileType = IO.Path.GetExtension(txtFileExcelPath.Text.Trim)
            fileExtention = fileType.Replace(".", "")

            ImportExcel(txtFileExcelPath.Text.Trim, fileExtention)

            ' Reached only if ImportExcel did not throw, so failed imports leave no audit entry.
            InsertToAuditTrail("Import", strFormName, "", "", "", "")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try

    End Sub

    Private Sub ImportExcel(filePath As String, fileExtention As String)
        Dim xProvider As String = ""
        ' Any extension other than "xls" or "xlsx" leaves the provider string empty, so the open
        ' below fails and the exception reaches the button handler.
        Select Case fileExtention
            Case "xls"
                xProvider = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Extended Properties='Excel 8.0;HDR={1}'"
            Case "xlsx"
                xProvider = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Extended Properties='Excel 8.0;HDR={1}'"
        End Select

        ' HDR=Yes makes the first worksheet row the header, so the column names read below come
        ' from that row.
        xProvider = String.Format(xProvider, filePath, "Yes")

        Dim oleConn As OleDbConnection
        Dim oleCmd As OleDbCommand
        Dim oleAdapter As OleDbDataAdapter
        Dim dTable As DataTable
        Dim schemaTable As DataTable
        Dim tblName As String

        oleConn = New OleDbConnection(xProvider)
        oleCmd = New OleDbCommand
        oleAdapter = New OleDbDataAdapter
        dTable = New DataTable

        oleCmd.Connection = oleConn
        Try
            oleConn.Open()
            schemaTable = oleConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
            tblName = schemaTable.Rows(0)("TABLE_NAME").ToString
            oleConn.Close()

            oleConn.Open()
            ' Reads the worksheet named Sheet1; a workbook without that sheet makes Fill throw.
            oleCmd.CommandText = "SELECT * From [Sheet1$]"
            oleAdapter.SelectCommand = oleCmd
            oleAdapter.Fill(dTable)
            oleConn.Close()
        Finally
            ' Runs even when open or fill fails, so the connection is released before the
            ' exception propagates.
            oleConn.Dispose()
        End Try

        Dim intTotalRow As Integer = 0
        Dim intTotalImport As Integer = 0
        Dim DataRow As DataRow
        Dim objCrewData As MsCrew.CrewData

        intTotalRow = 0
        intTotalImport = 0

        intTotalRow = dTable.Rows.Count

        ' One progress step per data row, so the bar reaches its maximum when the loop ends.
        ProgressBar1.Maximum = intTotalRow
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        For Each DataRow In dTable.Rows
            objEmployeeData = New MsEmployees.EmployeesData
            ' The same empid value fills both the badge and employee numbers. A header row missing
            ' any named column makes the row indexer throw and stops the import partway, keeping
            ' rows already saved.
            objEmployeeData.BadgeNo = DataRow("empid").ToString.Trim
            objEmployeeData.EmployeeNo = DataRow("empid").ToString.Trim
            objEmployeeData.FirstName = DataRow("firstname").ToString.Trim
            objEmployeeData.MiddleName = DataRow("middlename").ToString.Trim
            objEmployeeData.LastName = DataRow("lastname").ToString.Trim
            objEmployeeData.PhoneNo = DataRow("phone").ToString.Trim
            objEmployeeData.Address = DataRow("residenceaddress").ToString.Trim
            objEmployeeData.City = DataRow("city").ToString.Trim
            objEmployeeData.State = DataRow("state").ToString.Trim
            objEmployeeData.PostalCode = DataRow("zip").ToString.Trim
            objEmployeeData.SocialSecurityNo = DataRow("socsec").ToString.Trim
            objEmployeeData.Gender = DataRow("gender").ToString.Trim
            objEmployeeData.strCrew = DataRow("homecrewid").ToString.Trim
            objEmployeeData.dtmCreatedDate = Today.Date
            ' Existence is checked by badge number; existing rows are updated only when the
            ' checkbox is ticked, otherwise skipped and not counted.
            If Not objEmployee.isDatExist(objEmployeeData.BadgeNo, "BadgeNo") Then
                objEmployee.Insert(objEmployeeData)
                intTotalImport = intTotalImport + 1
            Else
                If chkUpdateExistingRecord.Checked = True Then
                    objEmployee.UpdateDataFromExcel(objEmployeeData)
                    intTotalImport = intTotalImport + 1
                End If
            End If

            ' A crew record is inserted for every row, including skipped ones, using the row's
            ' home crew id and name.
            objCrewData = New MsCrew.CrewData
            objCrewData.strCrew = objEmployeeData.strCrew
            objCrewData.strDescription = DataRow("homecrewname").ToString.Trim
            objCrew.Insert(objCrewData)

            ProgressBar1.Increment(1)
        Next

        ' Keeps the reported figure from exceeding the row count, so the message reads like "12 of
        ' 15".
        If intTotalImport > intTotalRow Then
            intTotalImport = intTotalRow
        End If

        ProgressBar1.Visible = False
        GARVOVAN.ComponentLib.Notification.ShowMessage(intTotalImport.ToString & " of " & intTotalRow.ToString & " datas have been imported successfully")
    End Sub

    Private Sub btnBrowse4_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse4.Click
        Try
            Dim FileFilter As String = String.Empty
            Dim SelectedItem As String = String.Empty
            FileFilter = "(*.xlsx)|*.xlsx|(*.xls)|*.xls"
            ' CheckFileExists and CheckPathExists are off, so a typed name that does not exist is
            ' accepted here and only fails when the import opens it.
            Dim objSaveFileDialog As New OpenFileDialog With {
                       .RestoreDirectory = True,
                       .Title = "Choose location And Input File Name.",
                       .AddExtension = True,
                       .CheckFileExists = False,
                       .CheckPathExists = False,
                       .ValidateNames = False,
                       .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop),
                       .Filter = FileFilter,
                       .FileName = ""
              }

            ' Cancelling leaves the current path text unchanged.
            If objSaveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            SelectedItem = objSaveFileDialog.FileName.Trim
            txtFileExcelPath.Text = SelectedItem
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub frmImportFromExcel_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
