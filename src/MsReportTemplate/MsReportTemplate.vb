' Loads the whole MsTemplateReport table into a DataTable for callers. ReportTemplateData holds
' four string fields for one template, each defaulting to an empty string.
Imports System.Data.SqlClient

Namespace MsReportTemplate
Public Class ReportTemplate

    Public Function getData() As DataTable
        Dim dtReturn As New DataTable
        Try
            Using cn As SqlConnection = New SqlConnection(strConnection)
            cn.Open()

            Dim strSql As String = "SELECT * FROM MsTemplateReport "
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandText = strSql

            cmd.CommandText = strSql
            cmd.Connection = cn
            Dim sda = New SqlDataAdapter(cmd)

            ' Any failure is caught, and the possibly empty table is returned instead of an
            ' exception.
            sda.Fill(dtReturn)

            cn.Close()
            End Using
        Catch ex As Exception

        End Try

        Return dtReturn
    End Function

End Class

Public Class ReportTemplateData
    Public strID As String = String.Empty
    Public strName As String = String.Empty
    Public strDescription As String = String.Empty
    Public strUrlImage As String = String.Empty
End Class
End Namespace
