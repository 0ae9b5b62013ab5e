' Reads and writes employee records in the EmployeesTablet table, moves them to and from
' EmployeeArchiveTablet, and runs one filtered search over a separate Employee table. Each method
' that touches the database opens a fresh SqlConnection from Setting.strConnection and closes it
' before leaving, so calls share no connection or command, and no transaction is begun here. Reads
' return DataTables, strings, integers or an EmployeesTabletData filled by
' WinFunction.p_SetDataFromSqlReader, while Insert, Update and Delete all funnel into the private
' p_UpdateData, which picks its SQL by a mode string. The Exported and UploadedToBO flags tie the
' list methods to the status setters: a row shows in the 0 list until UpdateStatusUpload,
' UpdateStatusUploadByBadgeOnline or SetExportedStatus sets its flag to 1. Error handling differs
' by method: some rethrow, several list methods discard errors and return whatever was filled, and
' others have no Try at all.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports BadgeEntry.MsConstant
Imports BadgeEntry.MsFunction

Namespace MsEmployeesTablet

''' <summary>
''' Holds no fields, so an instance is only a handle for the methods; any number can be created and
''' used side by side, since each call works only from its own arguments and Setting.strConnection.
''' </summary>
Public Class EmployeesTablet

#Region "Data Access Method"
    ''' <summary>
    ''' Reports whether at least one EmployeesTablet row has strID in the column chosen by Tipe.
    ''' Tipe is compared against "BadgeID", "EmpID" and "SSNo", and any other value, including an
    ''' empty string, falls through to a RowID lookup. The branch picks only the column name; the
    ''' value is always bound as a parameter.
    ''' </summary>
    Function isDatExist(ByVal strID As String, ByVal Tipe As String) As Boolean
        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()

            Dim strSql As String = String.Empty

            If Tipe = "BadgeID" Then
                strSql = "SELECT BadgeID FROM EmployeesTablet " & _
                            " WHERE BadgeID = @strID"
            Else
                If Tipe = "EmpID" Then
                    strSql = "SELECT EmpID FROM EmployeesTablet " & _
                            " WHERE EmpID = @strID"
                Else
                    ' For the SSNo case the SS column is matched against strID exactly as given,
                    ' so the caller must pass the same formatting, with or without dashes, that is
                    ' stored; GetDataTable strips dashes only in its output, not in any lookup.
                    If Tipe = "SSNo" Then
                        strSql = "SELECT EmpID FROM EmployeesTablet " & _
                           " WHERE SS = @strID"
                    Else
                        strSql = "SELECT RowID FROM EmployeesTablet " & _
                           " WHERE RowID = @strID"
                    End If
                End If
            End If

            Dim objCommand As New SqlCommand
            objCommand.CommandText = strSql
            objCommand.Connection = l_objConn
            objCommand.Parameters.AddWithValue("@strID", strID)

            ' ExecuteScalar returns Nothing only when no row matches. If a row matches but the
            ' selected column is NULL, it returns DBNull.Value instead and the method reports
            ' True; this can happen only in the SSNo branch, where EmpID rather than the matched
            ' column is selected.
            If objCommand.ExecuteScalar() Is Nothing Then
                Return False
            Else
                Return True
            End If
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Lists EmployeesTablet rows, newest CreatedOn first. intStatus 0 gives rows with Exported =
    ''' 0, 1 gives Exported = 1, and any other number, such as 2 or -1, gives every row. The WHERE
    ''' text comes only from fixed literals, so no caller value reaches the SQL.
    ''' </summary>
    Function GetDataTable(ByVal intStatus As Integer) As DataTable
        Dim dtb As New DataTable
        Dim strWhere As String = String.Empty
        If intStatus = 0 Then
            strWhere = " WHERE Exported = 0 "
        Else
            If intStatus = 1 Then
                strWhere = " WHERE Exported = 1 "
            Else
                strWhere = String.Empty
            End If
        End If

        ' Any error from here on, including a failed open, is passed to the caller.
        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()

            Dim objCommand As New SqlCommand
            ' Each text column is trimmed on both sides, and SS also has every dash removed, so a
            ' stored "12-34 " comes back as "1234". Exported is returned as stored so callers can
            ' test it directly, and the table holds only the columns named here, not the whole
            ' row.
            Dim strSql As String = "SELECT RTRIM(LTRIM(BadgeID)) as BadgeID, RTRIM(LTRIM(EmpID)) as EmpID, RTRIM(LTRIM(FirstName)) as FirstName, " & _
                                    "RTRIM(LTRIM(MiddleName)) as MiddleName, RTRIM(LTRIM(LastName)) as LastName, RTRIM(LTRIM(CreatedOn)) as CreatedOn, " & _
                                    "RTRIM(LTRIM(Replace(SS, '-', ''))) as SS, RTRIM(LTRIM(Picture)) as Picture, RTRIM(LTRIM(RowID)) as RowID, Exported FROM EmployeesTablet " & _
                                    strWhere & _
                                    " ORDER BY CreatedOn DESC"

            objCommand.CommandText = strSql
            objCommand.Connection = l_objConn
            Dim dta As New SqlDataAdapter(objCommand)
            dta.Fill(dtb)
            l_objConn.Close()
            End Using
        Catch ex As Exception
            Throw ex
        End Try

        Return dtb
    End Function

    ''' <summary>
    ''' Same listing as GetDataTable, but it filters on and returns UploadedToBO instead of
    ''' Exported, with the same mapping of 0, 1 and any other number.
    ''' UpdateStatusUploadByBadgeOnline is what moves a row from the 0 list to the 1 list.
    ''' </summary>
    Function GetDataTableByBadgeOnline(ByVal intStatus As Integer) As DataTable
        Dim dtb As New DataTable
        Dim strWhere As String = String.Empty
        If intStatus = 0 Then
            strWhere = " WHERE UploadedToBO = 0 "
        Else
            If intStatus = 1 Then
                strWhere = " WHERE UploadedToBO = 1 "
            Else
                strWhere = String.Empty
            End If
        End If

        ' Unlike GetDataTable, the empty Catch here keeps any error from the caller. A failed open
        ' or query returns the DataTable created above, empty or partly filled, so a failure and a
        ' result with no rows look the same.
        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()

            Dim objCommand As New SqlCommand
            Dim strSql As String = "SELECT RTRIM(LTRIM(BadgeID)) as BadgeID, RTRIM(LTRIM(EmpID)) as EmpID, RTRIM(LTRIM(FirstName)) as FirstName, " & _
                                    "RTRIM(LTRIM(MiddleName)) as MiddleName, RTRIM(LTRIM(LastName)) as LastName, RTRIM(LTRIM(CreatedOn)) as CreatedOn, " & _
                                    "RTRIM(LTRIM(Replace(SS, '-', ''))) as SS, RTRIM(LTRIM(Picture)) as Picture, RTRIM(LTRIM(RowID)) as RowID, UploadedToBO FROM EmployeesTablet " & _
                                    strWhere & _
                                    " ORDER BY CreatedOn DESC"

            objCommand.CommandText = strSql
            objCommand.Connection = l_objConn
            Dim dta As New SqlDataAdapter(objCommand)
            dta.Fill(dtb)
            l_objConn.Close()
            End Using
        Catch

        End Try

        Return dtb
    End Function

    ''' <summary>
    ''' Lists archived rows from EmployeeArchiveTablet with the same Exported filter and trimming as
    ''' GetDataTable. Picture is not selected, so code that shares a grid or reader with
    ''' GetDataTable must not expect that column. Errors are discarded as in
    ''' GetDataTableByBadgeOnline.
    ''' </summary>
    Function GetDataTableFromArchive(ByVal intStatus As Integer) As DataTable
        Dim dtb As New DataTable
        Dim strWhere As String = String.Empty
        If intStatus = 0 Then
            strWhere = " WHERE Exported = 0 "
        Else
            If intStatus = 1 Then
                strWhere = " WHERE Exported = 1 "
            Else
                strWhere = String.Empty
            End If
        End If

        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()

            Dim objCommand As New SqlCommand
            Dim strSql As String = "SELECT RTRIM(LTRIM(BadgeID)) as BadgeID, RTRIM(LTRIM(EmpID)) as EmpID, RTRIM(LTRIM(FirstName)) as FirstName, " & _
                                    "RTRIM(LTRIM(MiddleName)) as MiddleName, RTRIM(LTRIM(LastName)) as LastName, RTRIM(LTRIM(CreatedOn)) as CreatedOn, " & _
                                    "RTRIM(LTRIM(Replace(SS, '-', ''))) as SS, RTRIM(LTRIM(RowID)) as RowID, Exported FROM EmployeeArchiveTablet " & _
                                    strWhere & _
                                    " ORDER BY CreatedOn DESC"

            objCommand.CommandText = strSql
            objCommand.Connection = l_objConn
            Dim dta As New SqlDataAdapter(objCommand)
            dta.Fill(dtb)
            l_objConn.Close()
            End Using
        Catch

        End Try

        Return dtb
    End Function

    ''' <summary>
    ''' Returns whole EmployeesTablet rows, every column via SELECT *, that have a Picture value.
    ''' GetDataTableWithOutImages uses the negated condition, so the two lists split the table with
    ''' no overlap and no gap. SQL Server ignores trailing spaces in = and != comparisons, so a
    ''' Picture of only spaces counts as empty and falls in the other list.
    ''' </summary>
    Function GetDataTableWithImages() As DataTable
        Dim dtb As New DataTable
        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()


            Dim objCommand As New SqlCommand
            Dim strSql As String = "SELECT * FROM EmployeesTablet " & _
                                    " WHERE Picture is not null and Picture != ''"

            objCommand.CommandText = strSql
            objCommand.Connection = l_objConn
            Dim dta As New SqlDataAdapter(objCommand)
            dta.Fill(dtb)
            l_objConn.Close()
            End Using
        Catch

        End Try
        Return dtb

    End Function

    ''' <summary>
    ''' Complement of GetDataTableWithImages: rows whose Picture is NULL, empty or only spaces.
    ''' Errors are discarded and give an empty table.
    ''' </summary>
    Function GetDataTableWithOutImages() As DataTable
        Dim dtb As New DataTable
        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()


            Dim objCommand As New SqlCommand
            Dim strSql As String = "SELECT * FROM EmployeesTablet " & _
                                    " WHERE Picture is null or Picture = ''"

            objCommand.CommandText = strSql
            objCommand.Connection = l_objConn
            Dim dta As New SqlDataAdapter(objCommand)
            dta.Fill(dtb)
            l_objConn.Close()
            End Using
        Catch

        End Try
        Return dtb

    End Function

    ''' <summary>
    ''' Returns ID and name columns for every EmployeesTablet row, unfiltered and unsorted, so row
    ''' order is whatever the server produces. GetEmployeeBadgeNoTableForCombo selects the same five
    ''' columns with BadgeID and EmployeeID swapped, which matters only to code that reads columns
    ''' by position, such as index 0.
    ''' </summary>
    Function GetEmployeeTableForCombo() As DataTable
        Dim dtb As New DataTable
        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()


            Dim objCommand As New SqlCommand
            Dim strSql As String = "SELECT EmployeeID, BadgeID, FirstName, MiddleName, LastName FROM EmployeesTablet"

            objCommand.CommandText = strSql
            objCommand.Connection = l_objConn
            Dim dta As New SqlDataAdapter(objCommand)
            dta.Fill(dtb)
            l_objConn.Close()
            End Using
        Catch

        End Try
        Return dtb

    End Function

    ''' <summary>
    ''' Same rows as GetEmployeeTableForCombo, with BadgeID as the first column.
    ''' </summary>
    Function GetEmployeeBadgeNoTableForCombo() As DataTable
        Dim dtb As New DataTable
        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()


            Dim objCommand As New SqlCommand
            Dim strSql As String = "SELECT BadgeID, EmployeeID, FirstName, MiddleName, LastName FROM EmployeesTablet"

            objCommand.CommandText = strSql
            objCommand.Connection = l_objConn
            Dim dta As New SqlDataAdapter(objCommand)
            dta.Fill(dtb)
            l_objConn.Close()
            End Using
        Catch

        End Try
        Return dtb

    End Function

    ''' <summary>
    ''' Searches the Employee table, not EmployeesTablet, among rows with UploadStatus = 0. Each
    ''' text argument is a substring filter joined by AND, so a first name "an" and a last name "er"
    ''' must both appear. Characters such as % and _ inside an argument keep their LIKE meaning, so
    ''' "5_1" also matches "541".
    ''' </summary>
    Function GetDataTableSearch(ByVal strBadgeNo As String, ByVal strEmployeeNo As String, ByVal strFirstName As String, ByVal strMiddleName As String, ByVal strLastName As String, ByVal dtmStartDate As DateTime, ByVal dtmEndDate As DateTime) As DataTable
        Dim dtb As New DataTable
        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()


            Dim objCommand As New SqlCommand
            Dim strSQL As String
            ' Computed columns come along with E.*: strID is ID formatted by STR, right-aligned in
            ' ten characters by default; strAddress joins four address parts with commas and is
            ' NULL if any part is NULL; strCreatedDate is dtmCreatedDate as mm/dd/yyyy text. The
            ' first eight trimmed characters of LastUpdateTime are converted to a date, returned
            ' as text in a second LastUpdateTime column, which the adapter renames LastUpdateTime1
            ' because E.* already has one, and as dtmLastUpdateTime, the primary sort key.
            strSQL = "SELECT E.*, STR(ID) as strID, Address + ', ' + City + ', ' + State + ', ' + PostalCode AS strAddress, CONVERT(nvarchar(10), dtmCreatedDate, 101) AS strCreatedDate, CONVERT(nvarchar(10), CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101), 101) as LastUpdateTime , CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) as dtmLastUpdateTime  " & _
                   " FROM Employee E WHERE UploadStatus = 0 AND ISNULL(BadgeNo, '') LIKE '%' + @strBadgeNo + '%' AND ISNULL(EmployeeNo, '') LIKE '%' + @strEmployeeNo + '%' AND ISNULL(FirstName, '') LIKE '%' + @strFirstName + '%' AND ISNULL(MiddleName, '') LIKE '%' + @strMiddleName + '%' AND ISNULL(LastName, '') LIKE '%' + @strLastName + '%' " & _
                   " AND dtmCreatedDate >= @dtmStartDate AND dtmCreatedDate < @dtmEndDate" & _
                   " ORDER BY CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) DESC, dtmCreatedDate DESC, EmployeeNo DESC"
            ' A row whose LastUpdateTime prefix cannot be converted to a date can make SQL Server
            ' fail the whole query, and the empty Catch below then returns an empty table instead
            ' of raising an exception.
            objCommand.CommandText = strSQL
            ' A Nothing filter is sent as an empty string, making the pattern '%%'. With ISNULL
            ' above that pattern matches every row, so a filter left blank excludes none.
            objCommand.Parameters.AddWithValue("@strBadgeNo", If(strBadgeNo, String.Empty))
            objCommand.Parameters.AddWithValue("@strEmployeeNo", If(strEmployeeNo, String.Empty))
            objCommand.Parameters.AddWithValue("@strFirstName", If(strFirstName, String.Empty))
            objCommand.Parameters.AddWithValue("@strMiddleName", If(strMiddleName, String.Empty))
            objCommand.Parameters.AddWithValue("@strLastName", If(strLastName, String.Empty))
            ' Both bounds are cut to midnight, and the end bound is the midnight after the end day,
            ' so a row created at 10:00 on the end day is returned.
            objCommand.Parameters.AddWithValue("@dtmStartDate", dtmStartDate.Date)
            objCommand.Parameters.AddWithValue("@dtmEndDate", dtmEndDate.Date.AddDays(1))
            objCommand.Connection = l_objConn
            Dim dta As New SqlDataAdapter(objCommand)
            dta.Fill(dtb)
            l_objConn.Close()
            End Using
        Catch

        End Try
        Return dtb

    End Function

    ''' <summary>
    ''' Loads the EmployeesTablet row with the given RowID into a new EmployeesTabletData.
    ''' WinFunction.p_SetDataFromSqlReader decides how columns map to properties, and it receives
    ''' the reader positioned on the row.
    ''' </summary>
    Function getDatByID(ByVal strID As String) As EmployeesTabletData
        Dim dtb As New DataTable
        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()

            Dim objCommand As SqlCommand
            Dim objReader As SqlDataReader
            Dim strSql As String

            strSql = "SELECT * FROM EmployeesTablet " & _
                    " WHERE RowID = @strID"

            objCommand = New SqlCommand()

            objCommand.Connection = l_objConn
            objCommand.CommandText = strSql

            objCommand.Parameters.AddWithValue("@strID", strID)
            objReader = objCommand.ExecuteReader()
            Dim objData As EmployeesTabletData = Nothing

            Dim objFunction As New WinFunction()

            Try
                ' Read moves to the first matching row. Its Boolean result is not checked, so an
                ' unknown RowID reaches p_SetDataFromSqlReader with no current row, and the
                ' outcome depends on what that method does then. Any exception it throws is
                ' rethrown after Finally closes the reader.
                objReader.Read()
                objData = New EmployeesTabletData()
                objFunction.p_SetDataFromSqlReader(objData, objReader)
            Catch ex As Exception
                Throw ex
            Finally
                If Not objReader.IsClosed Then objReader.Close()
            End Try
            l_objConn.Close()

            Return objData
            End Using
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns the trimmed BadgeID of the row with the given RowID. If no row matches, Read returns
    ''' False and the column indexer throws InvalidOperationException, which is rethrown to the
    ''' caller.
    ''' </summary>
    Function getBadgeID(ByVal strID As String) As String
        Dim strBadgeID As String = String.Empty
        Try
            Using cnn As New SqlConnection(Setting.strConnection)
            cnn.Open()
            Dim strSql As String
            strSql = "SELECT BadgeID FROM EmployeesTablet " & _
                    " WHERE RowID = @strID"

            Dim cmd As New SqlCommand
            cmd.Connection = cnn
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@strID", strID)


            Dim dar As SqlDataReader
            dar = cmd.ExecuteReader()
            If Not dar Is Nothing Then

                Try
                    dar.Read()
                    ' ToString on a NULL column (DBNull) gives an empty string, so a row with no
                    ' BadgeID returns "" rather than Nothing; Trim removes any padding the stored
                    ' value carries.
                    strBadgeID = dar("BadgeID").ToString.Trim
                Catch ex As Exception
                    Throw ex
                Finally
                    If Not dar.IsClosed Then dar.Close()
                End Try
            End If

            cnn.Close()

            Return strBadgeID
            End Using
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Same as getBadgeID but reads EmployeeArchiveTablet, so the RowID passed must be the archive
    ''' table's own RowID, not the one the row had before it was archived.
    ''' </summary>
    Function getBadgeIDArchive(ByVal strID As String) As String
        Dim strBadgeID As String = String.Empty
        Try
            Using cnn As New SqlConnection(Setting.strConnection)
            cnn.Open()
            Dim strSql As String
            strSql = "SELECT BadgeID FROM EmployeeArchiveTablet " & _
                    " WHERE RowID = @strID"

            Dim cmd As New SqlCommand
            cmd.Connection = cnn
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@strID", strID)


            Dim dar As SqlDataReader
            dar = cmd.ExecuteReader()
            If Not dar Is Nothing Then

                Try
                    dar.Read()
                    strBadgeID = dar("BadgeID").ToString.Trim
                Catch ex As Exception
                    Throw ex
                Finally
                    If Not dar.IsClosed Then dar.Close()
                End Try
            End If

            cnn.Close()

            Return strBadgeID
            End Using
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Reverse of getBadgeID: returns the trimmed RowID of a row with the given BadgeID. There is
    ''' no ORDER BY, so when several rows share the BadgeID the one returned is whichever the server
    ''' yields first; with no match the read throws as in getBadgeID.
    ''' </summary>
    Function getIDByBadgeID(ByVal strBadgeID As String) As String
        Dim strID As String = String.Empty
        Try
            Using cnn As New SqlConnection(Setting.strConnection)
            cnn.Open()
            Dim strSql As String
            strSql = "SELECT RowID FROM EmployeesTablet " & _
                    " WHERE BadgeID = @strBadgeID"

            Dim cmd As New SqlCommand
            cmd.Connection = cnn
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@strBadgeID", strBadgeID)


            Dim dar As SqlDataReader
            dar = cmd.ExecuteReader()
            If Not dar Is Nothing Then

                Try
                    dar.Read()
                    strID = dar("RowID").ToString.Trim
                Catch ex As Exception
                    Throw ex
                Finally
                    If Not dar.IsClosed Then dar.Close()
                End Try
            End If

            cnn.Close()

            Return strID
            End Using
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Same as getDatByID but matches on BadgeID; when BadgeIDs repeat, only the first row the
    ''' server returns is mapped.
    ''' </summary>
    Function getDatByBadgeID(ByVal strID As String) As EmployeesTabletData
        Dim dtb As New DataTable
        Try
            Using l_objConn As New SqlConnection(Setting.strConnection)
            l_objConn.Open()

            Dim objCommand As SqlCommand
            Dim objReader As SqlDataReader
            Dim strSql As String

            strSql = "SELECT * FROM EmployeesTablet " & _
                    " WHERE BadgeID = @strID"

            objCommand = New SqlCommand()

            objCommand.Connection = l_objConn
            objCommand.CommandText = strSql

            objCommand.Parameters.AddWithValue("@strID", strID)
            objReader = objCommand.ExecuteReader()
            Dim objData As EmployeesTabletData = Nothing

            Dim objFunction As New WinFunction()

            Try
                objReader.Read()
                objData = New EmployeesTabletData()
                objFunction.p_SetDataFromSqlReader(objData, objReader)
            Catch ex As Exception
                Throw ex
            Finally
                If Not objReader.IsClosed Then objReader.Close()
            End Try
            l_objConn.Close()

            Return objData
            End Using
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns the RowID of a row whose EmployeeNo equals strID, or 0 when none matches, because ID
    ''' starts at the Integer default of 0 and is set only inside the loop. There is no Try around
    ''' the open, so connection errors reach the caller unchanged.
    ''' </summary>
    Function getLastID(ByVal strID As String) As Integer
        Dim ID As Integer
        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()

        ' COALESCE turns a NULL RowID into 0, so CInt below never receives DBNull.
        Dim strSQL As String = "SELECT COALESCE(RowID,0) as ID FROM EmployeesTablet WHERE EmployeeNo = @strID"
        Dim objCommand As New SqlCommand()
        objCommand.CommandText = strSQL
        objCommand.Connection = l_objConn
        objCommand.Parameters.AddWithValue("@strID", strID)
        Dim objReader As SqlDataReader = objCommand.ExecuteReader
        Try
            ' Each row overwrites ID, so with several matches the last row read wins; rows read
            ' with RowID 5 then 9 return 9. Without ORDER BY, the server decides which row comes
            ' last.
            While (objReader.Read())
                ID = CInt(objReader("ID"))
            End While
        Catch ex As Exception
            Throw ex
        Finally

            If Not objReader.IsClosed Then
                objReader.Close()
            End If
        End Try

        l_objConn.Close()

        Return ID
        End Using
    End Function

    ''' <summary>
    ''' Same loop as getLastID but matching BadgeID: 0 means no row, and with duplicates the last
    ''' row read wins.
    ''' </summary>
    Function getEmployeeIDByBadgeNo(ByVal strBadgeNo As String) As Integer

        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()

        Dim strSQL As String = "SELECT COALESCE(RowID,0) as ID FROM EmployeesTablet WHERE BadgeID = @strBadgeNo"
        Dim objCommand As New SqlCommand()
        objCommand.CommandText = strSQL
        objCommand.Connection = l_objConn
        objCommand.Parameters.AddWithValue("@strBadgeNo", strBadgeNo)
        Dim objReader As SqlDataReader = objCommand.ExecuteReader
        Dim ID As Integer = 0
        Try
            While (objReader.Read())
                ID = CInt(objReader("ID"))
            End While
        Catch ex As Exception
            Throw ex
        Finally

            If Not objReader.IsClosed Then
                objReader.Close()
            End If
        End Try
        l_objConn.Close()

        Return ID
        End Using
    End Function

    Function getEmployeeIDByEmployeeNo(ByVal strEmployeeNo As String) As Integer

        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()

        ' Matches the EmployeeID column, not EmpID, while returning RowID; 0 again means no match.
        Dim strSQL As String = "SELECT COALESCE(RowID,0) as ID FROM EmployeesTablet WHERE EmployeeID = @strEmployeeNo"
        Dim objCommand As New SqlCommand()
        objCommand.CommandText = strSQL
        objCommand.Connection = l_objConn
        objCommand.Parameters.AddWithValue("@strEmployeeNo", strEmployeeNo)
        Dim objReader As SqlDataReader = objCommand.ExecuteReader
        Dim ID As Integer = 0
        Try
            While (objReader.Read())
                ID = CInt(objReader("ID"))
            End While
        Catch ex As Exception
            Throw ex
        Finally

            If Not objReader.IsClosed Then
                objReader.Close()
            End If
        End Try
        l_objConn.Close()

        Return ID
        End Using
    End Function

    ''' <summary>
    ''' Check Password for Access
    ''' </summary>
    Function CheckPassword(ByVal strID As String) As Boolean
        ' The connection is opened outside the Try, so a failed open throws straight to the caller
        ' with nothing left to close; once it is open, Finally closes it on both return paths and
        ' on the rethrow.
        Dim cnn As New SqlConnection(Setting.strConnection)
        cnn.Open()


        Dim strSql As String
        ' True when some CompanyInformation row has PasswordAccess equal to strID; the column's
        ' collation decides whether letter case matters. A Nothing strID leaves the parameter
        ' without a value, and SqlClient rejects the command.
        strSql = "SELECT PasswordAccess FROM CompanyInformation WHERE PasswordAccess = @strID"

        Dim cmd As New SqlCommand
        cmd.CommandText = strSql
        cmd.Connection = cnn
        cmd.Parameters.AddWithValue("@strID", strID)

        Try
            ' ExecuteScalar gives Nothing only when no row matches; a matching row always yields a
            ' value here, since the selected column equals the non-NULL argument.
            If cmd.ExecuteScalar() Is Nothing Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            cnn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the editable columns of the row whose RowID equals objData.RowID, through the Edit
    ''' branch of p_UpdateData.
    ''' </summary>
    Sub Update(ByVal objData As EmployeesTabletData)
        p_UpdateData("Edit", objData)
    End Sub

    ''' <summary>
    ''' Adds objData as a new row through the New branch of p_UpdateData.
    ''' </summary>
    Sub Insert(ByVal objData As EmployeesTabletData)
        p_UpdateData("New", objData)
    End Sub

    ''' <summary>
    ''' CInt converts the text before any database work, so "12" deletes RowID 12 and "abc" throws
    ''' InvalidCastException before a connection is opened. Only RowID is set on the otherwise
    ''' default EmployeesTabletData, because the Delete branch reads nothing else.
    ''' </summary>
    Sub Delete(ByVal strID As String)
        Dim objData As New EmployeesTabletData
        objData.RowID = CInt(strID)
        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' Marks one row as exported, which moves it from GetDataTable(0) to GetDataTable(1). The ID is
    ''' trimmed before binding; a RowID with no row updates nothing and raises no error, since the
    ''' affected count is not checked.
    ''' </summary>
    Sub UpdateStatusUpload(ByVal strID As String)
        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()


        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn
        strSql = "UPDATE EmployeesTablet SET Exported = 1 WHERE RowID = @strID"

        objCommand.CommandText = strSql

        objCommand.Parameters.AddWithValue("@strID", strID.Trim)

        objCommand.ExecuteNonQuery()

        l_objConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' UploadedToBO counterpart of UpdateStatusUpload; it moves the row from
    ''' GetDataTableByBadgeOnline(0) to GetDataTableByBadgeOnline(1).
    ''' </summary>
    Sub UpdateStatusUploadByBadgeOnline(ByVal strID As String)
        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()


        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn
        strSql = "UPDATE EmployeesTablet SET UploadedToBO = 1 WHERE RowID = @strID"

        objCommand.CommandText = strSql

        objCommand.Parameters.AddWithValue("@strID", strID.Trim)

        objCommand.ExecuteNonQuery()

        l_objConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Stores a signature path for one row. Both arguments are trimmed, so Nothing in either throws
    ''' NullReferenceException after the connection is open but before the command runs; Using still
    ''' closes the connection.
    ''' </summary>
    Sub UpdateSignaturePath(ByVal strID As String, ByVal strSignaturePath As String)
        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()


        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn
        strSql = "UPDATE EmployeesTablet SET Signature = @SignaturePath WHERE RowID = @strID"

        objCommand.CommandText = strSql

        objCommand.Parameters.AddWithValue("@strID", strID.Trim)
        objCommand.Parameters.AddWithValue("@SignaturePath", strSignaturePath.Trim)

        objCommand.ExecuteNonQuery()

        l_objConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Runs the insert, update or delete chosen by par_function. Only "New", "Edit" and "Delete"
    ''' select a branch; any other value opens and closes a connection without running SQL. Each
    ''' value is bound with AddWithValue, so a reference-typed property left as Nothing gives a
    ''' parameter with no value, and SqlClient rejects the command.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As EmployeesTabletData)

        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()
        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn

        ' RowID is not in the column list, so the table supplies the new row's RowID; callers that
        ' need it afterwards can look it up with getIDByBadgeID. CreatedOn comes from objData and
        ' is written only here, never by Edit.
        If par_function = "New" Then
            strSql = "INSERT INTO EmployeesTablet " & _
                        "(CreatedOn,Exported,LastName,FirstName,MiddleName, " & _
                        "SS,BadgeID,EmpID,Picture,AcquireID,TempBadge,Status, " & _
                        "AlienID,AlienExpire,Gender,Address,City,State,Zip, " & _
                        "Document1,DocList1,Document2,DocList2,DocImage1,DocImage2, " & _
                        "Maiden,DOB,Authority1,Authority2,DocID1,DocID2,Expire1,Expire2, " & _
                        "H2A,Tandem1,Tandem2,MStatus,Allowances,Deductions,Email,Phone,DateSort,Signature, strCrew, strAptNo, NewHire, strPDFFileName, DateHire, Training) " & _
                        " VALUES " & _
                        " (@CreatedOn,@Exported,@LastName,@FirstName,@MiddleName, " & _
                        "@SS,@BadgeID,@EmpID,@Picture,@AcquireID,@TempBadge,@Status, " & _
                        "@AlienID,@AlienExpire,@Gender,@Address,@City,@State,@Zip, " & _
                        "@Document1,@DocList1,@Document2,@DocList2,@DocImage1,@DocImage2, " & _
                        "@Maiden,@DOB,@Authority1,@Authority2,@DocID1,@DocID2,@Expire1,@Expire2, " & _
                        "@H2A,@Tandem1,@Tandem2,@MStatus,@Allowances,@Deductions,@Email,@Phone,@DateSort,@Signature, @strCrew, @strAptNo, @NewHire, @strPDFFileName, @DateHire, @Training) "

            objCommand.CommandText = strSql

            objCommand.Parameters.AddWithValue("@CreatedOn", objData.CreatedOn)
            objCommand.Parameters.AddWithValue("@Exported", objData.Exported)
            objCommand.Parameters.AddWithValue("@LastName", objData.LastName)
            objCommand.Parameters.AddWithValue("@FirstName", objData.FirstName)
            objCommand.Parameters.AddWithValue("@MiddleName", objData.MiddleName)
            objCommand.Parameters.AddWithValue("@SS", objData.SS)
            objCommand.Parameters.AddWithValue("@BadgeID", objData.BadgeID)
            objCommand.Parameters.AddWithValue("@EmpID", objData.EmpID)
            objCommand.Parameters.AddWithValue("@Picture", objData.Picture)
            objCommand.Parameters.AddWithValue("@AcquireID", objData.AcquireID)
            objCommand.Parameters.AddWithValue("@TempBadge", objData.TempBadge)
            objCommand.Parameters.AddWithValue("@Status", objData.Status)
            objCommand.Parameters.AddWithValue("@AlienID", objData.AlienID)
            objCommand.Parameters.AddWithValue("@AlienExpire", objData.AlienExpire)
            objCommand.Parameters.AddWithValue("@Gender", objData.Gender)
            objCommand.Parameters.AddWithValue("@Address", objData.Address)
            objCommand.Parameters.AddWithValue("@City", objData.City)
            objCommand.Parameters.AddWithValue("@State", objData.State)
            objCommand.Parameters.AddWithValue("@Zip", objData.Zip)
            objCommand.Parameters.AddWithValue("@Document1", objData.Document1)
            objCommand.Parameters.AddWithValue("@DocList1", objData.DocList1)
            objCommand.Parameters.AddWithValue("@Document2", objData.Document2)
            objCommand.Parameters.AddWithValue("@DocList2", objData.DocList2)
            objCommand.Parameters.AddWithValue("@DocImage1", objData.DocImage1)
            objCommand.Parameters.AddWithValue("@DocImage2", objData.DocImage2)
            objCommand.Parameters.AddWithValue("@Maiden", objData.Maiden)
            objCommand.Parameters.AddWithValue("@DOB", objData.DOB)
            objCommand.Parameters.AddWithValue("@Authority1", objData.Authority1)
            objCommand.Parameters.AddWithValue("@Authority2", objData.Authority2)
            objCommand.Parameters.AddWithValue("@DocID1", objData.DocID1)
            objCommand.Parameters.AddWithValue("@DocID2", objData.DocID2)
            objCommand.Parameters.AddWithValue("@Expire1", objData.Expire1)
            objCommand.Parameters.AddWithValue("@Expire2", objData.Expire2)
            objCommand.Parameters.AddWithValue("@H2A", objData.H2A)
            objCommand.Parameters.AddWithValue("@Tandem1", objData.Tandem1)
            objCommand.Parameters.AddWithValue("@Tandem2", objData.Tandem2)
            objCommand.Parameters.AddWithValue("@MStatus", objData.MStatus)
            objCommand.Parameters.AddWithValue("@Allowances", objData.Allowances)
            objCommand.Parameters.AddWithValue("@Deductions", objData.Deductions)
            objCommand.Parameters.AddWithValue("@Email", objData.Email)
            objCommand.Parameters.AddWithValue("@Phone", objData.Phone)
            objCommand.Parameters.AddWithValue("@DateSort", objData.DateSort)
            objCommand.Parameters.AddWithValue("@Signature", objData.Signature)
            objCommand.Parameters.AddWithValue("@strCrew", objData.strCrew)
            objCommand.Parameters.AddWithValue("@strAptNo", objData.strAptNo)
            objCommand.Parameters.AddWithValue("@NewHire", objData.NewHire)
            objCommand.Parameters.AddWithValue("@strPDFFileName", objData.strPDFFileName)
            objCommand.Parameters.AddWithValue("@DateHire", objData.DateHire)
            objCommand.Parameters.AddWithValue("@Training", objData.Training)
            ' Parameters are matched to placeholders by name, so the order of these calls need not
            ' follow the column list; Signature and DateSort already appear in a different order
            ' in the Edit branch.
            objCommand.ExecuteNonQuery()

        ElseIf par_function = "Edit" Then
            ' Overwrites every column that New sets except CreatedOn, and never changes RowID,
            ' which only selects the row. The affected count is not checked, so an objData whose
            ' RowID matches no row changes nothing and raises no error.
            strSql = "Update EmployeesTablet SET " & _
                            "Exported = @Exported, " & _
                            "LastName = @LastName, " & _
                            "FirstName = @FirstName, " & _
                            "MiddleName = @MiddleName, " & _
                            "SS = @SS, " & _
                            "BadgeID = @BadgeID, " & _
                            "EmpID = @EmpID, " & _
                            "Picture = @Picture, " & _
                            "AcquireID = @AcquireID, " & _
                            "TempBadge = @TempBadge, " & _
                            "Status = @Status, " & _
                            "AlienID = @AlienID, " & _
                            "AlienExpire = @AlienExpire, " & _
                            "Gender = @Gender, " & _
                            "Address = @Address, " & _
                            "City = @City, " & _
                            "State = @State, " & _
                            "Zip = @Zip, " & _
                            "Document1 = @Document1, " & _
                            "DocList1 = @DocList1, " & _
                            "Document2 = @Document2, " & _
                            "DocList2 = @DocList2, " & _
                            "DocImage1 = @DocImage1, " & _
                            "DocImage2 = @DocImage2, " & _
                            "Maiden = @Maiden, " & _
                            "DOB = @DOB, " & _
                            "Authority1 = @Authority1, " & _
                            "Authority2 = @Authority2, " & _
                            "DocID1 = @DocID1, " & _
                            "DocID2 = @DocID2, " & _
                            "Expire1 = @Expire1, " & _
                            "Expire2 = @Expire2, " & _
                            "H2A = @H2A, " & _
                            "Tandem1 = @Tandem1, " & _
                            "Tandem2 = @Tandem2, " & _
                            "MStatus = @MStatus, " & _
                            "Allowances = @Allowances, " & _
                            "Deductions = @Deductions, " & _
                            "Email = @Email, " & _
                            "Phone = @Phone, " & _
                            "Signature = @Signature, " & _
                            "DateSort = @DateSort, " & _
                            "strCrew = @strCrew, " & _
                            "strAptNo = @strAptNo, " & _
                            "NewHire = @NewHire, " & _
                            "strPDFFileName = @strPDFFileName  , " & _
                            "DateHire = @DateHire, " & _
                            "Training = @Training" & _
                            " WHERE RowID = @strID"

            objCommand.CommandText = strSql

            objCommand.Parameters.AddWithValue("@strID", objData.RowID)
            objCommand.Parameters.AddWithValue("@Exported", objData.Exported)
            objCommand.Parameters.AddWithValue("@LastName", objData.LastName)
            objCommand.Parameters.AddWithValue("@FirstName", objData.FirstName)
            objCommand.Parameters.AddWithValue("@MiddleName", objData.MiddleName)
            objCommand.Parameters.AddWithValue("@SS", objData.SS)
            objCommand.Parameters.AddWithValue("@BadgeID", objData.BadgeID)
            objCommand.Parameters.AddWithValue("@EmpID", objData.EmpID)
            objCommand.Parameters.AddWithValue("@Picture", objData.Picture)
            objCommand.Parameters.AddWithValue("@AcquireID", objData.AcquireID)
            objCommand.Parameters.AddWithValue("@TempBadge", objData.TempBadge)
            objCommand.Parameters.AddWithValue("@Status", objData.Status)
            objCommand.Parameters.AddWithValue("@AlienID", objData.AlienID)
            objCommand.Parameters.AddWithValue("@AlienExpire", objData.AlienExpire)
            objCommand.Parameters.AddWithValue("@Gender", objData.Gender)
            objCommand.Parameters.AddWithValue("@Address", objData.Address)
            objCommand.Parameters.AddWithValue("@City", objData.City)
            objCommand.Parameters.AddWithValue("@State", objData.State)
            objCommand.Parameters.AddWithValue("@Zip", objData.Zip)
            objCommand.Parameters.AddWithValue("@Document1", objData.Document1)
            objCommand.Parameters.AddWithValue("@DocList1", objData.DocList1)
            objCommand.Parameters.AddWithValue("@Document2", objData.Document2)
            objCommand.Parameters.AddWithValue("@DocList2", objData.DocList2)
            objCommand.Parameters.AddWithValue("@DocImage1", objData.DocImage1)
            objCommand.Parameters.AddWithValue("@DocImage2", objData.DocImage2)
            objCommand.Parameters.AddWithValue("@Maiden", objData.Maiden)
            objCommand.Parameters.AddWithValue("@DOB", objData.DOB)
            objCommand.Parameters.AddWithValue("@Authority1", objData.Authority1)
            objCommand.Parameters.AddWithValue("@Authority2", objData.Authority2)
            objCommand.Parameters.AddWithValue("@DocID1", objData.DocID1)
            objCommand.Parameters.AddWithValue("@DocID2", objData.DocID2)
            objCommand.Parameters.AddWithValue("@Expire1", objData.Expire1)
            objCommand.Parameters.AddWithValue("@Expire2", objData.Expire2)
            objCommand.Parameters.AddWithValue("@H2A", objData.H2A)
            objCommand.Parameters.AddWithValue("@Tandem1", objData.Tandem1)
            objCommand.Parameters.AddWithValue("@Tandem2", objData.Tandem2)
            objCommand.Parameters.AddWithValue("@MStatus", objData.MStatus)
            objCommand.Parameters.AddWithValue("@Allowances", objData.Allowances)
            objCommand.Parameters.AddWithValue("@Deductions", objData.Deductions)
            objCommand.Parameters.AddWithValue("@Email", objData.Email)
            objCommand.Parameters.AddWithValue("@Phone", objData.Phone)
            objCommand.Parameters.AddWithValue("@Signature", objData.Signature)
            objCommand.Parameters.AddWithValue("@DateSort", objData.DateSort)
            objCommand.Parameters.AddWithValue("@strCrew", objData.strCrew)
            objCommand.Parameters.AddWithValue("@strAptNo", objData.strAptNo)
            objCommand.Parameters.AddWithValue("@NewHire", objData.NewHire)
            objCommand.Parameters.AddWithValue("@strPDFFileName", objData.strPDFFileName)
            objCommand.Parameters.AddWithValue("@DateHire", objData.DateHire)
            objCommand.Parameters.AddWithValue("@Training", objData.Training)
            objCommand.ExecuteNonQuery()

        ElseIf par_function = "Delete" Then
            strSql = "DELETE FROM EmployeesTablet" & _
                            " WHERE RowID = @strID"

            objCommand.CommandText = strSql

            objCommand.Parameters.AddWithValue("@strID", objData.RowID)

            objCommand.ExecuteNonQuery()

        End If

        l_objConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Removes every row with this BadgeID, not just one, and matches the argument exactly as
    ''' given; unlike SetExportedStatus, it does not trim it.
    ''' </summary>
    Sub DeleteByBadgeID(ByVal strBadgeID As String)
        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()


        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn
        strSql = "DELETE FROM EmployeesTablet" & _
                        " WHERE BadgeID = @strID"

        objCommand.CommandText = strSql

        objCommand.Parameters.AddWithValue("@strID", strBadgeID)

        objCommand.ExecuteNonQuery()

        l_objConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Matches SS as stored, dashes included, so "1234" does not remove a row stored as "12-34",
    ''' even though GetDataTable shows both as "1234"; every matching row is removed.
    ''' </summary>
    Sub DeleteBySSNo(ByVal strSSNo As String)
        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()


        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn
        strSql = "DELETE FROM EmployeesTablet" & _
                        " WHERE SS = @strID"

        objCommand.CommandText = strSql

        objCommand.Parameters.AddWithValue("@strID", strSSNo)

        objCommand.ExecuteNonQuery()

        l_objConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Moves one row from EmployeesTablet to EmployeeArchiveTablet by copying it with
    ''' INSERT...SELECT and then deleting the original, both keyed by the trimmed RowID. RowID is
    ''' not copied, so the archived row takes whatever RowID the archive table assigns, and later
    ''' archive lookups such as getBadgeIDArchive need that new value.
    ''' </summary>
    Sub ArchieveEmployee(ByVal strID As String)
        Using l_objConn As New SqlConnection(Setting.strConnection)


        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn
        ' The return value is not kept. The call's effect is that an unknown RowID throws inside
        ' getBadgeID, on its own connection, before this method opens its connection or copies
        ' anything.
        getBadgeID(strID.Trim)
        l_objConn.Open()

        objCommand.CommandText = "INSERT INTO EmployeeArchiveTablet " & _
                                "(CreatedOn,Exported,LastName,FirstName,MiddleName,SS,BadgeID,EmpID,Picture,AcquireID,TempBadge,Status,AlienID,AlienExpire,Gender,Address,City,State,Zip,Document1,DocList1,Document2,DocList2,DocImage1,DocImage2," & _
                                "Maiden,DOB,Authority1,Authority2,DocID1,DocID2,Expire1,Expire2,H2A,Tandem1,Tandem2,MStatus,Allowances,Deductions,Email,Phone,DateSort,Signature,strCrew,strAptNo,UploadedToBO,NewHire,strPDFFileName,DateHire,Training) " & _
                                "SELECT CreatedOn,Exported,LastName,FirstName,MiddleName,SS,BadgeID,EmpID,Picture,AcquireID,TempBadge,Status,AlienID,AlienExpire,Gender,Address,City,State,Zip,Document1,DocList1,Document2,DocList2,DocImage1,DocImage2," & _
                                "Maiden,DOB,Authority1,Authority2,DocID1,DocID2,Expire1,Expire2,H2A,Tandem1,Tandem2,MStatus,Allowances,Deductions,Email,Phone,DateSort,Signature,strCrew,strAptNo,UploadedToBO,NewHire,strPDFFileName,DateHire,Training FROM EmployeesTablet WHERE RowID=@strID"
        ' The single @strID parameter is reused by the DELETE below, because the same command
        ' object and its parameter collection carry over to the second statement.
        objCommand.Parameters.AddWithValue("@strID", strID.Trim)
        objCommand.ExecuteNonQuery()

        ' The two statements run one after the other with no transaction begun here. If the delete
        ' fails, the copy made by the insert stays in the archive and the original also remains.
        objCommand.CommandText = "DELETE FROM EmployeesTablet WHERE RowID=@strID;"
        objCommand.ExecuteNonQuery()


        l_objConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Reverse of ArchieveEmployee: copies the row with this archive RowID back into
    ''' EmployeesTablet, then deletes it from the archive. The restored row again gets a RowID
    ''' chosen by EmployeesTablet rather than its earlier one.
    ''' </summary>
    Sub UndoArchieveEmployee(ByVal strID As String)
        Using l_objConn As New SqlConnection(Setting.strConnection)


        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn
        ' As in ArchieveEmployee, the returned value is dropped; the call throws for an archive
        ' RowID that does not exist, before anything is inserted.
        getBadgeIDArchive(strID.Trim)
        l_objConn.Open()

        ' Exported and UploadedToBO are copied back as they were, so a row exported before
        ' archiving is still marked exported after it is restored.
        objCommand.CommandText = "INSERT INTO EmployeesTablet " & _
                                "(CreatedOn,Exported,LastName,FirstName,MiddleName,SS,BadgeID,EmpID,Picture,AcquireID,TempBadge,Status,AlienID,AlienExpire,Gender,Address,City,State,Zip,Document1,DocList1,Document2,DocList2,DocImage1,DocImage2," & _
                                "Maiden,DOB,Authority1,Authority2,DocID1,DocID2,Expire1,Expire2,H2A,Tandem1,Tandem2,MStatus,Allowances,Deductions,Email,Phone,DateSort,Signature,strCrew,strAptNo,UploadedToBO,NewHire,strPDFFileName,DateHire,Training) " & _
                                "SELECT CreatedOn,Exported,LastName,FirstName,MiddleName,SS,BadgeID,EmpID,Picture,AcquireID,TempBadge,Status,AlienID,AlienExpire,Gender,Address,City,State,Zip,Document1,DocList1,Document2,DocList2,DocImage1,DocImage2," & _
                                "Maiden,DOB,Authority1,Authority2,DocID1,DocID2,Expire1,Expire2,H2A,Tandem1,Tandem2,MStatus,Allowances,Deductions,Email,Phone,DateSort,Signature,strCrew,strAptNo,UploadedToBO,NewHire,strPDFFileName,DateHire,Training FROM EmployeeArchiveTablet WHERE RowID=@strID"
        objCommand.Parameters.AddWithValue("@strID", strID.Trim)
        objCommand.ExecuteNonQuery()

        objCommand.CommandText = "DELETE FROM EmployeeArchiveTablet WHERE RowID=@strID;"
        objCommand.ExecuteNonQuery()


        l_objConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Sets Exported on every row with this BadgeID, trimmed first: 1 when bolStatus is True, 0
    ''' otherwise. Setting 0 puts the rows back into GetDataTable(0).
    ''' </summary>
    Sub SetExportedStatus(ByVal strBadgeID As String, ByVal bolStatus As Boolean)
        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()


        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn
        If bolStatus Then
            objCommand.CommandText = "UPDATE EmployeesTablet SET Exported = 1 WHERE BadgeID=@strBadgeID;"
        Else
            objCommand.CommandText = "UPDATE EmployeesTablet SET Exported = 0 WHERE BadgeID=@strBadgeID;"
        End If
        objCommand.Parameters.AddWithValue("@strBadgeID", strBadgeID.Trim)
        objCommand.ExecuteNonQuery()

        l_objConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Stores strFileName as the PDF file name of one row. Unlike the other setters, neither
    ''' argument is trimmed here, so both values are bound exactly as passed.
    ''' </summary>
    Sub UpdatePDFFileName(ByVal strID As String, ByVal strFileName As String)
        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()


        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn
        objCommand.CommandText = "UPDATE EmployeesTablet SET strPDFfileName = @strFileName WHERE RowID=@strID;"
        objCommand.Parameters.AddWithValue("@strID", strID)
        objCommand.Parameters.AddWithValue("@strFileName", strFileName)
        objCommand.ExecuteNonQuery()

        l_objConn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Read counterpart of UpdatePDFFileName: returns the trimmed file name, or an empty string for
    ''' a NULL column, and throws when no row has the RowID, as getBadgeID does.
    ''' </summary>
    Function getPDFFileName(ByVal strRowID As String) As String
        Dim strPDFFileName As String = String.Empty
        Try
            Using cnn As New SqlConnection(Setting.strConnection)
            cnn.Open()
            Dim strSql As String
            strSql = "SELECT strPDFFileName FROM EmployeesTablet " & _
                    " WHERE RowID = @strID"

            Dim cmd As New SqlCommand
            cmd.Connection = cnn
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@strID", strRowID)


            Dim dar As SqlDataReader
            dar = cmd.ExecuteReader()
            If Not dar Is Nothing Then

                Try
                    dar.Read()
                    strPDFFileName = dar("strPDFFileName").ToString.Trim
                Catch ex As Exception
                    Throw ex
                Finally
                    If Not dar.IsClosed Then dar.Close()
                End Try
            End If

            cnn.Close()

            Return strPDFFileName
            End Using
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#Region "Delete All Data"

    ''' <summary>
    ''' Empties EmployeesTablet, EmployeeArchiveTablet, EmpDocAnswers, EmpDocAnswersArchive and
    ''' DocDetails in that order, one statement each on the same connection and command. Nothing is
    ''' filtered, so every row goes. No transaction is begun here, so a failure part way leaves the
    ''' earlier tables already empty and the later ones untouched.
    ''' </summary>
    Sub DeleteAllData()
        Using l_objConn As New SqlConnection(Setting.strConnection)
        l_objConn.Open()


        Dim strSql As String = String.Empty
        Dim objCommand As New SqlCommand
        objCommand.Connection = l_objConn
        objCommand.CommandText = "DELETE FROM EmployeesTablet;"
        objCommand.ExecuteNonQuery()

        objCommand.CommandText = "DELETE FROM EmployeeArchiveTablet;"
        objCommand.ExecuteNonQuery()

        objCommand.CommandText = "DELETE FROM EmpDocAnswers;"
        objCommand.ExecuteNonQuery()

        objCommand.CommandText = "DELETE FROM EmpDocAnswersArchive;"
        objCommand.ExecuteNonQuery()

        objCommand.CommandText = "DELETE FROM DocDetails;"
        objCommand.ExecuteNonQuery()

        l_objConn.Close()
        End Using
    End Sub


#End Region

#End Region

End Class
End Namespace
