' Reads and writes two SQL Server tables using connections built from Setting.strConnection.
' OverrideList holds ID and value pairs, and the first row of Setup is loaded into and saved from
' a SetupData. Each method opens and closes its own connection, so no transaction spans two calls.
' The OverrideList methods swallow errors (the insert rethrows only SqlException), while the Setup
' methods let exceptions reach the caller.
Imports System.Data.SqlClient

Namespace MsSetup
Public Class Setup

    ''' <summary>
    ''' Returns every OverrideList row. On any error, the bare Catch returns dtRes empty or partly
    ''' filled, so a caller cannot tell a failed read from an empty table.
    ''' </summary>
    Public Function GetOverrideList() As DataTable
        Dim dtRes As New DataTable
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            Dim sqlCmd As New SqlCommand
            Dim sqladapter As SqlDataAdapter
            Dim strSQL As String = "SELECT * FROM OverrideList"

            conn.Open()
            sqlCmd.CommandText = strSQL
            sqlCmd.Connection = conn
            sqladapter = New SqlDataAdapter(sqlCmd)
            sqladapter.Fill(dtRes)
            conn.Close()
            End Using
        Catch
        End Try
        Return dtRes
    End Function

    ''' <summary>
    ''' Despite the name, this takes no ID. It selects all Setup rows, hands the reader to
    ''' WinFunction.p_SetDataFromSqlReader together with a new SetupData, and rethrows any
    ''' exception.
    ''' </summary>
    Public Function getDatByID() As SetupData
        Dim dtRes As New DataTable
        Dim objData As SetupData

        Try
            Using conn As New SqlConnection(Setting.strConnection)
            Dim strSQL As String = "SELECT * FROM Setup"
            Dim sqlCmd As New SqlCommand
            Dim drRes As SqlDataReader

            conn.Open()
            sqlCmd.Connection = conn
            sqlCmd.CommandText = strSQL
            drRes = sqlCmd.ExecuteReader()

            objData = Nothing
            Dim objFunc As New WinFunction
            Try
                ' Only one Read call is made, so only the first returned row is used. With no
                ' ORDER BY, the database decides which row that is when Setup has several.
                drRes.Read()
                objData = New SetupData()

                objFunc.p_SetDataFromSqlReader(objData, drRes)
            Catch ex As Exception
                Throw ex
            Finally
                If drRes.IsClosed = False Then
                    drRes.Close()
                End If
            End Try
            conn.Close()
            End Using
            Return objData
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Removes every OverrideList row. Failures are swallowed, so rows may remain afterwards with
    ''' no signal to the caller.
    ''' </summary>
    Public Sub DeleteOverrideList()
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim sqlCmd As New SqlCommand
            sqlCmd.Connection = conn

            Dim strSQL As String = "DELETE FROM OverrideList"
            sqlCmd.CommandText = strSQL
            sqlCmd.ExecuteNonQuery()
            conn.Close()
            End Using
        Catch

        End Try
    End Sub

    Public Sub InsertOverrideList(ByVal strID As String, ByVal strValue As String)
        Try
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            Dim sqlCmd As New SqlCommand
            sqlCmd.Connection = conn

            ' No column list is given, so the two values fill OverrideList's columns in table
            ' order.
            Dim strSQL As String = "INSERT INTO OverrideList VALUES(@strID, @strValue)"
            sqlCmd.CommandText = strSQL

            ' Both values are trimmed, so " A1 " is stored as "A1". A Nothing argument makes Trim
            ' throw a NullReferenceException, which the bare Catch swallows, so no row is added
            ' and no error is raised.
            sqlCmd.Parameters.AddWithValue("@strID", strID.Trim())
            sqlCmd.Parameters.AddWithValue("@strValue", strValue.Trim())

            sqlCmd.ExecuteNonQuery()
            conn.Close()
            End Using
        Catch ex As SqlException
            ' Only database errors propagate from the insert; every other exception is ignored.
            Throw
        Catch

        End Try
    End Sub

    Public Sub Update(ByVal objData As SetupData)
        ' Always passes "Edit", the only value that p_UpdateData acts on.
        p_UpdateData("Edit", objData)
    End Sub

	''' <summary>
	''' There is no Try here, so connection and SQL errors reach the caller. Any par_function other
	''' than "Edit" opens and closes a connection without running a command.
	''' </summary>
	Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As SetupData)
		Using conn As New SqlConnection(Setting.strConnection)
		Dim strSQL As String = String.Empty
		Dim sqlCmd As New SqlCommand

		conn.Open()
		sqlCmd.Connection = conn

		If par_function = "Edit" Then
            ' There is no WHERE clause, so every Setup row receives these values. The strServer,
            ' strUsername and strPassword fields of SetupData are not written.
            strSQL = "Update Setup " _
                    & "SET intArchiveDays = @intArchiveDays, strOnlineFolder = @strOnlineFolder, bolIncludeI9 = @bolIncludeI9, " _
                    & "str1 = @str1, str2 = @str2, str3 = @str3, str4 = @str4, str5 = @str5, strCompanyNameOnline = @strCompanyNameOnline,  " _
                    & "strOpenPDFAfterSave = @strOpenPDFAfterSave, strDefaultPDFDoc = @strDefaultPDFDoc ,strHideH2A = @strHideH2A, " _
                    & "strAllowDuplicateSSNo = @strAllowDuplicateSSNo"

			sqlCmd.CommandText = strSQL
            ' AddWithValue infers each SQL type from the .NET value (Integer, Boolean or String).
            ' A string field set to Nothing leaves its parameter without a value, and the command
            ' then fails.
            sqlCmd.Parameters.AddWithValue("@intArchiveDays", objData.intArchiveDays)
            sqlCmd.Parameters.AddWithValue("@strOnlineFolder", objData.strOnlineFolder)
            sqlCmd.Parameters.AddWithValue("@bolIncludeI9", objData.bolIncludeI9)
            sqlCmd.Parameters.AddWithValue("@str1", objData.str1)
            sqlCmd.Parameters.AddWithValue("@str2", objData.str2)
            sqlCmd.Parameters.AddWithValue("@str3", objData.str3)
            sqlCmd.Parameters.AddWithValue("@str4", objData.str4)
            sqlCmd.Parameters.AddWithValue("@str5", objData.str5)
            sqlCmd.Parameters.AddWithValue("@strCompanyNameOnline", objData.strCompanyNameOnline)
            sqlCmd.Parameters.AddWithValue("@strOpenPDFAfterSave", objData.strOpenPDFAfterSave)
            sqlCmd.Parameters.AddWithValue("@strDefaultPDFDoc", objData.strDefaultPDFDoc)
            sqlCmd.Parameters.AddWithValue("@strHideH2A", objData.strHideH2A)
            sqlCmd.Parameters.AddWithValue("@strAllowDuplicateSSNo", objData.strAllowDuplicateSSNo)

			sqlCmd.ExecuteNonQuery()
		End If

		conn.Close()
		End Using
	End Sub

End Class

''' <summary>
''' Field container for one Setup row. Because the defaults are 0, False and String.Empty, passing a
''' new instance to Update writes zeros, False and empty strings.
''' </summary>
Public Class SetupData
    Public intArchiveDays As Integer = 0
    Public strOnlineFolder As String = String.Empty
    Public bolIncludeI9 As Boolean = False
    Public str1 As String = String.Empty
    Public str2 As String = String.Empty
    Public str3 As String = String.Empty
    Public str4 As String = String.Empty
    Public str5 As String = String.Empty
    Public strServer As String = String.Empty
    Public strUsername As String = String.Empty
    Public strPassword As String = String.Empty
    Public strCompanyNameOnline As String = String.Empty
    Public strOpenPDFAfterSave As String = String.Empty
    Public strDefaultPDFDoc As String = String.Empty
    Public strHideH2A As String = String.Empty
    Public strAllowDuplicateSSNo As String = String.Empty
End Class
End Namespace
