' Maintains the MsCountry lookup table of country codes and names: an existence check, three table
' reads for grids, combos and searches, a single-record fetch, and insert, edit and delete. The
' write methods all go through p_UpdateData, which picks the statement from a mode string and keys
' edits and deletes on CountryCode. Each method opens and closes its own connection from
' strConnection. GetDataTable and GetDataTableForCombo discard any exception and return whatever
' the table holds at that point, while the other methods pass errors on to the caller.
Imports System.Data.SqlClient
Imports BadgeEntry.Setting
Namespace MsCountry
    Public Class Country

        ''' <summary>
        ''' Tipe "Country" checks the name column, and any other value checks the code column.
        ''' ExecuteScalar returns Nothing when no row matches. For example, strID "FR" with Tipe
        ''' "Code" gives True only if some row has CountryCode "FR".
        ''' </summary>
        Public Function isDatExist(ByVal strID As String, ByVal Tipe As String) As Boolean
            Try
                Using objConn As New SqlConnection(strConnection)
                objConn.Open()

                Dim StrSQL As String = String.Empty
                If Tipe = "Country" Then
                    StrSQL = "SELECT CountryName FROM MsCountry  WHERE CountryName = @strID"
                Else
                    StrSQL = "SELECT CountryCode FROM MsCountry  WHERE CountryCode = @strID"
                End If
                Dim objCmd As New SqlCommand
                objCmd.CommandText = StrSQL
                objCmd.Connection = objConn
                objCmd.Parameters.AddWithValue("@strID", strID)

                If objCmd.ExecuteScalar Is Nothing Then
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
        ''' Any failure is caught and dropped, so a caller cannot tell an error apart from an empty
        ''' table.
        ''' </summary>
        Public Function GetDataTable() As DataTable
            Dim objDT As New DataTable

            Try
                Using objCon As New SqlConnection(strConnection)
                objCon.Open()

                Dim objSqlCommand As New SqlCommand
                Dim objsqlDataAdapt As SqlDataAdapter
                Dim strsql As String = "SELECT * FROM MsCountry"

                objSqlCommand.CommandText = strsql
                objSqlCommand.Connection = objCon
                objsqlDataAdapt = New SqlDataAdapter(objSqlCommand)
                objsqlDataAdapt.Fill(objDT)

                objCon.Close()
                End Using
            Catch
            End Try
            Return objDT
        End Function

        Public Function GetDataTableForCombo() As DataTable
            Dim objDT As New DataTable

            Try
                Using objCon As New SqlConnection(strConnection)
                objCon.Open()

                Dim objSqlCommand As New SqlCommand
                Dim objsqlDataAdapt As SqlDataAdapter
                ' UNION ALL adds a row with both columns empty, giving a combo box a blank choice,
                ' and the result's column names come from the first SELECT. This only works while
                ' SELECT * on MsCountry returns exactly two columns that are compatible with these
                ' two.
                Dim strsql As String = "SELECT '' as CountryCode, '' as CountryName UNION ALL SELECT * FROM MsCountry"

                objSqlCommand.CommandText = strsql
                objSqlCommand.Connection = objCon
                objsqlDataAdapt = New SqlDataAdapter(objSqlCommand)
                objsqlDataAdapt.Fill(objDT)

                objCon.Close()
                End Using
            Catch
            End Try
            Return objDT
        End Function


        ''' <summary>
        ''' Each argument is wrapped as %value%, so it matches anywhere in its column. An empty
        ''' argument becomes %% and matches every non-null value; for example, CountryCode "U" with
        ''' an empty CountryName returns rows such as US and AU. Both conditions must hold, and any
        ''' % or _ in the input also acts as a wildcard.
        ''' </summary>
        Public Function GetDataTableSearch(ByVal CountryCode As String, ByVal CountryName As String) As DataTable

            Dim objDT As New DataTable

            Try
                Using objCon As New SqlConnection(strConnection)
                objCon.Open()

                Dim objSqlCommand As New SqlCommand
                Dim objsqlDataAdapt As SqlDataAdapter
                Dim strsql As String = "SELECT * FROM MsCountry" & " WHERE CountryCode LIKE @CountryCode AND CountryName LIKE @CountryName "

                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@CountryCode", "%" & CountryCode & "%")
                objSqlCommand.Parameters.AddWithValue("@CountryName", "%" & CountryName & "%")
                objSqlCommand.Connection = objCon
                objsqlDataAdapt = New SqlDataAdapter(objSqlCommand)
                objsqlDataAdapt.Fill(objDT)

                objCon.Close()
                End Using
            Catch ex As Exception
                Throw ex
            End Try
            Return objDT
        End Function

        ''' <summary>
        ''' Looks the record up by CountryName, while Update and Delete key on CountryCode.
        ''' </summary>
        Public Function getDatByID(ByVal strID As String) As CountryData
            Dim objDT As New DataTable

            Try
                Using objCon As New SqlConnection(strConnection)
                objCon.Open()
                Dim strsql As String = "SELECT * FROM MsCountry  WHERE CountryName = @strID"
                Dim objSqlCommand As New SqlCommand
                objSqlCommand.Connection = objCon
                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@strID", strID)

                Dim objDReader As SqlDataReader = objSqlCommand.ExecuteReader()
                Dim objData As CountryData = Nothing
                Dim objFunction As New WinFunction
                Try
                    ' Only the first matching row is mapped into the returned object.
                    objDReader.Read()

                    objData = New CountryData
                    objFunction.p_SetDataFromSqlReader(objData, objDReader)

                Catch ex As Exception
                    Throw ex
                Finally
                    If Not objDReader.IsClosed Then
                        objDReader.Close()
                    End If
                End Try

                objCon.Close()

                Return objData
                End Using

            Catch ex As Exception
                Throw ex
            End Try
        End Function

        Public Sub Update(ByVal objData As CountryData)
            p_UpdateData("Edit", objData)
        End Sub

        Public Sub Insert(ByVal objData As CountryData)
            p_UpdateData("New", objData)
        End Sub

        ''' <summary>
        ''' Only CountryCode is set, because the DELETE branch uses no other field.
        ''' </summary>
        Public Sub Delete(ByVal strID As String)
            Dim objData As New CountryData
            objData.CountryCode = strID

            p_UpdateData("Delete", objData)
        End Sub

        ''' <summary>
        ''' Each branch sets its own text and parameters and executes its own statement; a mode
        ''' other than the three listed runs no statement. isDatExist offers a matching check by
        ''' code or name that a caller can run before inserting.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As CountryData)

            Using objCon As New SqlConnection(strConnection)
            objCon.Open()

            Dim strsql As String = String.Empty
            Dim objSqlCommand As New SqlCommand
            objSqlCommand.Connection = objCon

            If par_function = "New" Then

                strsql = "INSERT INTO MsCountry (CountryCode, CountryName) " & _
                    " VALUES (@CountryCode, @CountryName);"

                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@CountryCode", objData.CountryCode)
                objSqlCommand.Parameters.AddWithValue("@CountryName", objData.CountryName)
                objSqlCommand.ExecuteNonQuery()

            ElseIf par_function = "Edit" Then
                ' The code is the key and cannot be changed here; only the name is rewritten. An
                ' unknown code updates no rows and raises no error.
                strsql = "Update MsCountry SET CountryName = @CountryName WHERE CountryCode = @CountryCode"
                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@CountryName", objData.CountryName)
                objSqlCommand.Parameters.AddWithValue("@CountryCode", objData.CountryCode)
                objSqlCommand.ExecuteNonQuery()

            ElseIf par_function = "Delete" Then
                strsql = "DELETE FROM MsCountry WHERE CountryCode = @CountryCode"
                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@CountryCode", objData.CountryCode)
                objSqlCommand.ExecuteNonQuery()
            End If

            objCon.Close()
            End Using
        End Sub
    End Class

    Public Class CountryData
        Public CountryCode As String = String.Empty
        Public CountryName As String = String.Empty
    End Class
End Namespace
