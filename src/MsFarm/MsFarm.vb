' Reads and writes rows of the MsFarm table through SqlClient, with FarmData as the in-memory form
' of one row. Readers either fill a DataTable (the whole table, or farm names filtered for a
' combo) or look up one row by ID or by farm name and pass it to
' WinFunction.p_SetDataFromSqlReader with a new FarmData. Insert, Update and Delete all route
' through the private p_UpdateData, which picks the SQL from a mode string. Every value that
' reaches the SQL is sent as a parameter rather than concatenated into the text.
Imports System.Data.SqlClient

Namespace MsFarm
''' <summary>
''' Data access for the MsFarm table. Each method opens its own connection from strConnection and
''' closes it, also when a call throws.
''' </summary>
Public Class Farm

    ''' <summary>
    ''' Returns every column and row of MsFarm. Any exception is caught and discarded, so a failed
    ''' open or query yields the empty or partly filled table instead of an error.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Dim dtReturn As New DataTable

        Dim cn As SqlConnection = Nothing
        Try
            cn = New SqlConnection(strConnection)
            cn.Open()

            ' Create the DataAdapter.
            Dim cmd As New SqlCommand
            Dim sda As SqlDataAdapter

            Dim strSql As String = "SELECT * FROM MsFarm"

            cmd.CommandText = strSql
            cmd.Connection = cn
            sda = New SqlDataAdapter(cmd)

            sda.Fill(dtReturn)
        Catch ex As Exception

        Finally
            ' cn starts as Nothing, so this check also covers a failure in the SqlConnection
            ' constructor itself, before any connection exists to close.
            If cn IsNot Nothing Then cn.Close()
        End Try

        Return dtReturn
    End Function
    
     ''' <summary>
     ''' Matches farm names that contain strLike anywhere: for strLike "ab" the pattern becomes %ab%
     ''' and matches "Crabtree". Wildcard characters inside strLike, such as % or _, keep their LIKE
     ''' meaning. Unlike GetDataTable, errors here are rethrown to the caller.
     ''' </summary>
     Public Function GetDataTableForCombo(ByVal strLike As String) As DataTable
        Dim dtReturn As New DataTable

        Dim cn As SqlConnection = New SqlConnection(strConnection)
        Try
            cn.Open()

            ' Create the DataAdapter.
            Dim cmd As New SqlCommand
            Dim sda As SqlDataAdapter

            ' The name is selected twice, so the table gets two columns holding the same value,
            ' and the adapter gives the second one a distinct column name.
            Dim strSql As String = "SELECT strFarm, strFarm FROM MsFarm WHERE strFarm LIKE '%' + @strLike + '%'"

            cmd.CommandText = strSql
            cmd.Connection = cn
            ' A null strLike is sent as an empty string, giving the pattern %%, which returns
            ' every row with a non-null strFarm.
            cmd.Parameters.AddWithValue("@strLike", If(strLike, String.Empty))
            sda = New SqlDataAdapter(cmd)

            sda.Fill(dtReturn)

            cn.Close()
        Catch ex As Exception
            Throw ex
        Finally
            cn.Close()
        End Try

        Return dtReturn
    End Function

    ''' <summary>
    ''' Returns the row whose ID equals strID, or Nothing when none matches. TOP 1 limits the result
    ''' to a single row.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As FarmData
        Dim dtReturn As New DataTable

        Dim cn As SqlConnection = New SqlConnection(strConnection)
        Try
            cn.Open()

            Dim strSql As String = "SELECT TOP 1 * FROM MsFarm  WHERE ID = @strID"
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@strID", strID)

            Dim dtrSQL As SqlDataReader = cmd.ExecuteReader

            Dim objData As FarmData = Nothing

            Dim objFunction As New WinFunction
            Try
                ' HasRows is checked so that a missing row leaves objData as Nothing rather than
                ' producing an empty FarmData.
                If dtrSQL.HasRows Then
                    dtrSQL.Read()

                    objData = New FarmData
                    ' The reader is positioned on the first row when it is passed on. The Finally
                    ' below closes the reader before the connection is closed.
                    objFunction.p_SetDataFromSqlReader(objData, dtrSQL)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                If Not dtrSQL.IsClosed Then
                    dtrSQL.Close()
                End If
            End Try

            cn.Close()
            Return objData
        Catch ex As Exception
            Throw ex
        Finally
            cn.Close()
        End Try
    End Function
    
     ''' <summary>
     ''' Same as getDatByID but keyed on strFarm, so the parameter named strID carries the farm
     ''' name. With duplicate names, TOP 1 without ORDER BY returns whichever row the server reads
     ''' first.
     ''' </summary>
     Public Function getDatByName(ByVal strID As String) As FarmData
        Dim dtReturn As New DataTable

        Dim cn As SqlConnection = New SqlConnection(strConnection)
        Try
            cn.Open()

            Dim strSql As String = "SELECT TOP 1 * FROM MsFarm  WHERE strFarm = @strID"
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@strID", strID)

            Dim dtrSQL As SqlDataReader = cmd.ExecuteReader

            Dim objData As FarmData = Nothing

            Dim objFunction As New WinFunction
            Try
                If dtrSQL.HasRows Then
                    dtrSQL.Read()

                    objData = New FarmData
                    objFunction.p_SetDataFromSqlReader(objData, dtrSQL)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                If Not dtrSQL.IsClosed Then
                    dtrSQL.Close()
                End If
            End Try

            cn.Close()
            Return objData
        Catch ex As Exception
            Throw ex
        Finally
            cn.Close()
        End Try
    End Function
    
    ''' <summary>
    ''' Returns the phone number of the farm named strID. The result is an empty string when no farm
    ''' matches, or when the stored number is NULL, because COALESCE maps NULL to ''. With several
    ''' matching rows, the loop keeps the value from the last row read.
    ''' </summary>
    Public Function getPhoneNoByFarm(ByVal strID As String) As String
            Dim cn1 As SqlConnection = New SqlConnection(strConnection)
            ' The connection is opened before the Try, so a failed Open propagates directly
            ' without reaching the Finally.
            cn1.Open()
            Try

            Dim strSQL As String = "SELECT COALESCE(strPhoneNo,'') as strValue FROM MsFarm WHERE strFarm = @strID"

            Dim cmd As New SqlCommand
            cmd.CommandText = strSQL
            cmd.Connection = cn1
            cmd.Parameters.AddWithValue("@strID", strID)
            Dim dtrSQL As SqlDataReader
            dtrSQL = cmd.ExecuteReader

            Dim result As String = ""
            Try
                Do While dtrSQL.Read
                    result = dtrSQL("strValue")
                Loop

            Catch ex As Exception
                Throw ex
            Finally
                If Not dtrSQL.IsClosed Then
                    dtrSQL.Close()
                End If
            End Try

            Return result
            Finally
                cn1.Close()
            End Try
    End Function

    ''' <summary>
    ''' Reports whether a row matches strID, compared with ID when tipe is "ID" and with strFarm
    ''' when tipe is "Farm". ExecuteScalar returns the first column of the first row, or Nothing
    ''' when no row comes back, so any match gives True.
    ''' </summary>
    Public Function isDataExist(ByVal strID As String, ByVal tipe As String) As Boolean
        Dim cn As SqlConnection = New SqlConnection(strConnection)
        Try
            cn.Open()

            Dim strSql As String = String.Empty
            If tipe = "ID" Then
                strSql = "SELECT ID FROM MsFarm  WHERE ID = @strID"
            ElseIf tipe = "Farm" Then
                strSql = "SELECT ID FROM MsFarm  WHERE strFarm = @strID"
            End If
            
            Dim cmd As New SqlCommand
            cmd.CommandText = strSql
            cmd.Connection = cn
            cmd.Parameters.AddWithValue("@strID", strID)

            Dim NoOfRec As Object
            NoOfRec = cmd.ExecuteScalar

            If NoOfRec Is Nothing Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            cn.Close()
        End Try

    End Function

    Public Sub Update(ByVal objData As FarmData)
        ' The mode strings passed here must match the literals tested in p_UpdateData exactly.
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(ByVal objData As FarmData)
        p_UpdateData("New", objData)
    End Sub

    Public Sub Delete(ByVal strID As String)
        ' Only ID is set. The other fields keep their empty defaults, and the Delete branch does
        ' not read them.
        Dim objData As FarmData = New FarmData
        objData.ID = strID
        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' Builds the command for the given mode and runs it once. "New" inserts the nine text fields
    ''' without supplying ID. "Edit" overwrites those same fields on the row whose ID equals
    ''' objData.ID. "Delete" removes that row. Parameter names must match the placeholders in each
    ''' SQL string, because SqlClient binds parameters by name, not by position.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As FarmData)
        Dim cn As SqlConnection = New SqlConnection(strConnection)
        cn.Open()

        Dim strSQL As String = String.Empty
        Dim cmd As New SqlCommand
        cmd.Connection = cn

        If par_function = "New" Then
            strSQL = "INSERT INTO MsFarm " & _
                    "(strFarm, strLocation, strPhoneNo, strBadgeRange, strNewHireEnglishFilename, strNewHireSpanishFilename, strCity, strState, strZipCode) " & _
                    "VALUES (@strFarm, @strLocation, @strPhoneNo, @strBadgeRange, @strNewHireEnglishFilename, @strNewHireSpanishFilename, @strCity, @strState, @strZipCode)"
                    
            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@strFarm", objData.strFarm)
            cmd.Parameters.AddWithValue("@strLocation", objData.strLocation)
            cmd.Parameters.AddWithValue("@strPhoneNo", objData.strPhoneNo)
            cmd.Parameters.AddWithValue("@strBadgeRange", objData.strBadgeRange)
            cmd.Parameters.AddWithValue("@strNewHireEnglishFilename", objData.strNewHireEnglishFilename)
            cmd.Parameters.AddWithValue("@strNewHireSpanishFilename", objData.strNewHireSpanishFilename)
            cmd.Parameters.AddWithValue("@strCity", objData.strCity)
            cmd.Parameters.AddWithValue("@strState", objData.strState)
            cmd.Parameters.AddWithValue("@strZipCode", objData.strZipCode)

        ElseIf par_function = "Edit" Then
            strSQL = "Update MsFarm SET " & _
                        "strFarm = @strFarm, " & _
                        "strLocation = @strLocation, " & _
                        "strPhoneNo = @strPhoneNo,  " & _
                        "strBadgeRange = @strBadgeRange, " & _
                        "strNewHireEnglishFilename = @strNewHireEnglishFilename, " & _
                        "strNewHireSpanishFilename = @strNewHireSpanishFilename,  " & _
                        "strCity = @strCity, strState = @strState, strZipCode = @strZipCode " & _
                        "WHERE ID = @strID"

            cmd.CommandText = strSQL

            cmd.Parameters.AddWithValue("@strID", objData.ID)
            cmd.Parameters.AddWithValue("@strFarm", objData.strFarm)
            cmd.Parameters.AddWithValue("@strLocation", objData.strLocation)
            cmd.Parameters.AddWithValue("@strPhoneNo", objData.strPhoneNo)
            cmd.Parameters.AddWithValue("@strBadgeRange", objData.strBadgeRange)
            cmd.Parameters.AddWithValue("@strNewHireEnglishFilename", objData.strNewHireEnglishFilename)
            cmd.Parameters.AddWithValue("@strNewHireSpanishFilename", objData.strNewHireSpanishFilename)
            cmd.Parameters.AddWithValue("@strCity", objData.strCity)
            cmd.Parameters.AddWithValue("@strState", objData.strState)
            cmd.Parameters.AddWithValue("@strZipCode", objData.strZipCode)

        ElseIf par_function = "Delete" Then
            strSQL = "DELETE FROM MsFarm WHERE ID = @strID"

            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@strID", objData.ID)
        End If

        ' Only the execution is guarded. The Finally closes the connection whether ExecuteNonQuery
        ' succeeds or throws.
        Try
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub
    
    ''' <summary>
    ''' Returns the ID of the farm named strID. It is 0 when no row matches (the Integer default) or
    ''' when ID is NULL (through COALESCE). With duplicate names the loop keeps the last row read,
    ''' and without ORDER BY that order is up to the server.
    ''' </summary>
    Public Function getLastID(ByVal strID As String) As Integer
            Dim cn1 As SqlConnection = New SqlConnection(strConnection)
            cn1.Open()
            Try

            Dim strSQL As String = "SELECT COALESCE(ID,0) as ID FROM MsFarm WHERE strFarm = @strID"

            Dim cmd As New SqlCommand
            cmd.CommandText = strSQL
            cmd.Connection = cn1
            cmd.Parameters.AddWithValue("@strID", strID)
            Dim dtrSQL As SqlDataReader
            dtrSQL = cmd.ExecuteReader

            Dim result As Integer
            Try
                Do While dtrSQL.Read
                    result = dtrSQL("ID")
                Loop

            Catch ex As Exception
                Throw ex
            Finally
                If Not dtrSQL.IsClosed Then
                    dtrSQL.Close()
                End If
            End Try

            Return result
            Finally
                cn1.Close()
            End Try
    End Function

End Class

''' <summary>
''' Holds one MsFarm row. Fields start at 0 or an empty string, so a freshly created record passes
''' no Nothing values to AddWithValue.
''' </summary>
Public Class FarmData
    Public ID As Integer = 0
    Public strFarm As String = String.Empty
    Public strLocation As String = String.Empty
    Public strPhoneNo As String = String.Empty
    Public strBadgeRange As String = String.Empty
    Public strNewHireEnglishFilename As String = String.Empty
    Public strNewHireSpanishFilename As String = String.Empty
    Public strCity As String = String.Empty
    Public strState As String = String.Empty
    Public strZipCode As String = String.Empty
End Class
End Namespace
