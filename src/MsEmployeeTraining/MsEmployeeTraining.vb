' Reads and writes rows of the EmployeeTraining table through ADO.NET. Each public method opens
' its own connection from Setting.strConnection and disposes it before returning, so calls share
' no connection state and can come in any order. Reads return either a DataTable or a single
' EmployeeTrainingData filled by WinFunction. Insert, Update and Delete all pass through
' p_UpdateData, which picks the SQL statement from a mode string. Errors are not handled here but
' rethrown to the caller.
Imports System.Data.SqlClient
Namespace MsEmployeeTraining
Public Class EmployeeTraining

    ''' <summary>
    ''' Returns every column of every row, or an empty table when the table has no rows.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim objTable As New DataTable
        Try
            Using sqlConn As New SqlConnection(Setting.strConnection)
            sqlConn.Open()
            Dim strQuery As String
            Dim sqlComm As New SqlClient.SqlCommand
            Dim sqlDat As SqlClient.SqlDataAdapter
            strQuery = "SELECT * FROM EmployeeTraining"
            sqlComm.CommandText = strQuery
            sqlComm.Connection = sqlConn
            sqlDat = New SqlDataAdapter(sqlComm)
            sqlDat.Fill(objTable)
            sqlConn.Close()
            End Using

        Catch ex As Exception
            ' Bare Throw rethrows the original exception with its stack intact, so the caller sees
            ' the real connection or query error.
            Throw
        End Try
        Return objTable
    End Function

    ''' <summary>
    ''' Filters on EmployeeID, not the row ID, so it returns all trainings of one employee, joined
    ''' to the task group and trainer names.
    ''' </summary>
    Public Function GetDataTableByID(ByVal strID As String) As DataTable
        Dim objTable As New DataTable
        Try
            Using sqlConn As New SqlConnection(Setting.strConnection)
            sqlConn.Open()
            Dim strQuery As String
            Dim sqlComm As New SqlClient.SqlCommand
            Dim sqlDat As SqlClient.SqlDataAdapter
            strQuery = "SELECT ET.*, MTG.strTaskGroup as TaskGroupDescription, MTT.strTrainer as TrainerDescription FROM EmployeeTraining ET "
            ' LEFT JOIN keeps a training row even when its task group or trainer has no match; the
            ' description column is then DBNull.
            strQuery += " LEFT JOIN MsTrainingTaskGroup MTG ON ET.TaskGroupID = MTG.ID"
            strQuery += " LEFT JOIN MsTrainingTrainer MTT ON ET.TrainerID = MTT.ID"
            strQuery += " WHERE EmployeeID = @strID"
            sqlComm.CommandText = strQuery
            sqlComm.Parameters.AddWithValue("@strID", strID)
            sqlComm.Connection = sqlConn
            sqlDat = New SqlDataAdapter(sqlComm)
            sqlDat.Fill(objTable)
            sqlConn.Close()
            End Using

        Catch ex As Exception
            Throw
        End Try
        Return objTable
    End Function

    ''' <summary>
    ''' Looks up one row by its ID and returns Nothing when no row matches. The description fields
    ''' stay empty because this query has no joins.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As EmployeeTrainingData

        Dim objDataTable As New DataTable()
        Try

            Using sqlConn As New SqlConnection(Setting.strConnection)
            sqlConn.Open()
            ' TOP 1 limits the result to at most one row, even if the ID were not unique.
            Dim strQuery As String = "SELECT TOP 1 * FROM EmployeeTraining  WHERE ID = @strID"
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = sqlConn
            sqlComm.CommandText = strQuery
            sqlComm.Parameters.AddWithValue("@strID", strID)

            Dim dr As SqlDataReader
            dr = sqlComm.ExecuteReader()
            Dim oData As EmployeeTrainingData = Nothing
            Dim oFunction As New WinFunction()
            Try
                If dr.HasRows Then
                    dr.Read()
                    oData = New EmployeeTrainingData()
                    ' The reader is already on the first row, so WinFunction can map that row's
                    ' columns onto the new object.
                    oFunction.p_SetDataFromSqlReader(oData, dr)
                End If

            Catch ex As Exception
                Throw ex
            Finally
                ' Closing the reader in Finally runs even when mapping throws, so the reader is
                ' never left open on the connection.
                If dr.IsClosed = False Then dr.Close()
            End Try

            sqlConn.Close()
            Return oData
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns True when any row has this ID. ExecuteScalar gives Nothing when the query returns no
    ''' rows.
    ''' </summary>
    Public Function isDataExist(ByVal strID As String) As Boolean

        Try

            Using sqlConn As New SqlConnection(Setting.strConnection)
            sqlConn.Open()

            Dim strQuery As String = String.Empty
            strQuery = "SELECT ID FROM EmployeeTraining  WHERE ID = @strID"
            Dim sqlComm As New SqlCommand()
            sqlComm.CommandText = strQuery
            sqlComm.Connection = sqlConn
            sqlComm.Parameters.AddWithValue("@strID", strID)

            Dim objResult As Object = sqlComm.ExecuteScalar
            sqlConn.Close()

            If objResult Is Nothing Then
                Return False
            End If

            Return True
            End Using

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Sub Update(ByVal objData As EmployeeTrainingData)
        ' Needs objData.ID set, because the UPDATE statement matches the row by that ID.
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As EmployeeTrainingData)
        ' The ID field is never sent on insert, so whatever objData.ID holds is ignored.
        p_UpdateData("New", objData)
    End Sub

    Public Sub Delete(ByVal strID As String)
        ' Only ID is set, because Delete mode reads nothing else from the data object.
        Dim objData As New EmployeeTrainingData
        objData.ID = strID
        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' par_function must be exactly "New", "Edit" or "Delete"; the comparison is case-sensitive.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As EmployeeTrainingData)
        Using sqlConn As New SqlConnection(Setting.strConnection)

        sqlConn.Open()
        Dim strQuery As String = String.Empty
        Dim sqlComm As New SqlCommand()

        sqlComm.Connection = sqlConn

        If (par_function = "New") Then
            strQuery = "INSERT INTO EmployeeTraining (EmployeeID, TaskGroupID, TrainerID, dtmBeginDate, dtmExpiredDate) VALUES (@EmployeeID, @TaskGroupID, @TrainerID, @dtmBeginDate, @dtmExpiredDate)"
            sqlComm.CommandText = strQuery
            sqlComm.Parameters.AddWithValue("@EmployeeID", objData.EmployeeID)
            sqlComm.Parameters.AddWithValue("@TaskGroupID", objData.TaskGroupID)
            sqlComm.Parameters.AddWithValue("@TrainerID", objData.TrainerID)
            ' Unset dates go to the database as the 1 January 1900 default from
            ' EmployeeTrainingData.
            sqlComm.Parameters.AddWithValue("@dtmBeginDate", objData.dtmBeginDate)
            sqlComm.Parameters.AddWithValue("@dtmExpiredDate", objData.dtmExpiredDate)
        ElseIf (par_function = "Edit") Then
            strQuery = "Update EmployeeTraining SET EmployeeID = @EmployeeID, TaskGroupID = @TaskGroupID, TrainerID = @TrainerID, dtmBeginDate = @dtmBeginDate, dtmExpiredDate = @dtmExpiredDate WHERE ID = @strID"
            sqlComm.CommandText = strQuery
            sqlComm.Parameters.AddWithValue("@strID", objData.ID)
            sqlComm.Parameters.AddWithValue("@EmployeeID", objData.EmployeeID)
            sqlComm.Parameters.AddWithValue("@TaskGroupID", objData.TaskGroupID)
            sqlComm.Parameters.AddWithValue("@TrainerID", objData.TrainerID)
            sqlComm.Parameters.AddWithValue("@dtmBeginDate", objData.dtmBeginDate)
            sqlComm.Parameters.AddWithValue("@dtmExpiredDate", objData.dtmExpiredDate)
        ElseIf (par_function = "Delete") Then
            strQuery = "DELETE FROM EmployeeTraining WHERE ID = @strID"
            sqlComm.CommandText = strQuery
            sqlComm.Parameters.AddWithValue("@strID", objData.ID)
        End If
        ' The affected row count is discarded, so an Edit or Delete that matches no ID looks the
        ' same as one that succeeds.
        sqlComm.ExecuteNonQuery()
        sqlConn.Close()
        End Using
    End Sub

End Class

''' <summary>
''' Holds one training row as public fields. The two description fields are only filled from the
''' joined query's TaskGroupDescription and TrainerDescription columns.
''' </summary>
Public Class EmployeeTrainingData
    Public ID As String = String.Empty
    Public EmployeeID As String = String.Empty
    Public TaskGroupID As String = String.Empty
    Public TaskGroupDescription As String = String.Empty
    Public TrainerID As String = String.Empty
    Public TrainerDescription As String = String.Empty
    ''' <summary>
    ''' Dates start at 1 January 1900 rather than Nothing; "01/01/1900" parses to the same date
    ''' whether the culture reads day or month first.
    ''' </summary>
    Public dtmBeginDate As Date = Convert.ToDateTime("01/01/1900")
    Public dtmExpiredDate As Date = Convert.ToDateTime("01/01/1900")
End Class
End Namespace
