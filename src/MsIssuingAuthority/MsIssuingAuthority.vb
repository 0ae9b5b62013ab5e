' Reads and maintains the MsIssuingAuthority table, whose rows are keyed by the
' strIssuingAuthority text itself and mirrored in memory by IssuingAuthorityData. Existence
' checks, lookups and combo lists query the table directly inside Using blocks that dispose each
' connection. Inserts and deletes go through p_UpdateData with a mode string. Lookup and write
' errors are rethrown, while the two DataTable readers swallow them and return whatever was
' filled.
Imports System.Data.SqlClient

Namespace MsIssuingAuthority
Public Class IssuingAuthority
    ''' <summary>
    ''' Returns True when a row with exactly this name exists, since ExecuteScalar yields Nothing
    ''' for an empty result. The Using disposes the connection even when the method leaves by Return
    ''' or by an exception.
    ''' </summary>
    Public Function isDatExist(ByVal strID As String) As Boolean
        Try
            Using cn As SqlConnection = New SqlConnection(strConnection)
            cn.Open()

            Dim strSql As String = String.Empty
            strSql = "SELECT strIssuingAuthority FROM MsIssuingAuthority  WHERE strIssuingAuthority = @strID"
           
            Dim cmd As New SqlCommand
            cmd.CommandText = strSql
            cmd.Connection = cn
            cmd.Parameters.AddWithValue("@strID", strID)

            Dim NoOfRec As Object
            NoOfRec = cmd.ExecuteScalar
            cn.Close()

            If NoOfRec Is Nothing Then
                Return False
            Else
                Return True
            End If
            End Using
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    Public Function GetDataTable() As DataTable
        Dim dtReturn As New DataTable

        Try
            Using cn As SqlConnection = New SqlConnection(strConnection)
            cn.Open()

            ' Create the DataAdapter.
            Dim cmd As New SqlCommand
            Dim sda As SqlDataAdapter

            Dim strSql As String = "SELECT * FROM MsIssuingAuthority"

            cmd.CommandText = strSql
            cmd.Connection = cn
            sda = New SqlDataAdapter(cmd)

            sda.Fill(dtReturn)

            cn.Close()
            End Using
        Catch ex As Exception

        End Try

        Return dtReturn
    End Function
    ''' <summary>
    ''' A blank row is placed ahead of the table's rows, giving the combo an empty first entry.
    ''' UNION ALL requires MsIssuingAuthority to have exactly one column, of a type compatible with
    ''' the empty string.
    ''' </summary>
    Public Function GetDataTableForCombo() As DataTable
        Dim dtReturn As New DataTable

        Try
            Using cn As SqlConnection = New SqlConnection(strConnection)
            cn.Open()

            ' Create the DataAdapter.
            Dim cmd As New SqlCommand
            Dim sda As SqlDataAdapter

            Dim strSql As String = "SELECT '' as strIssuingAuthority UNION ALL SELECT * FROM MsIssuingAuthority"

            cmd.CommandText = strSql
            cmd.Connection = cn
            sda = New SqlDataAdapter(cmd)

            sda.Fill(dtReturn)

            cn.Close()
            End Using
        Catch ex As Exception

        End Try

        Return dtReturn
    End Function

    ''' <summary>
    ''' The result of Read is not checked, so a new IssuingAuthorityData is created and passed with
    ''' the reader whether or not a row matched. When several rows share the name, only the first is
    ''' used.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As IssuingAuthorityData
        Dim dtReturn As New DataTable

        Try
            Using cn As SqlConnection = New SqlConnection(strConnection)
            cn.Open()

            Dim strSql As String = "SELECT * FROM MsIssuingAuthority  WHERE strIssuingAuthority = @strID"
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@strID", strID)

            Dim dtrSQL As SqlDataReader = cmd.ExecuteReader

            Dim objData As IssuingAuthorityData = Nothing

            Dim objFunction As New WinFunction
            Try
                dtrSQL.Read()

                objData = New IssuingAuthorityData
                objFunction.p_SetDataFromSqlReader(objData, dtrSQL)
            Catch ex As Exception
                Throw ex
            Finally
                If Not dtrSQL.IsClosed Then
                    dtrSQL.Close()
                End If
            End Try

            cn.Close()
            Return objData
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Sub Update(ByVal objData As IssuingAuthorityData)
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As IssuingAuthorityData)
        p_UpdateData("New", objData)
    End Sub

    Public Sub Delete(ByVal strID As String)
        ' The name is the key, so only strIssuingAuthority needs to be set before deleting.
        Dim objData As IssuingAuthorityData = New IssuingAuthorityData
        objData.strIssuingAuthority = strID
        p_UpdateData("Delete", objData)
    End Sub
    ''' <summary>
    ''' The New branch inserts one name, and the Delete branch removes every row carrying that name.
    ''' Each branch runs its own ExecuteNonQuery inside the Try, and the Finally closes the
    ''' connection on success or failure.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As IssuingAuthorityData)
        Dim cn As SqlConnection = New SqlConnection(strConnection)
        cn.Open()
        Try

        Dim strSQL As String = String.Empty
        Dim cmd As New SqlCommand
        cmd.Connection = cn


        If par_function = "New" Then
            strSQL = "INSERT INTO MsIssuingAuthority " & _
                    "(strIssuingAuthority)  " & _
                    "VALUES (@strIssuingAuthority);"

            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@strIssuingAuthority", objData.strIssuingAuthority)
            cmd.ExecuteNonQuery()

        ElseIf par_function = "Delete" Then
            strSQL = "DELETE FROM MsIssuingAuthority WHERE " & _
                       "strIssuingAuthority = @strIssuingAuthority"

            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@strIssuingAuthority", objData.strIssuingAuthority)
            cmd.ExecuteNonQuery()
        End If


        Finally
            cn.Close()
        End Try
    End Sub

End Class

''' <summary>
''' One row of MsIssuingAuthority: its single name field, which defaults to an empty string.
''' </summary>
Public Class IssuingAuthorityData
    Public strIssuingAuthority As String = String.Empty
End Class
End Namespace
