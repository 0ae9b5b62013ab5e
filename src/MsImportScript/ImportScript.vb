Option Explicit On
Imports System.Data.SqlClient

Namespace MsImportScript
''' <summary>
''' Uses two databases. SqlConnStr reaches the EvdaTorSqlExpress tables, and Setting.strConnection
''' reaches ImportScriptHistory.
''' </summary>
Public Class ImportScript
    ''' <summary>
    ''' Read from the "UpdateServerConnection" app setting when the instance is built. If the key is
    ''' absent, the value is Nothing, Open fails, and the two methods that use it return an empty
    ''' table or False through their empty Catch blocks.
    ''' </summary>
    Private ReadOnly SqlConnStr As String = System.Configuration.ConfigurationManager.AppSettings("UpdateServerConnection")

    ''' <summary>
    ''' Returns only scripts stamped strictly after dtmDate, oldest first. A script stamped exactly
    ''' at dtmDate is excluded. Any connection or query error is discarded, and the table is
    ''' returned as filled so far.
    ''' </summary>
    Public Function GetDataTableLastUpdate(ByVal dtmDate As DateTime) As DataTable
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(SqlConnStr)
            conn.Open()

            Dim cmd As New SqlCommand
            Dim adapter As SqlDataAdapter

            Dim sql As String = "SELECT strScript FROM EvdaTorSqlExpress WHERE dtmDate > @dtmDate ORDER BY dtmDate ASC"

            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@dtmDate", dtmDate)
            cmd.Connection = conn

            adapter = New SqlDataAdapter(cmd)
            adapter.Fill(result)
            conn.Close()
            End Using
        Catch
        End Try

        Return result
    End Function

    Public Function isThereExeUpdate(ByVal dtmDate As DateTime) As Boolean
        Dim result As New DataTable
        Dim strResult As Boolean = False
        Try
            Using conn As New SqlConnection(SqlConnStr)
            conn.Open()

            Dim cmd As New SqlCommand
            Dim sql As String = "SELECT dtmDate FROM EvdaTorSqlExpressExe WHERE dtmDate > @dtmDate"

            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@dtmDate", dtmDate)
            cmd.Connection = conn

            ' ExecuteScalar yields Nothing only when the query returns no rows. So the result is
            ' True as soon as at least one row in EvdaTorSqlExpressExe is newer than dtmDate.
            If cmd.ExecuteScalar IsNot Nothing Then
                strResult = True
            End If
            conn.Close()
            End Using
        Catch
        End Try

        Return strResult
    End Function

    ''' <summary>
    ''' Reports whether any ImportScriptHistory row has this id. Returning from inside the Using
    ''' still disposes the connection, and the exception is rethrown to the caller.
    ''' </summary>
    Public Function isDatExist(ByVal strID As String) As Boolean
        Try
            Using Conn As New SqlConnection(Setting.strConnection)
            Conn.Open()

            Dim sqlCommand As String = String.Empty
            Dim cmd As New SqlCommand


            sqlCommand = "SELECT ImportScriptID FROM ImportScriptHistory  " & _
                         "WHERE ImportScriptID = @strID"

            cmd.CommandText = sqlCommand
            cmd.Connection = Conn
            cmd.Parameters.AddWithValue("@strID", strID)

            If cmd.ExecuteScalar() Is Nothing Then
                Conn.Close()
                Return False
            End If

            Conn.Close()
            Return True
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Unlike the update-server reads, a failure here closes the connection and is rethrown with
    ''' Throw, which keeps the original stack trace.
    ''' </summary>
    Public Function GetDataTable(ByVal strImportID As Integer) As DataTable
        Dim result As New DataTable

        Dim conn As New SqlConnection(Setting.strConnection)
        Try
            conn.Open()

            Dim cmd As New SqlCommand
            Dim adapter As SqlDataAdapter

            Dim sql As String = "SELECT *  FROM ImportScriptHistory WHERE ImportScriptID = @strImportID"

            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@strImportID", strImportID)
            cmd.Connection = conn

            adapter = New SqlDataAdapter(cmd)
            adapter.Fill(result)
            conn.Close()
        Catch
            conn.Close()
            Throw
        End Try

        Return result
    End Function

    Public Function GetDataTableSearch(ByVal strImportID As String, ByVal strUserID As String, ByVal dtmStartDate As Date, ByVal dtmEndDate As Date) As DataTable

        Dim result As New DataTable

        Dim conn As New SqlConnection(Setting.strConnection)
        Try
            conn.Open()

            Dim cmd As New SqlCommand
            Dim adapter As SqlDataAdapter

            Dim sql As String

            ' With VB string comparison, Nothing equals String.Empty, so a Nothing id also takes
            ' this branch and drops the id filter.
            If strImportID = String.Empty Then
                sql = "SELECT *  FROM ImportScriptHistory WHERE UserID LIKE '%' + @strUserID + '%'  " & _
                                    "AND ImportScriptDate >= @dtmStartDate AND ImportScriptDate <=  @dtmEndDate " & _
                                    "ORDER BY ImportScriptDate DESC"
            Else
                sql = "SELECT *  FROM ImportScriptHistory WHERE ImportScriptID = @strImportID AND UserID LIKE '%' + @strUserID + '%'  " & _
                                    "AND ImportScriptDate >= @dtmStartDate AND ImportScriptDate <=  @dtmEndDate " & _
                                    "ORDER BY ImportScriptDate DESC"
                cmd.Parameters.AddWithValue("@strImportID", strImportID)
            End If

            cmd.CommandText = sql
            ' A Nothing user id becomes "", giving LIKE '%%', which matches every non-null UserID.
            cmd.Parameters.AddWithValue("@strUserID", If(strUserID, String.Empty))
            ' Both bounds are sent as month/day/year text with no time of day, so each stands for
            ' midnight at the start of its day. The server converts that text to a date for the
            ' comparisons.
            cmd.Parameters.AddWithValue("@dtmStartDate", Format(dtmStartDate, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@dtmEndDate", Format(dtmEndDate, "MM/dd/yyyy"))
            cmd.Connection = conn

            adapter = New SqlDataAdapter(cmd)
            adapter.Fill(result)
            conn.Close()
        Catch
            conn.Close()
            Throw
        End Try

        Return result
    End Function

    ''' <summary>
    ''' The result of Read is not tested before objData is created and passed to
    ''' WinFunction.p_SetDataFromSqlReader. objData stays Nothing only if one of those steps throws.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As ImportScriptData
        Dim result As New DataTable

        Try
            Using Conn As New SqlConnection(Setting.strConnection)
            Conn.Open()

            Dim sqlCommand As String
            sqlCommand = "SELECT * FROM ImportScriptHistory  " & _
                         "WHERE ImportScriptID = @strID"

            Dim cmd As New SqlCommand


            cmd.Connection = Conn
            cmd.CommandText = sqlCommand
            cmd.Parameters.AddWithValue("@strID", strID)

            Dim myReader As SqlDataReader = cmd.ExecuteReader()

            Dim objData As ImportScriptData = Nothing
            Dim objFunct As New WinFunction

            Try
                myReader.Read()
                objData = New ImportScriptData
                objFunct.p_SetDataFromSqlReader(objData, myReader)
            Catch ex As Exception
                Throw ex
            Finally
                If myReader.IsClosed = False Then
                    myReader.Close()
                End If
            End Try

            Conn.Close()

            Return objData
            End Using
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Sub Update(ByVal objData As ImportScriptData)
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As ImportScriptData)
        p_UpdateData("New", objData)
    End Sub

    Public Sub Delete(ByVal strID As String)
        Dim objData As New ImportScriptData
        objData.ImportScriptID = strID
        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' Runs strQuery exactly as given, with no parameters, against Setting.strConnection, and
    ''' discards the affected-row count. Open happens before the Try, so a connection failure skips
    ''' the Finally.
    ''' </summary>
    Public Sub executeQuery(ByVal strQuery As String)
        Dim Conn As New SqlConnection(Setting.strConnection)
        Conn.Open()

        Try
            Dim cmd As New SqlCommand
            cmd.Connection = Conn
            cmd.CommandText = strQuery
            cmd.ExecuteNonQuery()
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only "New" and "Delete" build a statement. Any other par_function value opens and closes the
    ''' connection without running a command.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As ImportScriptData)
        Using Conn As New SqlConnection(Setting.strConnection)
        Conn.Open()

        Dim sqlCommand As String = String.Empty
        Dim cmd As New SqlCommand

        cmd.Connection = Conn

        If par_function = "New" Then
            sqlCommand = "INSERT INTO ImportScriptHistory (ImportScriptID, ImportScriptDate, UserID, Query) " &
                         "VALUES (@ImportScriptID, @ImportScriptDate, @UserID, @Query)"

            cmd.CommandText = sqlCommand
            cmd.Parameters.AddWithValue("@ImportScriptID", objData.ImportScriptID)
            cmd.Parameters.AddWithValue("@ImportScriptDate", objData.ImportScriptDate)
            cmd.Parameters.AddWithValue("@UserID", objData.UserID)
            cmd.Parameters.AddWithValue("@Query", objData.Query)

            cmd.ExecuteNonQuery()
        ElseIf par_function = "Delete" Then
            ' The delete is keyed on ImportScriptID alone, so Delete(strID) removes every history
            ' row that carries that id.
            sqlCommand = "DELETE FROM ImportScriptHistory WHERE ImportScriptID = @strID"
            cmd.CommandText = sqlCommand
            cmd.Parameters.AddWithValue("@strID", objData.ImportScriptID)
            cmd.ExecuteNonQuery()
        End If

        Conn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the highest ImportScriptID, not the number of rows. For example, ids 3 and 7 give 7,
    ''' and an empty table gives 0 through COALESCE.
    ''' </summary>
    Public Function GetLastImportLogCount() As Integer
        Using Conn As New SqlConnection(Setting.strConnection)
        Conn.Open()

        Dim sqlCommand As String
        sqlCommand = "SELECT COALESCE(MAX(ImportScriptID),0) as LastCount FROM ImportScriptHistory"

        Dim cmd As New SqlCommand


        cmd.CommandText = sqlCommand
        cmd.Connection = Conn

        Dim intLogCount As Integer
        Dim myReader As SqlDataReader = cmd.ExecuteReader()
        Try
            ' The aggregate query always returns exactly one row, so the loop body runs once. Item
            ' returns Object, which is converted implicitly to Integer.
            While myReader.Read()
                intLogCount = myReader.Item("LastCount")
            End While
        Catch ex As Exception
            Throw ex
        Finally
            If myReader.IsClosed = False Then
                myReader.Close()
            End If
        End Try

        Conn.Close()

        Return intLogCount
        End Using
    End Function

End Class

''' <summary>
''' Holds one ImportScriptHistory row.
''' </summary>
Public Class ImportScriptData
    Public ImportScriptID As Integer = 0
    ''' <summary>
    ''' Convert.ToDateTime parses this text with the current culture. The day and month are both 01,
    ''' so it gives the same value under either day/month or month/day order.
    ''' </summary>
    Public ImportScriptDate As Date = Convert.ToDateTime("01/01/1900")
    Public UserID As String = String.Empty
    Public Query As String = String.Empty
End Class
End Namespace
