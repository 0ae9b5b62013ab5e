' Stores one face template per employee in EmployeeFaceTemplates, keyed by EmployeeID. Update is
' the only public write: p_UpdateData asks isDataExist, which opens a second connection of its
' own, whether the employee already has a row, then inserts one or replaces its TemplateData.
Imports System.Data.SqlClient
Namespace MsEmployeeFaceTemplates
    Public Class EmployeeFaceTemplates

        ''' <summary>
        ''' True when at least one row has this EmployeeID; ExecuteScalar returns Nothing only when
        ''' the query yields no row.
        ''' </summary>
        Public Function isDataExist(ByVal strID As String) As Boolean
            Try
                Using objConn As New SqlConnection(strConnection)
                objConn.Open()
                Dim strSqlCmd As String = String.Empty
               
                strSqlCmd = "SELECT EmployeeID FROM EmployeeFaceTemplates " & _
                            " WHERE EmployeeID = @strID"

                Dim cmd = New SqlCommand()
                cmd.CommandText = strSqlCmd
                cmd.Connection = objConn
                cmd.Parameters.AddWithValue("@strID", strID)
                If cmd.ExecuteScalar Is Nothing Then
                    Return False
                Else
                    Return True
                End If
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function
        Public Sub Update(ByVal objData As EmployeeFaceTemplatesData)
            p_UpdateData(objData)
        End Sub
       
        Private Sub p_UpdateData(ByVal objData As EmployeeFaceTemplatesData)
            Using objConn As New SqlConnection(strConnection)
            objConn.Open()
            Dim strSqlCmd As String = String.Empty
            Dim objCommand As New SqlCommand
            objCommand.Connection = objConn
            ' The check runs before this command executes, so the first call for an employee
            ' inserts a row and a later call rewrites that row's TemplateData.
            If Not isDataExist(objData.EmployeeID) Then
                strSqlCmd = "INSERT INTO EmployeeFaceTemplates " & _
                            "(EmployeeID, TemplateData) VALUES (@strID, @TemplateData)"

                objCommand.CommandText = strSqlCmd

                objCommand.Parameters.AddWithValue("@strID", objData.EmployeeID)
                objCommand.Parameters.AddWithValue("@TemplateData", objData.TemplateData)
            Else
                strSqlCmd = "Update EmployeeFaceTemplates SET " & _
                           "TemplateData = @TemplateData " & _
                           "WHERE EmployeeID = @strID"
                objCommand.CommandText = strSqlCmd
                objCommand.Parameters.AddWithValue("@strID", objData.EmployeeID)
                objCommand.Parameters.AddWithValue("@TemplateData", objData.TemplateData)
            End If
            objCommand.ExecuteNonQuery()
            objConn.Close()
            End Using
        End Sub
    End Class
    Public Class EmployeeFaceTemplatesData
        Public EmployeeID As String = String.Empty
        ''' <summary>
        ''' Raw template bytes, passed to SQL as given; the field starts as Nothing.
        ''' </summary>
        Public TemplateData() As Byte
    End Class
End Namespace
