' Maintains the MsUserModule table of module IDs and names, checks MsUser for modules still in
' use, and clears GroupAccess rows when a module is deleted. Each method opens and closes its own
' connection from Setting.strConnection, so no state carries over between calls. Reads return
' DataTables, a UserModuleData mapped by WinFunction.p_SetDataFromSqlReader, or Booleans from
' ExecuteScalar. Insert, Update and Delete pass a mode string to p_UpdateData, which keys every
' statement on strModuleID.
Imports System.Data.SqlClient

Namespace MsUserModule
Public Class UserModule
    ''' <summary>
    ''' Returns every MsUserModule row. The empty Catch means a connection or query failure returns
    ''' an empty or partly filled table instead of an exception.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim dt As New DataTable

        Try
            Using conn As New SqlClient.SqlConnection(Setting.strConnection)
            conn.Open()

            Dim cmd As New SqlClient.SqlCommand
            Dim strQuery As String = "SELECT * FROM MsUserModule"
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
    ''' Uses the same query and the same swallowed-error handling as GetDataTable.
    ''' </summary>
    Public Function GetDataTableForCombo() As DataTable
        Dim dt As New DataTable

        Try
            Using conn As New SqlClient.SqlConnection(Setting.strConnection)
            conn.Open()

            Dim cmd As New SqlClient.SqlCommand
            Dim strQuery As String = "SELECT * From MsUserModule"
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
    ''' Looks up a module by strModuleID and returns Nothing when none matches, since the data
    ''' object is created only after HasRows is True. Exceptions are rethrown once the reader is
    ''' closed.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As UserModuleData
        Dim dt As New DataTable

        Try
            Using conn As New SqlClient.SqlConnection(Setting.strConnection)
            conn.Open()

            Dim strQuery As String = "SELECT * FROM MsUserModule " & _
                                     " WHERE strModuleID = @strID"

            Dim command As New SqlClient.SqlCommand
            command.Connection = conn
            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strID", strID)
            Dim reader As SqlClient.SqlDataReader = command.ExecuteReader()


            Dim objData As UserModuleData = Nothing

            Dim myFunc As New WinFunction
            Try
                If reader.HasRows Then
                    reader.Read()

                    objData = New UserModuleData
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
    ''' Returns True when MsUserModule already has this strModuleID; ExecuteScalar returns Nothing
    ''' when no row matches, which maps to False.
    ''' </summary>
    Public Function isDataExist(ByVal strID As String) As Boolean
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim strQuery As String = String.Empty

            strQuery = "SELECT strModuleID FROM MsUserModule " & _
                       " WHERE strModuleID = @strID"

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
    ''' Looks in MsUser, not MsUserModule: returns True when some user row still references this
    ''' module ID. Delete does not call this itself.
    ''' </summary>
    Public Function isDataExistInUser(ByVal strID As String) As Boolean
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim strQuery As String = String.Empty

            strQuery = "SELECT strModuleID FROM MsUser " & _
                       " WHERE strModuleID = @strID"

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
    ''' Returns the same rows as GetDataTable, but errors are rethrown to the caller instead of
    ''' being swallowed.
    ''' </summary>
    Public Function GetDataTableForComboConfiguration() As DataTable
        Dim dt As New DataTable

        Try
            Using conn As New SqlClient.SqlConnection(Setting.strConnection)
            conn.Open()

            Dim cmd As New SqlClient.SqlCommand
            Dim strQuery As String = " SELECT * FROM MsUserModule"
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

    Public Sub Update(ByVal objData As UserModuleData)
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As UserModuleData)
        p_UpdateData("New", objData)
    End Sub

    ''' <summary>
    ''' Only strModuleID is set; strModuleName stays empty, and the Delete branch never reads it.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)
        Dim objData As New UserModuleData

        objData.strModuleID = strID

        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' Insert passes "New", Update passes "Edit" and Delete passes "Delete". The statements run on
    ''' one command object, one after another.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As UserModuleData)
        Using conn As New SqlConnection(Setting.strConnection)
        conn.Open()

        Dim strQuery As String = String.Empty

        Dim command As New SqlCommand
        command.Connection = conn

        If par_function = "New" Then

            strQuery = "INSERT INTO MsUserModule (strModuleID, strModuleName) " & _
                       "VALUES (@strID, @strName)"

            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strID", objData.strModuleID)
            command.Parameters.AddWithValue("@strName", objData.strModuleName)
            command.ExecuteNonQuery()

        ElseIf par_function = "Edit" Then
            ' Only the name changes. strModuleID is the key, so an unknown ID updates no row and
            ' raises no error.
            strQuery = "UPDATE MsUserModule SET strModuleName = @strName " & _
                       " WHERE strModuleID = @strID"

            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strID", objData.strModuleID)
            command.Parameters.AddWithValue("@strName", objData.strModuleName)
            command.ExecuteNonQuery()

        ElseIf par_function = "Delete" Then
            ' The module row goes first, then its GroupAccess rows. The two deletes are separate
            ' statements with no transaction, so a failure in the second leaves the module already
            ' removed.
            strQuery = "DELETE FROM MsUserModule" & _
                       " WHERE strModuleID = @strID"

            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strID", objData.strModuleID)
            command.ExecuteNonQuery()

            ' The first delete's @strID parameter stays on the command, so this statement binds
            ' the same value under the new name @strID2.
            strQuery = "DELETE FROM GroupAccess" & _
                       " WHERE strModuleID = @strID2"

            command.CommandText = strQuery
            command.Parameters.AddWithValue("@strID2", objData.strModuleID)
            command.ExecuteNonQuery()
        End If

        conn.Close()
        End Using
    End Sub
End Class

''' <summary>
''' Holds one module: strModuleID is the key every statement filters on, and strModuleName is
''' written by the New and Edit branches.
''' </summary>
Public Class UserModuleData
    Public strModuleID As String = String.Empty
    Public strModuleName As String = String.Empty
End Class
End Namespace
