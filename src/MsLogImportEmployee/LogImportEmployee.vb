Option Explicit On
Imports System.Data.SqlClient

Namespace MsLogImportEmployee
''' <summary>
''' Data access for LogImport rows keyed by ImportID, and for the LogImportCount value in
''' CompanyInformation. Every method uses Setting.strConnection.
''' </summary>
Public Class LogImportEmployee

    Public Function isDatExist(ByVal strID As String) As Boolean
        Try
            Using Conn As New SqlConnection(Setting.strConnection)
            Conn.Open()

            Dim sqlCommand As String = String.Empty
            Dim cmd As New SqlCommand


            sqlCommand = "SELECT ImportID FROM LogImport  " & _
                         "WHERE ImportID = @strID"

            cmd.CommandText = sqlCommand
            cmd.Connection = Conn
            cmd.Parameters.AddWithValue("@strID", strID)

            ' ExecuteScalar gives Nothing only when no LogImport row has this ImportID. Returning
            ' from inside the Using still disposes the connection.
            If cmd.ExecuteScalar() Is Nothing Then
                Return False
            End If

            Return True
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' ImportID is passed as text, and every matching LogImport row is returned. The bare Throw
    ''' rethrows the original exception with its stack trace.
    ''' </summary>
    Public Function GetDataTable(ByVal strImportID As String) As DataTable
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            Dim adapter As SqlDataAdapter

            Dim sql As String = "SELECT *  FROM LogImport WHERE ImportID = @strImportID"

            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@strImportID", strImportID)
            cmd.Connection = conn

            adapter = New SqlDataAdapter(cmd)
            adapter.Fill(result)
            conn.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Dates are sent as Date values, and the range is half-open. The start is midnight of
    ''' dtmStartDate, and the end is midnight after dtmEndDate. For example, if both arguments fall
    ''' on day D at 14:30, the range runs from D 00:00 up to, but not including, D+1 00:00, so it
    ''' covers all of D.
    ''' </summary>
    Public Function GetDataTableSearch(ByVal strImportID As String, ByVal strBadgeNo As String, ByVal dtmStartDate As Date, ByVal dtmEndDate As Date) As DataTable

        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            Dim adapter As SqlDataAdapter

            Dim sql As String

            ' A Nothing strImportID equals String.Empty under VB string comparison, so it also
            ' drops the ImportID filter.
            If strImportID = String.Empty Then
                sql = "SELECT *  FROM LogImport WHERE BadgeNo LIKE '%' + @strBadgeNo + '%'  " & _
                                    "AND dtmDate >= @dtmStartDate AND dtmDate <  @dtmEndDate " & _
                                    "ORDER BY dtmDate DESC"
            Else
                sql = "SELECT *  FROM LogImport WHERE ImportID = @strImportID AND BadgeNo LIKE '%' + @strBadgeNo + '%'  " & _
                                    "AND dtmDate >= @dtmStartDate AND dtmDate <  @dtmEndDate " & _
                                    "ORDER BY dtmDate DESC"
                cmd.Parameters.AddWithValue("@strImportID", strImportID)
            End If


            cmd.CommandText = sql
            ' A Nothing badge becomes "", giving LIKE '%%', which matches every non-null BadgeNo.
            cmd.Parameters.AddWithValue("@strBadgeNo", If(strBadgeNo, String.Empty))
            cmd.Parameters.AddWithValue("@dtmStartDate", dtmStartDate.Date)
            ' If dtmEndDate falls on the last day Date can hold, AddDays(1) throws
            ' ArgumentOutOfRangeException, and the bare Throw below passes it to the caller.
            cmd.Parameters.AddWithValue("@dtmEndDate", dtmEndDate.Date.AddDays(1))
            cmd.Connection = conn

            adapter = New SqlDataAdapter(cmd)
            adapter.Fill(result)
            conn.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

        Return result
    End Function

    Public Function getDatByID(ByVal strID As String) As LogImportEmployeeData
        Dim result As New DataTable

        Try
            Using Conn As New SqlConnection(Setting.strConnection)
            Conn.Open()

            Dim sqlCommand As String
            sqlCommand = "SELECT * FROM LogImport  " & _
                         "WHERE ImportID = @strID"

            Dim cmd As New SqlCommand


            cmd.Connection = Conn
            cmd.CommandText = sqlCommand
            cmd.Parameters.AddWithValue("@strID", strID)

            Dim myReader As SqlDataReader = cmd.ExecuteReader()

            Dim objData As LogImportEmployeeData = Nothing
            Dim objFunct As New WinFunction

            Try
                ' The result of Read is not tested before objData is created and passed with the
                ' reader to WinFunction.p_SetDataFromSqlReader.
                myReader.Read()
                objData = New LogImportEmployeeData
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

    Public Sub Update(ByVal objData As LogImportEmployeeData)
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As LogImportEmployeeData)
        p_UpdateData("New", objData)
    End Sub

    ''' <summary>
    ''' The delete is keyed on ImportID alone, so every LogImport row with that ImportID is removed.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)

        Dim objData As New LogImportEmployeeData
        objData.ImportID = strID

        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' Only "New" and "Delete" build a statement. Any other par_function value opens and closes the
    ''' connection without running a command.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As LogImportEmployeeData)

        Using Conn As New SqlConnection(Setting.strConnection)
        Conn.Open()

        Dim sqlCommand As String = String.Empty
        Dim cmd As New SqlCommand

        cmd.Connection = Conn

        If par_function = "New" Then
            sqlCommand = "INSERT INTO LogImport (ImportID, BadgeNo, ErrorMessage, dtmDate) " &
                         "VALUES (@strImportID, @strBadgeNo, @strErrorMessage, @dtmDate)"

            cmd.CommandText = sqlCommand
            ' SqlClient binds parameters by name, so adding them in a different order from the
            ' VALUES list does not matter.
            cmd.Parameters.AddWithValue("@strBadgeNo", objData.BadgeNo)
            cmd.Parameters.AddWithValue("@strImportID", objData.ImportID)
            cmd.Parameters.AddWithValue("@strErrorMessage", objData.ErrorMessage)
            cmd.Parameters.AddWithValue("@dtmDate", objData.dtmDate)

            cmd.ExecuteNonQuery()
        ElseIf par_function = "Delete" Then
            sqlCommand = "DELETE FROM LogImport WHERE ImportID = @strID"

            cmd.CommandText = sqlCommand
            cmd.Parameters.AddWithValue("@strID", objData.ImportID)
            cmd.ExecuteNonQuery()
        End If

        Conn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The UPDATE has no WHERE clause, so it writes intCount into LogImportCount on every
    ''' CompanyInformation row.
    ''' </summary>
    Public Sub UpdateDataImportLogCount(ByVal intCount As Integer)

        Using Conn As New SqlConnection(Setting.strConnection)
        Conn.Open()

        Dim sqlCommand As String = String.Empty
        Dim cmd As New SqlCommand

        cmd.Connection = Conn

        sqlCommand = "Update CompanyInformation SET LogImportCount = @intCount"

        cmd.CommandText = sqlCommand
        cmd.Parameters.AddWithValue("@intCount", intCount)

        cmd.ExecuteNonQuery()
        Conn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the stored LogImportCount. A NULL becomes 0 through COALESCE, and an empty table
    ''' leaves intLogCount at the Integer default of 0. If there are several rows, the value from
    ''' the last row read wins.
    ''' </summary>
    Public Function GetLastImportLogCount() As Integer
        Using Conn As New SqlConnection(Setting.strConnection)
        Conn.Open()

        Dim sqlCommand As String
        sqlCommand = "SELECT COALESCE(LogImportCount,0) as LastCount FROM CompanyInformation"

        Dim cmd As New SqlCommand


        cmd.CommandText = sqlCommand
        cmd.Connection = Conn

        Dim intLogCount As Integer

        Dim myReader As SqlDataReader = cmd.ExecuteReader()
        Try
            While myReader.Read()
                ' The Object from Item is converted implicitly to Integer.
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
''' Holds one LogImport row. ImportID is text here, whereas ImportScriptData keeps its id as an
''' Integer.
''' </summary>
Public Class LogImportEmployeeData
    Public ImportID As String = String.Empty
    Public BadgeNo As String = String.Empty
    Public ErrorMessage As String = String.Empty
    ''' <summary>
    ''' The default is parsed by Convert.ToDateTime with the current culture. Because day and month
    ''' are both 01, the result does not depend on day/month order.
    ''' </summary>
    Public dtmDate As Date = Convert.ToDateTime("01/01/1900")
End Class
End Namespace
