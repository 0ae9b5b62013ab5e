' Reads and writes rows of EmployeeHistory, with EmployeeHistoryData carrying one row. Three list
' queries return DataTables that add display columns computed in SQL (strID, strImportDate,
' strAddress) and sort newest dtmCreatedDate first. getDatByID loads one row into an object
' through WinFunction.p_SetDataFromSqlReader, and Insert, Update and Delete all go through
' p_UpdateData, which shares one parameter list between its INSERT and UPDATE. Each call opens and
' closes its own connection from strConnection, and every caller value reaches SQL as a parameter.
Imports System.Data
Imports System.Data.SqlClient

Namespace MsEmployeeHistory
    Public Class EmployeeHistory

        ''' <summary>
        ''' Exact match on BadgeNo, so every history row for one badge comes back, newest first;
        ''' unlike GetDataTableSearch, a NULL BadgeNo never matches and % or _ are plain characters.
        ''' </summary>
        Public Function GetDataTable(ByVal strBadgeNo As String) As DataTable
            Dim objDataTable As New DataTable
            ' Any error, including a failed open, is passed on to the caller.
            Try

                Using objConn As New SqlConnection(strConnection)
                objConn.Open()

                Dim objCommand As New SqlCommand
                Dim objAdapter As SqlDataAdapter
                Dim strSqlCmd As String

                ' STR pads the ID right-aligned to ten characters, so ID 42 becomes eight spaces
                ' then 42. Style 101 renders ImportDate as month/day/four-digit year, ten
                ' characters. The + joins make strAddress NULL when any of the four parts is NULL,
                ' under SQL Server's default null-concatenation setting. Rows with the same
                ' dtmCreatedDate fall back to EmployeeNo, also descending.
                strSqlCmd = "SELECT E.*, STR(E.ID) as strID, CONVERT(nvarchar(10), ImportDate, 101) AS strImportDate, " & _
                            " E.Address + ' ' + E.City + ' ' + E.State + ' ' + E.PostalCode AS strAddress " & _
                            " FROM EmployeeHistory E " & _
                            " WHERE BadgeNo = @strBadgeNo" & _
                            " ORDER BY dtmCreatedDate DESC, EmployeeNo DESC"
                objCommand.CommandText = strSqlCmd
                objCommand.Parameters.AddWithValue("@strBadgeNo", strBadgeNo)
                objCommand.Connection = objConn
                objAdapter = New SqlDataAdapter(objCommand)
                objAdapter.Fill(objDataTable)
                objConn.Close()
                End Using
            Catch ex As Exception
                Throw
            End Try
            Return objDataTable
        End Function

        ''' <summary>
        ''' Same columns and sort as the badge query, over the whole table with no filter.
        ''' </summary>
        Public Function GetDataTable() As DataTable
            Dim objDataTable As New DataTable
            Try

                Using objConn As New SqlConnection(strConnection)
                objConn.Open()

                Dim objCommand As New SqlCommand
                Dim objAdapter As SqlDataAdapter
                Dim strSqlCmd As String

                strSqlCmd = "SELECT E.*, STR(E.ID) as strID, CONVERT(nvarchar(10), ImportDate, 101) AS strImportDate,  " & _
                            " E.Address + ' ' + E.City + ' ' + E.State + ' ' + E.PostalCode AS strAddress " & _
                            " FROM EmployeeHistory E " & _
                            " ORDER BY dtmCreatedDate DESC, EmployeeNo DESC"
                objCommand.CommandText = strSqlCmd
                objCommand.Connection = objConn
                objAdapter = New SqlDataAdapter(objCommand)
                objAdapter.Fill(objDataTable)
                objConn.Close()
                End Using
            Catch ex As Exception
                Throw
            End Try
            Return objDataTable
        End Function

        ''' <summary>
        ''' Every text filter is a contains-match, and all the filters must hold together. A NULL
        ''' in a filtered column is compared as an empty string, so a blank filter still matches
        ''' it. A % or _ typed into a filter acts as a wildcard.
        ''' </summary>
        Public Function GetDataTableSearch(ByVal strBadgeNo As String, ByVal strEmployeeNo As String, ByVal strFirstName As String, ByVal strMiddleName As String, ByVal strLastName As String, ByVal dtmStartDate As Date, ByVal dtmEndDate As Date) As DataTable
            Dim objDataTable As New DataTable
            Try

                Using objConn As New SqlConnection(strConnection)
                objConn.Open()

                Dim objCommand As New SqlCommand
                Dim objAdapter As SqlDataAdapter
                Dim strSqlCmd As String

                ' A row whose dtmCreatedDate is NULL fails both date tests, so the search leaves
                ' it out even with every text field blank.
                strSqlCmd = "SELECT E.*, STR(E.ID) as strID, CONVERT(nvarchar(10), E.ImportDate, 101) AS strImportDate,  " & _
                            " E.Address + ' ' + E.City + ' ' + E.State + ' ' + E.PostalCode AS strAddress " & _
                            " FROM EmployeeHistory E " & _
                            " WHERE ISNULL(E.BadgeNo, '') LIKE '%' + @strBadgeNo + '%'" & _
                            " AND ISNULL(E.EmployeeNo, '') LIKE '%' + @strEmployeeNo + '%'" & _
                            " AND ISNULL(E.FirstName, '') LIKE '%' + @strFirstName + '%'" & _
                            " AND ISNULL(E.MiddleName, '') LIKE '%' + @strMiddleName + '%'" & _
                            " AND ISNULL(E.LastName, '') LIKE '%' + @strLastName + '%'" & _
                            "  AND dtmCreatedDate >= @dtmStartDate" & _
                            " AND dtmCreatedDate < @dtmEndDate" & _
                            " ORDER BY dtmCreatedDate DESC, EmployeeNo DESC"
                objCommand.CommandText = strSqlCmd
                ' Nothing becomes an empty string, so the pattern is '%%'. With ISNULL above that
                ' matches every row, so leaving a field blank means no filter on it.
                objCommand.Parameters.AddWithValue("@strBadgeNo", If(strBadgeNo, String.Empty))
                objCommand.Parameters.AddWithValue("@strEmployeeNo", If(strEmployeeNo, String.Empty))
                objCommand.Parameters.AddWithValue("@strFirstName", If(strFirstName, String.Empty))
                objCommand.Parameters.AddWithValue("@strMiddleName", If(strMiddleName, String.Empty))
                objCommand.Parameters.AddWithValue("@strLastName", If(strLastName, String.Empty))
                ' Both bounds drop their time part. The start is midnight on the start date and the
                ' end is midnight after the end date, so a row created at 09:30 on 5 March is
                ' included by an end date of 5 March as well as by a start date of 5 March.
                objCommand.Parameters.AddWithValue("@dtmStartDate", dtmStartDate.Date)
                ' A start date after the end date yields zero rows, and an end date on
                ' DateTime.MaxValue overflows in AddDays and throws before the query runs.
                objCommand.Parameters.AddWithValue("@dtmEndDate", dtmEndDate.Date.AddDays(1))
                objCommand.Connection = objConn
                objAdapter = New SqlDataAdapter(objCommand)
                objAdapter.Fill(objDataTable)
                objConn.Close()
                End Using
            Catch ex As Exception
                Throw
            End Try
            Return objDataTable
        End Function

        ''' <summary>
        ''' Looks up one row by ID. Read's result is not checked, so a new EmployeeHistoryData is
        ''' built and handed to p_SetDataFromSqlReader even when no row has this ID; with several
        ''' matches only the first is read.
        ''' </summary>
        Public Function getDatByID(ByVal strID As String) As EmployeeHistoryData
            Dim objDataTable As New DataTable
            Try
                Using objConn As New SqlConnection(strConnection)
                objConn.Open()
                Dim strSqlCmd As String
                strSqlCmd = "SELECT * FROM EmployeeHistory " & _
                            " WHERE ID = @strID"
                Dim command = New SqlCommand
                command.Connection = objConn
                command.CommandText = strSqlCmd
                command.Parameters.AddWithValue("@strID", strID)
                Dim par_sqlreader = command.ExecuteReader
                Dim objEmployeeHistoryData As EmployeeHistoryData = Nothing
                Dim objWinFunction As New WinFunction
                Try
                    par_sqlreader.Read()
                    objEmployeeHistoryData = New EmployeeHistoryData
                    objWinFunction.p_SetDataFromSqlReader(objEmployeeHistoryData, par_sqlreader)
                Catch ex As Exception
                    Throw ex
                Finally
                    ' Closing the reader here, before objConn.Close, matters because the
                    ' connection carries one open reader by default.
                    If Not par_sqlreader.IsClosed Then
                        par_sqlreader.Close()
                    End If
                End Try
                objConn.Close()
                Return objEmployeeHistoryData
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function
        ''' <summary>
        ''' Edit writes every column from objData, so any field the caller never set replaces the
        ''' stored value with the object's default.
        ''' </summary>
        Public Sub Update(ByVal objData As EmployeeHistoryData)
            p_UpdateData("Edit", objData)
        End Sub
        Public Sub Insert(ByVal objData As EmployeeHistoryData)
            p_UpdateData("New", objData)
        End Sub
        ''' <summary>
        ''' Only ID is filled in; the Delete branch reads nothing else.
        ''' </summary>
        Public Sub Delete(ByVal strID As String)
            Dim objData As New EmployeeHistoryData
            objData.ID = strID
            p_UpdateData("Delete", objData)
        End Sub

        ''' <summary>
        ''' "New" inserts a full record, "Edit" rewrites the row whose ID matches, and "Delete"
        ''' removes it.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As EmployeeHistoryData)
            ' The Using block disposes the connection even when ExecuteNonQuery throws, so a
            ' failed write leaves nothing open.
            Using objConn As New SqlConnection(strConnection)
            objConn.Open()
            Dim strSqlCmd As String = String.Empty
            Dim objCommand As New SqlCommand
            objCommand.Connection = objConn
            ' New and Edit share a branch because both bind the same 47 value parameters, one per
            ' column of the INSERT list; Edit only swaps in the UPDATE text and adds @strID.
            If par_function = "New" OrElse par_function = "Edit" Then
                ' ID is not in the column list, so this insert never writes it. The column list
                ' and the VALUES list are matched by position. To add a field, put it in both
                ' lists at the same position, in the SET list of "Edit", and add a matching
                ' AddWithValue call below.
                strSqlCmd = "INSERT INTO EmployeeHistory " & _
                            "(BadgeNo, EmployeeNo, FirstName, MiddleName, LastName, EmployeeImage," & _
                            "Address, City, State, PostalCode, ImigrationStatus, Gender, SocialSecurityNo ," & _
                            "MaidenName, dtmBOD, dtmCreatedDate, EmployeeImageReport " & _
                            ",EmployeeSignature, EmployeeSignatureReport, TandemElement, H2A " & _
                            ",S1AlienNo, S1dtmAlienExpDate, strDocumentType, S2ListADocTitleID " & _
                            ",S2ListAIssuingAuthority, S2ListADocNo1, S2ListADocExpirationDate1, S2ListBDocTitleID " & _
                            ",S2ListBIssuingAuthority, S2ListBDocNo, S2ListBDocExpirationDate, S2ListCDocTitleID " & _
                            ",S2ListCIssuingAuthority, S2ListCDocNo, S2ListCDocExpirationDate, S2ListADocNo2 " & _
                            ",S2ListADocExpirationDate2, imgDocLocation1, imgDocReport1, imgDocLocation2 " & _
                            ",imgDocReport2, MaritalStatus, TotalNumberAllowance, AdditionalAmount, ImportID, ImportDate) " & _
                            " VALUES (@strBadgeNo, @strEmployeeNo, @strFirstName, @strMiddleName, @strLastName, @strEmployeeImage ,@strAddress, @strCity, @strState, @strPostalCode, @strImigrationStatus, @strGender, @strSocialSecurityNo , @strMaidenName, @dtmBOD, @dtmCreatedDate, @EmployeeImageReport  ,@EmployeeSignature, @EmployeeSignatureReport, @TandemElement, @H2A  ,@S1AlienNo, @S1dtmAlienExpDate, @strDocumentType, @S2ListADocTitleID  ,@S2ListAIssuingAuthority, @S2ListADocNo1, @S2ListADocExpirationDate1, @S2ListBDocTitleID  ,@S2ListBIssuingAuthority, @S2ListBDocNo, @S2ListBDocExpirationDate, @S2ListCDocTitleID  ,@S2ListCIssuingAuthority, @S2ListCDocNo, @S2ListCDocExpirationDate, @S2ListADocNo2  ,@S2ListADocExpirationDate2, @imgDocLocation1, @imgDocReport1, @imgDocLocation2  ,@imgDocReport2, @MaritalStatus, @TotalNumberAllowance, @AdditionalAmount, @ImportID, @ImportDate )"
                If par_function = "Edit" Then
                    ' The same values rewrite every column of the row whose ID matches.
                    strSqlCmd = "UPDATE EmployeeHistory SET " & _
                        "BadgeNo = @strBadgeNo, EmployeeNo = @strEmployeeNo, FirstName = @strFirstName, MiddleName = @strMiddleName, LastName = @strLastName, " & _
                        "EmployeeImage = @strEmployeeImage, Address = @strAddress, City = @strCity, State = @strState, PostalCode = @strPostalCode, " & _
                        "ImigrationStatus = @strImigrationStatus, Gender = @strGender, SocialSecurityNo = @strSocialSecurityNo, MaidenName = @strMaidenName, dtmBOD = @dtmBOD, " & _
                        "dtmCreatedDate = @dtmCreatedDate, EmployeeImageReport = @EmployeeImageReport, EmployeeSignature = @EmployeeSignature, EmployeeSignatureReport = @EmployeeSignatureReport, TandemElement = @TandemElement, " & _
                        "H2A = @H2A, S1AlienNo = @S1AlienNo, S1dtmAlienExpDate = @S1dtmAlienExpDate, strDocumentType = @strDocumentType, S2ListADocTitleID = @S2ListADocTitleID, " & _
                        "S2ListAIssuingAuthority = @S2ListAIssuingAuthority, S2ListADocNo1 = @S2ListADocNo1, S2ListADocExpirationDate1 = @S2ListADocExpirationDate1, S2ListBDocTitleID = @S2ListBDocTitleID, S2ListBIssuingAuthority = @S2ListBIssuingAuthority, " & _
                        "S2ListBDocNo = @S2ListBDocNo, S2ListBDocExpirationDate = @S2ListBDocExpirationDate, S2ListCDocTitleID = @S2ListCDocTitleID, S2ListCIssuingAuthority = @S2ListCIssuingAuthority, S2ListCDocNo = @S2ListCDocNo, " & _
                        "S2ListCDocExpirationDate = @S2ListCDocExpirationDate, S2ListADocNo2 = @S2ListADocNo2, S2ListADocExpirationDate2 = @S2ListADocExpirationDate2, imgDocLocation1 = @imgDocLocation1, imgDocReport1 = @imgDocReport1, " & _
                        "imgDocLocation2 = @imgDocLocation2, imgDocReport2 = @imgDocReport2, MaritalStatus = @MaritalStatus, TotalNumberAllowance = @TotalNumberAllowance, AdditionalAmount = @AdditionalAmount, " & _
                        "ImportID = @ImportID, ImportDate = @ImportDate " & _
                        " WHERE ID = @strID"
                    ' @strID is added only for Edit because the INSERT text never names it;
                    ' SqlClient binds by name, so adding it before the others changes nothing.
                    objCommand.Parameters.AddWithValue("@strID", objData.ID)
                End If
                ' CommandText is set once, after the branch above has settled which statement the
                ' shared parameters feed.
                objCommand.CommandText = strSqlCmd
                ' AddWithValue infers each SQL type from the .NET value, so a String goes as
                ' nvarchar and a Date as datetime.
                objCommand.Parameters.AddWithValue("@strBadgeNo", objData.BadgeNo)
                objCommand.Parameters.AddWithValue("@strEmployeeNo", objData.EmployeeNo)
                objCommand.Parameters.AddWithValue("@strFirstName", objData.FirstName)
                objCommand.Parameters.AddWithValue("@strMiddleName", objData.MiddleName)
                objCommand.Parameters.AddWithValue("@strLastName", objData.LastName)
                objCommand.Parameters.AddWithValue("@strEmployeeImage", objData.EmployeeImage)
                objCommand.Parameters.AddWithValue("@strAddress", objData.Address)
                objCommand.Parameters.AddWithValue("@strCity", objData.City)
                objCommand.Parameters.AddWithValue("@strState", objData.State)
                objCommand.Parameters.AddWithValue("@strPostalCode", objData.PostalCode)
                objCommand.Parameters.AddWithValue("@strImigrationStatus", objData.ImigrationStatus)
                objCommand.Parameters.AddWithValue("@strGender", objData.Gender)
                objCommand.Parameters.AddWithValue("@strSocialSecurityNo", objData.SocialSecurityNo)
                objCommand.Parameters.AddWithValue("@strMaidenName", objData.MaidenName)
                objCommand.Parameters.AddWithValue("@dtmBOD", objData.dtmBOD)
                objCommand.Parameters.AddWithValue("@dtmCreatedDate", objData.dtmCreatedDate)
                objCommand.Parameters.AddWithValue("@EmployeeImageReport", objData.EmployeeImageReport)
                objCommand.Parameters.AddWithValue("@EmployeeSignature", objData.EmployeeSignature)
                objCommand.Parameters.AddWithValue("@EmployeeSignatureReport", objData.EmployeeSignatureReport)
                objCommand.Parameters.AddWithValue("@TandemElement", objData.TandemElement)
                objCommand.Parameters.AddWithValue("@H2A", objData.H2A)
                objCommand.Parameters.AddWithValue("@S1AlienNo", objData.S1AlienNo)
                objCommand.Parameters.AddWithValue("@S1dtmAlienExpDate", objData.S1dtmAlienExpDate)
                objCommand.Parameters.AddWithValue("@strDocumentType", objData.strDocumentType)
                objCommand.Parameters.AddWithValue("@S2ListADocTitleID", objData.S2ListADocTitleID)
                objCommand.Parameters.AddWithValue("@S2ListAIssuingAuthority", objData.S2ListAIssuingAuthority)
                objCommand.Parameters.AddWithValue("@S2ListADocNo1", objData.S2ListADocNo1)
                objCommand.Parameters.AddWithValue("@S2ListADocExpirationDate1", objData.S2ListADocExpirationDate1)
                objCommand.Parameters.AddWithValue("@S2ListBDocTitleID", objData.S2ListBDocTitleID)
                objCommand.Parameters.AddWithValue("@S2ListBIssuingAuthority", objData.S2ListBIssuingAuthority)
                objCommand.Parameters.AddWithValue("@S2ListBDocNo", objData.S2ListBDocNo)
                objCommand.Parameters.AddWithValue("@S2ListBDocExpirationDate", objData.S2ListBDocExpirationDate)
                objCommand.Parameters.AddWithValue("@S2ListCDocTitleID", objData.S2ListCDocTitleID)
                objCommand.Parameters.AddWithValue("@S2ListCIssuingAuthority", objData.S2ListCIssuingAuthority)
                objCommand.Parameters.AddWithValue("@S2ListCDocNo", objData.S2ListCDocNo)
                objCommand.Parameters.AddWithValue("@S2ListCDocExpirationDate", objData.S2ListCDocExpirationDate)
                objCommand.Parameters.AddWithValue("@S2ListADocNo2", objData.S2ListADocNo2)
                objCommand.Parameters.AddWithValue("@S2ListADocExpirationDate2", objData.S2ListADocExpirationDate2)
                objCommand.Parameters.AddWithValue("@imgDocLocation1", objData.imgDocLocation1)
                objCommand.Parameters.AddWithValue("@imgDocReport1", objData.imgDocReport1)
                objCommand.Parameters.AddWithValue("@imgDocLocation2", objData.imgDocLocation2)
                objCommand.Parameters.AddWithValue("@imgDocReport2", objData.imgDocReport2)
                objCommand.Parameters.AddWithValue("@MaritalStatus", objData.MaritalStatus)
                objCommand.Parameters.AddWithValue("@TotalNumberAllowance", objData.TotalNumberAllowance)
                objCommand.Parameters.AddWithValue("@AdditionalAmount", objData.AdditionalAmount)
                objCommand.Parameters.AddWithValue("@ImportID", objData.ImportID)
                objCommand.Parameters.AddWithValue("@ImportDate", objData.ImportDate)

                ' The affected-row count is ignored, so an Edit whose ID matches no row finishes
                ' without error.
                objCommand.ExecuteNonQuery()
            ElseIf par_function = "Delete" Then
                ' Removes only the row with this ID; other history rows for the same badge stay.
                strSqlCmd = "DELETE FROM EmployeeHistory WHERE ID = @strID"
                objCommand.CommandText = strSqlCmd
                objCommand.Parameters.AddWithValue("@strID", objData.ID)
                objCommand.ExecuteNonQuery()
            End If
            objConn.Close()
            End Using
        End Sub
    End Class
End Namespace
