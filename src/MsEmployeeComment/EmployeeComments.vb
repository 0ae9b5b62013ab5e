' Reads and writes rows of the EmployeeComments table through ADO.NET, with EmployeeCommentData
' carrying one row between the caller and the database. Each database call opens its own
' SqlConnection from the shared strConnection string and closes it before returning, so no
' connection or transaction is held between calls. Lists come back as DataTables filled by
' SqlDataAdapter, and a single row comes back as an EmployeeCommentData built through
' WinFunction.p_SetDataFromSqlReader. Insert, Update and Delete all go through p_UpdateData with a
' mode word that picks the statement, and caller values always reach SQL as parameters.
Imports System.Data
Imports System.Data.SqlClient
Namespace MsEmployeeComment
    Public Class EmployeeComment
        ''' <summary>
        ''' Returns every column of every row, unfiltered and in no order set by the query; an empty
        ''' table still gives a DataTable, just with zero rows.
        ''' </summary>
        Public Function GetDataTable() As DataTable
            Dim objDataTable As New DataTable
            ' Any error, including a failed open, is passed on to the caller.
            Try

                Using objConn As New SqlConnection(strConnection)
                objConn.Open()

                Dim objCommand As New SqlCommand
                Dim objAdapter As SqlDataAdapter
                Dim strSqlCmd As String

                strSqlCmd = "SELECT * FROM EmployeeComments"

                objCommand.CommandText = strSqlCmd
                objCommand.Connection = objConn
                objAdapter = New SqlDataAdapter(objCommand)
                objAdapter.Fill(objDataTable)
                objConn.Close()
                End Using
            Catch ex As Exception
                Throw
            End Try
            Return objDataTable
        End Function
        ''' <summary>
        ''' Filters on EmployeeID, not on the comment's own ID, so the result holds all comments for
        ''' one employee, while getDatByID keys on ID. No match gives an empty table, not Nothing.
        ''' </summary>
        Public Function GetDataTableByID(ByVal strID As String) As DataTable
            Dim objDataTable As New DataTable
            Try

                Using objConn As New SqlConnection(strConnection)
                objConn.Open()

                Dim objCommand As New SqlCommand
                Dim objAdapter As SqlDataAdapter
                Dim strSqlCmd As String

                strSqlCmd = "SELECT * FROM EmployeeComments WHERE EmployeeID = @strID"

                objCommand.CommandText = strSqlCmd
                objCommand.Parameters.AddWithValue("@strID", strID)
                objCommand.Connection = objConn
                objAdapter = New SqlDataAdapter(objCommand)
                objAdapter.Fill(objDataTable)
                objConn.Close()
                End Using
            Catch ex As Exception
                Throw
            End Try
            Return objDataTable
        End Function
    
        ''' <summary>
        ''' Builds a drop-down list: one placeholder row with an empty ID and the text -Select-,
        ''' plus one row per comment.
        ''' </summary>
        Public Function GetDataTableForCombo() As DataTable
            Dim objDataTable As New DataTable
            Try
                Using objConn As New SqlConnection(strConnection)
                objConn.Open()

                Dim objCommand As New SqlCommand
                Dim objAdapter As SqlDataAdapter
                Dim strSqlCmd As String


                ' Column names come from the first SELECT, so comment text appears under
                ' EmployeeComments, not Comments. UNION drops duplicate rows, and with no ORDER BY
                ' the position of the placeholder is left to the server.
                strSqlCmd = "SELECT '' AS ID, '-Select-' AS EmployeeComments " & _
                            "UNION SELECT ID, Comments " & _
                            "FROM EmployeeComments"

            
                objCommand.CommandText = strSqlCmd
                objCommand.Connection = objConn
                objAdapter = New SqlDataAdapter(objCommand)
                objAdapter.Fill(objDataTable)
                objConn.Close()
                End Using

            Catch ex As Exception
                Throw
            End Try
            Return objDataTable
        End Function
        ''' <summary>
        ''' Returns Nothing when no row has this ID. Unlike GetDataTable above, errors here are
        ''' rethrown to the caller.
        ''' </summary>
        Public Function getDatByID(ByVal strID As String) As EmployeeCommentData
            Dim objDataTable As New DataTable
            Try
                Using objConn As New SqlConnection(strConnection)
                objConn.Open()
                Dim strSqlCmd As String
                strSqlCmd = "SELECT TOP 1 * FROM EmployeeComments " & _
                            " WHERE ID = @strID"
                Dim command = New SqlCommand
                command.Connection = objConn
                command.CommandText = strSqlCmd
                command.Parameters.AddWithValue("@strID", strID)
                Dim par_sqlreader = command.ExecuteReader
                Dim objEmployeeCommentData As EmployeeCommentData = Nothing
                Dim objWinFunction As New WinFunction
                Try
                    ' Read moves the reader onto the single row before the object and reader go to
                    ' p_SetDataFromSqlReader.
                    If par_sqlreader.HasRows Then
                        par_sqlreader.Read()
                        objEmployeeCommentData = New EmployeeCommentData
                        objWinFunction.p_SetDataFromSqlReader(objEmployeeCommentData, par_sqlreader)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The reader is closed in Finally because a connection carries one open reader
                    ' by default, and it must be closed before objConn.Close below.
                    If Not par_sqlreader.IsClosed Then
                        par_sqlreader.Close()
                    End If
                End Try
                objConn.Close()
                Return objEmployeeCommentData
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function
        Public Function isDataExist(ByVal strID As String, ByVal tipe As String) As Boolean
            Dim objConn As SqlConnection, strSqlCmd As String
            Dim cmd As SqlCommand

            Try
                objConn = New SqlConnection(strConnection)
                objConn.Open()
                strSqlCmd = String.Empty
                If tipe = "ID" Then
                    strSqlCmd = "SELECT ID FROM EmployeeComments " & _
                                " WHERE ID = @strID"
                ElseIf tipe = "EmployeeComment" Then
                    strSqlCmd = "SELECT ID FROM EmployeeComments " & _
                                " WHERE Comments = @strID"
                End If
            
                cmd = New SqlCommand()
                cmd.CommandText = strSqlCmd
                cmd.Connection = objConn
                cmd.Parameters.AddWithValue("@strID", strID)
                If cmd.ExecuteScalar Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            Catch ex As Exception
                Throw ex
            Finally
                ' Finally runs after either Return above, so the connection closes whether a row
                ' was found or the query threw; objConn is Nothing only if the constructor failed.
                If objConn IsNot Nothing Then objConn.Close()
            End Try
        End Function
        Public Sub Update(ByVal objData As EmployeeCommentData)
            p_UpdateData("Edit", objData)
        End Sub
        Public Sub Insert(ByVal objData As EmployeeCommentData)
            p_UpdateData("New", objData)
        End Sub
        ''' <summary>
        ''' Only ID is set; the Delete branch of p_UpdateData reads nothing else.
        ''' </summary>
        Public Sub Delete(ByVal strID As String)
            Dim objData As New EmployeeCommentData
            objData.ID = strID
            p_UpdateData("Delete", objData)
        End Sub

        ''' <summary>
        ''' SqlClient binds parameters by name, so the order of the AddWithValue calls need not
        ''' follow the SQL text.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As EmployeeCommentData)
            Using objConn As New SqlConnection(strConnection)
            objConn.Open()
            Dim strSqlCmd As String = String.Empty
            Dim objCommand As New SqlCommand
            objCommand.Connection = objConn
            If par_function = "New" Then
                ' ID is not written and nothing reads it back, so objData.ID stays as the caller
                ' left it after an insert.
                strSqlCmd = "INSERT INTO EmployeeComments " & _
                            "(EmployeeID, Comments, dtmDate) " & _
                            "VALUES (@EmployeeID, @Comments, @dtmDate)"

                objCommand.CommandText = strSqlCmd

                objCommand.Parameters.AddWithValue("@EmployeeID", objData.EmployeeID)
                objCommand.Parameters.AddWithValue("@Comments", objData.Comments)
                objCommand.Parameters.AddWithValue("@dtmDate", objData.dtmDate)
            ElseIf par_function = "Edit" Then
                ' Edit overwrites all three columns, so a caller changing only Comments must still
                ' pass the current EmployeeID and dtmDate, or an unset dtmDate writes 1 January
                ' 1900.
                strSqlCmd = "Update EmployeeComments SET " & _
                            "Comments = @Comments, " & _
                            "dtmDate = @dtmDate, " & _
                            "EmployeeID = @EmployeeID " & _
                            "WHERE ID = @strID"

                objCommand.CommandText = strSqlCmd
                objCommand.Parameters.AddWithValue("@strID", objData.ID)
                objCommand.Parameters.AddWithValue("@EmployeeID", objData.EmployeeID)
                objCommand.Parameters.AddWithValue("@Comments", objData.Comments)
                objCommand.Parameters.AddWithValue("@dtmDate", objData.dtmDate)

            ElseIf par_function = "Delete" Then
                strSqlCmd = "DELETE FROM EmployeeComments WHERE ID = @strID"
                objCommand.CommandText = strSqlCmd
                objCommand.Parameters.AddWithValue("@strID", objData.ID)
            End If
            ' The affected-row count is dropped, so an Edit or Delete whose ID matches nothing
            ' ends without error.
            objCommand.ExecuteNonQuery()
            objConn.Close()
            End Using
        End Sub
    End Class
    ''' <summary>
    ''' One comment row in memory; strings start empty and dtmDate starts at 1 January 1900, which
    ''' "01/01/1900" gives under month-first or day-first parsing.
    ''' </summary>
    Public Class EmployeeCommentData
        Public ID As String = String.Empty
        Public EmployeeID As String = String.Empty
        Public Comments As String = String.Empty
        Public dtmDate As DateTime = Convert.ToDateTime("01/01/1900")
    End Class
End Namespace
