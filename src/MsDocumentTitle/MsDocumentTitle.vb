' Reads and writes the MsDocumentTitle table, whose rows carry intNo, strType and strTitle and
' travel between callers and the database as DocumentTitleData objects. Each public method opens
' its own SqlConnection from Setting.strConnection and closes it before it returns. No connection,
' command or reader is shared between calls, so they can be made in any order. Lookups return a
' Boolean, an Integer, a DataTable or a DocumentTitleData. Insert, Update and Delete each pass a
' mode word to p_UpdateData, which picks the SQL statement and runs it. No method here swallows a
' database error; each one reaches the caller.
Imports System.Data.SqlClient
Imports System.Data
Namespace MsDocumentTitle

    Public Class DocumentTitle
        ''' <summary>
        ''' Returns True when at least one row has both this type and this title, compared with SQL
        ''' equality. ExecuteScalar gives Nothing only when the query returns no row at all. A
        ''' matching row whose intNo is NULL comes back as DBNull, which is not Nothing, so it still
        ''' counts as existing.
        ''' </summary>
        Public Function isDatExist(ByVal strType As String, ByVal strTitle As String) As Boolean
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()

                Dim strSQL As String = String.Empty
                strSQL = "SELECT intNo FROM MsDocumentTitle " & _
                   " WHERE strType = @strType AND strTitle = @strTitle"


                Dim cmd As New SqlCommand()
                With cmd
                    .CommandText = strSQL
                    .Connection = conn

                    .Parameters.AddWithValue("@strType", strType)
                    .Parameters.AddWithValue("@strTitle", strTitle)

                    Dim obj As Object = .ExecuteScalar
                    If obj Is Nothing Then
                        Return False
                    End If
                End With
                ' Reached only when a row was found. Returning from inside the Using block
                ' disposes the connection here, just as the early Return False does.
                Return True
                End Using

            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Despite the parameter name, the value is compared with intNo, so this checks whether a
        ''' key exists, not a title. For example, isDatExist("7") is True only if some row has intNo
        ''' 7. The Nothing-versus-DBNull rule of the overload above applies here too.
        ''' </summary>
        Public Function isDatExist(ByVal strTitle As String) As Boolean
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()

                Dim strSQL As String = String.Empty
                strSQL = "SELECT intNo FROM MsDocumentTitle " & _
                   " WHERE intNo = @intNo"


                Dim cmd As New SqlCommand()
                With cmd
                    .CommandText = strSQL
                    .Connection = conn

                    .Parameters.AddWithValue("@intNo", strTitle)

                    Dim obj As Object = .ExecuteScalar
                    If obj Is Nothing Then
                        Return False
                    End If
                End With
                Return True
                End Using

            Catch ex As Exception
                Throw ex
            End Try
        End Function
        ''' <summary>
        ''' Returns the highest intNo in the table, read through a data reader rather than
        ''' ExecuteScalar. The dr("ID") value is converted to Integer on assignment, and the local
        ''' keeps its default of 0 if no value is assigned.
        ''' </summary>
        Public Function getLastID() As Integer
            Dim intReturn As Integer
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim strSQL As String = "SELECT MAX(intNo) as ID FROM MsDocumentTitle"

            Dim cmd As New SqlCommand()
            With cmd
                .CommandText = strSQL
                .Connection = conn
                Dim dr As SqlDataReader = .ExecuteReader()
                Try
                    Do While dr.Read()
                        ' MAX always returns exactly one row. On an empty table its value is NULL,
                        ' and the result stays 0.
                        If Not IsDBNull(dr("ID")) Then intReturn = dr("ID")

                    Loop
                Catch ex As Exception
                    Throw ex
                Finally
                    ' Closing the reader in Finally, before conn.Close, keeps it from staying open
                    ' when reading throws.
                    If Not dr.IsClosed Then dr.Close()
                End Try
            End With
            conn.Close()
            End Using
            Return intReturn
        End Function

        ''' <summary>
        ''' Returns every column of every row, in whatever order the server delivers them, with no
        ''' filtering.
        ''' </summary>
        Public Function GetDataTable() As DataTable 'query does not knowing data
            Dim dt As New DataTable
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()
                Dim cmd As New SqlCommand
                ' Any error, including a failed connection, is passed on to the caller.
                cmd.CommandText = "SELECT * FROM MsDocumentTitle"
                cmd.Connection = conn
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
                conn.Close()
                End Using
            Catch ex As Exception
                Throw ex
            End Try
            Return dt
        End Function
        ''' <summary>
        ''' Returns only the intNo and strTitle columns of every row. No empty row is added and no
        ''' ORDER BY is given, so the row order is left to the server.
        ''' </summary>
        Public Function GetDataTableForCombo() As DataTable 'query does not knowing data
            Dim dt As New DataTable
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()
                Dim cmd As New SqlCommand
                cmd.CommandText = "SELECT intNo, strTitle FROM MsDocumentTitle"
                cmd.Connection = conn
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
                conn.Close()
                End Using
            Catch ex As Exception
                Throw ex
            End Try
            Return dt
        End Function

        Public Function GetDataTableForCombo(ByVal strType As String) As DataTable 'query does not knowing data
            Dim dt As New DataTable
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()
                Dim cmd As New SqlCommand
                ' UNION merges one row of empty strings with the table rows and drops exact
                ' duplicate rows. The outer ORDER BY then sorts the combined set, empty row
                ' included, by intNo ascending.
                cmd.CommandText = "SELECT intNo, strTitle FROM (SELECT intNo, strTitle FROM MsDocumentTitle " & _
                    "UNION SELECT '' as intNo, '' as strTitle) A ORDER BY intNo ASC "

                cmd.Parameters.AddWithValue("@strType", strType)
                cmd.Connection = conn
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
                conn.Close()
                End Using
            Catch ex As Exception
                Throw ex
            End Try
            Return dt
        End Function

        Public Function GetDataTableForComboSection1(ByVal strType As String) As DataTable 'query does not knowing data
            Dim dt As New DataTable
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()
                Dim cmd As New SqlCommand
                ' The constant empty row is written first, but the ORDER BY still sorts the whole
                ' union result. Rows titled exactly '-Form I-94/I-94A' are left out, and so are
                ' rows whose strTitle is NULL, because NULL <> x is never true. The excluded title
                ' is the only non-empty entry that GetDataTableForComboSection2 returns.
                cmd.CommandText = "SELECT '' as intNo, '' as strTitle UNION SELECT intNo, strTitle FROM MsDocumentTitle " & _
                    "WHERE strTitle <> '-Form I-94/I-94A' ORDER BY intNo ASC "

                cmd.Parameters.AddWithValue("@strType", strType)
                cmd.Connection = conn
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
                conn.Close()
                End Using
            Catch ex As Exception
                Throw ex
            End Try
            Return dt
        End Function

        Public Function GetDataTableForComboSection2(ByVal strType As String) As DataTable 'query does not knowing data
            Dim dt As New DataTable
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()
                Dim cmd As New SqlCommand
                ' No table is read here. The result is always two constant rows: ('', '') and
                ' ('-Form I-94/I-94A', '-Form I-94/I-94A'). The title doubles as its own intNo
                ' value, so that value is not a key from MsDocumentTitle.
                cmd.CommandText = "SELECT '' as intNo, '' as strTitle UNION SELECT '-Form I-94/I-94A' as intNo, '-Form I-94/I-94A' as strTitle "

                cmd.Parameters.AddWithValue("@strType", strType)
                cmd.Connection = conn
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
                conn.Close()
                End Using
            Catch ex As Exception
                Throw ex
            End Try
            Return dt
        End Function

        Public Function GetDataTableSearch(ByVal strNo As String, ByVal strType As String, ByVal strTitle As String) As DataTable 'query does not knowing data
            Dim dt As New DataTable
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()
                Dim cmd As New SqlCommand
                cmd.CommandText = "SELECT * FROM MsDocumentTitle " & _
                                    "WHERE intNo LIKE @strNo AND strType LIKE @strType AND strTitle LIKE @strTitle "
                ' Each argument is wrapped in % so it matches anywhere in its column, and all
                ' three conditions must hold. An empty argument becomes '%%' and matches any
                ' non-NULL value, but a row with NULL in any of the three columns never matches.
                ' For example, strNo "12" matches intNo 12, 112 and 120. A % or _ inside an
                ' argument keeps its LIKE wildcard meaning.
                cmd.Parameters.AddWithValue("@strNo", "%" & strNo & "%")
                cmd.Parameters.AddWithValue("@strType", "%" & strType & "%")
                cmd.Parameters.AddWithValue("@strTitle", "%" & strTitle & "%")

                cmd.Connection = conn
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
                conn.Close()
                End Using
            Catch ex As Exception
                Throw ex
            End Try
            Return dt
        End Function

        ''' <summary>
        ''' Looks up one row by intNo and returns it as a new DocumentTitleData. The object is
        ''' handed, together with the reader, to WinFunction.p_SetDataFromSqlReader.
        ''' </summary>
        Public Function getDatByID(ByVal strID As String) As DocumentTitleData
            Dim dt As New DataTable
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()

                Dim strSQL As String = "SELECT * FROM MsDocumentTitle " & _
                                         " WHERE intNo = @strID"

                Dim cmd As New SqlCommand()
                cmd.Connection = conn
                cmd.CommandText = strSQL
                cmd.Parameters.AddWithValue("@strID", strID)

                Dim dr As SqlDataReader = cmd.ExecuteReader()

                Dim objData As DocumentTitleData = Nothing
                Dim objWinFunction As New WinFunction
                Try
                    dr.Read()
                    objData = New DocumentTitleData
                    objWinFunction.p_SetDataFromSqlReader(objData, dr)
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The reader is closed in Finally so it never outlives this block, whether the
                    ' copy succeeds or throws.
                    If Not dr.IsClosed Then dr.Close()
                End Try

                conn.Close()
                Return objData
                End Using

            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' strOldDocumentTitle is matched against intNo, the row's current key, while objData.intNo
        ''' becomes its new key, so an edit can change the key itself. For example, old "5" with
        ''' objData.intNo "7" rewrites row 5 as row 7 with the new type and title.
        ''' </summary>
        Public Sub Update(ByVal objData As DocumentTitleData, ByVal strOldDocumentTitle As String)
            p_UpdateData("Edit", objData, strOldDocumentTitle)
        End Sub

        Public Sub Insert(ByVal objData As DocumentTitleData)
            ' The empty old-key argument is ignored by the New branch of p_UpdateData.
            p_UpdateData("New", objData, "")
        End Sub

        Public Sub Delete(ByVal strID As String)
            ' Only intNo is used by the Delete statement; strType and strTitle keep their empty
            ' defaults and are not sent.
            Dim objData As New DocumentTitleData
            objData.intNo = strID
            p_UpdateData("Delete", objData, "")
        End Sub

        ''' <summary>
        ''' par_function selects one of three statements: "New", "Edit" or "Delete". Any other word
        ''' opens and closes a connection without running a command. Each branch runs
        ''' ExecuteNonQuery once and ignores the affected-row count, so an Edit or Delete that
        ''' matches no row finishes without error.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As DocumentTitleData, ByVal strOldDocumentTitle As String)
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()
            Dim strSQL As String = String.Empty
            Dim cmd As New SqlCommand()
            cmd.Connection = conn

            If par_function = "New" Then
                ' intNo is supplied by the caller, so the caller picks the new row's key.
                ' getLastID reports the current maximum.
                strSQL = "INSERT INTO MsDocumentTitle (intNo, strType, strTitle)  " & _
                    "VALUES (@intNo, @strType, @strTitle);"
                cmd.CommandText = strSQL

                cmd.Parameters.AddWithValue("@intNo", objData.intNo)
                cmd.Parameters.AddWithValue("@strType", objData.strType)
                cmd.Parameters.AddWithValue("@strTitle", objData.strTitle)

                cmd.ExecuteNonQuery()

            ElseIf par_function = "Edit" Then
                ' All three columns are rewritten, intNo included, on whichever row currently has
                ' the old key. If the new key equals the old one, only type and title change.
                strSQL = "Update MsDocumentTitle " & _
                    "SET strType = @strType, strTitle = @strTitle, intNo = @intNo " & _
                    "WHERE intNo = @strOldDocumentTitle"
                cmd.CommandText = strSQL

                cmd.Parameters.AddWithValue("@strType", objData.strType)
                cmd.Parameters.AddWithValue("@strTitle", objData.strTitle)
                cmd.Parameters.AddWithValue("@intNo", objData.intNo)
                cmd.Parameters.AddWithValue("@strOldDocumentTitle", strOldDocumentTitle)

                cmd.ExecuteNonQuery()
            ElseIf par_function = "Delete" Then
                strSQL = "DELETE FROM MsDocumentTitle " & _
                         "WHERE intNo = @intNo"
                cmd.CommandText = strSQL

                cmd.Parameters.AddWithValue("@intNo", objData.intNo)

                cmd.ExecuteNonQuery()
            End If

            conn.Close()
            End Using
        End Sub

    End Class


    ''' <summary>
    ''' Holds one MsDocumentTitle row. intNo is stored as a String like the other two fields. Each
    ''' field starts as an empty string rather than Nothing, so a partly filled object still yields
    ''' string parameter values.
    ''' </summary>
    Public Class DocumentTitleData
        Public intNo As String
        Public strType As String
        Public strTitle As String

        Public Sub New()
            intNo = String.Empty
            strType = String.Empty
            strTitle = String.Empty
        End Sub

    End Class

End Namespace
