Imports System.Data.SqlClient

Namespace MsPosition
Public Class Position
    ''' <summary>
    ''' Any error is caught and dropped, and the table is returned as filled so far, often empty,
    ''' without an exception.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            cmd.CommandText = "SELECT * FROM MsPosition ORDER BY Positions"
            cmd.Connection = conn

            Dim da As New SqlDataAdapter(cmd)
            da.Fill(result)

            conn.Close()
            End Using
        Catch
        End Try

        Return result
    End Function
    Public Function GetDataTableForCombo() As DataTable
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            ' The first SELECT adds a placeholder row (ID '' and '-Select-'); UNION also removes
            ' duplicate ID/Positions pairs.
            cmd.CommandText = "SELECT '' AS ID, '-Select-' AS Positions UNION SELECT ID, Positions FROM MsPosition"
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
    ''' Both lookups go through p_GetData; when no row matches, the result is Nothing.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As PositionData
        Return p_GetData("ID", strID)
    End Function
    Public Function getDatByName(ByVal strName As Object) As PositionData
        ' A Nothing argument is searched as an empty string; any other object is searched by its
        ' ToString.
        Return p_GetData("Positions", If(strName, String.Empty).ToString)
    End Function
    Private Function p_GetData(ByVal strColumn As String, ByVal strValue As String) As PositionData
        Using conn As New SqlConnection(strConnection)
        conn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = conn
        ' The column name is joined into the SQL, so only the fixed "ID" and "Positions" from the
        ' wrappers may reach it. The value stays a parameter even when it is a name.
        cmd.CommandText = "SELECT TOP 1 * FROM MsPosition WHERE " & strColumn & " = @strID"
        cmd.Parameters.AddWithValue("@strID", strValue)

        Dim resultData As PositionData = Nothing
        Dim rdr As SqlDataReader = cmd.ExecuteReader()
        Try
            If rdr.Read() Then
                resultData = New PositionData
                Dim winFunct As New WinFunction
                winFunct.p_SetDataFromSqlReader(resultData, rdr)
            End If
        Finally
            If Not rdr.IsClosed Then rdr.Close()
        End Try
        conn.Close()

        Return resultData
        End Using
    End Function
    ''' <summary>
    ''' tipe "ID" matches on ID and any other value matches on the Positions name. ExecuteScalar
    ''' gives Nothing when no row matches, so True means at least one match.
    ''' </summary>
    Public Function isDataExist(ByVal strID As String, ByVal tipe As String) As Boolean
        Using conn As New SqlConnection(strConnection)
        conn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = conn
        If tipe = "ID" Then
            cmd.CommandText = "SELECT ID FROM MsPosition WHERE ID = @strID"
        Else
            cmd.CommandText = "SELECT ID FROM MsPosition WHERE Positions = @strID"
        End If
        cmd.Parameters.AddWithValue("@strID", strID)

        Dim bolResult As Boolean = cmd.ExecuteScalar IsNot Nothing
        conn.Close()
        Return bolResult
        End Using
    End Function
    Public Sub Update(ByVal objData As PositionData)
        p_UpdateData("Edit", objData)
    End Sub
    Public Sub Insert(ByVal objData As PositionData)
        p_UpdateData("New", objData)
    End Sub
    ''' <summary>
    ''' Only ID is set; the other fields keep their PositionData defaults, which DELETE never reads.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)
        Dim objData As New PositionData
        objData.ID = strID
        p_UpdateData("Delete", objData)
    End Sub
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As PositionData)
        Using conn As New SqlConnection(strConnection)
        conn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = conn

        ' Any par_function other than these three leaves CommandText unset, so ExecuteNonQuery
        ' fails.
        If par_function = "New" Then
            cmd.CommandText = "INSERT INTO MsPosition (ID, Positions, Code, Tandem) VALUES (@strID, @Positions, @Code, @Tandem)"
        ElseIf par_function = "Edit" Then
            ' Edit is keyed by ID; when no row has that ID nothing changes and no error is raised.
            cmd.CommandText = "UPDATE MsPosition SET Positions = @Positions, Code = @Code, Tandem = @Tandem WHERE ID = @strID"
        ElseIf par_function = "Delete" Then
            cmd.CommandText = "DELETE FROM MsPosition WHERE ID = @strID"
        End If
        ' All four parameters are bound in every mode; a statement that does not name one just
        ' leaves it unused.
        cmd.Parameters.AddWithValue("@strID", objData.ID)
        cmd.Parameters.AddWithValue("@Positions", objData.Positions)
        cmd.Parameters.AddWithValue("@Code", objData.Code)
        cmd.Parameters.AddWithValue("@Tandem", objData.Tandem)

        cmd.ExecuteNonQuery()
        conn.Close()
        End Using
    End Sub
End Class
End Namespace
