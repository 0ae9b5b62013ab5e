' Merges employees from a second SQL Server Compact (.sdf) file into the current data store. The
' browse button writes the chosen file path into txtSecondDBPath, and the export button reads that
' path to load the file's whole Employee table into memory. Each row is then inserted as a new
' employee through objEmployee, while a progress bar advances. Any exception is shown through a
' shared dialog.
Imports System.Data.SqlServerCe
Imports GARVOVAN.ComponentLib.Notification

Public Class frmMergeData
    Dim objEmployee As New MsEmployees.Employees
    Dim objEmployeeData As New MsEmployees.EmployeesData
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Passed to the group-access lookup as the form key, so it must match the form name stored
    ''' with the access records.
    ''' </summary>
    Const strFormName As String = "Merge Data"

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Profile ID "1" is granted access without a lookup; any other profile gets the strView flag
    ''' of the access record for its user group, this form and its module.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        ''If Profile = System Admin then allow all add update delete view
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        Else
            ''Checking Authorize Group Access
            objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
            If objGroupAccessData.strView = False Then
                Return False
            Else
                Return True
            End If
            ''End Checking Authorized Group Access
        End If
    End Function

    Private Sub p_ShowEx(ByVal objEx As Exception)
        ' The dialog is disposed after ShowDialog returns, because a form shown modally is not
        ' disposed when it closes.
        Dim objfrmExceptionHandlerMsgBox As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        objfrmExceptionHandlerMsgBox.ShowDialog()
        objfrmExceptionHandlerMsgBox.Dispose()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            ProgressBar1.Visible = True
            ' The data source is the trimmed textbox value, so an empty or wrong path fails at
            ' Fill and is handled by the outer Catch.
            Dim strConnection As String = "Data Source=" + txtSecondDBPath.Text.Trim + ";" + "Persist Security Info=False;Password=YOUR_DB_PASSWORD; File Mode=Read Write; Max Database Size = 4091;"

            Dim sqlConnection1 As SqlCeConnection
            sqlConnection1 = New SqlCeConnection(strConnection)
            Dim strQuery As String = "SELECT * FROM Employee"

            Dim da As New SqlCeDataAdapter(strQuery, sqlConnection1)
            Dim cb As New SqlCeCommandBuilder(da)

            Dim ds As New DataSet
            ' The Finally releases the adapter, builder and connection even if Fill throws. The
            ' filled DataSet stays usable afterwards because its rows are held in memory.
            Try
                da.Fill(ds, "MsEmployee2")
            Finally
                cb.Dispose()
                da.Dispose()
                sqlConnection1.Dispose()
            End Try

            ' This name must match the table name given to Fill.
            Dim dt As DataTable = ds.Tables("MsEmployee2")
            ProgressBar1.Value = 0
            ' With 250 source rows, Maximum becomes 250 and the bar is full after the last insert.
            ' With zero rows the loop is skipped, but the completion message is still shown.
            ProgressBar1.Maximum = dt.Rows.Count


            For Each dr As DataRow In dt.Rows
                ' A fresh data object is made for each row. ID is set to 0 rather than read from
                ' the row.
                objEmployeeData = New MsEmployees.EmployeesData
                objEmployeeData.ID = 0
                ' Each dr.Item value is an Object converted on assignment. A missing column or a
                ' DBNull that can't convert throws and stops the loop.
                objEmployeeData.BadgeNo = dr.Item("BadgeNo")
                objEmployeeData.EmployeeNo = dr.Item("EmployeeNo")
                objEmployeeData.FirstName = dr.Item("FirstName")
                objEmployeeData.MiddleName = dr.Item("MiddleName")
                objEmployeeData.LastName = dr.Item("LastName")
                objEmployeeData.SecondLastName = dr.Item("SecondLastName")
                objEmployeeData.TandemElement = dr.Item("TandemElement")
                objEmployeeData.strCustomField1 = dr.Item("strCustomField1")
                objEmployeeData.strCustomField2 = dr.Item("strCustomField2")
                objEmployeeData.strCustomField3 = dr.Item("strCustomField3")
                objEmployeeData.strCustomField4 = dr.Item("strCustomField4")
                objEmployeeData.strCustomField5 = dr.Item("strCustomField5")
                objEmployeeData.strCustomFieldValue1 = dr.Item("strCustomFieldValue1")
                objEmployeeData.strCustomFieldValue2 = dr.Item("strCustomFieldValue2")
                objEmployeeData.strCustomFieldValue3 = dr.Item("strCustomFieldValue3")
                objEmployeeData.strCustomFieldValue4 = dr.Item("strCustomFieldValue4")
                objEmployeeData.strCustomFieldValue5 = dr.Item("strCustomFieldValue5")
                objEmployeeData.dtmCreatedDate = dr.Item("dtmCreatedDate")
                objEmployeeData.EmployeeImage = dr.Item("EmployeeImage")
                objEmployeeData.EmployeeImageReport = dr.Item("EmployeeImageReport")
                ' Inserts run one at a time with no enclosing transaction here, so rows inserted
                ' before a failure are kept.
                objEmployee.Insert(objEmployeeData)

                ' Maximum is set to the row count before the loop, so each row adds one step.
                ProgressBar1.Increment(1)
            Next

            ShowMessage("Merge Data Completed")
            ' This runs on success; the Catch block hides the bar after an exception.
            ProgressBar1.Visible = False
        Catch ex As Exception
            ' Hides the bar whether the failure happened while reading the file or partway through
            ' the inserts.
            ProgressBar1.Visible = False
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnBrowse4_Click(sender As Object, e As EventArgs) Handles btnBrowse4.Click
        Try
            Dim strFilter As String = String.Empty
            Dim strPath As String = String.Empty
            strFilter = "(*.sdf)|*.sdf"

            Dim openDialog As New OpenFileDialog
            openDialog.RestoreDirectory = True
            With openDialog
                .Title = "Choose location And Input File Name."

                .AddExtension = True
                ' The existence and name checks are turned off, so any typed name is accepted and
                ' a bad path only surfaces at export.
                .CheckFileExists = False
                .CheckPathExists = False
                .ValidateNames = False
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                .Filter = strFilter
                .FileName = ""

            End With

            ' Cancelling leaves the previously chosen path in the textbox unchanged.
            If openDialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                strPath = openDialog.FileName.Trim
                Me.txtSecondDBPath.Text = strPath
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
End Class
