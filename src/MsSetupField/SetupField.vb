Imports System.Data.SqlClient

Namespace MsSetupField
''' <summary>
''' Each public method opens its own connection from strConnection, runs one statement against
''' SetupField and closes the connection again, so no connection or reader lives between calls.
''' </summary>
Public Class SetupField
    ''' <summary>
    ''' Reads every row, sorted by strID. The bare Catch takes any failure, from Open to Fill, so
    ''' the caller then gets an empty or partly filled table rather than an exception.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            Dim strSQL As String = "SELECT * FROM SetupField ORDER BY strID ASC"
            cmd.CommandText = strSQL
            cmd.Connection = conn

            Dim da As New SqlDataAdapter(cmd)
            da.Fill(result)

            conn.Close()
            End Using
        Catch
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Returns the row whose strID matches as a SetupFieldData, or Nothing when none does; if
    ''' several rows share the strID, only the first one read is used.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As SetupFieldData
        Dim result As New DataTable
        Dim resultData As SetupFieldData
        Dim cmd As SqlCommand
        Dim rdr As SqlDataReader

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim strSQL As String = "SELECT * FROM SetupField " & _
                                    " WHERE strID = @strID"
            cmd = New SqlCommand
            cmd.Connection = conn
            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@strID", strID)
            rdr = cmd.ExecuteReader()

            resultData = Nothing
            Dim winFunct As New WinFunction
            Try
                ' Read is only called once HasRows confirms a row, so the reader sits on that row
                ' when it is passed on with the new object.
                If rdr.HasRows Then
                    rdr.Read()
                    resultData = New SetupFieldData
                    winFunct.p_SetDataFromSqlReader(resultData, rdr)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                ' The reader is closed before the connection, both after success and after an
                ' error.
                If Not rdr.IsClosed Then rdr.Close()
            End Try
            conn.Close()
            End Using

            Return resultData
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function isDataExist(ByVal strID As String) As Boolean
        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim strChk As String = String.Empty
            strChk = "SELECT strID FROM SetupField " & _
                    " WHERE strID = @strID"

            Dim cmd As New SqlCommand
            cmd.CommandText = strChk
            cmd.Connection = conn

            cmd.Parameters.AddWithValue("@strID", strID)

            ' ExecuteScalar returns Nothing when the query yields no row, so this is True exactly
            ' when some row has this strID.
            Dim exists As Boolean = Not cmd.ExecuteScalar Is Nothing
            conn.Close()
            Return exists
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Sub Update(ByVal objData As SetupFieldData)
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As SetupFieldData)
        p_UpdateData("New", objData)
    End Sub

    ''' <summary>
    ''' Only strID is filled, because the delete statement uses no other field.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)
        Dim objData As New SetupFieldData
        objData.strID = strID
        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' Empties the whole table; the blank object is passed only because p_UpdateData takes one.
    ''' </summary>
    Public Sub DeleteAll()
        Dim objData As New SetupFieldData
        p_UpdateData("DeleteAll", objData)
    End Sub

    ''' <summary>
    ''' par_function picks the write. "New" inserts all three fields, "Edit" rewrites the
    ''' description and value of the row with the same strID, "Delete" removes by strID and
    ''' "DeleteAll" removes every row. Any other keyword matches no branch, so nothing runs and no
    ''' error is raised.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As SetupFieldData)
        Dim conn As New SqlConnection(strConnection)
        ' Open comes before the Try, so a failed Open never reaches the Finally; once open, the
        ' connection is closed however the statement ends.
        conn.Open()
        Try

        Dim strExec As String = String.Empty
        Dim cmd As New SqlCommand
        cmd.Connection = conn

        If par_function = "New" Then
            strExec = "INSERT INTO SetupField (strID, strDescription, strValue)" & _
                    " VALUES" & _
                    " (@strID, @strDescription, @strValue)"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strID", objData.strID)
            cmd.Parameters.AddWithValue("@strDescription", objData.strDescription)
            cmd.Parameters.AddWithValue("@strValue", objData.strValue)
            cmd.ExecuteNonQuery()

        ElseIf par_function = "Edit" Then
            strExec = "UPDATE SetupField SET strDescription = @strDescription, strValue = @strValue" & _
                    " WHERE strID = @strID"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strID", objData.strID)
            cmd.Parameters.AddWithValue("@strDescription", objData.strDescription)
            cmd.Parameters.AddWithValue("@strValue", objData.strValue)
            ' An Edit whose strID matches no row changes nothing and reports nothing, since the
            ' affected-row count is ignored.
            cmd.ExecuteNonQuery()

        ElseIf par_function = "Delete" Then
            strExec = "DELETE FROM SetupField WHERE strID = @strID"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strID", objData.strID)
            cmd.ExecuteNonQuery()
        ElseIf par_function = "DeleteAll" Then
            strExec = "DELETE FROM SetupField"
            cmd.CommandText = strExec
            cmd.ExecuteNonQuery()
        End If

        Finally
            conn.Close()
        End Try
    End Sub

End Class
End Namespace
