Imports System.Data.SqlClient

Namespace MsTrainingTrainer
''' <summary>
''' Reads and writes MsTrainingTrainer rows keyed by ID, with strTrainer as a second lookup key;
''' every method opens its own connection inside a Using block.
''' </summary>
Public Class TrainingTrainer
    ''' <summary>
    ''' The Catch rethrows with a bare Throw, so the caller sees the original exception, and leaving
    ''' the Using block closes the connection.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            Dim strSQL As String = "SELECT * FROM MsTrainingTrainer"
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
    ''' A placeholder row (ID '', text '-Select-') joins every trainer through UNION. The result
    ''' columns are named ID and Trainer after the first SELECT, and identical rows appear once.
    ''' </summary>
    Public Function GetDataTableForCombo() As DataTable
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            Dim strSQL As String = "SELECT '' AS ID, '-Select-' AS Trainer UNION SELECT ID, strTrainer FROM MsTrainingTrainer"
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
    ''' Gives the trainer whose ID equals strID, or Nothing when no row matches; TOP 1 keeps it to
    ''' one row.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As TrainingTrainerData
        Dim result As New DataTable
        Dim resultData As TrainingTrainerData
        Dim cmd As SqlCommand
        Dim rdr As SqlDataReader

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim strSQL As String = "SELECT TOP 1 * FROM MsTrainingTrainer " & _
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
                    resultData = New TrainingTrainerData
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
    ''' tipe decides what strID is matched against: "ID" checks ID and "Trainer" checks strTrainer.
    ''' Another value leaves the command text empty, and ExecuteScalar then throws.
    ''' </summary>
    Public Function isDataExist(ByVal strID As String, ByVal tipe As String) As Boolean
        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim strChk As String = String.Empty
            If tipe = "ID" Then
                strChk = "SELECT ID FROM MsTrainingTrainer " & _
                        " WHERE ID = @strID"

            ElseIf tipe = "Trainer" Then
                strChk = "SELECT ID FROM MsTrainingTrainer " & _
                        " WHERE strTrainer = @strID"
            End If

            Dim cmd As New SqlCommand
            cmd.CommandText = strChk
            cmd.Connection = conn

            cmd.Parameters.AddWithValue("@strID", strID)

            ' A row from the query means a match; leaving the Using block on either Return closes
            ' the connection.
            If Not cmd.ExecuteScalar Is Nothing Then
                Return True
            Else
                Return False
            End If
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Sub Update(ByVal objData As TrainingTrainerData)
        p_UpdateData("Edit", objData)
    End Sub
    Public Sub Insert(ByVal objData As TrainingTrainerData)
        p_UpdateData("New", objData)
    End Sub
    ''' <summary>
    ''' Only ID is filled, the one field the delete statement reads.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)
        Dim objData As New TrainingTrainerData
        objData.ID = strID
        p_UpdateData("Delete", objData)
    End Sub
    ''' <summary>
    ''' "New" inserts strTrainer alone and leaves ID to the database, "Edit" renames by ID and
    ''' "Delete" removes by ID. All branches share the single ExecuteNonQuery, which throws on an
    ''' unknown keyword because CommandText is still empty; the Using block disposes the connection
    ''' either way.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As TrainingTrainerData)
        Using conn As New SqlConnection(strConnection)
        conn.Open()

        Dim strExec As String = String.Empty
        Dim cmd As New SqlCommand
        cmd.Connection = conn

        If par_function = "New" Then
            strExec = "INSERT INTO MsTrainingTrainer (strTrainer)" & _
                    " VALUES" & _
                    " (@strTrainer)"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strTrainer", objData.strTrainer)
        ElseIf par_function = "Edit" Then
            strExec = "Update MsTrainingTrainer SET strTrainer = @strTrainer WHERE ID = @strID"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strID", objData.ID)
            cmd.Parameters.AddWithValue("@strTrainer", objData.strTrainer)
        ElseIf par_function = "Delete" Then
            strExec = "DELETE FROM MsTrainingTrainer WHERE ID = @strID"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strID", objData.ID)
        End If
        cmd.ExecuteNonQuery()

        conn.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Finds a trainer's ID from the name, such as one just inserted. It returns 0 when nothing
    ''' matches, and the ID of the last row read when several rows carry the same name.
    ''' </summary>
    Public Function getLastID(ByVal strID As String) As Integer
        Dim result As Integer

        Using conn As New SqlConnection(strConnection)
        conn.Open()

        Dim strSQL As String = "SELECT COALESCE(ID,0) as ID FROM MsTrainingTrainer WHERE strTrainer = @strID"
        Dim cmd As New SqlCommand
        cmd.CommandText = strSQL
        cmd.Connection = conn

        cmd.Parameters.AddWithValue("@strID", strID)
        Dim rdr As SqlDataReader = cmd.ExecuteReader()
        Try
            While rdr.Read
                ' Assigning the reader's Object to the Integer converts it, so a non-numeric ID
                ' throws.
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
