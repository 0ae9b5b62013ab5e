Imports System.Data.SqlClient

Namespace MsOptions
Public Class Options
    ''' <summary>
    ''' The date of the last script update, as text; empty when the program was never updated.
    ''' </summary>
    Public Function getLastUpdate() As String
        Return p_GetValue("dtmLastUpdate")
    End Function
    Public Function getLastUpdateExe() As String
        Return p_GetValue("dtmLastUpdateExe")
    End Function
    Public Sub Update(ByVal strDate As String)
        p_SetValue("dtmLastUpdate", strDate)
    End Sub
    Public Sub UpdateExe(ByVal strDate As String)
        p_SetValue("dtmLastUpdateExe", strDate)
    End Sub
    ''' <summary>
    ''' Loads the first MsOptions row into OptionsData through WinFunction. "dtmLastUpdateExe"
    ''' returns that field, and any other column name returns dtmLastUpdate. An empty table returns
    ''' an empty string.
    ''' </summary>
    Private Function p_GetValue(ByVal strColumn As String) As String
        Using conn As New SqlConnection(strConnection)
        conn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = conn
        cmd.CommandText = "SELECT TOP 1 * FROM MsOptions"

        Dim objData As OptionsData = Nothing
        Dim rdr As SqlDataReader = cmd.ExecuteReader()
        Try
            If rdr.Read() Then
                objData = New OptionsData
                Dim winFunct As New WinFunction
                winFunct.p_SetDataFromSqlReader(objData, rdr)
            End If
        Finally
            ' The reader is closed even when the copy into OptionsData throws.
            If Not rdr.IsClosed Then rdr.Close()
        End Try
        conn.Close()

        If objData Is Nothing Then Return String.Empty
        If strColumn = "dtmLastUpdateExe" Then Return objData.dtmLastUpdateExe
        Return objData.dtmLastUpdate
        End Using
    End Function
    Private Sub p_SetValue(ByVal strColumn As String, ByVal strDate As String)
        Using conn As New SqlConnection(strConnection)
        conn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = conn
        ' strColumn is joined into the SQL text, so only the two fixed column names from Update
        ' and UpdateExe may reach it. With no WHERE, every row of the table is set.
        cmd.CommandText = "UPDATE MsOptions SET " & strColumn & " = @strDate"
        cmd.Parameters.AddWithValue("@strDate", strDate)
        ' On an empty table nothing is updated, so a row holding only this column is inserted.
        ' Later calls then update that row.
        If cmd.ExecuteNonQuery() = 0 Then
            cmd.CommandText = "INSERT INTO MsOptions (" & strColumn & ") VALUES (@strDate)"
            cmd.ExecuteNonQuery()
        End If
        conn.Close()
        End Using
    End Sub
End Class
End Namespace
