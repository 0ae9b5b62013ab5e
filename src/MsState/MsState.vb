' Data access for the MsState table of states and their abbreviations, with strAbbreviation used
' as the key for lookups, edits and deletes. Each read method opens a connection in a Using block,
' runs one query and returns a Boolean, a DataTable, or a StateData filled by
' WinFunction.p_SetDataFromSqlReader. Insert, Update and Delete pass a StateData and a
' function-name string to p_UpdateData, which chooses the INSERT, UPDATE or DELETE statement.
' Apart from the shared connection string, nothing is kept between calls.
Namespace MsState
    Public Class State

        ''' <summary>
        ''' Tipe picks the column searched: "State" matches strState and "Abbreviation" matches
        ''' strAbbreviation. Any other value leaves the command text empty, the execute call fails,
        ''' and the exception is rethrown. ExecuteScalar gives Nothing when no row matches, so strID
        ''' "TX" with Tipe "Abbreviation" returns True only if a row's strAbbreviation equals "TX"
        ''' under the column's collation.
        ''' </summary>
        Function isDatExist(ByVal strID As String, ByVal Tipe As String) As Boolean
            Try
                Using sqlConnection1 As New SqlClient.SqlConnection(strConnection)
                sqlConnection1.Open()

                Dim strSQL As String = String.Empty

                If Tipe = "State" Then
                    strSQL = "SELECT strState FROM MsState  WHERE strState = @strID"
                ElseIf Tipe = "Abbreviation" Then
                    strSQL = "SELECT strAbbreviation FROM MsState  WHERE strAbbreviation = @strID"
                End If

                Dim objCmd As New SqlClient.SqlCommand
                objCmd.CommandText = strSQL
                objCmd.Connection = sqlConnection1

                objCmd.Parameters.AddWithValue("@strID", strID)


                Dim objResult As Object = objCmd.ExecuteScalar
                ' Close here is followed by Dispose at End Using; both may run on the same
                ' connection without error.
                sqlConnection1.Close()
                If objResult Is Nothing Then
                    Return False
                Else
                    Return True
                End If
                End Using


            Catch ex As Exception
                Throw ex
            End Try

        End Function

        ''' <summary>
        ''' Returns every row and column of MsState. Any failure, including an unreachable server,
        ''' is caught and ignored, and the DataTable is returned as it stands, so callers cannot
        ''' tell an error apart from an empty table.
        ''' </summary>
        Function GetDataTable() As DataTable
            Dim dt As New DataTable
            Try
                Using sqlConnection1 As New SqlClient.SqlConnection(strConnection)
                sqlConnection1.Open()

                Dim objCmd As New SqlClient.SqlCommand
                Dim strSQL As String = "SELECT * FROM MsState"
                objCmd.CommandText = strSQL
                objCmd.Connection = sqlConnection1

                ' Fill would open a closed connection by itself. Here the connection is already
                ' open, so Fill leaves it open and the Close below ends it.
                Dim Adapter As New SqlClient.SqlDataAdapter(objCmd)

                Adapter.Fill(dt)
                sqlConnection1.Close()
                End Using
            Catch ex As Exception

            End Try

            Return dt
        End Function

        ''' <summary>
        ''' Returns only the state name and abbreviation columns for list controls. Errors are
        ''' caught and ignored as in GetDataTable.
        ''' </summary>
        Function GetDataTableForCombo() As DataTable
            Dim dt As New DataTable
            Try
                Using sqlConnection1 As New SqlClient.SqlConnection(strConnection)
                sqlConnection1.Open()

                Dim objCmd As New SqlClient.SqlCommand
                Dim strSQL As String = "SELECT strState, strAbbreviation FROM MsState"
                objCmd.CommandText = strSQL
                objCmd.Connection = sqlConnection1

                Dim Adapter As New SqlClient.SqlDataAdapter(objCmd)

                Adapter.Fill(dt)
                sqlConnection1.Close()
                End Using
            Catch ex As Exception

            End Try

            Return dt
        End Function

        ''' <summary>
        ''' Filters by strCountry. Nothing is sent as an empty string so the parameter always has a
        ''' value, and in that case only rows whose strCountry is an empty string match.
        ''' </summary>
        Function GetDataTableForCombo(ByVal strCountry As String) As DataTable
            Dim dt As New DataTable
            Try
                Using sqlConnection1 As New SqlClient.SqlConnection(strConnection)
                sqlConnection1.Open()

                Dim objCmd As New SqlClient.SqlCommand
                Dim strSQL As String = "SELECT strState, strAbbreviation FROM MsState WHERE strCountry = @strCountry"
                objCmd.CommandText = strSQL
                objCmd.Connection = sqlConnection1
                objCmd.Parameters.AddWithValue("@strCountry", If(strCountry, String.Empty))

                Dim Adapter As New SqlClient.SqlDataAdapter(objCmd)

                Adapter.Fill(dt)
                sqlConnection1.Close()
                End Using
            Catch ex As Exception

            End Try

            Return dt
        End Function

        ''' <summary>
        ''' Both filters are substring matches built as '%' + value + '%'. Nothing or an empty
        ''' string reduces a filter to '%%', which matches every non-NULL value, so two empty
        ''' arguments return all rows whose two columns are not NULL. % or _ inside the arguments
        ''' keep their LIKE meaning.
        ''' </summary>
        Function GetDataTableSearch(ByVal strState As String, ByVal strAbbreviation As String) As DataTable
            Dim dt As New DataTable
            Try
                Using sqlConnection1 As New SqlClient.SqlConnection(strConnection)
                sqlConnection1.Open()

                Dim objCmd As New SqlClient.SqlCommand
                Dim strSQL As String = "SELECT * FROM MsState WHERE strState LIKE '%' + @strState + '%' AND strAbbreviation LIKE '%' + @strAbbreviation + '%' "
                objCmd.CommandText = strSQL
                objCmd.Connection = sqlConnection1
                objCmd.Parameters.AddWithValue("@strState", If(strState, String.Empty))
                objCmd.Parameters.AddWithValue("@strAbbreviation", If(strAbbreviation, String.Empty))

                Dim Adapter As New SqlClient.SqlDataAdapter(objCmd)

                Adapter.Fill(dt)
                sqlConnection1.Close()
                End Using
            Catch ex As Exception

            End Try

            Return dt
        End Function

        ''' <summary>
        ''' Looks up one state by abbreviation and returns Nothing when no row matches. Otherwise
        ''' the first row is copied into a new StateData by WinFunction.p_SetDataFromSqlReader.
        ''' </summary>
        Function getDatByID(ByVal strID As String) As StateData
            Dim objCmd As SqlClient.SqlCommand
            Dim DtReader As SqlClient.SqlDataReader
            Dim strSQL As String
            Dim dt As New DataTable

            Try
                Using sqlConnection1 As New SqlClient.SqlConnection(strConnection)
                sqlConnection1.Open()
                strSQL = "SELECT * FROM MsState  WHERE strAbbreviation = @strID"

                objCmd = New SqlClient.SqlCommand
                objCmd.Connection = sqlConnection1

                objCmd.CommandText = strSQL
                objCmd.Parameters.AddWithValue("@strID", strID)

                DtReader = objCmd.ExecuteReader()
                Dim obj As StateData = Nothing

                Dim win_func As New WinFunction
                Try
                    If DtReader.Read() Then
                        obj = New StateData
                        win_func.p_SetDataFromSqlReader(obj, DtReader)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    If Not DtReader.IsClosed Then DtReader.Close()
                End Try
                sqlConnection1.Close()

                Return obj
                End Using
            Catch ex As Exception
                Throw ex
            End Try

        End Function

        Sub Update(ByVal objData As StateData)
            p_UpdateData("Edit", objData)
        End Sub

        Sub Insert(ByVal objData As StateData)
            p_UpdateData("New", objData)
        End Sub

        ''' <summary>
        ''' Only strAbbreviation is set, because the Delete statement keys on that column alone.
        ''' </summary>
        Sub Delete(ByVal strID As String)
            Dim objData As New StateData
            objData.strAbbreviation = strID
            p_UpdateData("Delete", objData)
        End Sub

        ''' <summary>
        ''' Runs one statement chosen by par_function. An unrecognised value runs nothing, and the
        ''' connection is closed in Finally either way. Edit can change the state name but not the
        ''' abbreviation, because the abbreviation is the WHERE key; a new abbreviation takes a
        ''' Delete followed by an Insert.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As StateData)
            Dim sqlConnection1 As New SqlClient.SqlConnection(strConnection)
            sqlConnection1.Open()

            Try
            Dim strSQL As String = String.Empty
            Dim objCmd = New SqlClient.SqlCommand
            objCmd.Connection = sqlConnection1

            If par_function = "New" Then
                strSQL = "INSERT INTO MsState (" & _
                            "strState, " & _
                            "strAbbreviation" & _
                         ") " & _
                         " VALUES (" & _
                            "@strState" & _
                            ", @strAbbreviation" & _
                         ");"
                objCmd.CommandText = strSQL
                objCmd.Parameters.AddWithValue("@strState", objData.strState)
                objCmd.Parameters.AddWithValue("@strAbbreviation", objData.strAbbreviation)
                objCmd.ExecuteNonQuery()
            ElseIf par_function = "Edit" Then
                strSQL = "Update MsState " & _
                         "SET strState" & " = @strState " & _
                         "WHERE " & _
                         "strAbbreviation = @strAbbreviation"
                objCmd.CommandText = strSQL
                objCmd.Parameters.AddWithValue("@strState", objData.strState)
                objCmd.Parameters.AddWithValue("@strAbbreviation", objData.strAbbreviation)
                objCmd.ExecuteNonQuery()
            ElseIf par_function = "Delete" Then
                strSQL = "DELETE FROM MsState WHERE " & _
                    "strAbbreviation = @strAbbreviation"

                objCmd.CommandText = strSQL
                objCmd.Parameters.AddWithValue("@strAbbreviation", objData.strAbbreviation)
                objCmd.ExecuteNonQuery()

            End If

            Finally
                sqlConnection1.Close()
            End Try
        End Sub


    End Class
    ''' <summary>
    ''' One MsState row; strAbbreviation is the key used by getDatByID, Update and Delete.
    ''' </summary>
    Public Class StateData
        Public strState As String = String.Empty
        Public strAbbreviation As String = String.Empty

    End Class
End Namespace
