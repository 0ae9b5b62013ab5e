' Logs per-employee import outcomes in two tables, SuccessMessage and ErrorMessage, and reads or
' clears each table as a whole. The public insert and delete methods pass a mode and a message
' type to p_UpdateData. There the type "Error" selects ErrorMessage and any other value selects
' SuccessMessage. The read methods rethrow failures to the caller rather than returning an empty
' table.
Imports System.Data.SqlClient
Imports BadgeEntry.Setting
Namespace MsMessageUpload
    Public Class MessageUpload

        ''' <summary>
        ''' Returns every logged success. Failures are passed on to the caller as an exception.
        ''' </summary>
        Public Function GetDataTableSuccess() As DataTable
            Dim objDT As New DataTable

            Try
                Using objCon As New SqlConnection(strConnection)
                objCon.Open()

                Dim objSqlCommand As New SqlCommand
                Dim objsqlDataAdapt As SqlDataAdapter
                Dim strsql As String = "SELECT * FROM SuccessMessage"

                objSqlCommand.CommandText = strsql
                objSqlCommand.Connection = objCon
                objsqlDataAdapt = New SqlDataAdapter(objSqlCommand)
                objsqlDataAdapt.Fill(objDT)

                objCon.Close()
                End Using
            Catch
                Throw
            End Try
            Return objDT
        End Function

        ''' <summary>
        ''' Works like GetDataTableSuccess but reads the ErrorMessage table; errors reach the caller
        ''' through the bare Throw.
        ''' </summary>
        Public Function GetDataTableError() As DataTable
            Dim objDT As New DataTable

            Try
                Using objCon As New SqlConnection(strConnection)
                objCon.Open()

                Dim objSqlCommand As New SqlCommand
                Dim objsqlDataAdapt As SqlDataAdapter
                Dim strsql As String = "SELECT * FROM ErrorMessage"

                objSqlCommand.CommandText = strsql
                objSqlCommand.Connection = objCon
                objsqlDataAdapt = New SqlDataAdapter(objSqlCommand)
                objsqlDataAdapt.Fill(objDT)

                objCon.Close()
                End Using
            Catch
                Throw
            End Try
            Return objDT
        End Function


        Public Sub InsertErrorMessage(ByVal objData As MessageData)
            p_UpdateData("New", objData, "Error")
        End Sub

        Public Sub InsertSuccessMessage(ByVal objData As MessageData)
            p_UpdateData("New", objData, "Success")
        End Sub

        ''' <summary>
        ''' An empty MessageData is passed only to fill the parameter, since the delete statements
        ''' take no parameters.
        ''' </summary>
        Public Sub DeleteErrorMessage()
            Dim objData As New MessageData

            p_UpdateData("Delete", objData, "Error")
        End Sub

        Public Sub DeleteSuccessMessage()
            Dim objData As New MessageData

            p_UpdateData("Delete", objData, "Success")
        End Sub

        ''' <summary>
        ''' Builds an INSERT with six named parameters for "New", or an unfiltered DELETE for
        ''' "Delete", and takes the table from TipeMessage. The connection is opened before the Try,
        ''' and the Finally closes it even when the statement fails.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As MessageData, ByVal TipeMessage As String)

            Dim objCon As New SqlConnection(strConnection)
            objCon.Open()
            Try

            Dim strsql As String = String.Empty
            Dim objSqlCommand As New SqlCommand
            objSqlCommand.Connection = objCon

            If par_function = "New" Then

                ' Both INSERT branches bind the same parameters and differ only in the target
                ' table.
                If TipeMessage = "Error" Then
                    strsql = "INSERT INTO ErrorMessage (BadgeNo, EmployeeNo, FirstName, MiddleName, LastName, Message) " & _
                    "VALUES (@strBadgeNo, @strEmployeeNo, @strFirstName, @strMiddleName, @strLastName, @strMessage)"

                    objSqlCommand.CommandText = strsql
                    objSqlCommand.Parameters.AddWithValue("@strBadgeNo", objData.BadgeNo)
                    objSqlCommand.Parameters.AddWithValue("@strEmployeeNo", objData.EmployeeNo)
                    objSqlCommand.Parameters.AddWithValue("@strFirstName", objData.FirstName)
                    objSqlCommand.Parameters.AddWithValue("@strMiddleName", objData.MiddleName)
                    objSqlCommand.Parameters.AddWithValue("@strLastName", objData.LastName)
                    objSqlCommand.Parameters.AddWithValue("@strMessage", objData.Message)
                Else
                    strsql = "INSERT INTO SuccessMessage (BadgeNo, EmployeeNo, FirstName, MiddleName, LastName, Message) " & _
                    "VALUES (@strBadgeNo, @strEmployeeNo, @strFirstName, @strMiddleName, @strLastName, @strMessage)"

                    objSqlCommand.CommandText = strsql
                    objSqlCommand.Parameters.AddWithValue("@strBadgeNo", objData.BadgeNo)
                    objSqlCommand.Parameters.AddWithValue("@strEmployeeNo", objData.EmployeeNo)
                    objSqlCommand.Parameters.AddWithValue("@strFirstName", objData.FirstName)
                    objSqlCommand.Parameters.AddWithValue("@strMiddleName", objData.MiddleName)
                    objSqlCommand.Parameters.AddWithValue("@strLastName", objData.LastName)
                    objSqlCommand.Parameters.AddWithValue("@strMessage", objData.Message)

                End If

            ElseIf par_function = "Edit" Then

            ElseIf par_function = "Delete" Then
                ' No WHERE clause, so every logged message of the chosen type is removed while the
                ' other table is left untouched.
                If TipeMessage = "Error" Then
                    strsql = "DELETE FROM ErrorMessage"
                Else
                    strsql = "DELETE FROM SuccessMessage"
                End If

                objSqlCommand.CommandText = strsql
            End If

            objSqlCommand.ExecuteNonQuery()

            Finally
                objCon.Close()
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Holds one log row. The fields default to empty strings, so a name that was never set is
    ''' stored as empty text, not NULL.
    ''' </summary>
    Public Class MessageData
        Public BadgeNo As String = String.Empty
        Public EmployeeNo As String = String.Empty
        Public FirstName As String = String.Empty
        Public MiddleName As String = String.Empty
        Public LastName As String = String.Empty
        Public Message As String = String.Empty
    End Class
End Namespace
