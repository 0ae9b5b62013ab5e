' Reads and writes rows of the AuditTrailHistory table through SQL Server, using the connection
' string in Setting.strConnection. The three query methods each open their own connection, fill a
' fresh DataTable and close the connection when the Using block ends. Insert, Update and Delete
' all pass an operation name to p_UpdateData, which builds the matching parameterised statement
' from an AuditTrailHistoryData object. There is no state shared between calls, so the methods can
' be called in any order.
Imports System.Data.SqlClient

Namespace MsAuditTrailHistory
Public Class AuditTrailHistory

    ''' <summary>
    ''' Filters on five text columns and an inclusive range of days, newest first. An empty filter
    ''' matches every non-null value, but a row whose column is NULL is left out even then.
    ''' </summary>
    Public Function GetDataTableSearch(ByVal strUsername As String, ByVal strForm As String, ByVal strAction As String, ByVal strField As String, ByVal strKey As String, ByVal dtmStartDate As Date, ByVal dtmEndDate As Date) As DataTable
        Dim objResult As New DataTable
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()
            Dim sqlComm As New SqlCommand()
            ' Both sides of the date test are eight-digit yyyyMMdd strings, so comparing them as
            ' text keeps calendar order. The time of day is dropped, so every entry on the end day
            ' is included.
            Dim strSql As String = "SELECT * FROM AuditTrailHistory WHERE Username LIKE '%' + @Username + '%'  AND strForm LIKE '%' + @strForm + '%' AND strAction LIKE '%' + @strAction + '%' AND strField LIKE '%' + @strField + '%' AND strID LIKE '%' + @strKey + '%'  AND CONVERT(varchar(8), dtmDate, 112) >= @StartDate AND CONVERT(varchar(8), dtmDate, 112) <= @EndDate ORDER BY dtmDate DESC"
            sqlComm.CommandText = strSql
            ' Nothing becomes an empty string, which turns the pattern into '%%' so that this
            ' filter matches any value.
            sqlComm.Parameters.AddWithValue("@Username", If(strUsername, ""))
            sqlComm.Parameters.AddWithValue("@strForm", If(strForm, ""))
            sqlComm.Parameters.AddWithValue("@strAction", If(strAction, ""))
            sqlComm.Parameters.AddWithValue("@strField", If(strField, ""))
            sqlComm.Parameters.AddWithValue("@strKey", If(strKey, ""))
            ' Only the date part of each argument is used, so the time of day in dtmStartDate or
            ' dtmEndDate has no effect.
            sqlComm.Parameters.AddWithValue("@StartDate", Format(dtmStartDate, "yyyyMMdd"))
            sqlComm.Parameters.AddWithValue("@EndDate", Format(dtmEndDate, "yyyyMMdd"))
            sqlComm.Connection = conn
            Dim adapter As New SqlDataAdapter(sqlComm)
            adapter.Fill(objResult)
            End Using
        Catch ex As Exception
            Throw
        End Try
        ' Any exception is passed on to the caller above, so a returned table is complete.
        Return objResult
    End Function

    ''' <summary>
    ''' Returns the whole table unfiltered and in the order the server gives.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim objResult As New DataTable
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()
            Dim sqlComm As New SqlCommand()
            Dim strSql As String = "SELECT * FROM AuditTrailHistory"
            sqlComm.CommandText = strSql
            sqlComm.Connection = conn
            Dim adapter As New SqlDataAdapter(sqlComm)
            adapter.Fill(objResult)
            End Using
        Catch ex As Exception
            Throw
        End Try
        Return objResult
    End Function

    ''' <summary>
    ''' This is an equality test, not a day range, so only rows whose dtmDate equals the converted
    ''' string exactly are returned.
    ''' </summary>
    Public Function GetDataTableByDate(ByVal dtmDate As String) As DataTable
        Dim objResult As New DataTable
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()
            Dim sqlComm As New SqlCommand()
            Dim strSql As String = "SELECT * FROM AuditTrailHistory WHERE dtmDate = @dtmDate"
            sqlComm.CommandText = strSql
            sqlComm.Parameters.AddWithValue("@dtmDate", dtmDate)
            sqlComm.Connection = conn
            Dim adapter As New SqlDataAdapter(sqlComm)
            adapter.Fill(objResult)
            End Using
        Catch ex As Exception
            Throw
        End Try
        Return objResult
    End Function

    ''' <summary>
    ''' Goes through the "Edit" branch, which finds the row to change by objData.ID.
    ''' </summary>
    Public Sub Update(ByVal objData As AuditTrailHistoryData)
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As AuditTrailHistoryData)
        p_UpdateData("New", objData)
    End Sub

    ''' <summary>
    ''' Only ID is set here, because the "Delete" branch reads no other field.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)
        Dim objData As New AuditTrailHistoryData
        objData.ID = strID
        p_UpdateData("Delete", objData)
    End Sub

    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As AuditTrailHistoryData)
        Using conn As New SqlConnection(Setting.strConnection)
        conn.Open()
        Dim cmd As SqlCommand
        Dim strQuery As String = String.Empty
        cmd = New SqlCommand
        cmd.Connection = conn

        ' "Edit" first takes the INSERT text and then replaces it, so the column parameters added
        ' below serve both statements.
        If par_function = "New" OrElse par_function = "Edit" Then
            strQuery = "INSERT INTO AuditTrailHistory (dtmDate, Username, strForm, strSubForm, strAction, strField, strID, strOldValue, strNewValue, strDescription) VALUES (@dtmDate, @Username, @strForm, @strSubForm, @strAction, @strField, @strID, @strOldValue, @strNewValue, @strDescription)"
            If par_function = "Edit" Then
                strQuery = "UPDATE AuditTrailHistory SET dtmDate = @dtmDate, Username = @Username, strForm = @strForm, strSubForm = @strSubForm, strAction = @strAction, strField = @strField, strID = @strID, strOldValue = @strOldValue, strNewValue = @strNewValue, strDescription = @strDescription WHERE ID = @ID"
                ' For "New" the INSERT never uses objData.ID, so the value stored in the ID column
                ' is whatever the table assigns.
                cmd.Parameters.AddWithValue("@ID", objData.ID)
            End If
            cmd.CommandText = strQuery
            cmd.Parameters.AddWithValue("@dtmDate", objData.dtmDate)
            cmd.Parameters.AddWithValue("@Username", objData.Username)
            cmd.Parameters.AddWithValue("@strForm", objData.strForm)
            cmd.Parameters.AddWithValue("@strSubForm", objData.strSubForm)
            cmd.Parameters.AddWithValue("@strAction", objData.strAction)
            cmd.Parameters.AddWithValue("@strField", objData.strField)
            ' The four optional text fields are sent as empty strings when they are Nothing. The
            ' fields above them are passed as they are.
            cmd.Parameters.AddWithValue("@strID", IIf(objData.strID Is Nothing, "", objData.strID))
            cmd.Parameters.AddWithValue("@strOldValue", IIf(objData.strOldValue Is Nothing, "", objData.strOldValue))
            cmd.Parameters.AddWithValue("@strNewValue", IIf(objData.strNewValue Is Nothing, "", objData.strNewValue))
            cmd.Parameters.AddWithValue("@strDescription", IIf(objData.strDescription Is Nothing, "", objData.strDescription))
        ElseIf par_function = "Delete" Then
            strQuery = "DELETE FROM AuditTrailHistory WHERE ID = @ID"
            cmd.CommandText = strQuery
            cmd.Parameters.AddWithValue("@ID", objData.ID)
        End If
        ' If any other operation name were passed, CommandText would stay empty and this call
        ' would throw.
        cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class

''' <summary>
''' Holds one audit row. Every text field starts empty, so an Insert with fields left unset stores
''' empty strings and not NULLs.
''' </summary>
Public Class AuditTrailHistoryData
    Public ID As String = String.Empty
    ''' <summary>
    ''' This is the default date when none is set. A month-first or day-first reading gives the same
    ''' value.
    ''' </summary>
    Public dtmDate As Date = Convert.ToDateTime("01/01/1900")
    Public Username As String = String.Empty
    Public strForm As String = String.Empty
    Public strSubForm As String = String.Empty
    Public strAction As String = String.Empty
    Public strField As String = String.Empty
    Public strID As String = String.Empty
    Public strOldValue As String = String.Empty
    Public strNewValue As String = String.Empty
    Public strDescription As String = String.Empty
End Class
End Namespace
