Option Explicit On

Imports System.Data.SqlClient

Namespace MsGroupAccess
''' <summary>
''' Data access for the GroupAccess table. Each public method opens its own connection from
''' Setting.strConnection and closes it before returning. Update, Insert and Delete pass a mode
''' string to p_UpdateData, which builds and runs the statement.
''' </summary>
Public Class GroupAccess

    ''' <summary>
    ''' Returns FormName and FormAction for every ListForm row whose strModuleID contains the given
    ''' id anywhere in it, with the five permission columns fixed at 0 on each row. For example, "
    ''' AB " is trimmed to "AB" and matches a stored "XAB1". An id that is empty after trimming
    ''' gives LIKE '%%', which matches every non-null strModuleID.
    ''' </summary>
    Public Function GetDataTable(ByVal strModuleID As String) As DataTable
        Dim result As New DataTable

        Dim conn As SqlConnection = Nothing
        Try
            conn = New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            Dim adapter As SqlDataAdapter

            Dim sql As String =
                    "SELECT L.FormName, L.FormAction, 0 as strView  , 0 as strInsert, 0 as strUpdate , 0 as strDelete, 0 as strPrint " &
                    "FROM ListForm L " &
                    "WHERE L.strModuleID LIKE '%' + @strModuleID + '%'"

            cmd.CommandText = sql
            ' If strModuleID is Nothing, Trim raises NullReferenceException here; the empty Catch
            ' below absorbs it and the method returns the empty table.
            cmd.Parameters.AddWithValue("@strModuleID", strModuleID.Trim)
            cmd.Connection = conn

            adapter = New SqlDataAdapter(cmd)
            adapter.Fill(result)
            conn.Close()
        Catch
        Finally
            ' The Finally runs whether or not Fill threw. Calling Close on a connection that is
            ' already closed does nothing, so closing it again after the Close inside the Try is
            ' harmless.
            If conn IsNot Nothing Then
                conn.Close()
            End If
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Reads the GroupAccess row keyed by group, form and module together. When no row matches, the
    ''' caller still gets a new GroupAccessData with its defaults (empty strings and all flags
    ''' False), never Nothing. A missing row and an all-False row therefore look alike to callers.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String, ByVal strFormID As String, ByVal strModuleID As String) As GroupAccessData
        Dim result As New DataTable

        Dim Conn As SqlConnection = Nothing
        Try
            Conn = New SqlConnection(Setting.strConnection)
            Conn.Open()

            Dim sqlCommand As String
            sqlCommand = "SELECT * FROM GroupAccess  " & _
                         "WHERE GroupAccess = @strID AND FormID = @strFormID AND strModuleID = @strModuleID"

            Dim cmd As New SqlCommand


            cmd.Connection = Conn
            cmd.CommandText = sqlCommand
            cmd.Parameters.AddWithValue("@strID", strID)
            cmd.Parameters.AddWithValue("@strFormID", strFormID)
            cmd.Parameters.AddWithValue("@strModuleID", strModuleID)

            Dim myReader As SqlDataReader = cmd.ExecuteReader()

            Dim objData As New GroupAccessData
            Dim objFunct As New WinFunction

            Try

                ' If several rows match the three keys, only the first one read is used.
                If myReader.HasRows = True Then
                    myReader.Read()
                    objData = New GroupAccessData
                    ' objData and the reader, positioned on the matched row, are handed to
                    ' WinFunction.p_SetDataFromSqlReader.
                    objFunct.p_SetDataFromSqlReader(objData, myReader)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                ' The reader is closed before Conn.Close, because the connection carries the open
                ' reader.
                If myReader.IsClosed = False Then
                    myReader.Close()
                End If
            End Try

            Conn.Close()

            Return objData
        Catch ex As Exception
            Throw ex
        Finally
            If Conn IsNot Nothing Then
                Conn.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' The "Edit" statement finds the row by GroupAccess, FormID and strModuleID and rewrites only
    ''' the five flags, so those three key fields cannot be changed through Update.
    ''' </summary>
    Public Sub Update(ByVal objData As GroupAccessData)
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As GroupAccessData)
        p_UpdateData("New", objData)
    End Sub

    ''' <summary>
    ''' The delete filters on group and module only, not FormID. It removes the group's rows for
    ''' every form in that module.
    ''' </summary>
    Public Sub Delete(ByVal strID As String, ByVal strModuleID As String)

        Dim objData As New GroupAccessData
        objData.GroupAccess = strID
        objData.strModuleID = strModuleID

        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' par_function is compared with "New", "Edit" and "Delete". Any other value runs no command,
    ''' but the connection is still opened and then closed.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As GroupAccessData)

        ' Open is called before the Try, so a failure to connect propagates to the caller without
        ' reaching the Finally.
        Dim Conn As New SqlConnection(Setting.strConnection)
        Conn.Open()
        Try

        Dim sqlCommand As String = String.Empty
        Dim cmd As New SqlCommand

        cmd.Connection = Conn

        If par_function = "New" Then
            sqlCommand = "INSERT INTO GroupAccess (FormID, GroupAccess, strView, strInsert, strUpdate, strDelete, strPrint, strModuleID) " &
                         "VALUES (@FormID, @GroupAccess, @View, @Insert, @Update, @Delete, @Print, @strModuleID)"
            cmd.CommandText = sqlCommand
            cmd.Parameters.AddWithValue("@FormID", objData.FormID)
            cmd.Parameters.AddWithValue("@GroupAccess", objData.GroupAccess)
            cmd.Parameters.AddWithValue("@View", objData.strView)
            cmd.Parameters.AddWithValue("@Insert", objData.strInsert)
            cmd.Parameters.AddWithValue("@Update", objData.strUpdate)
            cmd.Parameters.AddWithValue("@Delete", objData.strDelete)
            cmd.Parameters.AddWithValue("@Print", objData.strPrint)
            cmd.Parameters.AddWithValue("@strModuleID", objData.strModuleID)
            cmd.ExecuteNonQuery()
        ElseIf par_function = "Edit" Then
            sqlCommand = "UPDATE GroupAccess SET strView = @View, strInsert = @Insert, strUpdate = @Update, strDelete = @Delete, strPrint = @Print " &
                         "WHERE GroupAccess = @GroupAccess AND FormID = @FormID AND strModuleID = @strModuleID"
            cmd.CommandText = sqlCommand
            cmd.Parameters.AddWithValue("@FormID", objData.FormID)
            cmd.Parameters.AddWithValue("@GroupAccess", objData.GroupAccess)
            cmd.Parameters.AddWithValue("@View", objData.strView)
            cmd.Parameters.AddWithValue("@Insert", objData.strInsert)
            cmd.Parameters.AddWithValue("@Update", objData.strUpdate)
            cmd.Parameters.AddWithValue("@Delete", objData.strDelete)
            cmd.Parameters.AddWithValue("@Print", objData.strPrint)
            cmd.Parameters.AddWithValue("@strModuleID", objData.strModuleID)
            cmd.ExecuteNonQuery()
        ElseIf par_function = "Delete" Then
            sqlCommand = "DELETE FROM GroupAccess WHERE GroupAccess = @strID AND strModuleID = @strModuleID"

            cmd.CommandText = sqlCommand
            cmd.Parameters.AddWithValue("@strID", objData.GroupAccess)
            cmd.Parameters.AddWithValue("@strModuleID", objData.strModuleID)
            cmd.ExecuteNonQuery()

        End If

        Finally
        Conn.Close()
        End Try
    End Sub

End Class

''' <summary>
''' Holds one GroupAccess row. The str-prefixed permission fields are Boolean, so AddWithValue sends
''' them as bit parameters.
''' </summary>
Public Class GroupAccessData
    Public FormID As String = String.Empty
    Public GroupAccess As String = String.Empty

    Public strView As Boolean = False
    Public strInsert As Boolean = False
    Public strUpdate As Boolean = False
    Public strDelete As Boolean = False
    Public strPrint As Boolean = False

    Public strModuleID As String = String.Empty

End Class
End Namespace
