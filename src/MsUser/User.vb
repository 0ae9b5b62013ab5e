Imports System.Data.SqlClient

Namespace MsUser
''' <summary>
''' Reads and writes MsUser rows keyed by Username. Reads join MsUserModule on strModuleID to add
''' strModuleName, which the write statements never store.
''' </summary>
Public Class User
    ''' <summary>
    ''' Loads the user with this Username. The LEFT JOIN keeps a user whose strModuleID has no
    ''' module row, with a null module name.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As UserData
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim strSQL As String, cmd As SqlCommand, rdr As SqlDataReader, resultData As UserData

            strSQL = "SELECT U.*, UM.strModuleName " & _
                                    "FROM MsUser U LEFT JOIN MsUserModule UM ON U.strModuleID = UM.strModuleID " & _
                                    " WHERE U.Username = @strID"
            cmd = New SqlCommand
            cmd.Connection = conn
            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@strID", strID)
            rdr = cmd.ExecuteReader()

            resultData = Nothing
            Dim winFunct As New WinFunction
            Try
                ' The reader is moved to the first row before the new UserData and the reader are
                ' passed on together.
                rdr.Read()
                resultData = New UserData
                winFunct.p_SetDataFromSqlReader(resultData, rdr)
            Catch ex As Exception
                Throw ex
            Finally
                If Not rdr.IsClosed Then rdr.Close()
            End Try
            conn.Close()

            Return resultData
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' True when some MsUser row has exactly this Username; Insert itself does not test for an
    ''' existing one.
    ''' </summary>
    Public Function isUsernameExist(ByVal strUsername As String) As Boolean
        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim strChk As String = String.Empty
            strChk = "SELECT Username FROM MsUser " & _
                    " WHERE Username = @strUsername"

            Dim cmd As New SqlCommand
            cmd.CommandText = strChk
            cmd.Connection = conn

            cmd.Parameters.AddWithValue("@strUsername", strUsername)

            If Not cmd.ExecuteScalar Is Nothing Then
                Return True
            Else
                Return False
            End If
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Lists every user with the joined module name. The bare Catch turns any failure into an empty
    ''' or partly filled table instead of an exception.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            Dim strSQL As String = "SELECT U.*, UM.strModuleName " & _
                                    "FROM MsUser U LEFT JOIN MsUserModule UM ON U.strModuleID = UM.strModuleID"
            cmd.CommandText = strSQL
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
    ''' Both values are compared by the database in one query. The result is True only when a single
    ''' row matches both, so an unknown user and a wrong password both give False.
    ''' </summary>
    Public Function isPasswordCorrect(ByVal strUsername As String, ByVal strPassword As String) As Boolean
        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim strChk As String = String.Empty

            strChk = "SELECT Username FROM MsUser " & _
                        " WHERE Username = @strUsername AND Password = @strPassword"

            Dim cmd As New SqlCommand
            cmd.CommandText = strChk
            cmd.Connection = conn

            cmd.Parameters.AddWithValue("@strUsername", strUsername)
            cmd.Parameters.AddWithValue("@strPassword", strPassword)

            If Not cmd.ExecuteScalar Is Nothing Then
                Return True
            Else
                Return False
            End If
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' With no As clause the return type is Object. It holds True when the update touched at least
    ''' one row, and False when no user has that Username.
    ''' </summary>
    Public Function changePassword(ByVal strUsername As String, ByVal strPassword As String)
        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim strChk As String = String.Empty

            strChk = "Update MsUser SET Password = @strPassword WHERE Username = @strUsername"

            Dim cmd As New SqlCommand
            cmd.CommandText = strChk
            cmd.Connection = conn

            cmd.Parameters.AddWithValue("@strUsername", strUsername)
            cmd.Parameters.AddWithValue("@strPassword", strPassword)

            If cmd.ExecuteNonQuery() > 0 Then
                Return True
            Else
                Return False
            End If
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The Edit branch rewrites every column except Username, including Password, so the object
    ''' passed in must carry the current password for it to stay unchanged.
    ''' </summary>
    Public Sub Update(ByVal objData As UserData)
        p_UpdateData("Edit", objData)
    End Sub
    Public Sub Insert(ByVal objData As UserData)
        p_UpdateData("New", objData)
    End Sub
    ''' <summary>
    ''' Only Username is filled, since the delete statement matches on it alone.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)
        Dim objData As New UserData
        objData.Username = strID
        p_UpdateData("Delete", objData)
    End Sub
    ''' <summary>
    ''' "New" writes all eleven stored fields, "Edit" rewrites ten of them and keeps Username as the
    ''' WHERE key, and "Delete" uses only Username. An unknown keyword leaves CommandText empty, so
    ''' ExecuteNonQuery throws; the Using block still disposes the connection.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As UserData)
        Using conn As New SqlConnection(strConnection)
        conn.Open()

        Dim strExec As String = String.Empty
        Dim cmd As New SqlCommand
        cmd.Connection = conn

        If par_function = "New" Then
            strExec = "INSERT INTO MsUser (Username, Password, Profile, UserGroup, strModuleID, strCompanyName, strPreparerDefault, strState, strDefaultDate, bolUseFarm, bolUseTranslator)" & _
                    " VALUES" & _
                    " (@strUsername, @strPassword, @strProfile, @strUserGroup, @strModuleID, @strCompanyName, @strPreparerDefault, @strState, @strDefaultDate, @bolUseFarm, @bolUseTranslator)"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strUsername", objData.Username)
            cmd.Parameters.AddWithValue("@strPassword", objData.Password)
            cmd.Parameters.AddWithValue("@strProfile", objData.Profile)
            cmd.Parameters.AddWithValue("@strUserGroup", objData.UserGroup)
            cmd.Parameters.AddWithValue("@strModuleID", objData.strModuleID)
            cmd.Parameters.AddWithValue("@strCompanyName", objData.strCompanyName)
            cmd.Parameters.AddWithValue("@strPreparerDefault", objData.strPreparerDefault)
            cmd.Parameters.AddWithValue("@strState", objData.strState)
            cmd.Parameters.AddWithValue("@strDefaultDate", objData.strDefaultDate)
            ' The Boolean flags are added as Boolean values, which SqlClient sends as bit
            ' parameters.
            cmd.Parameters.AddWithValue("@bolUseFarm", objData.bolUseFarm)
            cmd.Parameters.AddWithValue("@bolUseTranslator", objData.bolUseTranslator)
        ElseIf par_function = "Edit" Then
            strExec = "Update MsUser SET Password = @strPassword, Profile = @strProfile, UserGroup = @strUserGroup, strModuleID = @strModuleID, " & _
                        "strCompanyName = @strCompanyName, strPreparerDefault = @strPreparerDefault, " & _
                        "strState = @strState, strDefaultDate = @strDefaultDate  , bolUseFarm = @bolUseFarm, bolUseTranslator = @bolUseTranslator " & _
                        "WHERE Username = @strUsername"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strUsername", objData.Username)
            cmd.Parameters.AddWithValue("@strPassword", objData.Password)
            cmd.Parameters.AddWithValue("@strProfile", objData.Profile)
            cmd.Parameters.AddWithValue("@strUserGroup", objData.UserGroup)
            cmd.Parameters.AddWithValue("@strModuleID", objData.strModuleID)
            cmd.Parameters.AddWithValue("@strCompanyName", objData.strCompanyName)
            cmd.Parameters.AddWithValue("@strPreparerDefault", objData.strPreparerDefault)
            cmd.Parameters.AddWithValue("@strState", objData.strState)
            cmd.Parameters.AddWithValue("@strDefaultDate", objData.strDefaultDate)
            cmd.Parameters.AddWithValue("@bolUseFarm", objData.bolUseFarm)
            cmd.Parameters.AddWithValue("@bolUseTranslator", objData.bolUseTranslator)
        ElseIf par_function = "Delete" Then
            strExec = "DELETE FROM MsUser WHERE Username = @strUsername"

            cmd.CommandText = strExec
            cmd.Parameters.AddWithValue("@strUsername", objData.Username)
        End If
        cmd.ExecuteNonQuery()

        conn.Close()
        End Using
    End Sub
End Class
End Namespace
