' Reads and writes rows of the SettingExport table through strConnection from the Setting module.
' The two read functions fill and return a DataTable: one holds every row ordered by intID, the
' other only rows whose visible is 1, ordered by intOrder. The public write methods pack their
' input into a SettingExportData and pass a mode string to p_UpdateData. That method picks the
' parameterised SQL for the mode and runs it on its own connection. Read failures are swallowed,
' while write failures reach the caller.
Imports System.Data.SqlClient
Imports MsgBox

Namespace MsSettingExport
    Public Class SettingExport

        ''' <summary>
        ''' Returns every row ordered by intID; any exception is discarded, so on a failed
        ''' connection or query the caller gets an empty table, not an error.
        ''' </summary>
        Public Function GetDataTable() As DataTable

            Dim _dtb As New DataTable
            Try
                Using _cnn As New SqlConnection(strConnection)
                _cnn.Open()
                Dim _dad As SqlDataAdapter
                Dim _cmd As New SqlCommand
                Dim _strSQL As String = "SELECT * FROM SettingExport ORDER BY intID ASC "
                _cmd.CommandText = _strSQL
                _cmd.Connection = _cnn
                _dad = New SqlDataAdapter(_cmd)
                _dad.Fill(_dtb)
                _cnn.Close()
                End Using
            Catch ex As Exception
            End Try

            Return _dtb
        End Function

        Public Function GetDataTableByOrderNo() As DataTable

            Dim _dtb As New DataTable
            Try
                Using _cnn As New SqlConnection(strConnection)
                _cnn.Open()
                Dim _dad As SqlDataAdapter
                Dim _cmd As New SqlCommand
                ' Only rows with visible exactly 1 pass, so a row stored with visible 0 or 2 is
                ' left out.
                Dim _strSQL As String = "SELECT * FROM SettingExport WHERE visible = 1 ORDER BY intOrder ASC "
                _cmd.CommandText = _strSQL
                _cmd.Connection = _cnn
                _dad = New SqlDataAdapter(_cmd)
                _dad.Fill(_dtb)
                _cnn.Close()
                End Using
            Catch ex As Exception
            End Try

            Return _dtb
        End Function

        Public Sub Update(ByVal objData As SettingExportData)
            p_UpdateData("Edit", objData)
        End Sub

        Public Sub Insert(ByVal objData As SettingExportData)
            p_UpdateData("New", objData)
        End Sub

        Public Sub Delete(ByVal strID As String)

            Dim _objData As New SettingExportData
            ' CInt throws on text that is not a number, so "12" deletes row 12 but "abc" fails
            ' before any SQL runs.
            _objData.intID = CInt(strID)
            p_UpdateData("Delete", _objData)
        End Sub

        Public Sub DeleteAll()

            Dim _objData As New SettingExportData
            ' The DeleteAll branch binds no parameter, so this intID value is never read.
            _objData.intID = 0
            p_UpdateData("DeleteAll", _objData)
        End Sub

        ''' <summary>
        ''' Mode strings must match exactly; any other value opens and closes a connection without
        ''' running SQL. Nothing is caught here, so database errors go to the caller.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, _
                                 ByVal objData As SettingExportData)
            Using _cnn As New SqlConnection(strConnection)
            _cnn.Open()
            Dim _str As String = String.Empty
            Dim _cmd As New SqlCommand
            _cmd.Connection = _cnn
            If par_function = "New" Then
                _str = "INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (@intID, @strDesc, @intOrder, @visible)"
                _cmd.CommandText = _str

                _cmd.Parameters.AddWithValue("@intID", objData.intID)
                _cmd.Parameters.AddWithValue("@strDesc", objData.strDesc)
                _cmd.Parameters.AddWithValue("@intOrder", objData.intOrder)
                _cmd.Parameters.AddWithValue("@visible", objData.visible)

                _cmd.ExecuteNonQuery()
            ElseIf par_function = "Delete" Then
                _str = "DELETE FROM SettingExport WHERE intID = @strID"
                _cmd.CommandText = _str

                _cmd.Parameters.AddWithValue("@strID", objData.intID)
                _cmd.ExecuteNonQuery()
            ElseIf par_function = "DeleteAll" Then
                _str = "DELETE FROM SettingExport"
                _cmd.CommandText = _str
                _cmd.ExecuteNonQuery()
            ElseIf par_function = "Edit" Then
                ' If no row has this intID, the update affects zero rows and nothing reports it.
                _str = "UPDATE SettingExport SET strDesc = @strDesc, intOrder = @intOrder, visible = @visible WHERE intID = @intID"
                _cmd.CommandText = _str

                _cmd.Parameters.AddWithValue("@intID", objData.intID)
                _cmd.Parameters.AddWithValue("@strDesc", objData.strDesc)
                _cmd.Parameters.AddWithValue("@intOrder", objData.intOrder)
                _cmd.Parameters.AddWithValue("@visible", objData.visible)
                _cmd.ExecuteNonQuery()
            End If
            _cnn.Close()
            End Using

        End Sub

    End Class

    Public Class SettingExportData

        Public intID As Integer = 0
        Public strDesc As String = String.Empty
        Public intOrder As Integer = 0
        Public visible As Integer = 0
        Public Sub New()

        End Sub

    End Class
End Namespace
