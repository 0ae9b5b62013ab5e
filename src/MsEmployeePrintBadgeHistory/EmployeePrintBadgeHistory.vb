' Reads and writes rows of the EmployeePrintBadgeHistory table, and keeps a per-employee count of
' those rows in the Employee table. The read methods return either a DataTable or a single
' EmployeePrintBadgeHistoryData. Insert, Update and Delete all go through p_UpdateData, which runs
' one SQL statement and then calls UpdateSequence with the data object's EmployeeID.
' UpdateSequence recounts that employee's history rows through getCountPrintBadgeHistory and
' stores the count, padded to at least two digits, in Employee.strSequence. Each method opens its
' own connection from Setting.strConnection.
Imports System.Data.SqlClient

Namespace MsEmployeePrintBadgeHistory
Public Class EmployeePrintBadgeHistory

    ''' <summary>
    ''' Returns every history row. The empty Catch means any failure returns the table as filled so
    ''' far, which may be empty.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim objDT As New DataTable
        Try
            Using objConnection As New SqlClient.SqlConnection(Setting.strConnection)
            objConnection.Open()
            Dim objCommand As New SqlCommand
            Dim strSQL As String = "SELECT * FROM EmployeePrintBadgeHistory"
            objCommand.CommandText = strSQL
            objCommand.Connection = objConnection

            Dim objDataAdapter As New SqlClient.SqlDataAdapter(objCommand)

            objDataAdapter.Fill(objDT)

            objConnection.Close()
            End Using

        Catch ex As Exception

        End Try


        Return objDT
    End Function

    ''' <summary>
    ''' Filters on EmployeeID, not on the row ID, so strID is an employee key and the result can
    ''' hold many rows. Errors are swallowed as in GetDataTable.
    ''' </summary>
    Public Function GetDataTableByID(ByVal strID As String) As DataTable
        Dim objDT As New DataTable
        Try
            Using objConnection As New SqlClient.SqlConnection(Setting.strConnection)
            objConnection.Open()
            Dim objCommand As New SqlCommand
            Dim strSQL As String = "SELECT * FROM EmployeePrintBadgeHistory WHERE EmployeeID = @strID"
            objCommand.CommandText = strSQL
            objCommand.Parameters.AddWithValue("@strID", strID)
            objCommand.Connection = objConnection

            Dim objDataAdapter As New SqlClient.SqlDataAdapter(objCommand)

            objDataAdapter.Fill(objDT)

            objConnection.Close()
            End Using

        Catch ex As Exception

        End Try


        Return objDT
    End Function

    ''' <summary>
    ''' Counts an employee's history rows and pads the count to at least two characters: 0 gives
    ''' "00", 7 gives "07", 12 gives "12" and 123 gives "123". Unlike the DataTable readers, this
    ''' method lets exceptions propagate.
    ''' </summary>
    Public Function getCountPrintBadgeHistory(ByVal strID As String) As String

        Using objConnection As New SqlClient.SqlConnection(Setting.strConnection)
        objConnection.Open()

        Dim strSQL As String = "SELECT COUNT(ID) as ID FROM EmployeePrintBadgeHistory WHERE EmployeeID = @EmployeeID"
        Dim objCommand As New SqlCommand
        objCommand.CommandText = strSQL
        objCommand.Connection = objConnection
        objCommand.Parameters.AddWithValue("@EmployeeID", strID)

        Dim objDataReader As SqlDataReader = objCommand.ExecuteReader()
        Dim strPageCharacter As String = ""
        Dim intPageCharacter As Integer = Nothing
        Try

            While objDataReader.Read
                ' COUNT returns a single row, so the loop runs once; if no row came back the value
                ' would stay 0.
                intPageCharacter = objDataReader("ID")
            End While
        Catch ex As Exception
            Throw ex
        Finally
            If Not objDataReader.IsClosed Then objDataReader.Close()
        End Try
        objConnection.Close()
        ' strID is reused to hold the return value; the caller's argument is not changed because
        ' it is passed ByVal.
        If intPageCharacter.ToString.Length = 1 Then
            strID = "0" + intPageCharacter.ToString
        Else
            strID = intPageCharacter.ToString
        End If
        Return strID
        End Using
    End Function

    ''' <summary>
    ''' Looks up one row by its own ID. Returns Nothing when no row matches, otherwise a new object
    ''' whose fields are filled from the reader by WinFunction.p_SetDataFromSqlReader.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As EmployeePrintBadgeHistoryData
        Dim objDataTable As New DataTable
        Try
            Using objConnection As New SqlClient.SqlConnection(Setting.strConnection)
            objConnection.Open()


            ' TOP 1 limits the result to a single row even if ID is not unique.
            Dim strSQL As String = "SELECT TOP 1 * FROM EmployeePrintBadgeHistory  WHERE ID = @strID"
            Dim objCommand As New SqlCommand
            objCommand.Connection = objConnection
            objCommand.CommandText = strSQL
            objCommand.Parameters.AddWithValue("@strID", strID)
            Dim objDataReader As SqlDataReader = objCommand.ExecuteReader()

            Dim objData As EmployeePrintBadgeHistoryData = Nothing

            Dim objWinFunction As New WinFunction()
            Try

                If objDataReader.HasRows Then

                    objDataReader.Read()

                    objData = New EmployeePrintBadgeHistoryData()

                    objWinFunction.p_SetDataFromSqlReader(objData, objDataReader)

                End If

            Catch ex As Exception
                Throw ex
            Finally
                If Not objDataReader.IsClosed Then objDataReader.Close()
            End Try

            objConnection.Close()
            Return objData
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Sub Update(ByVal objData As EmployeePrintBadgeHistoryData)
        ' "Edit" updates the row whose ID equals objData.ID, so ID must already be set.
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As EmployeePrintBadgeHistoryData)
        p_UpdateData("New", objData)
    End Sub

    Public Sub Delete(ByVal strID As String)
        ' Only ID is set on this object; every other field keeps its default before the object is
        ' passed on.
        Dim objData As New EmployeePrintBadgeHistoryData

        objData.ID = strID

        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' par_function selects the statement and must be exactly "New", "Edit" or "Delete". The
    ''' statement runs on its own connection, which is closed before the count update starts.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As EmployeePrintBadgeHistoryData)
        Dim objConnection As New SqlClient.SqlConnection(Setting.strConnection)
        objConnection.Open()

        Dim strSQL As String = String.Empty

        Dim objCommand As New SqlCommand
        objCommand.Connection = objConnection

        If par_function = "New" Then

            strSQL = "INSERT INTO EmployeePrintBadgeHistory (Username, EmployeeID, EmployeeNo, BadgeNo, EmployeeName, dtmDate) " _
            & "VALUES (@Username, @EmployeeID, @EmployeeNo, @BadgeNo, @EmployeeName, @dtmDate)"

            objCommand.CommandText = strSQL
            objCommand.Parameters.AddWithValue("@Username", objData.Username)
            objCommand.Parameters.AddWithValue("@EmployeeID", objData.EmployeeID)
            objCommand.Parameters.AddWithValue("@EmployeeNo", objData.EmployeeNo)
            objCommand.Parameters.AddWithValue("@BadgeNo", objData.BadgeNo)
            objCommand.Parameters.AddWithValue("@EmployeeName", objData.EmployeeName)
            objCommand.Parameters.AddWithValue("@dtmDate", objData.dtmDate)

        ElseIf par_function = "Edit" Then

            strSQL = "UPDATE EmployeePrintBadgeHistory SET Username = @Username, EmployeeID = @EmployeeID, EmployeeNo = @EmployeeNo, " _
            & "BadgeNo = @BadgeNo, EmployeeName = @EmployeeName, dtmDate = @dtmDate WHERE ID = @ID"

            objCommand.CommandText = strSQL
            objCommand.Parameters.AddWithValue("@Username", objData.Username)
            objCommand.Parameters.AddWithValue("@EmployeeID", objData.EmployeeID)
            objCommand.Parameters.AddWithValue("@EmployeeNo", objData.EmployeeNo)
            objCommand.Parameters.AddWithValue("@BadgeNo", objData.BadgeNo)
            objCommand.Parameters.AddWithValue("@EmployeeName", objData.EmployeeName)
            objCommand.Parameters.AddWithValue("@dtmDate", objData.dtmDate)
            objCommand.Parameters.AddWithValue("@ID", objData.ID)

        ElseIf par_function = "Delete" Then

            strSQL = "DELETE FROM EmployeePrintBadgeHistory WHERE ID = @ID"

            objCommand.CommandText = strSQL
            objCommand.Parameters.AddWithValue("@ID", objData.ID)

        End If

        ' The Finally closes the connection even when the statement fails. The exception then
        ' propagates, so UpdateSequence is skipped.
        Try
            objCommand.ExecuteNonQuery()
        Finally
            objConnection.Close()
        End Try

        ' Runs after the write has completed, so the count includes the change. For example, an
        ' employee with 2 rows gets "03" after an insert.
        UpdateSequence(objData.EmployeeID)
    End Sub

    Private Sub UpdateSequence(ByVal strID As String)

        Using objConnection As New SqlClient.SqlConnection(Setting.strConnection)
        objConnection.Open()
        ' getCountPrintBadgeHistory opens a second, separate connection for the count while this
        ' one stays open.
        Dim strSequence As String = getCountPrintBadgeHistory(strID)

        Dim strSQL As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = objConnection
        ' Employee.ID is matched against the EmployeeID value taken from the history row.
        strSQL = "UPDATE Employee SET strSequence = @strSequence " _
            & "WHERE ID = @ID "
        objCommand.CommandText = strSQL
        objCommand.Parameters.AddWithValue("@strSequence", strSequence)
        objCommand.Parameters.AddWithValue("@ID", strID)
        objCommand.ExecuteNonQuery()

        objConnection.Close()
        End Using
    End Sub


End Class
End Namespace
