' Reads and writes rows of the MsUserAccess table, where each row is a Username with a set of
' Boolean permission flags. Each public method opens its own connection from
' Setting.strConnection, runs parameterized SQL and closes the connection, so calls share no state
' and can come in any order. Reads return one of three things: a UserAccessData filled from the
' row by WinFunction.p_SetDataFromSqlReader, a Boolean from an existence check, or the whole table
' as a DataTable. Insert, Update and Delete all pass a mode string to p_UpdateData, which binds
' each field of UserAccessData to the column of the same name.
Imports System.Data.SqlClient

Namespace MsUserAccess
Public Class UserAccess
    ''' <summary>
    ''' Looks up a user by Username and returns a new UserAccessData. Any exception from opening,
    ''' querying or mapping is rethrown to the caller after the reader is closed in the Finally
    ''' block.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As UserAccessData
        Dim dt As New DataTable

        Try
            Using conn As New SqlClient.SqlConnection(Setting.strConnection)
            conn.Open()

            Dim strQuery As String = "SELECT * FROM MsUserAccess WHERE Username = @strID"

            Dim command As New SqlClient.SqlCommand
            command.Connection = conn
            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strID", strID)
            Dim reader As SqlClient.SqlDataReader = command.ExecuteReader()

            Dim objData As UserAccessData = Nothing

            Dim myFunc As New WinFunction
            Try
                ' Only the first row is mapped, so any further rows with the same Username are
                ' ignored.
                reader.Read()
                objData = New UserAccessData
                myFunc.p_SetDataFromSqlReader(objData, reader)
            Catch ex As Exception
                Throw ex
            Finally
                ' The reader is closed whether mapping succeeded or threw, so conn.Close below
                ' never meets an open reader.
                If Not reader.IsClosed Then reader.Close()
            End Try

            conn.Close()

            Return objData
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one MsUserAccess row has this Username. ExecuteScalar gives
    ''' Nothing when the query yields no rows, so Nothing maps to False and any returned value maps
    ''' to True.
    ''' </summary>
    Public Function isDatExist(ByVal strUsername As String) As Boolean
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim strQuery As String = String.Empty

            strQuery = "SELECT Username FROM MsUserAccess " & _
                       " WHERE Username = @strUsername"

            Dim command As New SqlCommand
            command.CommandText = strQuery
            command.Connection = conn
            command.Parameters.AddWithValue("@strUsername", strUsername)
            Dim objData As Object = command.ExecuteScalar()
            If objData Is Nothing Then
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
    ''' Runs the same query as isDatExist and gives the same result: True if any MsUserAccess row
    ''' has this Username.
    ''' </summary>
    Public Function isUsernameExist(ByVal strUsername As String) As Boolean
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim strQuery As String = String.Empty

            strQuery = "SELECT Username FROM MsUserAccess " & _
                       " WHERE Username = @strUsername"

            Dim command As New SqlCommand
            command.CommandText = strQuery
            command.Connection = conn
            command.Parameters.AddWithValue("@strUsername", strUsername)
            Dim objData As Object = command.ExecuteScalar()
            If objData Is Nothing Then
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
    ''' Returns every MsUserAccess row with all its columns. The empty Catch swallows connection and
    ''' query errors, so a failure returns the table as far as it was filled, which has no rows if
    ''' the failure came before Fill.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim dt As New DataTable

        Try
            Using conn As New SqlClient.SqlConnection(Setting.strConnection)
            conn.Open()

            Dim cmd As New SqlClient.SqlCommand
            Dim strQuery As String = "SELECT * FROM MsUserAccess"
            cmd.CommandText = strQuery
            cmd.Connection = conn
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
            conn.Close()
            End Using
        Catch

        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Rewrites every permission flag of the row whose Username equals objData.Username. The
    ''' Username itself is never changed, and a Username with no row updates nothing and raises no
    ''' error.
    ''' </summary>
    Public Sub Update(ByVal objData As UserAccessData)
        p_UpdateData("Edit", objData)
    End Sub

    ''' <summary>
    ''' Adds a row with the Username and all flags from objData. No existence check is made here;
    ''' isDatExist can be called first.
    ''' </summary>
    Public Sub Insert(ByVal objData As UserAccessData)
        p_UpdateData("New", objData)
    End Sub

    ''' <summary>
    ''' Only Username is set on this data object, and that is the only field the Delete branch of
    ''' p_UpdateData reads. Every row with that Username is removed.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)
        Dim objData As New UserAccessData

        objData.Username = strID

        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' par_function must be "New", "Edit" or "Delete". Any other value leaves CommandText unset,
    ''' and ExecuteNonQuery then fails with an exception.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As UserAccessData)
        Using conn As New SqlConnection(Setting.strConnection)
        conn.Open()

        Dim strQuery As String = String.Empty

        Dim command As New SqlCommand
        command.Connection = conn

        If par_function = "New" Then

            ' The column list and the VALUES list must stay in the same order, with fourteen
            ' entries each. A new flag needs a column here, a placeholder and an AddWithValue line
            ' below.
            strQuery = "INSERT INTO MsUserAccess (Username, bolInsert, bolUpdate, " & _
                       "bolDelete, bolPrintBadge, bolReprintBadge, bolMakeActive,bolTabBadgeEntry, bolTabEmployeeInformation, " & _
                       "bolTabI9, bolTabW4, bolTabComments, bolTabTraining, bolTabPrintBadgeHistory) " & _
                       "VALUES (@Username, @bolInsert, @bolUpdate, @bolDelete, @bolPrintBadge, @bolReprintBadge, @bolMakeActive," & _
                       " @bolTabBadgeEntry, @bolTabEmployeeInformation, @bolTabI9, @bolTabW4, @bolTabComments, @bolTabTraining, " & _
                       "@bolTabPrintBadgeHistory)"
            command.CommandText = strQuery
            ' AddWithValue infers SQL types from the .NET values, so each Boolean is sent as bit
            ' and Username as nvarchar.
            command.Parameters.AddWithValue("@Username", objData.Username)
            command.Parameters.AddWithValue("@bolInsert", objData.bolInsert)
            command.Parameters.AddWithValue("@bolUpdate", objData.bolUpdate)
            command.Parameters.AddWithValue("@bolDelete", objData.bolDelete)
            command.Parameters.AddWithValue("@bolPrintBadge", objData.bolPrintBadge)
            command.Parameters.AddWithValue("@bolReprintBadge", objData.bolReprintBadge)
            command.Parameters.AddWithValue("@bolMakeActive", objData.bolMakeActive)
            command.Parameters.AddWithValue("@bolTabBadgeEntry", objData.bolTabBadgeEntry)
            command.Parameters.AddWithValue("@bolTabEmployeeInformation", objData.bolTabEmployeeInformation)
            command.Parameters.AddWithValue("@bolTabI9", objData.bolTabI9)
            command.Parameters.AddWithValue("@bolTabW4", objData.bolTabW4)
            command.Parameters.AddWithValue("@bolTabComments", objData.bolTabComments)
            command.Parameters.AddWithValue("@bolTabTraining", objData.bolTabTraining)
            command.Parameters.AddWithValue("@bolTabPrintBadgeHistory", objData.bolTabPrintBadgeHistory)
        ElseIf par_function = "Edit" Then

            ' Username appears only in the WHERE clause, so it selects the row and is not itself
            ' updated.
            strQuery = "Update MsUserAccess SET " & _
                      "bolInsert = @bolInsert, " & _
                      "bolUpdate = @bolUpdate, " & _
                      "bolDelete = @bolDelete, " & _
                      "bolPrintBadge = @bolPrintBadge, " & _
                      "bolReprintBadge = @bolReprintBadge, " & _
                      "bolMakeActive = @bolMakeActive, " & _
                      " bolTabBadgeEntry = @bolTabBadgeEntry, bolTabEmployeeInformation = @bolTabEmployeeInformation, " & _
                      "bolTabI9 = @bolTabI9, bolTabW4 = @bolTabW4, bolTabComments = @bolTabComments, " & _
                      "bolTabTraining = @bolTabTraining, bolTabPrintBadgeHistory = @bolTabPrintBadgeHistory" & _
                      " WHERE Username = @Username"
            command.CommandText = strQuery
            ' Parameters are matched by name, so their order here does not have to follow the SET
            ' list.
            command.Parameters.AddWithValue("@Username", objData.Username)
            command.Parameters.AddWithValue("@bolInsert", objData.bolInsert)
            command.Parameters.AddWithValue("@bolUpdate", objData.bolUpdate)
            command.Parameters.AddWithValue("@bolDelete", objData.bolDelete)
            command.Parameters.AddWithValue("@bolPrintBadge", objData.bolPrintBadge)
            command.Parameters.AddWithValue("@bolReprintBadge", objData.bolReprintBadge)
            command.Parameters.AddWithValue("@bolMakeActive", objData.bolMakeActive)
            command.Parameters.AddWithValue("@bolTabBadgeEntry", objData.bolTabBadgeEntry)
            command.Parameters.AddWithValue("@bolTabEmployeeInformation", objData.bolTabEmployeeInformation)
            command.Parameters.AddWithValue("@bolTabI9", objData.bolTabI9)
            command.Parameters.AddWithValue("@bolTabW4", objData.bolTabW4)
            command.Parameters.AddWithValue("@bolTabComments", objData.bolTabComments)
            command.Parameters.AddWithValue("@bolTabTraining", objData.bolTabTraining)
            command.Parameters.AddWithValue("@bolTabPrintBadgeHistory", objData.bolTabPrintBadgeHistory)
        ElseIf par_function = "Delete" Then

            ' The parameter is named @strUsername here, while the other branches use @Username;
            ' each name only has to match its own statement text.
            strQuery = "DELETE FROM MsUserAccess" & _
                       " WHERE Username = @strUsername"

            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strUsername", objData.Username)
        End If

        ' No exception is caught in this method, so server errors reach the caller and the
        ' connection is closed when the Using block ends.
        command.ExecuteNonQuery()

        ' The connection is closed explicitly here and then disposed at End Using; closing it
        ' twice does no harm.
        conn.Close()
        End Using
    End Sub
End Class

''' <summary>
''' Holds one MsUserAccess row. Its field names match the columns that p_UpdateData binds, and every
''' flag defaults to False until it is set.
''' </summary>
Public Class UserAccessData
    Public Username As String = String.Empty
    Public bolInsert As Boolean = False
    Public bolUpdate As Boolean = False
    Public bolDelete As Boolean = False
    Public bolPrintBadge As Boolean = False
    Public bolReprintBadge As Boolean = False
    Public bolMakeActive As Boolean = False
    Public bolTabBadgeEntry As Boolean = False
    Public bolTabEmployeeInformation As Boolean = False
    Public bolTabI9 As Boolean = False
    Public bolTabW4 As Boolean = False
    Public bolTabComments As Boolean = False
    Public bolTabTraining As Boolean = False
    Public bolTabPrintBadgeHistory As Boolean = False
End Class
End Namespace
