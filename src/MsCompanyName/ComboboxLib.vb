' Data access for two lookup tables, MsCompanyName and MsCrew. Each table has a manager class that
' opens a fresh SqlConnection from Setting.strConnection on every call, and a plain data class
' whose public fields mirror the table's columns. Reads come back either as a DataTable or as a
' single data object filled from a SqlDataReader through WinFunction. Insert, Update and Delete
' all pass a mode string of "New", "Edit" or "Delete" to a private p_UpdateData, which picks the
' SQL and parameters. The managers keep no connection or state between calls, so their methods
' need no particular call order.
Namespace MsCompanyName
    Public Class CompanyName
        ''' <summary>
        ''' Returns every row and column of MsCompanyName. The catch below is empty, so on any
        ''' failure the caller gets whatever the DataTable holds at that point, possibly an empty
        ''' table with no columns.
        ''' </summary>
        Public Function GetDataTable() As DataTable
            Dim dttable As New DataTable()
            Try
                Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
                conDB.Open()

                Dim commandDB As New SqlClient.SqlCommand()
                Dim adapter As SqlClient.SqlDataAdapter

                Dim strSQL As String

                strSQL = "SELECT * FROM MsCompanyName"

                commandDB.CommandText = strSQL
                commandDB.Connection = conDB

                ' The adapter reuses the connection that is already open, and Fill leaves an
                ' already open connection open, so the explicit Close and the Using both still
                ' apply.
                adapter = New SqlClient.SqlDataAdapter(commandDB)

                adapter.Fill(dttable)
                ' Closing here is followed by disposal at End Using, which is harmless on a closed
                ' connection.
                conDB.Close()
                End Using
            Catch ex As Exception

            End Try
            Return dttable
        End Function

        ''' <summary>
        ''' Builds a one-column table, strCompanyName, for binding to a list control.
        ''' </summary>
        Public Function GetDataTableForCombo() As DataTable
            Dim dttable As New DataTable()
            Try
                Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
                conDB.Open()

                Dim commandDB As New SqlClient.SqlCommand()
                Dim adapter As SqlClient.SqlDataAdapter

                Dim strSQL As String

                ' The UNION ALL adds one row with an empty name to the real names, so a bound list
                ' offers a blank choice as well as every company.
                strSQL = "SELECT '' as strCompanyName UNION ALL SELECT strCompanyName FROM MsCompanyName"

                commandDB.CommandText = strSQL
                commandDB.Connection = conDB

                adapter = New SqlClient.SqlDataAdapter(commandDB)

                adapter.Fill(dttable)
                conDB.Close()
                End Using
            Catch ex As Exception
                ' A bare Throw passes the original exception and its stack trace to the caller, so
                ' unlike GetDataTable, a failure here is not hidden.
                Throw
            End Try
            Return dttable
        End Function

        ''' <summary>
        ''' Looks up one company by its strCompanyName, whatever the parameter name suggests, and
        ''' returns Nothing when no row matches.
        ''' </summary>
        Public Function getDatByID(ByVal strID As String) As CompanyNameData
            Dim dttable As New DataTable()

            Try
                Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
                conDB.Open()

                Dim strSQL As String

                ' TOP 1 returns a single row even if several rows share the name, and no ORDER BY
                ' decides which one.
                strSQL = "SELECT TOP 1 * FROM MsCompanyName  WHERE strCompanyName = @strID"

                Dim commandDB As New SqlClient.SqlCommand()
                commandDB.Connection = conDB
                commandDB.CommandText = strSQL
                ' AddWithValue infers the parameter type from the .NET String, so the name is sent
                ' as nvarchar.
                commandDB.Parameters.AddWithValue("@strID", strID)

                Dim oReader As SqlClient.SqlDataReader = commandDB.ExecuteReader

                Dim clsData As CompanyNameData = Nothing

                Dim clsFunction As New WinFunction
                Try
                    ' HasRows is checked first, so a single Read always lands on the one row that
                    ' TOP 1 allows.
                    If oReader.HasRows Then
                        oReader.Read()

                        clsData = New CompanyNameData

                        ' Hands the new object and the reader, positioned on the row, to
                        ' WinFunction.p_SetDataFromSqlReader.
                        clsFunction.p_SetDataFromSqlReader(clsData, oReader)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The reader is closed in Finally on both success and failure, before the
                    ' connection is closed, because a connection can serve only one open reader at
                    ' a time.
                    If Not oReader.IsClosed Then
                        oReader.Close()
                    End If
                End Try

                conDB.Close()

                ' Returning inside Using still disposes the connection on the way out.
                Return clsData
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Same lookup as getDatByID, but it matches the numeric ID column. The string is compared
        ''' with ID by the server, so it should hold a number such as "12". This is the lookup that
        ''' yields the ID that the Edit branch of p_UpdateData matches on.
        ''' </summary>
        Public Function getDatByIDRealID(ByVal strID As String) As CompanyNameData
            Dim dttable As New DataTable()

            Try
                Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
                conDB.Open()

                Dim strSQL As String

                strSQL = "SELECT TOP 1 * FROM MsCompanyName  WHERE ID = @strID"

                Dim commandDB As New SqlClient.SqlCommand()
                commandDB.Connection = conDB
                commandDB.CommandText = strSQL
                commandDB.Parameters.AddWithValue("@strID", strID)

                Dim oReader As SqlClient.SqlDataReader = commandDB.ExecuteReader

                Dim clsData As CompanyNameData = Nothing

                Dim clsFunction As New WinFunction
                Try
                    If oReader.HasRows Then
                        oReader.Read()

                        clsData = New CompanyNameData

                        clsFunction.p_SetDataFromSqlReader(clsData, oReader)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    If Not oReader.IsClosed Then
                        oReader.Close()
                    End If
                End Try

                conDB.Close()

                Return clsData
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function
        ''' <summary>
        ''' The two recognized tipe values, "ID" and "CompanyName", run the same query on
        ''' strCompanyName. Any other value leaves strSQL empty.
        ''' </summary>
        Public Function isDataExist(ByVal strID As String, ByVal tipe As String) As Boolean
            Try
                Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
                conDB.Open()

                Dim strSQL As String

                strSQL = String.Empty

                If tipe = "ID" Then
                    strSQL = "SELECT strCompanyName FROM MsCompanyName  WHERE strCompanyName = @strID"
                ElseIf tipe = "CompanyName" Then
                    strSQL = "SELECT strCompanyName FROM MsCompanyName  WHERE strCompanyName = @strID"
                End If

                Dim commandDB As New SqlClient.SqlCommand()
                commandDB.CommandText = strSQL
                commandDB.Connection = conDB
                commandDB.Parameters.AddWithValue("@strID", strID)
                ' ExecuteScalar returns Nothing when the query yields no row; otherwise it returns
                ' the first column of the first row, so any match gives True.
                If commandDB.ExecuteScalar Is Nothing Then
                    Return False
                End If

                Return True
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function
        ''' <summary>
        ''' Reports whether any Employee row carries this company name in its strCompanyName column.
        ''' </summary>
        Public Function isDataExistInEmployee(ByVal strID As String) As Boolean
            Try
                Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
                conDB.Open()

                Dim strSQL As String

                strSQL = String.Empty

                strSQL = "SELECT strCompanyName FROM Employee WHERE strCompanyName = @strID"

                Dim commandDB As New SqlClient.SqlCommand()
                commandDB.CommandText = strSQL
                commandDB.Connection = conDB
                commandDB.Parameters.AddWithValue("@strID", strID)
                If commandDB.ExecuteScalar Is Nothing Then
                    Return False
                End If

                Return True
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function
        ''' <summary>
        ''' The strCompanyName argument is passed on, but the Edit branch matches the row on
        ''' objData.ID and never reads that argument, so objData.ID must hold the stored row's ID.
        ''' </summary>
        Public Sub Update(ByVal objData As CompanyNameData, ByVal strCompanyName As String)
            p_UpdateData("Edit", objData, strCompanyName)
        End Sub

        ''' <summary>
        ''' Insert needs no key argument, so an empty string fills the unused slot.
        ''' </summary>
        Public Sub Insert(ByVal objData As CompanyNameData)
            p_UpdateData("New", objData, "")
        End Sub

        ''' <summary>
        ''' The Delete branch reads only strCompanyName, so a blank data object carrying just the
        ''' name is enough.
        ''' </summary>
        Public Sub Delete(ByVal strID As String)
            Dim clsData As New CompanyNameData()
            clsData.strCompanyName = strID

            p_UpdateData("Delete", clsData, "")
        End Sub

        ''' <summary>
        ''' Chooses the SQL and its parameters on one command by par_function; a single
        ''' ExecuteNonQuery at the end runs whichever branch was chosen. The strCompanyName
        ''' parameter is not read in any branch.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As CompanyNameData, ByVal strCompanyName As String)
            Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
            conDB.Open()

            Dim strSQL As String

            strSQL = String.Empty

            Dim commandDB As New SqlClient.SqlCommand()
            commandDB.Connection = conDB

            If par_function = "New" Then
                ' Writes 12 columns; ID is not among them. Each @name in the SQL has a matching
                ' AddWithValue below.
                strSQL = "INSERT INTO MsCompanyName (strCompanyName, strExportToDatatrackPath, strState, Code, strReportTemplateID, strCompanyNameInReport, strEmployerNameAddress, strEmployerEIN, strEmployerName, strEmployerCity, strEmployerState, strEmployerZipCode) VALUES (@strCompanyName, @strExportToDatatrackPath, @strState, @Code, @strReportTemplateID, @strCompanyNameInReport, @strEmployerNameAddress, @strEmployerEIN,  @strEmployerName, @strEmployerCity, @strEmployerState, @strEmployerZipCode)"
                commandDB.CommandText = strSQL
                ' Every field of CompanyNameData starts as String.Empty, so any field the caller
                ' left untouched is stored as an empty string and no parameter is left without a
                ' value.
                commandDB.Parameters.AddWithValue("@strCompanyName", objData.strCompanyName)
                commandDB.Parameters.AddWithValue("@strExportToDatatrackPath", objData.strExportToDatatrackPath)
                commandDB.Parameters.AddWithValue("@strState", objData.strState)
                commandDB.Parameters.AddWithValue("@Code", objData.Code)
                commandDB.Parameters.AddWithValue("@strReportTemplateID", objData.strReportTemplateID)
                commandDB.Parameters.AddWithValue("@strCompanyNameInReport", objData.strCompanyNameInReport)
                commandDB.Parameters.AddWithValue("@strEmployerNameAddress", objData.strEmployerNameAddress)
                commandDB.Parameters.AddWithValue("@strEmployerEIN", objData.strEmployerEIN)
                commandDB.Parameters.AddWithValue("@strEmployerName", objData.strEmployerName)
                commandDB.Parameters.AddWithValue("@strEmployerCity", objData.strEmployerCity)
                commandDB.Parameters.AddWithValue("@strEmployerState", objData.strEmployerState)
                commandDB.Parameters.AddWithValue("@strEmployerZipCode", objData.strEmployerZipCode)
            ElseIf par_function = "Edit" Then
                ' Overwrites all 12 columns, strCompanyName included, on the row whose ID matches.
                ' A company is renamed by changing objData.strCompanyName while keeping its ID.
                strSQL = "UPDATE MsCompanyName SET strCompanyName = @strCompanyName, strExportToDatatrackPath = @strExportToDatatrackPath, strState = @strState, Code = @Code , strReportTemplateID = @strReportTemplateID, strCompanyNameInReport = @strCompanyNameInReport, strEmployerNameAddress = @strEmployerNameAddress, strEmployerEIN = @strEmployerEIN , strEmployerName = @strEmployerName, strEmployerCity = @strEmployerCity, strEmployerState = @strEmployerState, strEmployerZipCode = @strEmployerZipCode WHERE ID = @ID"
                commandDB.CommandText = strSQL
                commandDB.Parameters.AddWithValue("@strCompanyName", objData.strCompanyName)
                commandDB.Parameters.AddWithValue("@strExportToDatatrackPath", objData.strExportToDatatrackPath)
                commandDB.Parameters.AddWithValue("@strState", objData.strState)
                ' SqlClient binds parameters by name, so the order of these AddWithValue calls
                ' does not matter.
                commandDB.Parameters.AddWithValue("@ID", objData.ID)
                commandDB.Parameters.AddWithValue("@Code", objData.Code)
                commandDB.Parameters.AddWithValue("@strReportTemplateID", objData.strReportTemplateID)
                commandDB.Parameters.AddWithValue("@strCompanyNameInReport", objData.strCompanyNameInReport)
                commandDB.Parameters.AddWithValue("@strEmployerNameAddress", objData.strEmployerNameAddress)
                commandDB.Parameters.AddWithValue("@strEmployerEIN", objData.strEmployerEIN)
                commandDB.Parameters.AddWithValue("@strEmployerName", objData.strEmployerName)
                commandDB.Parameters.AddWithValue("@strEmployerCity", objData.strEmployerCity)
                commandDB.Parameters.AddWithValue("@strEmployerState", objData.strEmployerState)
                commandDB.Parameters.AddWithValue("@strEmployerZipCode", objData.strEmployerZipCode)
            ElseIf par_function = "Delete" Then
                ' Removes every row with this name, not just one.
                strSQL = "DELETE FROM MsCompanyName WHERE strCompanyName = @strID"
                commandDB.CommandText = strSQL
                commandDB.Parameters.AddWithValue("@strID", objData.strCompanyName)
            End If

            ' The count of affected rows is discarded, so a key that matches nothing completes
            ' without error.
            commandDB.ExecuteNonQuery()
            conDB.Close()
            End Using
        End Sub
        ''' <summary>
        ''' Sets the report template on every MsCompanyName row with the given name. If no row
        ''' matches, nothing changes and no error is raised.
        ''' </summary>
        Public Sub UpdateReportID(ByVal strCompanyName As String, ByVal strReportTemplateID As String)
            Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
            conDB.Open()

            Dim strSQL As String

            strSQL = String.Empty

            Dim commandDB As New SqlClient.SqlCommand()
            commandDB.Connection = conDB

            strSQL = "UPDATE MsCompanyName SET strReportTemplateID = @strReportTemplateID WHERE strCompanyName = @strCompanyName"
            commandDB.CommandText = strSQL
            commandDB.Parameters.AddWithValue("@strCompanyName", strCompanyName)
            commandDB.Parameters.AddWithValue("@strReportTemplateID", strReportTemplateID)

            commandDB.ExecuteNonQuery()
            conDB.Close()
            End Using
        End Sub

    End Class

    ''' <summary>
    ''' One public field per MsCompanyName column, read by p_UpdateData and filled on lookups.
    ''' </summary>
    Public Class CompanyNameData
        Public ID As Integer
        Public strCompanyName As String
        Public strExportToDatatrackPath As String
        Public strState As String
        Public Code As String
        Public strReportTemplateID As String
        Public strCompanyNameInReport As String
        Public strEmployerNameAddress As String
        Public strEmployerEIN As String
        Public strEmployerName As String
        Public strEmployerCity As String
        Public strEmployerState As String
        Public strEmployerZipCode As String

        ''' <summary>
        ''' Starts ID at 0 and every text field at String.Empty, so a new object can go straight to
        ''' Insert or Delete without null values.
        ''' </summary>
        Public Sub New()
            ID = 0
            strCompanyName = String.Empty
            strExportToDatatrackPath = String.Empty
            strState = String.Empty
            Code = String.Empty
            strReportTemplateID = String.Empty
            strCompanyNameInReport = String.Empty
            strEmployerNameAddress = String.Empty
            strEmployerEIN = String.Empty
            strEmployerName = String.Empty
            strEmployerCity = String.Empty
            strEmployerState = String.Empty
            strEmployerZipCode = String.Empty
        End Sub
    End Class

