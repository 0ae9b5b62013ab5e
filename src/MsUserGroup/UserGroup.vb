' Manages the MsUserGroup table of group names, checks MsUser for groups still in use, and removes
' GroupAccess rows when a group is deleted. Every method opens its own connection from
' Setting.strConnection, so calls are independent. Reads return one of three things: a DataTable,
' a UserGroupData mapped by WinFunction.p_SetDataFromSqlReader, or a Boolean from ExecuteScalar.
' Insert, Update and Delete pass a mode string to p_UpdateData, which keys its statements on the
' group name.
Imports System.Data.SqlClient

Namespace MsUserGroup
Public Class UserGroup
    ''' <summary>
    ''' Returns all MsUserGroup rows. The empty Catch swallows errors, so a failed query yields an
    ''' empty or partly filled table instead of an exception.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim dt As New DataTable

        Try
            Using conn As New SqlClient.SqlConnection(Setting.strConnection)
            conn.Open()

            Dim cmd As New SqlClient.SqlCommand
            Dim strQuery As String = "SELECT * FROM MsUserGroup"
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
    ''' Uses the same query and the same error handling as GetDataTable and returns every column of
    ''' MsUserGroup.
    ''' </summary>
    Public Function GetDataTableForCombo() As DataTable
        Dim dt As New DataTable

        Try
            Using conn As New SqlClient.SqlConnection(Setting.strConnection)
            conn.Open()

            Dim cmd As New SqlClient.SqlCommand
            Dim strQuery As String = "SELECT * From MsUserGroup"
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
    ''' Returns Nothing when no group has this name, because objData is created only after HasRows
    ''' confirms a row; otherwise the first matching row is mapped.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As UserGroupData
        Dim dt As New DataTable

        Try
            Using conn As New SqlClient.SqlConnection(Setting.strConnection)
            conn.Open()

            Dim strQuery As String = "SELECT * FROM MsUserGroup " & _
                                     " WHERE UserGroup = @strID"

            Dim command As New SqlClient.SqlCommand
            command.Connection = conn
            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strID", strID)
            Dim reader As SqlClient.SqlDataReader = command.ExecuteReader()


            Dim objData As UserGroupData = Nothing

            Dim myFunc As New WinFunction
            Try
                If reader.HasRows Then
                    reader.Read()

                    objData = New UserGroupData
                    myFunc.p_SetDataFromSqlReader(objData, reader)
                End If

            Catch ex As Exception
                Throw ex
            Finally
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
    ''' Returns True when MsUserGroup already holds this group name; ExecuteScalar returns Nothing
    ''' for an empty result, which maps to False.
    ''' </summary>
    Public Function isDataExist(ByVal strID As String) As Boolean
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim strQuery As String = String.Empty

            strQuery = "SELECT UserGroup FROM MsUserGroup " & _
                       " WHERE UserGroup = @strID"

            Dim command As New SqlCommand
            command.CommandText = strQuery
            command.Connection = conn
            command.Parameters.AddWithValue("@strID", strID)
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
    ''' Checks MsUser, not MsUserGroup: returns True when any user row still refers to this group.
    ''' Delete does not make this check itself.
    ''' </summary>
    Public Function isDataExistInUser(ByVal strID As String) As Boolean
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim strQuery As String = String.Empty

            strQuery = "SELECT UserGroup FROM MsUser " & _
                       " WHERE UserGroup = @strID"

            Dim command As New SqlCommand
            command.CommandText = strQuery
            command.Connection = conn
            command.Parameters.AddWithValue("@strID", strID)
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
    ''' Returns only the group names, under the column alias GroupAccess. Unlike GetDataTable,
    ''' errors here are rethrown.
    ''' </summary>
    Public Function GetDataTableForComboConfiguration() As DataTable
        Dim dt As New DataTable

        Try
            Using conn As New SqlClient.SqlConnection(Setting.strConnection)
            conn.Open()

            Dim cmd As New SqlClient.SqlCommand
            Dim strQuery As String = " SELECT UserGroup as GroupAccess FROM MsUserGroup"
            cmd.CommandText = strQuery
            cmd.Connection = conn
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
            conn.Close()
            End Using
        Catch ex As Exception
            Throw ex
        End Try

        Return dt
    End Function

    Public Sub Update(ByVal objData As UserGroupData)
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As UserGroupData)
        p_UpdateData("New", objData)
    End Sub

    ''' <summary>
    ''' Builds a UserGroupData that holds only the name, which is the one field the Delete branch
    ''' reads.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)
        Dim objData As New UserGroupData

        objData.UserGroup = strID

        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' Runs every statement on one connection and one command. The command's parameter collection
    ''' grows with each statement, so each later statement binds its value under a fresh name.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As UserGroupData)
        Using conn As New SqlConnection(Setting.strConnection)
        conn.Open()

        Dim strQuery As String = String.Empty

        Dim command As New SqlCommand
        command.Connection = conn

        If par_function = "New" Then

            strQuery = "INSERT INTO MsUserGroup (UserGroup) " & _
                       "VALUES (@strID)"

            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strID", objData.UserGroup)
            command.ExecuteNonQuery()

        ElseIf par_function = "Delete" Then
            ' The group row is removed first and its GroupAccess rows second, in separate
            ' statements with no transaction, so a failure in the second statement leaves the
            ' group already deleted.
            strQuery = "DELETE FROM MsUserGroup" & _
                       " WHERE UserGroup = @strID"

            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strID", objData.UserGroup)
            command.ExecuteNonQuery()

            ' The command still carries @strID from the first delete, so this value is bound as
            ' @strID2 instead of reusing that name.
            strQuery = "DELETE FROM GroupAccess" & _
                       " WHERE GroupAccess = @strID2"

            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strID2", objData.UserGroup)
            command.ExecuteNonQuery()
        End If


        conn.Close()
        End Using
    End Sub
End Class

''' <summary>
''' Holds one group name, the only field the Insert and Delete statements use.
''' </summary>
Public Class UserGroupData
    Public UserGroup As String = String.Empty
End Class
End Namespace
