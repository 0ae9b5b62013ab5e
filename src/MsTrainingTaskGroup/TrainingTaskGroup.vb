Imports System.Data.SqlClient

Namespace MsTrainingTaskGroup
''' <summary>
''' Reads and writes MsTrainingTaskGroup rows, which are keyed by ID and can also be found by the
''' strTaskGroup name; each method opens and closes its own connection.
''' </summary>
Public Class TrainingTaskGroup
    ''' <summary>
    ''' There is no Catch, so errors reach the caller while the Finally closes the connection. After
    ''' a successful Fill it is closed twice, and closing an already closed connection does nothing.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim result As New DataTable

        Dim conn As New SqlConnection(strConnection)
        Try
            conn.Open()

            Dim cmd As New SqlCommand
            Dim strSQL As String = "SELECT * FROM MsTrainingTaskGroup"
            cmd.CommandText = strSQL
            cmd.Connection = conn

            Dim da As New SqlDataAdapter(cmd)
            da.Fill(result)

            conn.Close()
        Finally
            conn.Close()
        End Try

        Return result
    End Function
    ''' <summary>
    ''' Adds a placeholder row (ID '', text '-Select-') to every group through UNION. Column names
    ''' come from the first SELECT, so the text column is TaskGroup, and UNION drops duplicate rows.
    ''' </summary>
    Public Function GetDataTableForCombo() As DataTable
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            Dim strSQL As String = "SELECT '' AS ID, '-Select-' AS TaskGroup UNION SELECT ID, strTaskGroup FROM MsTrainingTaskGroup"
            cmd.CommandText = strSQL
            cmd.Connection = conn

            Dim da As New SqlDataAdapter(cmd)
            da.Fill(result)

            conn.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

        Return result
    End Function
    ''' <summary>
    ''' Returns the group whose ID equals strID, or Nothing when none does; TOP 1 limits the result
    ''' to a single row.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As TrainingTaskGroupData
        Dim result As New DataTable
        Dim resultData As TrainingTaskGroupData
        Dim cmd As SqlCommand
        Dim rdr As SqlDataReader

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim strSQL As String = "SELECT TOP 1 * FROM MsTrainingTaskGroup " & _
                                    " WHERE ID = @strID"
            cmd = New SqlCommand
            cmd.Connection = conn
            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@strID", strID)
            rdr = cmd.ExecuteReader()

            resultData = Nothing
            Dim winFunct As New WinFunction
            Try
                If rdr.HasRows Then
                    rdr.Read()
                    resultData = New TrainingTaskGroupData
                    winFunct.p_SetDataFromSqlReader(resultData, rdr)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                If Not rdr.IsClosed Then rdr.Close()
            End Try
            conn.Close()
            End Using

            Return resultData
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' tipe chooses the column: "ID" compares ID and "TaskGroup" compares strTaskGroup. Any other
    ''' value leaves the command text empty, so ExecuteScalar throws.
    ''' </summary>
    Public Function isDataExist(ByVal strID As String, ByVal tipe As String) As Boolean
        Dim conn As New SqlConnection(strConnection)
        Try
            conn.Open()

            Dim strChk As String = String.Empty
            If tipe = "ID" Then
                strChk = "SELECT ID FROM MsTrainingTaskGroup " & _
                        " WHERE ID = @strID"

            ElseIf tipe = "TaskGroup" Then
                strChk = "SELECT ID FROM MsTrainingTaskGroup " & _
                        " WHERE strTaskGroup = @strID"
            End If

            Dim cmd As New SqlCommand
            cmd.CommandText = strChk
            cmd.Connection = conn

            cmd.Parameters.AddWithValue("@strID", strID)

            ' True when the query returns a row; the Finally still closes the connection after
            ' either Return.
            If Not cmd.ExecuteScalar Is Nothing Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Throw ex
        Finally
            conn.Close()
        End Try
    End Function
    Public Sub Update(ByVal objData As TrainingTaskGroupData)
        p_UpdateData("Edit", objData)
    End Sub
    Public Sub Insert(ByVal objData As TrainingTaskGroupData)
        p_UpdateData("New", objData)
    End Sub
    ''' <summary>
    ''' Only ID is set, because the delete statement uses nothing else.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)
        Dim objData As New TrainingTaskGroupData
        objData.ID = strID
        p_UpdateData("Delete", objData)
    End Sub
    ''' <summary>
    ''' "New" inserts only strTaskGroup and leaves ID to the database, "Edit" renames the row with
    ''' the given ID, and "Delete" removes it by ID. The one ExecuteNonQuery runs whatever branch
    ''' was taken; an unknown keyword leaves CommandText empty, so it throws and the Finally closes
    ''' the connection.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As TrainingTaskGroupData)
        Dim conn As New SqlConnection(strConnection)
        conn.Open()
        Try

        Dim strExec As String = String.Empty
        Dim cmd As New SqlCommand
        cmd.Connection = conn

        If par_function = "New" Then
            strExec = "INSERT INTO MsTrainingTaskGroup (strTaskGroup)" & _
                    " VALUES" & _
                    " (@strTaskGroup)"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strTaskGroup", objData.strTaskGroup)
        ElseIf par_function = "Edit" Then
            strExec = "Update MsTrainingTaskGroup SET strTaskGroup = @strTaskGroup WHERE ID = @strID"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strID", objData.ID)
            cmd.Parameters.AddWithValue("@strTaskGroup", objData.strTaskGroup)
        ElseIf par_function = "Delete" Then
            strExec = "DELETE FROM MsTrainingTaskGroup WHERE ID = @strID"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strID", objData.ID)
        End If
        cmd.ExecuteNonQuery()

        Finally
            conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the ID of a group by its name, for example after Insert, which supplies no ID. With
    ''' no match the result stays 0; when several rows share the name, the last row read wins.
    ''' </summary>
    Public Function getLastID(ByVal strID As String) As Integer
        Dim result As Integer

        Using conn As New SqlConnection(strConnection)
        conn.Open()

        Dim strSQL As String = "SELECT COALESCE(ID,0) as ID FROM MsTrainingTaskGroup WHERE strTaskGroup = @strID"
        Dim cmd As New SqlCommand
        cmd.CommandText = strSQL
        cmd.Connection = conn

        cmd.Parameters.AddWithValue("@strID", strID)
        Dim rdr As SqlDataReader = cmd.ExecuteReader()
        Try
            While rdr.Read
                ' The Object from the reader is converted to Integer on assignment, so a
                ' non-numeric ID throws here.
                result = rdr("ID")
            End While
        Catch ex As Exception
            Throw ex
        Finally
            If Not rdr.IsClosed Then rdr.Close()
        End Try

        conn.Close()
        End Using

        Return result
    End Function
End Class
End Namespace