End Namespace

Namespace MsCrew
    ''' <summary>
    ''' Manager for MsCrew, built the same way as CompanyName. Its Edit branch, however, matches the
    ''' row on the old code passed separately, so it can rename a crew.
    ''' </summary>
    Public Class Crew
        ''' <summary>
        ''' Inserts 99 crews whose code and description are both the two-digit number. Each Insert
        ''' opens its own connection and runs outside any transaction, so if one fails, the rows
        ''' already added stay.
        ''' </summary>
        Function generateCrew()

            Dim objData As CrewData
            For i = 1 To 99
                objData = New CrewData
                ' PadLeft gives two-digit codes, for example i = 7 becomes "07" and i = 42 stays
                ' "42", so the codes sort as text in numeric order.
                objData.strCrew = i.ToString.PadLeft(2, "0"c)
                objData.strDescription = objData.strCrew
                Insert(objData)
            Next

        End Function

        ''' <summary>
        ''' Returns all of MsCrew. As in CompanyName.GetDataTable, the empty catch leaves the caller
        ''' with whatever was filled, possibly an empty table.
        ''' </summary>
        Public Function GetDataTable() As DataTable
            Dim dttable As New DataTable()
            Try
                Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
                conDB.Open()

                Dim commandDB As New SqlClient.SqlCommand()
                Dim adapter As SqlClient.SqlDataAdapter

                Dim strSQL As String

                strSQL = "SELECT * FROM MsCrew"

                commandDB.CommandText = strSQL
                commandDB.Connection = conDB

                adapter = New SqlClient.SqlDataAdapter(commandDB)

                adapter.Fill(dttable)
                conDB.Close()
                End Using
            Catch ex As Exception

            End Try
            Return dttable
        End Function

        Public Function GetDataTableForCombo() As DataTable
            Dim dttable As New DataTable()
            Try
                Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
                conDB.Open()

                Dim commandDB As New SqlClient.SqlCommand()
                Dim adapter As SqlClient.SqlDataAdapter

                Dim strSQL As String

                ' The blank row gives a list an empty first choice, and strDescription is shown as
                ' code plus text, for example "07 - 07". ORDER BY applies to the whole union, and
                ' '' sorts before "01", so the blank row comes first.
                strSQL = "SELECT '' as strCrew, '' as strDescription UNION ALL SELECT strCrew, strCrew + ' - ' + strDescription as strDescription FROM MsCrew ORDER BY strCrew"

                commandDB.CommandText = strSQL
                commandDB.Connection = conDB

                adapter = New SqlClient.SqlDataAdapter(commandDB)

                adapter.Fill(dttable)
                conDB.Close()
                End Using
            Catch ex As Exception
                ' Rethrows the original exception unchanged.
                Throw
            End Try
            Return dttable
        End Function

        ''' <summary>
        ''' Finds one crew by its strCrew code and returns Nothing when no row matches.
        ''' </summary>
        Public Function getDatByID(ByVal strID As String) As CrewData
            Dim dttable As New DataTable()

            Try
                Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
                conDB.Open()

                Dim strSQL As String

                strSQL = "SELECT TOP 1 * FROM MsCrew  WHERE strCrew = @strID"

                Dim commandDB As New SqlClient.SqlCommand()
                commandDB.Connection = conDB
                commandDB.CommandText = strSQL
                commandDB.Parameters.AddWithValue("@strID", strID)

                Dim oReader As SqlClient.SqlDataReader = commandDB.ExecuteReader

                Dim clsData As CrewData = Nothing

                Dim clsFunction As New WinFunction
                Try
                    If oReader.HasRows Then
                        oReader.Read()

                        clsData = New CrewData

                        ' Fills the new CrewData from the row the reader is positioned on.
                        clsFunction.p_SetDataFromSqlReader(clsData, oReader)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The reader is closed before the connection in both success and failure.
                    If Not oReader.IsClosed Then
                        oReader.Close()
                    End If
                End Try

                conDB.Close()

                Return clsData
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' "ID" and "Crew" run the same query on strCrew; True means at least one row has that
        ''' code.
        ''' </summary>
        Public Function isDataExist(ByVal strID As String, ByVal tipe As String) As Boolean
            Try
                Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
                conDB.Open()

                Dim strSQL As String

                strSQL = String.Empty

                If tipe = "ID" Then
                    strSQL = "SELECT strCrew FROM MsCrew  WHERE strCrew = @strID"
                ElseIf tipe = "Crew" Then
                    strSQL = "SELECT strCrew FROM MsCrew  WHERE strCrew = @strID"
                End If

                Dim commandDB As New SqlClient.SqlCommand()
                commandDB.CommandText = strSQL
                commandDB.Connection = conDB
                commandDB.Parameters.AddWithValue("@strID", strID)
                If commandDB.ExecuteScalar Is Nothing Then
                    Return False
                End If

                Return True
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' strCrew is the code currently stored, and objData.strCrew is the new one. For example,
        ''' Update(data with strCrew "12", "07") changes row 07 into 12.
        ''' </summary>
        Public Sub Update(ByVal objData As CrewData, ByVal strCrew As String)
            p_UpdateData("Edit", objData, strCrew)
        End Sub

        Public Sub Insert(ByVal objData As CrewData)
            p_UpdateData("New", objData, "")
        End Sub

        ''' <summary>
        ''' Only strCrew is read by the Delete branch, so the other fields stay empty.
        ''' </summary>
        Public Sub Delete(ByVal strID As String)
            Dim clsData As New CrewData()
            clsData.strCrew = strID

            p_UpdateData("Delete", clsData, "")
        End Sub

        ''' <summary>
        ''' Dispatches on par_function the same way as CompanyName.p_UpdateData, but here the
        ''' strCrew argument is the WHERE key for Edit.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As CrewData, ByVal strCrew As String)
            Using conDB As New SqlClient.SqlConnection(Setting.strConnection)
            conDB.Open()

            Dim strSQL As String

            strSQL = String.Empty

            Dim commandDB As New SqlClient.SqlCommand()
            commandDB.Connection = conDB

            If par_function = "New" Then
                strSQL = "INSERT INTO MsCrew (strCrew, strDescription) VALUES (@strID, @strDescription)"
                commandDB.CommandText = strSQL
                commandDB.Parameters.AddWithValue("@strID", objData.strCrew)
                commandDB.Parameters.AddWithValue("@strDescription", objData.strDescription)
            ElseIf par_function = "Edit" Then
                ' @strID carries the new code and @strCrew the old one, so the key column itself
                ' can change.
                strSQL = "UPDATE MsCrew SET strCrew = @strID, strDescription = @strDescription WHERE strCrew = @strCrew"
                commandDB.CommandText = strSQL
                commandDB.Parameters.AddWithValue("@strID", objData.strCrew)
                commandDB.Parameters.AddWithValue("@strCrew", strCrew)
                commandDB.Parameters.AddWithValue("@strDescription", objData.strDescription)
            ElseIf par_function = "Delete" Then
                ' Deletes every row with this code; a code that is not present affects no rows and
                ' raises no error.
                strSQL = "DELETE FROM MsCrew WHERE strCrew = @strID"
                commandDB.CommandText = strSQL
                commandDB.Parameters.AddWithValue("@strID", objData.strCrew)
            End If

            commandDB.ExecuteNonQuery()
            conDB.Close()
            End Using
        End Sub

    End Class

    ''' <summary>
    ''' Holds the two MsCrew columns. Both start as String.Empty so Insert always gets non-null
    ''' parameter values.
    ''' </summary>
    Public Class CrewData
        Public strCrew As String
        Public strDescription As String

        Public Sub New()
            strCrew = String.Empty
            strDescription = String.Empty
        End Sub
    End Class
End Namespace
