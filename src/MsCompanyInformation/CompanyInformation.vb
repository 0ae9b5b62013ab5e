' Reads and writes the CompanyInformation table, which the code treats as company-wide settings:
' none of the UPDATE statements here has a WHERE clause, so each one changes every row, and
' getData maps only the first row it reads. Update, Insert and Delete all go through p_UpdateData,
' which picks a DELETE or one of two UPDATE statements from the mode string and the setting group.
' UpdateReportID and UpdatePathImportEmployeeData each write a single column on their own. Each
' method opens its own connection from strConnection and closes it before returning, and
' CompanyInformationData carries the column values in both directions.
Imports System.Data.SqlClient
Imports BadgeEntry.Setting
Namespace MsCompanyInformation
    Public Class CompanyInformation

        ''' <summary>
        ''' Runs the query through a data reader, calls Read once, and passes the new
        ''' CompanyInformationData and the reader to WinFunction.p_SetDataFromSqlReader to fill it
        ''' from the current row. The reader is closed in the Finally block before the connection is
        ''' closed.
        ''' </summary>
        Public Function getData() As CompanyInformationData
            Dim objDT As New DataTable

            Try
                Using objCon As New SqlConnection(strConnection)
                objCon.Open()
                Dim strsql As String
                strsql = "SELECT *  FROM CompanyInformation"
                Dim objSqlCommand As New SqlCommand
                objSqlCommand.Connection = objCon
                objSqlCommand.CommandText = strsql

                Dim objDReader As SqlDataReader = objSqlCommand.ExecuteReader()
                Dim objData As CompanyInformationData = Nothing
                Dim objFunction As New WinFunction
                Try
                    ' Moves to the first row; any later rows are never read.
                    objDReader.Read()

                    objData = New CompanyInformationData
                    objFunction.p_SetDataFromSqlReader(objData, objDReader)

                Catch ex As Exception
                    Throw ex
                Finally
                    ' The reader is closed here whether or not the mapping step threw, so it is no
                    ' longer open when objCon.Close runs.
                    If Not objDReader.IsClosed Then
                        objDReader.Close()
                    End If
                End Try

                objCon.Close()

                Return objData
                End Using

            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' strJenisSetting chooses which UPDATE runs in p_UpdateData: "MainSetting" writes the
        ''' export settings, and any other value writes the company and report fields. The mode
        ''' string "Edit" is not itself tested there.
        ''' </summary>
        Public Sub Update(ByVal objData As CompanyInformationData, strJenisSetting As String)
            p_UpdateData("Edit", objData, strJenisSetting)
        End Sub

        ''' <summary>
        ''' p_UpdateData tests only for "Delete" and "MainSetting", so this call with "New" and an
        ''' empty setting group runs the same full UPDATE as an edit of the non-main settings, not
        ''' an INSERT.
        ''' </summary>
        Public Sub Insert(ByVal objData As CompanyInformationData)
            p_UpdateData("New", objData, "")
        End Sub

        ''' <summary>
        ''' The key is placed in CompanyName because the DELETE branch matches rows on that column;
        ''' the other fields of the object stay empty and are not used.
        ''' </summary>
        Public Sub Delete(ByVal strID As String)
            Dim objData As New CompanyInformationData
            objData.CompanyName = strID

            p_UpdateData("Delete", objData, "")
        End Sub

        ''' <summary>
        ''' par_function is checked only for "Delete"; for any other value strJenisSetting decides
        ''' the statement. AddWithValue takes each parameter's SQL type from its .NET value, and
        ''' every CompanyInformationData field used here is a string.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As CompanyInformationData, ByVal strJenisSetting As String)

            Using objCon As New SqlConnection(strConnection)
            objCon.Open()
            Dim strsql As String = String.Empty
            Dim objSqlCommand As New SqlCommand
            objSqlCommand.Connection = objCon

            ' The two update branches overlap on CompanyName, ExportToBadgeOnline and
            ' ExportToDatatrackPath. Both callers must supply current values for these fields, or
            ' the stored values are overwritten.
            If par_function = "Delete" Then
                ' Removes every row whose CompanyName equals the value, so all rows sharing a
                ' duplicate name are removed together.
                strsql = "DELETE FROM CompanyInformation WHERE CompanyName = @strCompanyName"
                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@strCompanyName", objData.CompanyName)
            ElseIf strJenisSetting = "MainSetting" Then
                ' Export-setting group with seven columns and no WHERE clause, so the values
                ' replace those in every row. The parameters are added in a different order from
                ' the SQL text; SqlClient binds them by name, so the order does not matter.
                strsql = "Update CompanyInformation SET CompanyName = @strCompanyName, ExportToDatatrackPath = @ExportToDatatrackPath, ExportToPDF = @ExportToPDF, ExportToBadgeOnline = @ExportToBadgeOnline, ExportToDatatech = @ExportToDatatech, ExportToFamousPath = @ExportToFamousPath, ExportToExcel = @ExportToExcel"
                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@strCompanyName", objData.CompanyName)
                objSqlCommand.Parameters.AddWithValue("@ExportToBadgeOnline", objData.ExportToBadgeOnline)
                objSqlCommand.Parameters.AddWithValue("@ExportToDatatrackPath", objData.ExportToDatatrackPath)
                objSqlCommand.Parameters.AddWithValue("@ExportToPDF", objData.ExportToPDF)
                objSqlCommand.Parameters.AddWithValue("@ExportToDatatech", objData.ExportToDatatech)
                objSqlCommand.Parameters.AddWithValue("@ExportToFamousPath", objData.ExportToFamousPath)
                objSqlCommand.Parameters.AddWithValue("@ExportToExcel", objData.ExportToExcel)

            Else
                ' Company and report group with twelve columns, also applied to every row.
                ' ExportToPDF, ExportToDatatech, ExportToFamousPath and ExportToExcel are not set
                ' here, so they keep the values the MainSetting branch last wrote.
                strsql = "Update CompanyInformation SET CompanyName = @strCompanyName, CompanyLogo = @CompanyLogo, UseCompanyNameInReport = @UseCompanyNameInReport, strYear = @strYear, strTopLeftColumnType = @strTopLeftColumnType, ExportToBadgeOnline = @ExportToBadgeOnline, CompanyLogoImage = @CompanyLogoImage, strCrew = @strCrew, ExportToDatatrackPath = @ExportToDatatrackPath, strPhoneNo = @strPhoneNo, strDescription = @strDescription, strJob = @strJob"
                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@strCompanyName", objData.CompanyName)
                objSqlCommand.Parameters.AddWithValue("@CompanyLogo", objData.CompanyLogo)
                objSqlCommand.Parameters.AddWithValue("@UseCompanyNameInReport", objData.UseCompanyNameInReport)
                objSqlCommand.Parameters.AddWithValue("@strYear", objData.strYear)
                objSqlCommand.Parameters.AddWithValue("@strTopLeftColumnType", objData.strTopLeftColumnType)
                objSqlCommand.Parameters.AddWithValue("@ExportToBadgeOnline", objData.ExportToBadgeOnline)
                objSqlCommand.Parameters.AddWithValue("@CompanyLogoImage", objData.CompanyLogoImage)
                objSqlCommand.Parameters.AddWithValue("@strCrew", objData.strCrew)
                objSqlCommand.Parameters.AddWithValue("@ExportToDatatrackPath", objData.ExportToDatatrackPath)
                objSqlCommand.Parameters.AddWithValue("@strPhoneNo", objData.strPhoneNo)
                objSqlCommand.Parameters.AddWithValue("@strDescription", objData.strDescription)
                objSqlCommand.Parameters.AddWithValue("@strJob", objData.strJob)
            End If
            ' The affected-row count is discarded, so an UPDATE against an empty table changes
            ' nothing and raises no error.
            objSqlCommand.ExecuteNonQuery()

            objCon.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Writes ReportID in every row after Trim, so " R01 " is stored as "R01". A null argument
        ''' throws on Trim before the command executes.
        ''' </summary>
        Public Sub UpdateReportID(ByVal strReportID As String)
            Using objCon As New SqlConnection(strConnection)
            objCon.Open()
            Dim strsql As String = String.Empty
            Dim objSqlCommand As New SqlCommand
            objSqlCommand.Connection = objCon

            strsql = "Update CompanyInformation SET ReportID = @ReportID"
            objSqlCommand.CommandText = strsql
            objSqlCommand.Parameters.AddWithValue("@ReportID", strReportID.Trim)
            objSqlCommand.ExecuteNonQuery()

            objCon.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Follows the same pattern as UpdateReportID: the trimmed directory text replaces
        ''' ImportEmployeePath in every row.
        ''' </summary>
        Public Sub UpdatePathImportEmployeeData(ByVal strDirectory As String)
            Using objCon As New SqlConnection(strConnection)
            objCon.Open()
            Dim strsql As String = String.Empty
            Dim objSqlCommand As New SqlCommand
            objSqlCommand.Connection = objCon

            strsql = "Update CompanyInformation SET ImportEmployeePath = @ImportEmployeePath "
            objSqlCommand.CommandText = strsql
            objSqlCommand.Parameters.AddWithValue("@ImportEmployeePath", strDirectory.Trim)
            objSqlCommand.ExecuteNonQuery()

            objCon.Close()
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' Holds one CompanyInformation row. Every field defaults to an empty string or zero, so an
    ''' object built only for Delete carries no leftover values. The fields used in the SQL above
    ''' share their column names.
    ''' </summary>
    Public Class CompanyInformationData
        Public PasswordAccess As String = String.Empty
        Public CompanyName As String = String.Empty
        Public LogImportCount As Integer = 0
        Public ExportToDatatrackPath As String = String.Empty
        Public ExportToFamousPath As String = String.Empty
        Public ExportToPDF As String = String.Empty
        Public ExportToBadgeOnline As String = String.Empty
        Public ExportToDatatech As String = String.Empty
        Public ImportEmployeePath As String = String.Empty
        Public CompanyLogo As String = String.Empty
        Public ReportID As String = String.Empty
        Public UseCompanyNameInReport As String = String.Empty
        Public strYear As String = String.Empty
        Public strTopLeftColumnType As String = String.Empty
        Public CompanyLogoImage As String = String.Empty
        Public strCrew As String = String.Empty
        Public strPhoneNo As String = String.Empty
        Public strDescription As String = String.Empty
        Public ExportToExcel As String = String.Empty
        Public strJob As String = String.Empty
    End Class

End Namespace
