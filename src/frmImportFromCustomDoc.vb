Imports BadgeEntry.Setting
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsGroupAccess
Imports GARVOVAN.ComponentLib
Imports BadgeEntry.MsAuditTrailHistory
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb

Public Class frmImportFromCustomDoc

    Private objEmployee As New Employees
    Private objEmployeeData As New EmployeesData
    Private objGroupAccess As New GroupAccess
    Private objGroupAccessData As New GroupAccessData
    Private Const strFormName = "Import From Excel"
    Private objAuditTrail As New AuditTrailHistory
    Private objAuditTrailData As New AuditTrailHistoryData

#Region "Function & Procedure"

    Private Function CheckAuthorize() As Boolean
        ' Profile "1" skips the group access lookup and always has access.
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)

        If objGroupAccessData.strView = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Stores the current user and time. SubForm, Field and Description are always saved blank.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, _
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

    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim frm As New frmExceptionHandlerMsgBox(objEx)
        frm.ShowDialog()
        frm.Dispose()
    End Sub
#End Region

#Region "Event handler"

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            ImportExcel()
            ' This also runs when ImportExcel exits early for a missing path or an empty sheet.
            InsertToAuditTrail("Import", strFormName, "", "", "", "")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub ImportExcel()
        If txtFileExcelPath.Text = String.Empty Then
            MsgBox("You must select the excel file")
            Exit Sub
        End If

        ' With a maximum of 2, the single increment shows the bar half full while the workbook
        ' opens.
        ProgressBar1.Maximum = 2 ' this code is assumed that the connection of excel is openning, just increase 1
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ProgressBar1.Increment(1)

        Dim strExt As String = String.Empty

        '   get the extension of file excel
        strExt = IO.Path.GetExtension(txtFileExcelPath.Text.Trim)
        strExt = strExt.Replace(".", "")

        Dim strFilename As String = String.Empty
        '   get the full path and fule name
        strFilename = txtFileExcelPath.Text.Trim

        Dim DBConnection As SqlConnection = Nothing
        Dim oConn As OleDbConnection = Nothing
        Try

            Dim strConnString As String = ""
            ' .xls needs the Jet provider and .xlsx needs ACE. Any other extension leaves the
            ' connection string empty.
            Select Case strExt
                Case "xls"
                    strConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Extended Properties='Excel 8.0;HDR={1}'"
                Case "xlsx"
                    strConnString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Extended Properties='Excel 8.0;HDR={1}'"

            End Select
            strConnString = String.Format(strConnString, strFilename, "Yes")

            'create the database query
            oConn = New OleDbConnection(strConnString)
            Dim oCmd As New OleDbCommand
            Dim oDa As New OleDbDataAdapter
            Dim dt As New DataTable

            oCmd.Connection = oConn
            'get all the worksheet name on current workbook
            oConn.Open()
            Dim dtSheet As DataTable = oConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
            Dim strSheetName As String = dtSheet.Rows(0)("TABLE_NAME").ToString
            oConn.Close()

            'get the data from WB
            oConn.Open()
            ' The data always comes from the sheet named DocDetails, whatever sheet the schema
            ' lists first. HDR=Yes makes row one the header, so the columns are read by header
            ' name.
            oCmd.CommandText = "SELECT * From [DocDetails$]"
            oDa.SelectCommand = oCmd
            oDa.Fill(dt)
            oConn.Close()

            '   =================================
            '   START MAPPING EXCEL COLOMN TO DB
            '   Do save the data into DB
            '   =================================
            Dim dataCount As Integer = 0
            Dim Count As Integer = 0

            '   the file count
            dataCount = dt.Rows.Count

            '   if empty data file it will be execute below code
            If dataCount <= 0 Then
                MsgBox("There is no data in file excel")
                Exit Sub
            End If

            '   connect into DB connection.
            DBConnection = New SqlConnection(strConnection)
            DBConnection.Open()
            Dim tran As SqlTransaction = DBConnection.BeginTransaction()

            Dim DBCommand As SqlCommand
            DBCommand = DBConnection.CreateCommand
            DBCommand.Transaction = tran

            '   delete the current table for new data
            DBCommand.CommandText = "DELETE FROM QuestionaireQuestion;"
            ' This runs before any row is saved, inside the transaction, so an error after it
            ' is rolled back and QuestionaireQuestion keeps its rows.
            DBCommand.ExecuteNonQuery()

            Dim cmdSave As SqlDataAdapter
            Dim dtSave As DataTable
            Dim drSave As DataRow

            '   for update the contents of a DataTable to the database,
            '   do the SELECT statement return no rows
            cmdSave = New SqlDataAdapter("SELECT * FROM QuestionaireQuestion;", DBConnection)
            cmdSave.SelectCommand.Transaction = tran
            dtSave = New DataTable
            cmdSave.Fill(dtSave)

            '   start load data
            dtSave.BeginLoadData()

            ' The bar is then reset to count one step per Excel row.
            ProgressBar1.Maximum = dataCount
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True

            '   importing the file excel row return into current datatable
            For Each row As DataRow In dt.Rows
                '   set the current row data to datatable row save
                drSave = dtSave.NewRow

                drSave("ItemID") = s_NullValue(row("ItemCode")) 'kodeitem
                drSave("EnglishText") = s_NullValue(row("ItemTextEn")) 'teksitemdiinggris
                drSave("SpanishText") = s_NullValue(row("ItemTextSp")) 'teksitemdispanyol
                drSave("OrderNo") = i_NullValue(row("ItemOrder")) 'urutanitem
                drSave("DataType") = i_NullValue(row("ItemType")) 'tipeitem
                drSave("strGroup") = i_NullValue(row("Group")) 'group

                dtSave.Rows.Add(drSave)
                Count = dataCount + 1
                ProgressBar1.Increment(1)
            Next
            '   end of import data

            'call the code demand the end of load data
            dtSave.EndLoadData()

            ' The builder must exist before Update so the adapter can generate its InsertCommand.
            ' Every row in dtSave is Added, so Update sends one INSERT per row.
            Dim CommandBuilder As New SqlCommandBuilder(cmdSave)

            'save all changes in to the database
            cmdSave.Update(dtSave)
            tran.Commit()

            '   close the db connetion
            DBConnection.Close()

            ProgressBar1.Visible = False

            MsgBox("DONE")

        Catch ex As Exception
            If Not DBConnection Is Nothing Then
                If DBConnection.State = ConnectionState.Open Then
                    DBConnection.Close()
                End If
            End If
            Throw

        Finally
            If Not oConn Is Nothing Then
                oConn.Dispose()
            End If
            ProgressBar1.Visible = False
        End Try
    End Sub

    Private Sub btnBrowse4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowse4.Click
        Try
            Dim strFilter As String
            Dim fd As OpenFileDialog
            Dim strPathName As String
            Dim strFileName As String

            strFileName = String.Empty
            strPathName = String.Empty

            ' xlsx is listed first, so it is the default filter.
            strFilter = "(*.xlsx)|*.xlsx|(*.xls)|*.xls"
            fd = New OpenFileDialog
            fd.RestoreDirectory = True
            With fd
                .Title = "Choose location And Input File Name."
                .AddExtension = True 'True: tambahkan nama*.extensi di akhir file name
                .CheckFileExists = False 'False: gunakan nama file yang tak ada
                .CheckPathExists = False 'False: gunakan path yg tak ada
                .ValidateNames = False
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                .Filter = strFilter
                .FileName = ""
            End With
            If fd.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            strPathName = fd.FileName.Trim
            txtFileExcelPath.Text = strPathName
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every opening of the form is logged as a View.
    ''' </summary>
    Private Sub frmImportFromExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        InsertToAuditTrail("View", strFormName, "", "", "", "")
    End Sub
#End Region

#Region "Summary Error handler"

    ''' <summary>
    ''' DBNull is not Nothing and its ToString is empty, so a blank cell becomes "".
    ''' </summary>
    Protected Function s_NullValue(ByVal object_string As Object) As String
        If object_string Is Nothing Then
            Return String.Empty
        End If
        Return object_string.ToString.Trim
    End Function

    ''' <summary>
    ''' A missing or blank numeric cell is stored as 0.
    ''' </summary>
    Protected Function i_NullValue(ByVal object_int As Object) As Integer
        If object_int Is Nothing OrElse IsDBNull(object_int) Then
            Return 0
        End If
        ' Excel numbers usually arrive as Double, and Convert.ToInt32 rounds half to even: 2.5
        ' becomes 2 and 3.5 becomes 4. Text that is not a number throws, and the import stops
        ' after the delete.
        Return Convert.ToInt32(object_int)
    End Function

#End Region

End Class
