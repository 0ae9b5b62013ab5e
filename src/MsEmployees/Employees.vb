' Reads and writes the Employee table and its FormI9, FormW4, report-queue and QuestionaireAnswer
' companions in SQL Server through System.Data.SqlClient, with statements run on connections
' opened from strConnection inside the call and closed before it returns. Listing methods fill and
' return a DataTable. Several of them limit rows to the company name from
' frmMainMenu.GetCompanyName and, when frmMainMenu names an employer, to that employer's badge
' ranges, read through the objEmployer field. Insert, Update and Delete funnel into p_UpdateData,
' which picks the statement by a mode string and, on insert, reads back the new ID so it can
' create the matching FormI9 and FormW4 rows. Report printing is prepared by queueing employee IDs
' per username in RptFormI9, RptFormW4 or RptBadge, and the badge report queries then join those
' tables. Where a listing method's Catch is empty, a failure returns the DataTable created before
' the query, empty or partly filled.
Imports System.Data.SqlClient

Namespace MsEmployees
    ''' <summary>
    ''' The only per-instance state is objEmployer; connections, commands and readers live only for
    ''' the duration of a single call.
    ''' </summary>
    Public Class Employees
        ''' <summary>
        ''' Employer lookup used by GetDataTable, GetDataTableForSendDocuments and
        ''' GetDataTableSearch. Each reads strBadgeRange from the record that getDatByID returns for
        ''' the employer ID supplied by frmMainMenu.GetEmployerID.
        ''' </summary>
        Dim objEmployer As MsEmployer.Employer
#Region "Public method"

        Public Sub New()
            ' This is the only place the field is assigned, so every instance has its employer
            ' lookup ready before any of the badge-range listings runs.
            objEmployer = New MsEmployer.Employer

        End Sub

        ''' <summary>
        ''' Writes strFileName into strPDFfileName of the row whose ID equals strID. When no row
        ''' matches, the update affects zero rows and the method returns normally, so a missing
        ''' employee and a successful write look the same to the caller. The three-argument overload
        ''' near the end selects rows by BadgeNo and EmployeeNo instead.
        ''' </summary>
        Public Sub UpdatePDFFileName(ByVal strID As String, ByVal strFileName As String)
            ' The Using block disposes the connection even when ExecuteNonQuery throws. The
            ' explicit Close below runs only on the success path, and disposing a connection that
            ' is already closed does nothing more.
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection
            OBjCommand.CommandText = "UPDATE Employee SET strPDFfileName = @strFileName WHERE ID = @strID"
            ' SqlClient binds parameters by name, not by position, so adding @strID before
            ' @strFileName is fine even though the SQL text mentions them the other way round.
            OBjCommand.Parameters.AddWithValue("@strID", strID)
            OBjCommand.Parameters.AddWithValue("@strFileName", strFileName)
            OBjCommand.ExecuteNonQuery()

            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Returns the trimmed strPDFFileName for one employee ID. The result of Read is not
        ''' checked, so the ID is expected to exist: with no matching row, the column access below
        ''' raises an exception that reaches the caller instead of producing an empty string. If
        ''' several rows share the ID, only the first row the server returns is used.
        ''' </summary>
        Public Function getPDFFileName(ByVal strRowID As String) As String
            ' Query different table here. Not only Rpt Table
            Dim strPDFFileName As String = String.Empty
            Try
                Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim strSql As String
                strSql = "SELECT strPDFFileName FROM Employee " & _
                " WHERE ID = @strID"
                Dim objCommand As New SqlCommand
                objCommand.Connection = objConnection
                objCommand.CommandText = strSql
                objCommand.Parameters.AddWithValue("@strID", strRowID)
                Dim objDataReader As SqlDataReader = objCommand.ExecuteReader
                ' The reader is closed in the Finally before the connection is closed further
                ' down. This holds even when reading the column fails, so the connection is not
                ' left with an open reader.
                If Not objDataReader Is Nothing Then
                    Try
                        objDataReader.Read()
                        ' A NULL column arrives as DBNull, whose ToString is an empty string, so
                        ' NULL and blank file names both give "". Trim also removes padding, so
                        ' "a.pdf   " comes back as "a.pdf".
                        strPDFFileName = objDataReader("strPDFFileName").ToString.Trim
                    Catch ex As Exception
                        Throw ex
                    Finally
                        If objDataReader.IsClosed = False Then
                            objDataReader.Close()
                        End If
                    End Try
                End If

                objConnection.Close()
                Return strPDFFileName
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        Public Function isDatExist(ByVal strID As String, ByVal Tipe As String) As Boolean
            Try
                Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim strSql As String = String.Empty


                ' Tipe only selects one of four fixed SQL texts and never becomes part of the
                ' query itself; only strID reaches the server, and it goes as a parameter.
                If Tipe = "BadgeNo" Then
                    strSql = "SELECT BadgeNo FROM Employee " & _
                    " WHERE BadgeNo = @strID"
                ElseIf Tipe = "EmployeeNo" Then
                    strSql = "SELECT EmployeeNo FROM Employee " & _
                    " WHERE EmployeeNo = @strID"
                ElseIf Tipe = "SocialSecurityNo" Then
                    strSql = "SELECT SocialSecurityNo FROM Employee " & _
                    " WHERE SocialSecurityNo = @strID"
                Else
                    strSql = "SELECT ID FROM Employee " & _
                    " WHERE ID = @strID"
                End If

                Dim objCommand As New SqlCommand
                objCommand.CommandText = strSql
                objCommand.Connection = objConnection
                objCommand.Parameters.AddWithValue("@strID", strID)
                ' ExecuteScalar gives the first column of the first row, or Nothing when no row
                ' comes back. The selected column is the same one the WHERE clause compares with a
                ' value, so a returned row cannot hold NULL, and Nothing therefore means exactly
                ' "no match".
                Dim objResult As Object = objCommand.ExecuteScalar
                objConnection.Close()
                If objResult Is Nothing Then
                    Return False
                End If
                Return True
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function


        ''' <summary>
        ''' Lists employees not yet uploaded for the company chosen in the main menu, limited to the
        ''' selected employer's badge ranges; with strSupervisor, only the employees whose Supervisor
        ''' mark holds that value.
        ''' </summary>
        Public Function GetDataTable(Optional ByVal strSupervisor As String = "") As DataTable
            'Get value employee
            Dim cmdWhereBadgeRange As String = ""
            ' Holds the range bounds in the order they are read, so list index i is the value of
            ' parameter @BadgeRange{i}. Both the names built below and the loop that adds the
            ' parameters depend on this order. Example: a badge range text of "100-199, 500-599"
            ' gives the list "100", "199", "500", "599" and the parameters @BadgeRange0 to
            ' @BadgeRange3.
            Dim lstBadgeRange As New List(Of String)
            ' An employer ID of "" or "0" means no employer is chosen. In that case no badge-range
            ' condition is added, and the company's employees are listed whatever their badge
            ' numbers.
            Dim strEmployerID As String = frmMainMenu.GetEmployerID().Trim
            If strEmployerID <> String.Empty And strEmployerID <> "0" Then
                Dim strBadgeRange As String = objEmployer.getDatByID(strEmployerID).strBadgeRange.Trim
                If strBadgeRange <> String.Empty And strBadgeRange IsNot Nothing Then
                    ' The employer's range text is a comma-separated list of pieces, and the
                    ' pieces with a dash are split again below. The bounds stay strings here and
                    ' are turned into int by CONVERT inside SQL, so a non-numeric bound makes the
                    ' query fail and the method return the empty table.
                    Dim strArr() As String = strBadgeRange.Split(",")

                    For Each item In strArr
                        ' A piece without a dash adds no condition. Only the first two
                        ' dash-separated parts are used, so "100-199-300" becomes the range 100 to
                        ' 199. Spaces around either bound are trimmed.
                        If item.Contains("-") = True Then
                            Dim strArrBadgeRangeChild() As String = item.Split("-")
                            Dim strFrom As String = strArrBadgeRangeChild(0).Trim()
                            Dim strTo As String = strArrBadgeRangeChild(1).Trim()
                            ' The name is taken from the list count just before the value is
                            ' added, which keeps each parameter name equal to its list index. The
                            ' first pair becomes @BadgeRange0/@BadgeRange1 and the second becomes
                            ' @BadgeRange2/@BadgeRange3.
                            Dim strFromParam As String = "@BadgeRange" & lstBadgeRange.Count
                            lstBadgeRange.Add(strFrom)
                            Dim strToParam As String = "@BadgeRange" & lstBadgeRange.Count
                            lstBadgeRange.Add(strTo)
                            ' The first range opens " AND ( (" and later ranges are joined with
                            ' OR. With two ranges, once the parenthesis is closed after the loop,
                            ' the clause reads AND ( (range0) OR (range1) ). A row passes when its
                            ' BadgeNo lies inside any range, bounds included.
                            If cmdWhereBadgeRange.Trim() = String.Empty Then
                                cmdWhereBadgeRange = " AND ( (E.BadgeNo >= CONVERT(int, " & strFromParam & ") AND E.BadgeNo <= CONVERT(int, " & strToParam & "))"
                            Else
                                cmdWhereBadgeRange = cmdWhereBadgeRange & " OR (E.BadgeNo >= CONVERT(int, " & strFromParam & ") AND E.BadgeNo <= CONVERT(int, " & strToParam & "))"
                            End If

                        End If
                    Next
                    ' Closes the group opened by the first range, so the OR-ed ranges combine into
                    ' a single AND term next to the company filter.
                    cmdWhereBadgeRange = cmdWhereBadgeRange & " ) "
                End If
            End If
            'End get value employee
            If strSupervisor <> String.Empty Then cmdWhereBadgeRange = cmdWhereBadgeRange & " AND E.strSupervisor = @strSupervisor "

            ' Created before the Try so that the method returns a DataTable whatever happens. If
            ' opening the connection, building the command or filling fails, the empty Catch hands
            ' back this table as it stands.
            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                ' Besides all Employee columns, the query derives display columns. strID uses
                ' STR(ID), which right-aligns the number in ten characters, so 42 becomes eight
                ' spaces followed by "42". strAddress joins the address parts with ", ".
                ' strCreatedDate is mm/dd/yyyy (style 101), and strTraining and strComment are Yes
                ' or No. LastUpdateTime is text that starts with yyyyMMdd; its first eight
                ' characters become a datetime for sorting and mm/dd/yyyy text for display. Rows
                ' sort by that date, then creation date, then EmployeeNo, newest or highest first.
                Dim strSQL As String = "SELECT E.*, STR(ID) as strID, " & _
                "Address + ', ' + City + ', ' + State + ', ' + PostalCode AS strAddress, " & _
                "CONVERT(nvarchar(10), dtmCreatedDate, 101) AS strCreatedDate, " & _
                "CONVERT(nvarchar(10), CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101), 101) as LastUpdateTime " & _
                ", CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) as dtmLastUpdateTime " & _
                " , CASE WHEN E.Training = '1' THEN 'Yes' ELSE 'No' END as strTraining " & _
                " , CASE WHEN (SELECT COUNT(ID) FROM EmployeeComments WHERE EmployeeID = E.ID) > 0 THEN 'Yes' ELSE 'No' END as strComment " & _
                " FROM Employee E WHERE UploadStatus = 0 " & _
                " AND strCompanyName LIKE @strCompanyName " & cmdWhereBadgeRange & " ORDER BY CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) DESC, dtmCreatedDate DESC, EmployeeNo DESC"
                objCommand.CommandText = strSQL
                ' Wrapping the company name in % makes LIKE match it anywhere inside
                ' strCompanyName. A name that is part of a longer company name therefore also
                ' pulls in that company's employees, and any % or _ inside the name acts as a
                ' wildcard.
                objCommand.Parameters.AddWithValue("@strCompanyName", "%" & frmMainMenu.GetCompanyName & "%")
                ' Added even when the supervisor clause is absent. SqlCommand declares every
                ' parameter it holds, and an extra one that the text never references leaves the
                ' result unchanged.
                objCommand.Parameters.AddWithValue("@strSupervisor", strSupervisor)
                ' Adds the bounds under the same names the clause was built with. With no ranges
                ' the list is empty and the loop does not run.
                For i As Integer = 0 To lstBadgeRange.Count - 1
                    objCommand.Parameters.AddWithValue("@BadgeRange" & i, lstBadgeRange(i))
                Next
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    ' Fill leaves an already open connection open, which is why the Finally closes
                    ' it explicitly. The Finally runs whether Fill succeeds or throws.
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Applies the same badge-range and company filtering as GetDataTable, without the
        ''' supervisor option. It also keeps only employees whose Email is neither NULL nor empty:
        ''' COALESCE turns NULL into '' before the comparison, and SQL Server ignores trailing
        ''' spaces, so an Email of only spaces also counts as empty.
        ''' </summary>
        Public Function GetDataTableForSendDocuments() As DataTable
            'Get value employee
            Dim cmdWhereBadgeRange As String = ""
            ' Built as in GetDataTable: index i in this list is the value of @BadgeRange{i}, and
            ' the loop after the query text adds the parameters under those names.
            Dim lstBadgeRange As New List(Of String)
            Dim strEmployerID As String = frmMainMenu.GetEmployerID().Trim
            If strEmployerID <> String.Empty And strEmployerID <> "0" Then
                Dim strBadgeRange As String = objEmployer.getDatByID(strEmployerID).strBadgeRange.Trim
                If strBadgeRange <> String.Empty And strBadgeRange IsNot Nothing Then
                    Dim strArr() As String = strBadgeRange.Split(",")

                    For Each item In strArr
                        If item.Contains("-") = True Then
                            Dim strArrBadgeRangeChild() As String = item.Split("-")
                            Dim strFrom As String = strArrBadgeRangeChild(0).Trim()
                            Dim strTo As String = strArrBadgeRangeChild(1).Trim()
                            Dim strFromParam As String = "@BadgeRange" & lstBadgeRange.Count
                            lstBadgeRange.Add(strFrom)
                            Dim strToParam As String = "@BadgeRange" & lstBadgeRange.Count
                            lstBadgeRange.Add(strTo)
                            If cmdWhereBadgeRange.Trim() = String.Empty Then
                                cmdWhereBadgeRange = " AND ( (E.BadgeNo >= CONVERT(int, " & strFromParam & ") AND E.BadgeNo <= CONVERT(int, " & strToParam & "))"
                            Else
                                cmdWhereBadgeRange = cmdWhereBadgeRange & " OR (E.BadgeNo >= CONVERT(int, " & strFromParam & ") AND E.BadgeNo <= CONVERT(int, " & strToParam & "))"
                            End If

                        End If
                    Next
                    cmdWhereBadgeRange = cmdWhereBadgeRange & " ) "
                End If
            End If
            'End get value employee

            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                ' Same column list and ordering as GetDataTable. The only extra condition in the
                ' WHERE clause is the e-mail test.
                Dim strSQL As String = "SELECT E.*, STR(ID) as strID, " & _
                "Address + ', ' + City + ', ' + State + ', ' + PostalCode AS strAddress, " & _
                "CONVERT(nvarchar(10), dtmCreatedDate, 101) AS strCreatedDate, " & _
                "CONVERT(nvarchar(10), CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101), 101) as LastUpdateTime " & _
                ", CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) as dtmLastUpdateTime " & _
                " , CASE WHEN E.Training = '1' THEN 'Yes' ELSE 'No' END as strTraining " & _
                " , CASE WHEN (SELECT COUNT(ID) FROM EmployeeComments WHERE EmployeeID = E.ID) > 0 THEN 'Yes' ELSE 'No' END as strComment " & _
                " FROM Employee E WHERE UploadStatus = 0 AND COALESCE(E.Email,'') <> '' " & _
                " AND strCompanyName LIKE @strCompanyName " & cmdWhereBadgeRange & " ORDER BY CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) DESC, dtmCreatedDate DESC, EmployeeNo DESC"
                objCommand.CommandText = strSQL
                objCommand.Parameters.AddWithValue("@strCompanyName", "%" & frmMainMenu.GetCompanyName & "%")
                ' The names line up with those in the clause because both count from 0 in list
                ' order.
                For i As Integer = 0 To lstBadgeRange.Count - 1
                    objCommand.Parameters.AddWithValue("@BadgeRange" & i, lstBadgeRange(i))
                Next
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Returns the row with this ID in the same display shape as GetDataTable, but without
        ''' strComment. The row must still be marked not uploaded and match the current company
        ''' name. An employee already marked by UpdateStatusUpload, or one of another company, gives
        ''' an empty table even though the ID exists. No badge-range filter applies here.
        ''' </summary>
        Public Function GetDataTableByID(ByVal strID As String) As DataTable
            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT E.*, STR(ID) as strID, " & _
                "Address + ', ' + City + ', ' + State + ', ' + PostalCode AS strAddress, " & _
                "CONVERT(nvarchar(10), dtmCreatedDate, 101) AS strCreatedDate, " & _
                "CONVERT(nvarchar(10), CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101), 101) as LastUpdateTime " & _
                ", CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) as dtmLastUpdateTime " & _
                " , CASE WHEN E.Training = '1' THEN 'Yes' ELSE 'No' END as strTraining " & _
                " FROM Employee E WHERE UploadStatus = 0 " & _
                " AND strCompanyName LIKE @strCompanyName  " & _
                "AND E.ID = @strID  ORDER BY CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) DESC, dtmCreatedDate DESC, EmployeeNo DESC"

                objCommand.CommandText = strSQL
                ' The company filter uses the same substring match as GetDataTable, so it narrows
                ' the ID lookup to rows whose strCompanyName contains the main menu's company
                ' name.
                objCommand.Parameters.AddWithValue("@strCompanyName", "%" & frmMainMenu.GetCompanyName & "%")
                objCommand.Parameters.AddWithValue("@strID", strID)
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Returns every Employee row whose EmployeeImage is set, regardless of company or upload
        ''' status. SQL Server ignores trailing spaces when comparing, so an image name of only
        ''' spaces counts as ''. Together with GetDataTableWithOutImages this splits the table: each
        ''' row falls into exactly one of the two results.
        ''' </summary>
        Public Function GetDataTableWithImages() As DataTable
            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT * FROM Employee " &
            " WHERE EmployeeImage is not null and EmployeeImage != ''"
                objCommand.CommandText = strSQL
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' The complement of GetDataTableWithImages: rows whose EmployeeImage is NULL or empty,
        ''' again across all companies and upload states.
        ''' </summary>
        Public Function GetDataTableWithOutImages() As DataTable
            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT * FROM Employee " &
            " WHERE EmployeeImage is null or EmployeeImage = ''"
                objCommand.CommandText = strSQL
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Lists not-yet-uploaded employees whose BadgeNo or EmployeeNo occurs more than once in
        ''' the whole Employee table. The counts include uploaded rows and every company, so if two
        ''' rows share badge 77 and one is already uploaded, the other still appears here on its
        ''' own. COUNT over a column skips NULLs and NULL never matches IN, so NULL numbers are
        ''' never reported. Sorting by BadgeNo first keeps rows that share a badge number next to
        ''' each other.
        ''' </summary>
        Public Function GetDataTableDuplicateData() As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT E.*, STR(ID) as strID, " & _
                "Address + ', ' + City + ', ' + State + ', ' + PostalCode AS strAddress, " & _
                "CONVERT(nvarchar(10), dtmCreatedDate, 101) AS strCreatedDate, " & _
                "CONVERT(nvarchar(10), CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101), 101) as LastUpdateTime " & _
                ", CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) as dtmLastUpdateTime " & _
                " FROM Employee E WHERE UploadStatus = 0 " & _
                " AND (  " & _
                "BadgeNo IN (  " & _
                "SELECT BadgeNo " & _
                "FROM Employee " & _
                "GROUP BY BadgeNo " & _
                "HAVING (COUNT(BadgeNo) > 1))  " & _
                "OR EmployeeNo IN (  " & _
                "SELECT EmployeeNo " & _
                "FROM Employee " & _
                "GROUP BY EmployeeNo " & _
                "HAVING (COUNT(EmployeeNo) > 1)))  ORDER BY BadgeNo DESC, EmployeeNo DESC "

                objCommand.CommandText = strSQL
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Joins each employee created in the date window with its FormI9 row and with
        ''' CompanyInformation. The inner join to FormI9 drops employees without a FormI9 row and
        ''' repeats an employee once for each FormI9 row it has. The join ON 1 = 1 pairs every
        ''' employee with every CompanyInformation row, so there is one copy per company row, and
        ''' none at all when that table is empty. No company-name or upload-status filter applies.
        ''' </summary>
        Public Function GetDataTableForReportNotCompleted(ByVal dtmStartDate As Date, ByVal dtmEndDate As Date) As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                ' The dates go into the text as MM/dd/yyyy literals. The end literal means
                ' midnight at the start of dtmEndDate, so a row created later on that day falls
                ' outside the window, while one stamped exactly at midnight is inside. The two
                ' COALESCE columns return '' instead of NULL when those FormI9 fields are empty.
                Dim strSQL As String = "SELECT CompanyInformation.CompanyName, Employee.ID as ID, Employee.BadgeNo, Employee.EmployeeNo, Employee.FirstName, Employee.MiddleName, Employee.LastName, " &
                        "Employee.Address, Employee.City, Employee.State, Employee.PostalCode, Employee.PhoneNo, Employee.Email, Employee.ImigrationStatus, Employee.Position,  " &
                         "Employee.Gender, Employee.SocialSecurityNo, Employee.MaidenName, Employee.dtmBOD, FormI9.S1AptNo, FormI9.S1AlienNo, FormI9.S1dtmAlienExpDate, FormI9.S1EmployeeSignature, FormI9.S1EmployeeSignatureDate, FormI9.S1PreparerSignature, " &
                         " FormI9.S1PreparerPrintName, FormI9.S1PreparerAddress, FormI9.S1dtmPreparerSignatureDate, FormI9.S2ListADocTitle, " &
                         " FormI9.S2ListAIssuingAuthority, FormI9.S2ListADocNo1, FormI9.S2ListADocExpirationDate1, FormI9.S2ListADocNo2, " &
                         " FormI9.S2ListADocExpirationDate2, FormI9.S2ListBDocTitle, FormI9.S2ListBIssuingAuthority, FormI9.S2ListBDocNo, FormI9.S2ListCDocTitle, " &
                         " FormI9.S2ListBDocExpirationDate, FormI9.S2ListCIssuingAuthority, FormI9.S2ListCDocNo, FormI9.S2ListCDocExpirationDate, " &
                         " FormI9.S2dtmCertificationBeganEmploymentDate, FormI9.S2CertificationSignature, FormI9.S2CertificationPrintName, FormI9.S2CertificationTitle, " &
                         " FormI9.S2CertificationAddress, FormI9.S2dtmCertificationDate, FormI9.strDocumentType, FormI9.S1PreparerAddressStreetNameNo, " &
                         " FormI9.S1PreparerAddressCity, FormI9.S1PreparerAddressState, FormI9.S1PreparerAddressZipCode, FormI9.S2CertificationAddressName,  " &
                         " FormI9.S2CertificationAddressStreetNameNo, FormI9.S2CertificationAddressCity, FormI9.S2CertificationAddressState, " &
                         " FormI9.S2CertificationAddressZipCode, FormI9.chkCitizen, " &
                         " COALESCE(FormI9.chkAlienAuthorizedToWork,'') as chkAlienAuthorizedToWork, " &
                         " COALESCE(FormI9.S1I94AdmissionNumber,'') as  S1I94AdmissionNumber" &
                         " FROM " &
                         " Employee INNER JOIN FormI9 ON FormI9.EmployeeID = Employee.ID " &
                         " INNER JOIN CompanyInformation ON 1 = 1 " &
                         " WHERE Employee.dtmCreatedDate >= '" & Format(dtmStartDate, "MM/dd/yyyy") & "' AND Employee.dtmCreatedDate <= " &
                         " '" & Format(dtmEndDate, "MM/dd/yyyy") & "'"

                objCommand.CommandText = strSQL
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            ' When the query fails, the empty Catch above lets this return the table as it stands,
            ' usually empty, so an empty result does not by itself mean that no employee matched.
            Return dtList
        End Function

        ''' <summary>
        ''' Source for an employee picker for the current company. ID comes back as STR text padded
        ''' to ten characters, so it has leading spaces, as in "        42". Address joins the parts
        ''' with single spaces and becomes NULL if any part is NULL. There is no upload-status
        ''' filter.
        ''' </summary>
        Public Function GetEmployeeTableForCombo() As DataTable
            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT STR(ID) AS ID, EmployeeNo, BadgeNo, FirstName, MiddleName," & _
                " LastName, Address + ' ' + City + ' ' + State + ' ' + PostalCode AS Address, Email, PhoneNo" & _
                " FROM Employee " &
                " WHERE strCompanyName LIKE @strCompanyName "
                objCommand.CommandText = strSQL
                objCommand.Parameters.AddWithValue("@strCompanyName", "%" & frmMainMenu.GetCompanyName & "%")
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Same rows and columns as GetEmployeeTableForCombo, except that BadgeNo takes the place
        ''' of the ID column, so the first column identifies employees by badge number. BadgeNo is
        ''' also selected a second time further along.
        ''' </summary>
        Public Function GetEmployeeBadgeNoTableForCombo() As DataTable
            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT BadgeNo, EmployeeNo, BadgeNo, FirstName, MiddleName," & _
                " LastName, Address + ' ' + City + ' ' + State + ' ' + PostalCode AS Address, Email, PhoneNo" & _
                " FROM Employee " & _
                " WHERE strCompanyName LIKE @strCompanyName "
                objCommand.CommandText = strSQL
                objCommand.Parameters.AddWithValue("@strCompanyName", "%" & frmMainMenu.GetCompanyName & "%")
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Each text filter is matched as a substring with LIKE '%value%'. A NULL name or number
        ''' counts as empty, so an empty filter leaves out no row; an employee with a NULL
        ''' MiddleName still appears in a search.
        ''' </summary>
        Public Function GetDataTableSearch(ByVal strBadgeNo As String, ByVal strEmployeeNo As String,
                                           ByVal strFirstName As String, ByVal strMiddleName As String, ByVal strLastName As String,
                                           ByVal dtmStartDate As Date, ByVal dtmEndDate As Date, ByVal strNewHire As String,
                                           Optional ByVal strSupervisor As String = "") As DataTable
            Dim dtList As DataTable = New DataTable
            Try
                ' Unlike most listings here, the connection sits in a Using block, so it is
                ' disposed even if building or running the query throws before the inner Finally
                ' is reached.
                Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand

                'Get value employee
                Dim cmdWhereBadgeRange As String = ""
                ' Follows the same employer badge-range rules as GetDataTable, but the bounds go
                ' straight into objCommand.Parameters. Nothing has been added yet at this point,
                ' so Parameters.Count starts at 0 and the names come out as @BadgeRange0,
                ' @BadgeRange1 and so on, the same scheme as the list-based methods.
                Dim strEmployerID As String = frmMainMenu.GetEmployerID().Trim
                If strEmployerID <> String.Empty And strEmployerID <> "0" Then
                    Dim strBadgeRange As String = objEmployer.getDatByID(strEmployerID).strBadgeRange.Trim
                    If strBadgeRange <> String.Empty And strBadgeRange IsNot Nothing Then
                        Dim strArr() As String = strBadgeRange.Split(",")

                        For Each item In strArr
                            If item.Contains("-") = True Then
                                Dim strArrBadgeRangeChild() As String = item.Split("-")
                                Dim strFrom As String = strArrBadgeRangeChild(0).Trim()
                                Dim strTo As String = strArrBadgeRangeChild(1).Trim()
                                ' The count is read again before each Add. Reading it after the
                                ' from bound has been added is what makes the to bound's name one
                                ' higher than the from bound's.
                                Dim strFromParam As String = "@BadgeRange" & objCommand.Parameters.Count
                                objCommand.Parameters.AddWithValue(strFromParam, strFrom)
                                Dim strToParam As String = "@BadgeRange" & objCommand.Parameters.Count
                                objCommand.Parameters.AddWithValue(strToParam, strTo)
                                If cmdWhereBadgeRange.Trim() = String.Empty Then
                                    cmdWhereBadgeRange = " AND ( (E.BadgeNo >= CONVERT(int, " & strFromParam & ") AND E.BadgeNo <= CONVERT(int, " & strToParam & "))"
                                Else
                                    cmdWhereBadgeRange = cmdWhereBadgeRange & " OR (E.BadgeNo >= CONVERT(int, " & strFromParam & ") AND E.BadgeNo <= CONVERT(int, " & strToParam & "))"
                                End If

                            End If
                        Next
                        cmdWhereBadgeRange = cmdWhereBadgeRange & " ) "
                    End If
                End If
                'End get value employee
                ' With strSupervisor, only the employees whose Supervisor mark holds that value.
                If strSupervisor <> String.Empty Then
                    cmdWhereBadgeRange = cmdWhereBadgeRange & " AND E.strSupervisor = @strSupervisor "
                    ' The parameter is added only together with its clause, so the command holds
                    ' @strSupervisor just when the text refers to it.
                    objCommand.Parameters.AddWithValue("@strSupervisor", strSupervisor)
                End If

                ' Each text filter applies LIKE to an ISNULL-wrapped column. NewHire is compared
                ' without ISNULL, so a row whose NewHire is NULL never matches, even when
                ' strNewHire is empty. The creation window is embedded as MM/dd/yyyy literals,
                ' with the end bound at midnight at the start of dtmEndDate. The columns and
                ' ordering are the same as in GetDataTable.
                Dim strSQL As String = "SELECT E.*, STR(ID) as strID, " & _
                "Address + ', ' + City + ', ' + State + ', ' + PostalCode AS strAddress, " & _
                "CONVERT(nvarchar(10), dtmCreatedDate, 101) AS strCreatedDate, " & _
                "CONVERT(nvarchar(10), CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101), 101) as LastUpdateTime " & _
                ", CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) as dtmLastUpdateTime " & _
                " , CASE WHEN E.Training = '1' THEN 'Yes' ELSE 'No' END as strTraining " & _
                " , CASE WHEN (SELECT COUNT(ID) FROM EmployeeComments WHERE EmployeeID = E.ID) > 0 THEN 'Yes' ELSE 'No' END as strComment " & _
                " FROM Employee E WHERE UploadStatus = 0 AND strCompanyName LIKE @strCompanyName " & cmdWhereBadgeRange & " AND ISNULL(BadgeNo, '') LIKE @strBadgeNo " &
                            "AND ISNULL(EmployeeNo, '') LIKE @strEmployeeNo AND ISNULL(FirstName, '') LIKE @strFirstName " &
                            "AND ISNULL(MiddleName, '') LIKE @strMiddleName AND ISNULL(LastName, '') LIKE @strLastName " &
                            "AND NewHire LIKE @strNewHire AND dtmCreatedDate >= '" & Format(dtmStartDate, "MM/dd/yyyy") & "' " &
                            "AND dtmCreatedDate <= " &
                            " '" & Format(dtmEndDate, "MM/dd/yyyy") & "' ORDER BY CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(LastUpdateTime)),1,8)), 101) DESC, dtmCreatedDate DESC, EmployeeNo DESC"
                objCommand.CommandText = strSQL
                objCommand.Parameters.AddWithValue("@strCompanyName", "%" & frmMainMenu.GetCompanyName & "%")
                ' Every filter value is wrapped in %. For example, "an" as a first name becomes
                ' "%an%" and matches both "Ana" and "Daniel". A % or _ that the user types acts as
                ' a LIKE wildcard, not as a literal character.
                objCommand.Parameters.AddWithValue("@strBadgeNo", "%" & strBadgeNo & "%")
                objCommand.Parameters.AddWithValue("@strEmployeeNo", "%" & strEmployeeNo & "%")
                objCommand.Parameters.AddWithValue("@strFirstName", "%" & strFirstName & "%")
                objCommand.Parameters.AddWithValue("@strMiddleName", "%" & strMiddleName & "%")
                objCommand.Parameters.AddWithValue("@strLastName", "%" & strLastName & "%")
                objCommand.Parameters.AddWithValue("@strNewHire", "%" & strNewHire & "%")
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
                End Using
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Loads one Employee row into a new EmployeesData by handing the object and the reader to
        ''' WinFunction.p_SetDataFromSqlReader after one Read. The result of Read is not checked, so
        ''' the ID is expected to exist; with no row, p_SetDataFromSqlReader receives a reader that
        ''' is not positioned on a row. Any exception is rethrown after the Finally closes the
        ''' reader.
        ''' </summary>
        Public Function getDatByID(ByVal strID As String) As EmployeesData
            Dim dtList As DataTable = New DataTable
            Try
                Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim strSql As String
                strSql = "SELECT * FROM Employee " & _
                    " WHERE ID = @strID"
                Dim objCommand As New SqlCommand
                objCommand.Connection = objConnection
                objCommand.CommandText = strSql
                objCommand.Parameters.AddWithValue("@strID", strID)
                Dim objDataReader As SqlDataReader = objCommand.ExecuteReader
                Dim objData As EmployeesData = Nothing
                Dim winFunc As New WinFunction()
                Try
                    objDataReader.Read()
                    objData = New EmployeesData
                    winFunc.p_SetDataFromSqlReader(objData, objDataReader)
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The reader is closed here before the connection is closed below, on both the
                    ' success path and the failure path.
                    If objDataReader.IsClosed = False Then objDataReader.Close()
                End Try
                objConnection.Close()
                Return objData
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Returns the ID of an employee with this EmployeeNo. The loop overwrites intID on each
        ''' row, so with several matches the last row returned wins, and the query leaves the row
        ''' order to the server. With no match the loop never runs, and intID keeps its default of
        ''' 0.
        ''' </summary>
        Public Function getLastID(ByVal strID As String) As Integer
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim strSql As String
            strSql = "SELECT COALESCE(ID,0) as ID FROM Employee WHERE EmployeeNo = @strID"
            Dim objCommand As New SqlCommand
            objCommand.CommandText = strSql
            objCommand.Connection = objConnection
            objCommand.Parameters.AddWithValue("@strID", strID)
            Dim intID As Integer
            Dim objDataReader As SqlDataReader = objCommand.ExecuteReader
            Try
                While objDataReader.Read()
                    ' COALESCE maps a NULL ID to 0, and assigning the value to the Integer
                    ' variable converts it implicitly.
                    intID = objDataReader("ID")
                End While
            Catch ex As Exception
                Throw ex
            Finally
                If objDataReader.IsClosed = False Then
                    objDataReader.Close()
                End If
            End Try
            objConnection.Close()
            Return intID
            End Using
        End Function

        ''' <summary>
        ''' Same last-row-wins pattern, keyed on BadgeNo. Returns 0 when no employee has the badge;
        ''' otherwise it returns the ID of the last matching row the server sends.
        ''' </summary>
        Public Function getEmployeeIDByBadgeNo(ByVal strBadgeNo As String) As Integer
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim strSql As String
            strSql = "SELECT COALESCE(ID,0) as ID FROM Employee WHERE BadgeNo = @strBadgeNo"
            Dim objCommand As New SqlCommand
            objCommand.CommandText = strSql
            objCommand.Connection = objConnection
            objCommand.Parameters.AddWithValue("@strBadgeNo", strBadgeNo)
            Dim intID As Integer = 0
            Dim objDataReader As SqlDataReader = objCommand.ExecuteReader
            Try
                While objDataReader.Read()
                    intID = objDataReader("ID")
                End While
            Catch ex As Exception
                Throw ex
            Finally
                If objDataReader.IsClosed = False Then
                    objDataReader.Close()
                End If
            End Try
            objConnection.Close()
            Return intID
            End Using
        End Function

        ''' <summary>
        ''' Returns the highest ID among employees with this EmployeeNo, or 0 when there is none.
        ''' TOP 1 with ORDER BY ID DESC leaves at most one row, so the loop runs no more than once.
        ''' p_UpdateData calls this right after an insert to recover the new row's ID, which works
        ''' when the new row carries the largest ID for that number.
        ''' </summary>
        Public Function getEmployeeIDByEmployeeNo(ByVal strEmployeeNo As String) As Integer
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim strSql As String
            strSql = "SELECT TOP 1 COALESCE(ID,0) as ID FROM Employee WHERE EmployeeNo = @strEmployeeNo ORDER BY ID DESC"
            Dim objCommand As New SqlCommand
            objCommand.CommandText = strSql
            objCommand.Connection = objConnection
            objCommand.Parameters.AddWithValue("@strEmployeeNo", strEmployeeNo)
            Dim intID As Integer = 0
            Dim objDataReader As SqlDataReader = objCommand.ExecuteReader
            Try
                While objDataReader.Read()
                    intID = objDataReader("ID")
                End While
            Catch ex As Exception
                Throw ex
            Finally
                If objDataReader.IsClosed = False Then
                    objDataReader.Close()
                End If
            End Try
            objConnection.Close()
            Return intID
            End Using
        End Function

        ''' <summary>
        ''' Same lookup keyed on SocialSecurityNo. With an empty strSS it finds the highest ID among
        ''' rows whose SocialSecurityNo is empty.
        ''' </summary>
        Public Function getEmployeeIDBySocialSecurityNo(ByVal strSS As String) As Integer
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim strSql As String
            strSql = "SELECT TOP 1 COALESCE(ID,0) as ID FROM Employee WHERE SocialSecurityNo = @SocialSecurityNo ORDER BY ID DESC"
            Dim objCommand As New SqlCommand
            objCommand.CommandText = strSql
            objCommand.Connection = objConnection
            objCommand.Parameters.AddWithValue("@SocialSecurityNo", strSS)
            Dim intID As Integer = 0
            Dim objDataReader As SqlDataReader = objCommand.ExecuteReader
            Try
                While objDataReader.Read()
                    intID = objDataReader("ID")
                End While
            Catch ex As Exception
                Throw ex
            Finally
                If objDataReader.IsClosed = False Then
                    objDataReader.Close()
                End If
            End Try
            objConnection.Close()
            Return intID
            End Using
        End Function

        ''' <summary>
        ''' Returns True when some CompanyInformation row has PasswordAccess equal to the given
        ''' text, detected by ExecuteScalar returning a value rather than Nothing. The parameter
        ''' named strID carries the text being compared. The connection is opened outside the Try,
        ''' so a failure in Open propagates directly; once it is open, the Finally closes it on
        ''' every path.
        ''' </summary>
        Public Function CheckPassword(ByVal strID As String) As Boolean
            Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim strSql As String
            strSql = "SELECT PasswordAccess FROM CompanyInformation WHERE PasswordAccess = @strID"
            Dim objCommand As New SqlCommand
            objCommand.CommandText = strSql
            objCommand.Connection = objConnection
            objCommand.Parameters.AddWithValue("@strID", strID)
            Try
                If objCommand.ExecuteScalar Is Nothing Then
                    Return False
                End If
                Return True
            Catch ex As Exception
                Throw ex
            Finally
                objConnection.Close()
            End Try
        End Function

        ''' <summary>
        ''' The mode strings are "Edit" to update by objData.ID, "New" to insert and "Delete" to
        ''' remove. p_UpdateData compares them as exact strings, and an unmatched string just opens
        ''' and closes a connection without running anything.
        ''' </summary>
        Public Sub Update(ByVal objData As EmployeesData)
            p_UpdateData("Edit", objData)
        End Sub

        Public Sub Insert(ByVal objData As EmployeesData)
            p_UpdateData("New", objData)
        End Sub

        Public Sub Delete(ByVal strID As String)
            ' Only ID is set, because the Delete branch of p_UpdateData reads no other property.
            Dim objData As New EmployeesData
            objData.ID = strID
            p_UpdateData("Delete", objData)
        End Sub

        ''' <summary>
        ''' strMaritalStatus is stored in the new FormW4 row's MaritalStatus. GetReportNewHire later
        ''' turns it into words: "1" Single, "2" Married, "3" Married Withhold, and anything else
        ''' "Not Define".
        ''' </summary>
        Public Sub InsertFromExcelCustom(ByVal objData As EmployeesData, ByVal strMaritalStatus As String)
            p_UpdateDataFromExcelCustom("New", objData, strMaritalStatus)
        End Sub

        ''' <summary>
        ''' Marks the employee as uploaded by setting UploadStatus to 1. The listings filtered on
        ''' UploadStatus = 0 (GetDataTable, GetDataTableForSendDocuments, GetDataTableByID,
        ''' GetDataTableDuplicateData and GetDataTableSearch) then stop returning the employee. The
        ''' date-based report queries still include it. strID is trimmed, so it must not be Nothing.
        ''' </summary>
        Public Sub UpdateStatusUpload(ByVal strID As String)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection
            strSql = "UPDATE Employee SET UploadStatus = 1 WHERE ID = @strID"
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@strID", strID.Trim)
            OBjCommand.ExecuteNonQuery()

            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Sets S1AptNo on every FormI9 row of this employee. Both arguments are trimmed, so
        ''' neither may be Nothing. An employee with no FormI9 row is updated silently with zero
        ''' rows affected. getAptNoByEmployeeID reads the value back.
        ''' </summary>
        Public Sub UpdateAptNo(ByVal strID As String, ByVal strAptNo As String)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection
            strSql = "UPDATE FormI9 SET S1AptNo = @strAptNo WHERE EmployeeID = @strID"
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@strID", strID.Trim)
            OBjCommand.Parameters.AddWithValue("@strAptNo", strAptNo.Trim)
            OBjCommand.ExecuteNonQuery()

            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Updates name, employee number, image, TandemElement and strCustomFieldValue1 on every
        ''' row whose BadgeNo equals objData.BadgeNo. The badge number is the key here, not ID, so
        ''' rows that share a badge number all receive the same values. Other columns, including
        ''' LastUpdateTime, keep their values.
        ''' </summary>
        Public Sub UpdateDataFromExcel(ByVal objData As EmployeesData)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection
            strSql = "Update Employee SET EmployeeNo = @strEmployeeNo, FirstName = @strFirstName, MiddleName = @strMiddleName," &
                       " LastName = @strLastName, EmployeeImage = @strEmployeeImage, TandemElement = @strTandemElement " &
                       ", strCustomFieldValue1 = @strCustomFieldValue1 " &
                       " WHERE BadgeNo = @strBadgeNo"
            OBjCommand.CommandText = strSql
            ' Each property used below must not be Nothing. AddWithValue with Nothing gives a
            ' parameter with no value, which SqlClient reports as not supplied, and the update
            ' then fails.
            OBjCommand.Parameters.AddWithValue("@strBadgeNo", objData.BadgeNo)
            OBjCommand.Parameters.AddWithValue("@strEmployeeNo", objData.EmployeeNo)
            OBjCommand.Parameters.AddWithValue("@strFirstName", objData.FirstName)
            OBjCommand.Parameters.AddWithValue("@strMiddleName", objData.MiddleName)
            OBjCommand.Parameters.AddWithValue("@strLastName", objData.LastName)
            OBjCommand.Parameters.AddWithValue("@strEmployeeImage", objData.EmployeeImage)
            OBjCommand.Parameters.AddWithValue("@strTandemElement", objData.TandemElement)
            OBjCommand.Parameters.AddWithValue("@strCustomFieldValue1", objData.strCustomFieldValue1)
            OBjCommand.ExecuteNonQuery()
            objConnection.Close()
            End Using
        End Sub

#End Region

#Region "private method"

        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As EmployeesData)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection
            If par_function = "New" Then
                strSql = "INSERT INTO Employee (BadgeNo, EmployeeNo, FirstName, MiddleName, LastName, EmployeeImage " & _
                ",Address, City, State, PostalCode, PhoneNo, Email, OverTheAge18, ImigrationStatus, Position, Note, " & _
                "Gender, SocialSecurityNo ,MaidenName, dtmBOD, dtmCreatedDate, EmployeeImageReport " & _
                ",EmployeeSignature, EmployeeSignatureReport, TandemElement, H2A, LastUpdateTime " & _
                ", strCustomField1, strCustomField2, strCustomField3, strCustomField4, strCustomField5 " & _
                ", strCustomFieldValue1, strCustomFieldValue2, strCustomFieldValue3, strCustomFieldValue4, strCustomFieldValue5" & _
                ", SecondLastName, strCrew, NewHire, strPDFFileName, DateHire, Training, strCompanyName, Active " & _
                ",strSequence, strInsertedBy, dtmInsertedDate, dtmDateHire, strSupervisor, strTempWorker, strRFC, strIMSS, strNSS, strCountry, strFoodEligible) " & _
                " VALUES (@strBadgeNo, @strEmployeeNo, @strFirstName, @strMiddleName, @strLastName, @strEmployeeImage " & _
                " ,@strAddress, @strCity, @strState, @strPostalCode, @strPhoneNo, @strEmail, @strOverTheAge18, @strImigrationStatus, @strPosition, @strNote, " & _
                "@strGender, @strSocialSecurityNo, @strMaidenName, @dtmBOD, @dtmCreatedDate, @EmployeeImageReport " & _
                " ,@EmployeeSignature, @EmployeeSignatureReport, @TandemElement, @H2A, @LastUpdateTime " & _
                " ,@strCustomField1, @strCustomField2, @strCustomField3, @strCustomField4, @strCustomField5 " & _
                " ,@strCustomFieldValue1, @strCustomFieldValue2, @strCustomFieldValue3, @strCustomFieldValue4, @strCustomFieldValue5, " & _
                "@SecondLastName, @strCrew, @NewHire, @strPDFFileName, @DateHire, @Training, @strCompanyName, @Active " & _
                " ,@strSequence, @strInsertedBy, @dtmInsertedDate, @dtmDateHire, @strSupervisor, @strTempWorker, @strRFC, @strIMSS, @strNSS, @strCountry, @strFoodEligible) "
                OBjCommand.CommandText = strSql
                ' AddWithValue infers each SQL type from the .NET value of the property. A
                ' property left as Nothing counts as not supplied and makes the INSERT fail, so
                ' objData must carry a value for every column listed.
                OBjCommand.Parameters.AddWithValue("@strBadgeNo", objData.BadgeNo)
                OBjCommand.Parameters.AddWithValue("@strEmployeeNo", objData.EmployeeNo)
                OBjCommand.Parameters.AddWithValue("@strFirstName", objData.FirstName)
                OBjCommand.Parameters.AddWithValue("@strMiddleName", objData.MiddleName)
                OBjCommand.Parameters.AddWithValue("@strLastName", objData.LastName)
                OBjCommand.Parameters.AddWithValue("@strEmployeeImage", objData.EmployeeImage)
                OBjCommand.Parameters.AddWithValue("@strAddress", objData.Address)
                OBjCommand.Parameters.AddWithValue("@strCity", objData.City)
                OBjCommand.Parameters.AddWithValue("@strState", objData.State)
                OBjCommand.Parameters.AddWithValue("@strPostalCode", objData.PostalCode)
                OBjCommand.Parameters.AddWithValue("@strPhoneNo", objData.PhoneNo)
                OBjCommand.Parameters.AddWithValue("@strEmail", objData.Email)
                OBjCommand.Parameters.AddWithValue("@strOverTheAge18", objData.OverTheAge18)
                OBjCommand.Parameters.AddWithValue("@strImigrationStatus", objData.ImigrationStatus)
                OBjCommand.Parameters.AddWithValue("@strPosition", objData.Position)
                OBjCommand.Parameters.AddWithValue("@strNote", objData.Note)
                OBjCommand.Parameters.AddWithValue("@strGender", objData.Gender)
                OBjCommand.Parameters.AddWithValue("@strSocialSecurityNo", objData.SocialSecurityNo)
                OBjCommand.Parameters.AddWithValue("@strMaidenName", objData.MaidenName)
                OBjCommand.Parameters.AddWithValue("@dtmBOD", objData.dtmBOD)
                OBjCommand.Parameters.AddWithValue("@dtmCreatedDate", objData.dtmCreatedDate)
                OBjCommand.Parameters.AddWithValue("@EmployeeImageReport", objData.EmployeeImageReport)
                OBjCommand.Parameters.AddWithValue("@EmployeeSignature", objData.EmployeeSignature)
                OBjCommand.Parameters.AddWithValue("@EmployeeSignatureReport", objData.EmployeeSignatureReport)
                OBjCommand.Parameters.AddWithValue("@TandemElement", objData.TandemElement)
                OBjCommand.Parameters.AddWithValue("@H2A", objData.H2A)
                ' Date.Today has no time part, and the hh specifier prints midnight as 12, so the
                ' stored text is the date digits followed by 120000. The listings read only its
                ' first eight characters, the yyyyMMdd date.
                OBjCommand.Parameters.AddWithValue("@LastUpdateTime", Date.Today.ToString("yyyyMMddhhmmss"))
                OBjCommand.Parameters.AddWithValue("@strCustomField1", objData.strCustomField1)
                OBjCommand.Parameters.AddWithValue("@strCustomField2", objData.strCustomField2)
                OBjCommand.Parameters.AddWithValue("@strCustomField3", objData.strCustomField3)
                OBjCommand.Parameters.AddWithValue("@strCustomField4", objData.strCustomField4)
                OBjCommand.Parameters.AddWithValue("@strCustomField5", objData.strCustomField5)
                OBjCommand.Parameters.AddWithValue("@strCustomFieldValue1", objData.strCustomFieldValue1)
                OBjCommand.Parameters.AddWithValue("@strCustomFieldValue2", objData.strCustomFieldValue2)
                OBjCommand.Parameters.AddWithValue("@strCustomFieldValue3", objData.strCustomFieldValue3)
                OBjCommand.Parameters.AddWithValue("@strCustomFieldValue4", objData.strCustomFieldValue4)
                OBjCommand.Parameters.AddWithValue("@strCustomFieldValue5", objData.strCustomFieldValue5)
                OBjCommand.Parameters.AddWithValue("@SecondLastName", objData.SecondLastName)
                OBjCommand.Parameters.AddWithValue("@strCrew", objData.strCrew)
                OBjCommand.Parameters.AddWithValue("@NewHire", objData.NewHire)
                OBjCommand.Parameters.AddWithValue("@strPDFFileName", objData.strPDFFileName)
                OBjCommand.Parameters.AddWithValue("@DateHire", objData.DateHire)
                OBjCommand.Parameters.AddWithValue("@dtmDateHire", objData.dtmDateHire)
                OBjCommand.Parameters.AddWithValue("@Training", objData.Training)
                OBjCommand.Parameters.AddWithValue("@strCompanyName", objData.strCompanyName)
                OBjCommand.Parameters.AddWithValue("@Active", objData.Active)
                OBjCommand.Parameters.AddWithValue("@strSequence", objData.strSequence)
                OBjCommand.Parameters.AddWithValue("@strInsertedBy", objData.strInsertedBy)
                OBjCommand.Parameters.AddWithValue("@dtmInsertedDate", objData.dtmInsertedDate)
                OBjCommand.Parameters.AddWithValue("@strSupervisor", objData.strSupervisor)
                OBjCommand.Parameters.AddWithValue("@strTempWorker", objData.strTempWorker)
                OBjCommand.Parameters.AddWithValue("@strRFC", objData.strRFC)
                OBjCommand.Parameters.AddWithValue("@strIMSS", objData.strIMSS)
                OBjCommand.Parameters.AddWithValue("@strNSS", objData.strNSS)
                OBjCommand.Parameters.AddWithValue("@strCountry", objData.strCountry)
                OBjCommand.Parameters.AddWithValue("@strFoodEligible", objData.strFoodEligible)
                OBjCommand.ExecuteNonQuery()


                ' The new row's ID is read back through one of the getEmployeeID lookups, each of
                ' which opens its own second connection, and stored in objData.ID so the caller
                ' holds it after Insert returns. A lookup that finds nothing returns 0, and the
                ' form rows below are then created with EmployeeID 0. SocialSecurityNo is trimmed
                ' here, so it must not be Nothing.
                If objData.SocialSecurityNo.Trim <> "" Then
                    objData.ID = getEmployeeIDByEmployeeNo(objData.EmployeeNo)
                Else
                    objData.ID = getEmployeeIDBySocialSecurityNo(objData.SocialSecurityNo)
                End If


                ' Creates an otherwise empty FormI9 row tied to the new employee. UpdateAptNo,
                ' getAptNoByEmployeeID and the FormI9 join in GetDataTableForReportNotCompleted
                ' all work on this row.
                strSql = "INSERT INTO FormI9 (EmployeeID) VALUES (@strEmployeeID1)"
                OBjCommand.CommandText = strSql
                OBjCommand.Parameters.AddWithValue("@strEmployeeID1", objData.ID)
                OBjCommand.ExecuteNonQuery()

                ' Creates the matching FormW4 row, which GetReportNewHire left-joins for marital
                ' status and dependents.
                strSql = "INSERT INTO FormW4 (EmployeeID) VALUES (@strEmployeeID2)"
                OBjCommand.CommandText = strSql
                OBjCommand.Parameters.AddWithValue("@strEmployeeID2", objData.ID)
                OBjCommand.ExecuteNonQuery()

            ElseIf par_function = "Edit" Then

                ' Rewrites every listed column from objData for the row with objData.ID, so a
                ' field the caller left unset is overwritten as well. dtmCreatedDate,
                ' strInsertedBy, dtmInsertedDate and UploadStatus are not in the list and keep
                ' their values. dtmUpdatedDate feeds the update window of GetReportNewHire.
                strSql = "Update Employee SET BadgeNo = @strBadgeNo, EmployeeNo = @strEmployeeNo, FirstName = @strFirstName, " &
                    "MiddleName = @strMiddleName, LastName = @strLastName, EmployeeImage = @strEmployeeImage " &
                    ", Address = @strAddress, City = @strCity, State = @strState " &
                    ",PostalCode = @strPostalCode, PhoneNo = @strPhoneNo, Email = @strEmail, OverTheAge18 = @strOverTheAge18 " &
                    ",ImigrationStatus = @strImigrationStatus, Position = @strPosition, Note = @strNote, Gender = @strGender, " &
                    "SocialSecurityNo = @strSocialSecurityNo ,MaidenName = @strMaidenName, dtmBOD = @dtmBOD, EmployeeImageReport = @EmployeeImageReport " &
                    ",EmployeeSignature = @EmployeeSignature, EmployeeSignatureReport = @EmployeeSignatureReport " &
                    ",TandemElement = @TandemElement, H2A = @H2A, LastUpdateTime = @LastUpdateTime, SecondLastName = @SecondLastName, strCrew = @strCrew, " &
                    "NewHire = @NewHire, strPDFFileName = @strPDFFileName, DateHire = @DateHire, dtmDateHire = @DateHire, strCompanyName=@strCompanyName, Active=@Active, strSequence = @strSequence, " &
                    "strUpdatedBy = @strUpdatedBy, dtmUpdatedDate = @dtmUpdatedDate, strSupervisor = @strSupervisor, strTempWorker = @strTempWorker, strRFC = @strRFC, strIMSS = @strIMSS, strNSS = @strNSS, strCountry = @strCountry, strFoodEligible = @strFoodEligible " &
                    " WHERE ID = @strID"
                OBjCommand.CommandText = strSql
                OBjCommand.Parameters.AddWithValue("@strID", objData.ID)
                OBjCommand.Parameters.AddWithValue("@strBadgeNo", objData.BadgeNo)
                OBjCommand.Parameters.AddWithValue("@strEmployeeNo", objData.EmployeeNo)
                OBjCommand.Parameters.AddWithValue("@strFirstName", objData.FirstName)
                OBjCommand.Parameters.AddWithValue("@strMiddleName", objData.MiddleName)
                OBjCommand.Parameters.AddWithValue("@strLastName", objData.LastName)
                OBjCommand.Parameters.AddWithValue("@strEmployeeImage", objData.EmployeeImage)

                OBjCommand.Parameters.AddWithValue("@strAddress", objData.Address)
                OBjCommand.Parameters.AddWithValue("@strCity", objData.City)
                OBjCommand.Parameters.AddWithValue("@strState", objData.State)

                OBjCommand.Parameters.AddWithValue("@strPostalCode", objData.PostalCode)
                OBjCommand.Parameters.AddWithValue("@strPhoneNo", objData.PhoneNo)
                OBjCommand.Parameters.AddWithValue("@strEmail", objData.Email)
                OBjCommand.Parameters.AddWithValue("@strOverTheAge18", objData.OverTheAge18)

                OBjCommand.Parameters.AddWithValue("@strImigrationStatus", objData.ImigrationStatus)
                OBjCommand.Parameters.AddWithValue("@strPosition", objData.Position)
                OBjCommand.Parameters.AddWithValue("@strNote", objData.Note)
                OBjCommand.Parameters.AddWithValue("@strGender", objData.Gender)

                OBjCommand.Parameters.AddWithValue("@strSocialSecurityNo", objData.SocialSecurityNo)
                OBjCommand.Parameters.AddWithValue("@strMaidenName", objData.MaidenName)
                OBjCommand.Parameters.AddWithValue("@dtmBOD", objData.dtmBOD)

                OBjCommand.Parameters.AddWithValue("@EmployeeImageReport", objData.EmployeeImageReport)
                OBjCommand.Parameters.AddWithValue("@EmployeeSignature", objData.EmployeeSignature)
                OBjCommand.Parameters.AddWithValue("@EmployeeSignatureReport", objData.EmployeeSignatureReport)
                OBjCommand.Parameters.AddWithValue("@TandemElement", objData.TandemElement)
                OBjCommand.Parameters.AddWithValue("@H2A", objData.H2A)
                ' Refreshed with the same date-plus-120000 text as on insert, so an edit moves the
                ' employee to the top of the listings sorted by last update date.
                OBjCommand.Parameters.AddWithValue("@LastUpdateTime", Date.Today.ToString("yyyyMMddhhmmss"))
                OBjCommand.Parameters.AddWithValue("@strCustomField1", objData.strCustomField1)
                OBjCommand.Parameters.AddWithValue("@strCustomField2", objData.strCustomField2)
                OBjCommand.Parameters.AddWithValue("@strCustomField3", objData.strCustomField3)
                OBjCommand.Parameters.AddWithValue("@strCustomField4", objData.strCustomField4)
                OBjCommand.Parameters.AddWithValue("@strCustomField5", objData.strCustomField5)
                OBjCommand.Parameters.AddWithValue("@strCustomFieldValue1", objData.strCustomFieldValue1)
                OBjCommand.Parameters.AddWithValue("@strCustomFieldValue2", objData.strCustomFieldValue2)
                OBjCommand.Parameters.AddWithValue("@strCustomFieldValue3", objData.strCustomFieldValue3)
                OBjCommand.Parameters.AddWithValue("@strCustomFieldValue4", objData.strCustomFieldValue4)
                OBjCommand.Parameters.AddWithValue("@strCustomFieldValue5", objData.strCustomFieldValue5)
                OBjCommand.Parameters.AddWithValue("@SecondLastName", objData.SecondLastName)
                OBjCommand.Parameters.AddWithValue("@strCrew", objData.strCrew)
                OBjCommand.Parameters.AddWithValue("@NewHire", objData.NewHire)
                OBjCommand.Parameters.AddWithValue("@strPDFFileName", objData.strPDFFileName)
                OBjCommand.Parameters.AddWithValue("@DateHire", objData.DateHire)
                OBjCommand.Parameters.AddWithValue("@dtmDateHire", objData.dtmDateHire)
                OBjCommand.Parameters.AddWithValue("@Training", objData.Training)
                OBjCommand.Parameters.AddWithValue("@strCompanyName", objData.strCompanyName)
                OBjCommand.Parameters.AddWithValue("@Active", objData.Active)
                OBjCommand.Parameters.AddWithValue("@strSequence", objData.strSequence)
                OBjCommand.Parameters.AddWithValue("@strUpdatedBy", objData.strUpdatedBy)
                OBjCommand.Parameters.AddWithValue("@dtmUpdatedDate", objData.dtmUpdatedDate)
                OBjCommand.Parameters.AddWithValue("@strSupervisor", objData.strSupervisor)
                OBjCommand.Parameters.AddWithValue("@strTempWorker", objData.strTempWorker)
                OBjCommand.Parameters.AddWithValue("@strRFC", objData.strRFC)
                OBjCommand.Parameters.AddWithValue("@strIMSS", objData.strIMSS)
                OBjCommand.Parameters.AddWithValue("@strNSS", objData.strNSS)
                OBjCommand.Parameters.AddWithValue("@strCountry", objData.strCountry)
                OBjCommand.Parameters.AddWithValue("@strFoodEligible", objData.strFoodEligible)
                OBjCommand.ExecuteNonQuery()
            ElseIf par_function = "Delete" Then
                ' Removes the employee and then its FormI9 and FormW4 rows, each in its own
                ' statement keyed by the same ID. If a later statement fails, the rows already
                ' deleted stay deleted.
                strSql = "DELETE FROM Employee WHERE ID = @strID"
                OBjCommand.CommandText = strSql
                OBjCommand.Parameters.AddWithValue("@strID", objData.ID)
                OBjCommand.ExecuteNonQuery()

                strSql = "DELETE FROM FormI9 WHERE EmployeeID = @strEmployeeID1"
                OBjCommand.CommandText = strSql
                OBjCommand.Parameters.AddWithValue("@strEmployeeID1", objData.ID)
                OBjCommand.ExecuteNonQuery()

                strSql = "DELETE FROM FormW4 WHERE EmployeeID = @strEmployeeID2"
                OBjCommand.CommandText = strSql
                OBjCommand.Parameters.AddWithValue("@strEmployeeID2", objData.ID)
                OBjCommand.ExecuteNonQuery()
            End If
            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Excel import insert. It runs the same INSERT as the "New" branch of p_UpdateData, except
        ''' that strRFC, strIMSS, strNSS and strCountry are not written. It then does the same ID
        ''' read-back and creates the FormI9 row. The FormW4 row is created here with
        ''' strMaritalStatus already set.
        ''' </summary>
        Private Sub p_UpdateDataFromExcelCustom(ByVal par_function As String, ByVal objData As EmployeesData, ByVal strMaritalStatus As String)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection

            strSql = "INSERT INTO Employee (BadgeNo, EmployeeNo, FirstName, MiddleName, LastName, EmployeeImage " & _
                                   ",Address, City, State, PostalCode, PhoneNo, Email, OverTheAge18, ImigrationStatus, Position, Note, " & _
                                   "Gender, SocialSecurityNo ,MaidenName, dtmBOD, dtmCreatedDate, EmployeeImageReport " & _
                                   ",EmployeeSignature, EmployeeSignatureReport, TandemElement, H2A, LastUpdateTime " & _
                                   ", strCustomField1, strCustomField2, strCustomField3, strCustomField4, strCustomField5 " & _
                                   ", strCustomFieldValue1, strCustomFieldValue2, strCustomFieldValue3, strCustomFieldValue4, strCustomFieldValue5" & _
                                   ", SecondLastName, strCrew, NewHire, strPDFFileName, DateHire, Training, strCompanyName, Active " & _
                                   ",strSequence, strInsertedBy, dtmInsertedDate, dtmDateHire, strSupervisor, strTempWorker, strFoodEligible) " & _
                                   " VALUES (@strBadgeNo, @strEmployeeNo, @strFirstName, @strMiddleName, @strLastName, @strEmployeeImage " & _
                                   " ,@strAddress, @strCity, @strState, @strPostalCode, @strPhoneNo, @strEmail, @strOverTheAge18, @strImigrationStatus, @strPosition, @strNote, " & _
                                   "@strGender, @strSocialSecurityNo, @strMaidenName, @dtmBOD, @dtmCreatedDate, @EmployeeImageReport " & _
                                   " ,@EmployeeSignature, @EmployeeSignatureReport, @TandemElement, @H2A, @LastUpdateTime " & _
                                   " ,@strCustomField1, @strCustomField2, @strCustomField3, @strCustomField4, @strCustomField5 " & _
                                   " ,@strCustomFieldValue1, @strCustomFieldValue2, @strCustomFieldValue3, @strCustomFieldValue4, @strCustomFieldValue5, " & _
                                   "@SecondLastName, @strCrew, @NewHire, @strPDFFileName, @DateHire, @Training, @strCompanyName, @Active " & _
                                   " ,@strSequence, @strInsertedBy, @dtmInsertedDate, @dtmDateHire, @strSupervisor, @strTempWorker, @strFoodEligible) "
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@strBadgeNo", objData.BadgeNo)
            OBjCommand.Parameters.AddWithValue("@strEmployeeNo", objData.EmployeeNo)
            OBjCommand.Parameters.AddWithValue("@strFirstName", objData.FirstName)
            OBjCommand.Parameters.AddWithValue("@strMiddleName", objData.MiddleName)
            OBjCommand.Parameters.AddWithValue("@strLastName", objData.LastName)
            OBjCommand.Parameters.AddWithValue("@strEmployeeImage", objData.EmployeeImage)
            OBjCommand.Parameters.AddWithValue("@strAddress", objData.Address)
            OBjCommand.Parameters.AddWithValue("@strCity", objData.City)
            OBjCommand.Parameters.AddWithValue("@strState", objData.State)
            OBjCommand.Parameters.AddWithValue("@strPostalCode", objData.PostalCode)
            OBjCommand.Parameters.AddWithValue("@strPhoneNo", objData.PhoneNo)
            OBjCommand.Parameters.AddWithValue("@strEmail", objData.Email)
            OBjCommand.Parameters.AddWithValue("@strOverTheAge18", objData.OverTheAge18)
            OBjCommand.Parameters.AddWithValue("@strImigrationStatus", objData.ImigrationStatus)
            OBjCommand.Parameters.AddWithValue("@strPosition", objData.Position)
            OBjCommand.Parameters.AddWithValue("@strNote", objData.Note)
            OBjCommand.Parameters.AddWithValue("@strGender", objData.Gender)
            OBjCommand.Parameters.AddWithValue("@strSocialSecurityNo", objData.SocialSecurityNo)
            OBjCommand.Parameters.AddWithValue("@strMaidenName", objData.MaidenName)
            OBjCommand.Parameters.AddWithValue("@dtmBOD", objData.dtmBOD)
            OBjCommand.Parameters.AddWithValue("@dtmCreatedDate", objData.dtmCreatedDate)
            OBjCommand.Parameters.AddWithValue("@EmployeeImageReport", objData.EmployeeImageReport)
            OBjCommand.Parameters.AddWithValue("@EmployeeSignature", objData.EmployeeSignature)
            OBjCommand.Parameters.AddWithValue("@EmployeeSignatureReport", objData.EmployeeSignatureReport)
            OBjCommand.Parameters.AddWithValue("@TandemElement", objData.TandemElement)
            OBjCommand.Parameters.AddWithValue("@H2A", objData.H2A)
            OBjCommand.Parameters.AddWithValue("@LastUpdateTime", Date.Today.ToString("yyyyMMddhhmmss"))
            OBjCommand.Parameters.AddWithValue("@strCustomField1", objData.strCustomField1)
            OBjCommand.Parameters.AddWithValue("@strCustomField2", objData.strCustomField2)
            OBjCommand.Parameters.AddWithValue("@strCustomField3", objData.strCustomField3)
            OBjCommand.Parameters.AddWithValue("@strCustomField4", objData.strCustomField4)
            OBjCommand.Parameters.AddWithValue("@strCustomField5", objData.strCustomField5)
            OBjCommand.Parameters.AddWithValue("@strCustomFieldValue1", objData.strCustomFieldValue1)
            OBjCommand.Parameters.AddWithValue("@strCustomFieldValue2", objData.strCustomFieldValue2)
            OBjCommand.Parameters.AddWithValue("@strCustomFieldValue3", objData.strCustomFieldValue3)
            OBjCommand.Parameters.AddWithValue("@strCustomFieldValue4", objData.strCustomFieldValue4)
            OBjCommand.Parameters.AddWithValue("@strCustomFieldValue5", objData.strCustomFieldValue5)
            OBjCommand.Parameters.AddWithValue("@SecondLastName", objData.SecondLastName)
            OBjCommand.Parameters.AddWithValue("@strCrew", objData.strCrew)
            OBjCommand.Parameters.AddWithValue("@NewHire", objData.NewHire)
            OBjCommand.Parameters.AddWithValue("@strPDFFileName", objData.strPDFFileName)
            OBjCommand.Parameters.AddWithValue("@DateHire", objData.DateHire)
            OBjCommand.Parameters.AddWithValue("@dtmDateHire", objData.dtmDateHire)
            OBjCommand.Parameters.AddWithValue("@Training", objData.Training)
            OBjCommand.Parameters.AddWithValue("@strCompanyName", objData.strCompanyName)
            OBjCommand.Parameters.AddWithValue("@Active", objData.Active)
            OBjCommand.Parameters.AddWithValue("@strSequence", objData.strSequence)
            OBjCommand.Parameters.AddWithValue("@strInsertedBy", objData.strInsertedBy)
            OBjCommand.Parameters.AddWithValue("@dtmInsertedDate", objData.dtmInsertedDate)
            OBjCommand.Parameters.AddWithValue("@strSupervisor", objData.strSupervisor)
            OBjCommand.Parameters.AddWithValue("@strTempWorker", objData.strTempWorker)
            OBjCommand.Parameters.AddWithValue("@strFoodEligible", objData.strFoodEligible)
            OBjCommand.ExecuteNonQuery()

            ' The ID must be known before the two form rows are written, which is why the lookup
            ' sits between the Employee insert and the form inserts. With a lookup result of 0,
            ' both form rows get EmployeeID 0.
            If objData.SocialSecurityNo.Trim <> "" Then
                objData.ID = getEmployeeIDByEmployeeNo(objData.EmployeeNo)
            Else
                objData.ID = getEmployeeIDBySocialSecurityNo(objData.SocialSecurityNo)
            End If

            strSql = "INSERT INTO FormI9 (EmployeeID) VALUES (@strEmployeeID1)"
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@strEmployeeID1", objData.ID)
            OBjCommand.ExecuteNonQuery()

            ' Unlike the plain insert path, this W4 row starts with MaritalStatus filled in, the
            ' code that GetReportNewHire decodes.
            strSql = "INSERT INTO FormW4 (EmployeeID, MaritalStatus) VALUES (@strEmployeeID2, @W4MaritalStatus)"
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@strEmployeeID2", objData.ID)
            OBjCommand.Parameters.AddWithValue("@W4MaritalStatus", strMaritalStatus)
            OBjCommand.ExecuteNonQuery()

            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Returns all employees created within the window, regardless of company or upload status,
        ''' newest first. The end bound is midnight at the start of dtmEndDate, as in the other date
        ''' windows.
        ''' </summary>
        Public Function GetDataTableByDateCreated(ByVal dtmStartDate As Date, ByVal dtmEndDate As Date) As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = " SELECT * FROM Employee " &
                        "WHERE  dtmCreatedDate >= '" & Format(dtmStartDate, "MM/dd/yyyy") & "' " &
                        "AND dtmCreatedDate <=  " &
                        "'" & Format(dtmEndDate, "MM/dd/yyyy") & "' " &
                        "ORDER BY dtmCreatedDate DESC, EmployeeNo DESC"
                objCommand.CommandText = strSQL
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Adds an inclusive ID range to the creation-date window: strStartID "10" and strEndID
        ''' "20" keep IDs 10 through 20. The bounds are string parameters, so SQL Server converts
        ''' them for the comparison with ID.
        ''' </summary>
        Public Function GetDataTableByDateAndID(ByVal dtmStartDate As Date, ByVal dtmEndDate As Date,
                                                ByVal strStartID As String, ByVal strEndID As String) As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = " SELECT * FROM Employee " &
                        "WHERE  dtmCreatedDate >= '" & Format(dtmStartDate, "MM/dd/yyyy") & "' " &
                        "AND dtmCreatedDate <=  " &
                        "'" & Format(dtmEndDate, "MM/dd/yyyy") & "' " &
                        "AND ID >= @strStartID AND ID <= @strEndID " &
                        " ORDER BY dtmCreatedDate DESC, EmployeeNo DESC"
                objCommand.CommandText = strSQL
                objCommand.Parameters.AddWithValue("@strStartID", strStartID)
                objCommand.Parameters.AddWithValue("@strEndID", strEndID)
                objCommand.Connection = objConnection
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Queues one employee ID for the user's FormI9 report in RptFormI9. strID is an Integer
        ''' despite its name. DeleteDataFromReportFormI9 clears the same user's queue.
        ''' </summary>
        Public Sub InsertDataToReportFormI9(ByVal strID As Integer, ByVal strUsername As String)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection

            strSql = "INSERT INTO RptFormI9 (ID, Username) VALUES (@strID, @Username)"
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@strID", strID)
            OBjCommand.Parameters.AddWithValue("@Username", strUsername)
            OBjCommand.ExecuteNonQuery()

            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Removes every RptFormI9 row queued under this username and leaves the rows of other
        ''' users in place.
        ''' </summary>
        Public Sub DeleteDataFromReportFormI9(ByVal strUsername As String)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection
            strSql = "DELETE FROM RptFormI9" &
                " WHERE Username = @Username"
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@Username", strUsername)
            OBjCommand.ExecuteNonQuery()
            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Queues one employee ID under a username in RptFormW4, the same way as the FormI9 queue.
        ''' </summary>
        Public Sub InsertDataToReportFormW4(ByVal strID As Integer, ByVal strUsername As String)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection

            strSql = "INSERT INTO RptFormW4 (ID, Username) VALUES (@strID, @Username)"
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@strID", strID)
            OBjCommand.Parameters.AddWithValue("@Username", strUsername)
            OBjCommand.ExecuteNonQuery()

            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Clears this user's RptFormW4 queue. Rows queued under other usernames stay.
        ''' </summary>
        Public Sub DeleteDataFromReportFormW4(ByVal strUsername As String)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection
            strSql = "DELETE FROM RptFormW4" &
                " WHERE Username = @Username"
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@Username", strUsername)
            OBjCommand.ExecuteNonQuery()
            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Queues one employee for badge printing. GetBadgeReportTemplateMultiEmployee reads every
        ''' RptBadge row of the current user, so rows left from an earlier run print again unless
        ''' DeleteDataFromReportBadge runs first.
        ''' </summary>
        Public Sub InsertDataToReportBadge(ByVal strID As Integer, ByVal strUsername As String)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection

            strSql = "INSERT INTO RptBadge (ID, Username) VALUES (@strID, @Username)"
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@strID", strID)
            OBjCommand.Parameters.AddWithValue("@Username", strUsername)
            OBjCommand.ExecuteNonQuery()

            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Clears this user's RptBadge rows and leaves the rows queued under other usernames.
        ''' </summary>
        Public Sub DeleteDataFromReportBadge(ByVal strUsername As String)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection
            strSql = "DELETE FROM RptBadge" &
                " WHERE Username = @Username"
            OBjCommand.CommandText = strSql
            OBjCommand.Parameters.AddWithValue("@Username", strUsername)
            OBjCommand.ExecuteNonQuery()
            objConnection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Badge data for one employee. appPath is the directory of the running assembly and is
        ''' prefixed to EmployeeImage to form EmployeeImageReportNew; a NULL EmployeeImage makes
        ''' that column NULL. The LEFT JOIN ON 1 = 1 attaches CompanyName from every
        ''' CompanyInformation row, and keeps the employee with a NULL CompanyName when that table
        ''' is empty.
        ''' </summary>
        Public Function GetBadgeReportByEmployeeID(ByVal strID As String) As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Dim appPath As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT E.FirstName, E.MiddleName, E.LastName, E.strCustomFieldValue1, " &
                    " E.EmployeeNo, E.BadgeNo, E.EmployeeImageReport, E.dtmCreatedDate, C.CompanyName, @appPath + '\' + E.EmployeeImage as " &
                    " EmployeeImageReportNew FROM Employee E LEFT JOIN CompanyInformation C ON 1 = 1 WHERE E.ID = @strID"

                objCommand.Connection = objConnection
                objCommand.CommandText = strSQL
                ' The path goes to the server as a parameter, so a quote or other special
                ' character in the folder name cannot change the statement.
                objCommand.Parameters.AddWithValue("@appPath", appPath)
                objCommand.Parameters.AddWithValue("@strID", strID)
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Same columns as GetBadgeReportByEmployeeID for employees queued in RptBadge. It does not
        ''' filter by username, so it includes every user's queue, and an employee queued twice
        ''' appears twice because the join matches each queue row.
        ''' </summary>
        Public Function GetBadgeReportMultiEmployee() As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Dim appPath As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT E.FirstName, E.MiddleName, E.LastName, E.strCustomFieldValue1, " &
                    " E.EmployeeNo, E.BadgeNo, E.EmployeeImageReport, E.dtmCreatedDate, C.CompanyName, @appPath + '\' + E.EmployeeImage as " &
                    " EmployeeImageReportNew FROM Employee E LEFT JOIN CompanyInformation C ON 1 = 1 " &
                    "INNER JOIN RptBadge Rpt ON E.ID = Rpt.ID"

                objCommand.Connection = objConnection
                objCommand.CommandText = strSQL
                objCommand.Parameters.AddWithValue("@appPath", appPath)
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        Public Function GetBadgeReportTemplateByEmployeeID(ByVal strID As String) As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Dim appPath As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = String.Empty

                ' A NULL SecondLastName fails the = '' test, and the ELSE branch then adds NULL,
                ' so LastName, FullName and strFullNameTORLALIA come back NULL. NULL MiddleName behaves
                ' the same way in FirstNameMiddleName. With LastName "X" and SecondLastName "Y",
                ' LastName is "X Y", and FullName appends ", " and the first and middle names.
                ' BadgeNoSequence joins BadgeNo and strSequence and left-pads the result with
                ' zeros to twelve characters: "1234" and "01" give "000000123401", and a longer
                ' value keeps only its last twelve characters. strTopLeftColumnType decides
                ' strYear. '1' gives the year text, and '2' gives the creation date as dd-mm-yyyy,
                ' using style 103's dd/mm/yyyy with the slashes replaced. '3' gives the phone
                ' number, '4' gives year and phone joined by " / ", and anything else gives ''.
                ' strExpired is one year after dtmDateHire. CreatedDate and LastPrint both come
                ' from dtmCreatedDate.
                strSQL = "SELECT E.ID" &
                    ", COALESCE(E.BadgeNo,'') as BadgeNo" &
                    ", 'Emp #  ' + COALESCE(E.EmployeeNo,'') as EmployeeNo" &
                    ", COALESCE(E.EmployeeNo,'') as EmpNo" &
                    " , COALESCE(E.FirstName,'') as FirstName" &
                    ", COALESCE(E.MiddleName,'') as MiddleName" &
                    ", CASE WHEN E.SecondLastName = '' THEN E.LastName ELSE E.LastName + ' ' + E.SecondLastName END as LastName " &
                    ", COALESCE(E.EmployeeImage,'') as EmployeeImage, '' as BadgeImage" &
                    " , @appPath + '\' + E.EmployeeImage as EmployeeImageReport, '' as BadgeImageReport" &
                    " , COALESCE(CONVERT(NVARCHAR(10), E.dtmCreatedDate, 101),'') as CreatedDate" &
                    " , COALESCE(CONVERT(NVARCHAR(10), E.dtmCreatedDate, 101),'') as LastPrint" &
                    " , COALESCE(E.strCustomFieldValue1,'') as strCustomFieldValue1" &
                    " , C.CompanyName as CompanyName, C.CompanyLogo,C.CompanyLogoImage" &
                    " , CASE WHEN E.MiddleName = '' THEN E.FirstName ELSE E.FirstName + ' ' + E.MiddleName END as FirstNameMiddleName " &
                    ", CASE WHEN E.SecondLastName = '' THEN E.LastName ELSE E.LastName + ' ' + E.SecondLastName END + ', ' + CASE WHEN E.MiddleName = '' THEN E.FirstName ELSE E.FirstName + ' ' + E.MiddleName END as FullName" &
                    " , 'Badge #  ' + E.BadgeNo as BadgeNoText" &
                    " , CASE WHEN C.strTopLeftColumnType = '1' THEN C.strYear WHEN C.strTopLeftColumnType = '2' THEN REPLACE(CONVERT(NVARCHAR(10), E.dtmCreatedDate, 103), '/', '-')" &
                    " WHEN C.strTopLeftColumnType = '3' THEN COALESCE(C.strPhoneNo,'')" &
                    " WHEN C.strTopLeftColumnType = '4' THEN COALESCE(C.strYear,'') + ' / ' + COALESCE(C.strPhoneNo,'')" &
                    " ELSE '' END as strYear" &
                    " , COALESCE(C.strCrew,'') as strCrew" &
                    " , COALESCE(C.strDescription,'') as strDescription" &
                    " , RIGHT ('000000000000'+(BadgeNo+strSequence), 12)  as BadgeNoSequence" &
                    " , strSequence" &
                    " , FORMAT(dtmDateHire,'MM/dd/yy') as strHired" &
                    " , FORMAT(DATEADD(year,1,dtmDateHire),'MM/dd/yy') as strExpired" &
                    " , E.Position as strJob" &
                    ", 'No.EMPLEADO : ' + COALESCE(E.BadgeNo,'') as strEmpleadoNo" &
                    ", 'R.F.C : ' + COALESCE(E.strRFC,'') as strRFC" &
                    ", 'IMSS  : ' + COALESCE(E.strIMSS,'') as strIMSS" &
                    ", 'NSS : ' + COALESCE(E.strNSS,'') as strNSS" &
                    ", CASE WHEN E.MiddleName = '' THEN E.FirstName + ' ' + CASE WHEN E.SecondLastName = '' THEN E.LastName ELSE E.LastName + ' ' + E.SecondLastName END ELSE E.FirstName + ' ' + E.MiddleName + ' ' + CASE WHEN E.SecondLastName = '' THEN E.LastName ELSE E.LastName + ' ' + E.SecondLastName END END as strFullNameTORLALIA" &
                    ", dtmDateHire" &
                    " FROM Employee E INNER JOIN CompanyInformation C ON 1 = 1 WHERE E.ID = @strID"

                ' This query uses an INNER JOIN to CompanyInformation, unlike
                ' GetBadgeReportByEmployeeID. The table therefore comes back empty when
                ' CompanyInformation has no rows, and the employee repeats once per row when there
                ' are several. EmpNo is the bare employee number, next to the prefixed EmployeeNo.
                objCommand.Connection = objConnection
                objCommand.CommandText = strSQL
                objCommand.Parameters.AddWithValue("@appPath", appPath)
                objCommand.Parameters.AddWithValue("@strID", strID)
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Same columns as GetBadgeReportTemplateByEmployeeID except EmpNo, for every employee
        ''' queued in RptBadge under the current user from frmMainMenu.m_strUserID. A queued ID with
        ''' no Employee row drops out of the inner join.
        ''' </summary>
        Public Function GetBadgeReportTemplateMultiEmployee() As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Dim appPath As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = String.Empty
                strSQL = "SELECT E.ID" &
                    ", COALESCE(E.BadgeNo,'') as BadgeNo" &
                    ", 'Emp #  ' + COALESCE(E.EmployeeNo,'') as EmployeeNo " &
                    ", COALESCE(E.FirstName,'') as FirstName" &
                    ", COALESCE(E.MiddleName,'') as MiddleName" &
                    ", CASE WHEN E.SecondLastName = '' THEN E.LastName ELSE E.LastName + ' ' + E.SecondLastName END as LastName " &
                    ", COALESCE(E.EmployeeImage,'') as EmployeeImage, '' as BadgeImage" &
                    " , @appPath + '\' + E.EmployeeImage as EmployeeImageReport, '' as BadgeImageReport" &
                    " , COALESCE(CONVERT(NVARCHAR(10), E.dtmCreatedDate, 101),'') as CreatedDate" &
                    " , COALESCE(CONVERT(NVARCHAR(10), E.dtmCreatedDate, 101),'') as LastPrint" &
                    " , COALESCE(E.strCustomFieldValue1,'') as strCustomFieldValue1" &
                    " , C.CompanyName as CompanyName, C.CompanyLogo,C.CompanyLogoImage" &
                    " , CASE WHEN E.MiddleName = '' THEN E.FirstName ELSE E.FirstName + ' ' + E.MiddleName END as FirstNameMiddleName " &
                    ", CASE WHEN E.SecondLastName = '' THEN E.LastName ELSE E.LastName + ' ' + E.SecondLastName END + ', ' + CASE WHEN E.MiddleName = '' THEN E.FirstName ELSE E.FirstName + ' ' + E.MiddleName END as FullName" &
                    " , 'Badge #  ' + E.BadgeNo as BadgeNoText" &
                    " , CASE WHEN C.strTopLeftColumnType = '1' THEN C.strYear WHEN C.strTopLeftColumnType = '2' THEN REPLACE(CONVERT(NVARCHAR(10), E.dtmCreatedDate, 103), '/', '-')" &
                    " WHEN C.strTopLeftColumnType = '3' THEN COALESCE(C.strPhoneNo,'')" &
                    " WHEN C.strTopLeftColumnType = '4' THEN COALESCE(C.strYear,'') + ' / ' + COALESCE(C.strPhoneNo,'')" &
                    " ELSE '' END as strYear" &
                    " , COALESCE(C.strCrew,'') as strCrew" &
                    "    , COALESCE(C.strDescription,'') as strDescription" &
                    "    , RIGHT ('000000000000'+(BadgeNo+strSequence), 12) as BadgeNoSequence" &
                    "    , strSequence" &
                    "    , FORMAT(dtmDateHire,'MM/dd/yy') as strHired " &
                    "    , FORMAT(DATEADD(year,1,dtmDateHire),'MM/dd/yy') as strExpired" &
                    ", E.Position as strJob" &
                    ", 'No.EMPLEADO : ' + COALESCE(E.BadgeNo,'') as strEmpleadoNo" &
                    ", 'R.F.C : ' + COALESCE(E.strRFC,'') as strRFC" &
                    ", 'IMSS  : ' + COALESCE(E.strIMSS,'') as strIMSS" &
                    ", 'NSS : ' + COALESCE(E.strNSS,'') as strNSS" &
                    ", CASE WHEN E.MiddleName = '' THEN E.FirstName + ' ' + CASE WHEN E.SecondLastName = '' THEN E.LastName ELSE E.LastName + ' ' + E.SecondLastName END ELSE E.FirstName + ' ' + E.MiddleName + ' ' + CASE WHEN E.SecondLastName = '' THEN E.LastName ELSE E.LastName + ' ' + E.SecondLastName END END as strFullNameTORLALIA" &
                    ", dtmDateHire" &
                    " FROM Employee E INNER JOIN CompanyInformation C ON 1 = 1 " &
                    "INNER JOIN RptBadge Rpt ON E.ID = Rpt.ID" &
                    " WHERE Rpt.Username = @Username "
                objCommand.Connection = objConnection
                objCommand.CommandText = strSQL
                objCommand.Parameters.AddWithValue("@appPath", appPath)
                ' If(..., String.Empty) turns a Nothing user ID into "", so the parameter always
                ' carries a value. In that case it matches only rows queued under an empty
                ' username.
                objCommand.Parameters.AddWithValue("@Username", If(frmMainMenu.m_strUserID, String.Empty))
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Daily report rows: employees created within the window, across all companies, oldest
        ''' first. The company name comes from CompanyInformation through the same ON 1 = 1 left
        ''' join as the badge queries.
        ''' </summary>
        Public Function GetReportDaily(ByVal dtmStartDate As Date, ByVal dtmEndDate As Date) As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT E.FirstName, E.MiddleName, E.LastName, " &
                    " E.EmployeeNo, E.BadgeNo, E.EmployeeImageReport, E.dtmCreatedDate, C.CompanyName " &
                    " FROM Employee E LEFT JOIN CompanyInformation C ON 1 = 1 WHERE dtmCreatedDate >= " &
                    "'" & Format(dtmStartDate, "MM/dd/yyyy") & "' AND dtmCreatedDate <=  " &
                    "'" & Format(dtmEndDate, "MM/dd/yyyy") & "' ORDER BY E.dtmCreatedDate ASC"
                objCommand.Connection = objConnection
                objCommand.CommandText = strSQL
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' New-hire report. A row qualifies if it was created between dtmStartDate and midnight at
        ''' the start of dtmEndDate, or updated on any day from dtmStartDate through dtmEndDate. The
        ''' update window ends at the midnight after dtmEndDate, so an update late on the last day
        ''' counts, while a creation at the same hour does not. strEmployeeName joins LastName A,
        ''' SecondLastName B and FirstName C with an empty MiddleName as "A B, C".
        ''' </summary>
        Public Function GetReportNewHire(ByVal dtmStartDate As Date, ByVal dtmEndDate As Date, ByVal strNewHire As String) As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Dim objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                ' The LEFT JOIN keeps an employee that has no FormW4 row, shown with "Not Define"
                ' and NULL dependents. An employee with two FormW4 rows appears twice.
                Dim strSQL As String = "SELECT E.*, C.CompanyName " & _
                                            " , CASE WHEN E.SecondLastName = '' THEN E.LastName ELSE E.LastName + ' ' + E.SecondLastName END + ', ' + CASE WHEN E.MiddleName = '' THEN E.FirstName ELSE E.FirstName + ' ' + E.MiddleName END as strEmployeeName " & _
                                            " , FORMAT(dtmDateHire,'MM/dd/yy') as strHire " & _
                                            " , FORMAT(dtmBOD,'MM/dd/yy') as strBOD " & _
                                            " , CASE WHEN F.MaritalStatus = '1' THEN 'Single' WHEN F.MaritalStatus = '2' THEN 'Married' WHEN F.MaritalStatus = '3' THEN 'Married Withhold' " & _
                                            " ELSE 'Not Define' END as strMaritalStatus " & _
                                            " , CASE WHEN E.Gender = 'M' THEN 'Male' WHEN E.Gender = 'F' THEN 'Female' ELSE 'Not Define' END as strGender " & _
                                            " , E.Address + ', ' + E.City + ', ' + E.State + ', ' + E.PostalCode as strAddress " & _
                                            " , E.strCompanyName, E.Position as strJob, F.TotalNumberAllowance as strDependents " & _
                                            " , CASE WHEN E.H2A = '1' THEN 'Yes' " & _
                                            " ELSE 'No' END as strH2A " & _
                                            " FROM Employee E LEFT JOIN CompanyInformation C ON 1 = 1 " & _
                                            " LEFT JOIN FormW4 F ON E.ID = F.EmployeeID " & _
                                            " WHERE ( " & _
                                                   "(dtmCreatedDate >= '" & Format(dtmStartDate, "MM/dd/yyyy") & "' AND dtmCreatedDate <=  " & _
                "'" & Format(dtmEndDate, "MM/dd/yyyy") & "') " & _
                                                    "OR (dtmUpdatedDate >= '" & Format(dtmStartDate, "MM/dd/yyyy") & "' AND dtmUpdatedDate <  " & _
                "'" & Format(dtmEndDate.AddDays(1), "MM/dd/yyyy") & "')" & _
                                            " ) " & _
                                            " AND strCompanyName LIKE @strCompanyName "
                ' "0" asks for rows whose NewHire is not '1'. Rows with a NULL NewHire fail both
                ' tests, because a comparison with NULL is never true, so they appear in neither
                ' variant. Any other strNewHire value, "" included, selects NewHire = '1'.
                If strNewHire = "0" Then
                    strSQL = strSQL & " AND NewHire <> '1' "
                Else
                    strSQL = strSQL & " AND NewHire = '1' "
                End If

                ' VB identifiers ignore case, so strSql here is the same variable as strSQL above.
                ' The ORDER BY is appended after the NewHire condition because it has to end the
                ' statement.
                strSql = strSql & " ORDER BY E.dtmCreatedDate ASC"
                objCommand.Connection = objConnection
                objCommand.CommandText = strSQL
                ' Unlike GetReportDaily, this report is limited to the main menu's company through
                ' the usual substring match.
                objCommand.Parameters.AddWithValue("@strCompanyName", "%" & frmMainMenu.GetCompanyName & "%")
                Dim objAdapter As New SqlDataAdapter(objCommand)
                Try
                    objAdapter.Fill(dtList)
                Finally
                    objConnection.Close()
                End Try
            Catch
            End Try
            Return dtList
        End Function

        ''' <summary>
        ''' Returns the IDs of employees whose EmployeeNo appears in the list written into the
        ''' query. On failure it shows the exception text in a message box and reaches the end of
        ''' the function without a Return, so the caller receives Nothing, not an empty table.
        ''' </summary>
        Public Function Get2014ErrorData() As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT ID " &
                    " FROM Employee " &
                    "WHERE EmployeeNo IN ('8366','5656','7982','6566','8314','8324','6843','8257','8163','8515','6860','8171','8379','8365')"
                objCommand.Connection = objConnection
                objCommand.CommandText = strSQL
                Dim objAdapter As New SqlDataAdapter(objCommand)
                objAdapter.Fill(dtList)
                objConnection.Close()
                Return dtList
                End Using
            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try
        End Function

        ''' <summary>
        ''' Same as Get2014ErrorData but for the single employee number in its list. A failure again
        ''' gives a message box and a Nothing result.
        ''' </summary>
        Public Function Get2014ErrorData2() As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT ID " &
                    " FROM Employee " &
                    "WHERE EmployeeNo IN ('8511')"
                objCommand.Connection = objConnection
                objCommand.CommandText = strSQL
                Dim objAdapter As New SqlDataAdapter(objCommand)
                objAdapter.Fill(dtList)
                objConnection.Close()
                Return dtList
                End Using
            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try
        End Function

        ''' <summary>
        ''' Returns BadgeNo instead of ID, for the same employee-number list as Get2014ErrorData.
        ''' Failures behave the same way.
        ''' </summary>
        Public Function Get2014ErrorDataBadgeNo() As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT BadgeNo " &
                    " FROM Employee " &
                    "WHERE EmployeeNo IN ('8366','5656','7982','6566','8314','8324','6843','8257','8163','8515','6860','8171','8379','8365')"
                objCommand.Connection = objConnection
                objCommand.CommandText = strSQL
                Dim objAdapter As New SqlDataAdapter(objCommand)
                objAdapter.Fill(dtList)
                objConnection.Close()
                Return dtList
                End Using
            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try
        End Function

        ''' <summary>
        ''' Returns BadgeNo for the single employee number used by Get2014ErrorData2. Failures
        ''' behave the same way.
        ''' </summary>
        Public Function Get2014ErrorDataBadgeNo2() As DataTable

            Dim dtList As DataTable = New DataTable
            Try
                Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                Dim strSQL As String = "SELECT BadgeNo " &
                    " FROM Employee " &
                    "WHERE EmployeeNo IN ('8511')"
                objCommand.Connection = objConnection
                objCommand.CommandText = strSQL
                Dim objAdapter As New SqlDataAdapter(objCommand)
                objAdapter.Fill(dtList)
                objConnection.Close()
                Return dtList
                End Using
            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try
        End Function

        Public Sub Fix2014ErrorData(ByVal strID As String)
            Dim objConnection As System.Data.SqlClient.SqlConnection = Nothing
            Try
                objConnection = New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                objCommand.Connection = objConnection
                Dim objAdapter As SqlDataAdapter
                Dim strSql As String = ""
                objAdapter = New SqlDataAdapter(objCommand)
                strSQL = "UPDATE Employee SET " &
                " LastUpdateTime = '20150119'+Substring(LastUpdateTime,9,6) " & _
                ",dtmCreatedDate = '2015-01-19 00:00:00.000' " & _
                " WHERE ID = @ID"
                objCommand.CommandText = strSql
                objCommand.Parameters.AddWithValue("@ID", strID)
                objCommand.ExecuteNonQuery()

                strSQL = "UPDATE FormW4 SET " &
                " EmployeeSignatureDate = '2015-01-19 00:00:00.000' " & _
                " WHERE EmployeeID = @ID2"
                objCommand.CommandText = strSql
                objCommand.Parameters.AddWithValue("@ID2", strID)
                objCommand.ExecuteNonQuery()

                strSQL = "UPDATE FormI9 SET " &
                " S1EmployeeSignatureDate = '2015-01-19 00:00:00.000' " & _
                ",S1dtmPreparerSignatureDate = '2015-01-19 00:00:00.000' " & _
                ",S2dtmCertificationBeganEmploymentDate = '2015-01-19 00:00:00.000' " & _
                ",S2dtmCertificationDate = '2015-01-19 00:00:00.000' " & _
                ",S3SignatureDate = '2015-01-19 00:00:00.000' " & _
                " WHERE EmployeeID = @ID3"
                objCommand.CommandText = strSql
                objCommand.Parameters.AddWithValue("@ID3", strID)
                objCommand.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString())
            Finally
                If objConnection IsNot Nothing Then objConnection.Close()
            End Try
        End Sub

        ''' <summary>
        ''' For the answers stored under BadgeID = strID, sets Answer of items ITEM049, ITEM025,
        ''' ITEM093 and ITEM094 to the same fixed timestamp text as Fix2014ErrorData, leaving the
        ''' rows of other items untouched. Despite the parameter name, strID is compared with
        ''' BadgeID. Four statements share one command, hence the four parameter names. Errors are
        ''' shown, not rethrown.
        ''' </summary>
        Public Sub Fix2014ErrorDataQdanA(ByVal strID As String)
            Dim objConnection As System.Data.SqlClient.SqlConnection = Nothing
            Try
                objConnection = New System.Data.SqlClient.SqlConnection(strConnection)
                objConnection.Open()
                Dim objCommand As New SqlCommand
                objCommand.Connection = objConnection
                Dim objAdapter As SqlDataAdapter
                Dim strSql As String = ""
                objAdapter = New SqlDataAdapter(objCommand)
                strSQL = "UPDATE QuestionaireAnswer SET " &
                 " Answer = '2015-01-19 00:00:00.000'" & _
                " WHERE ItemID = 'ITEM049' AND BadgeID = @ID"
                objCommand.CommandText = strSql
                objCommand.Parameters.AddWithValue("@ID", strID)
                objCommand.ExecuteNonQuery()

                strSQL = "UPDATE QuestionaireAnswer SET " &
                 " Answer = '2015-01-19 00:00:00.000'" & _
                " WHERE ItemID = 'ITEM025' AND BadgeID = @ID2"
                objCommand.CommandText = strSql
                objCommand.Parameters.AddWithValue("@ID2", strID)
                objCommand.ExecuteNonQuery()

                strSQL = "UPDATE QuestionaireAnswer SET " &
                 " Answer = '2015-01-19 00:00:00.000'" & _
                " WHERE ItemID = 'ITEM093' AND BadgeID = @ID3"
                objCommand.CommandText = strSql
                objCommand.Parameters.AddWithValue("@ID3", strID)
                objCommand.ExecuteNonQuery()

                strSQL = "UPDATE QuestionaireAnswer SET " &
                 " Answer = '2015-01-19 00:00:00.000'" & _
                " WHERE ItemID = 'ITEM094' AND BadgeID = @ID4"
                objCommand.CommandText = strSql
                objCommand.Parameters.AddWithValue("@ID4", strID)
                objCommand.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString())
            Finally
                If objConnection IsNot Nothing Then objConnection.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Returns the employee's FormI9 apartment number. It gives "" when there is no FormI9 row,
        ''' and also when the column is NULL, through COALESCE. With several FormI9 rows, the last
        ''' one read wins. This is the read side of UpdateAptNo.
        ''' </summary>
        Public Function getAptNoByEmployeeID(ByVal strID As String) As String
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim strSql As String
            strSql = "SELECT COALESCE(S1AptNo,'') as S1AptNo FROM FormI9 WHERE EmployeeID = @strID"
            Dim objCommand As New SqlCommand
            objCommand.CommandText = strSql
            objCommand.Connection = objConnection
            objCommand.Parameters.AddWithValue("@strID", strID)
            Dim strAptNo As String = ""
            Dim objDataReader As SqlDataReader = objCommand.ExecuteReader
            Try
                While objDataReader.Read()
                    strAptNo = objDataReader("S1AptNo")
                End While
            Catch ex As Exception
                Throw ex
            Finally
                If objDataReader.IsClosed = False Then
                    objDataReader.Close()
                End If
            End Try
            objConnection.Close()
            Return strAptNo
            End Using
        End Function

        ''' <summary>
        ''' Overload that selects rows by BadgeNo and EmployeeNo together. Every row with that pair
        ''' gets the file name, and when nothing matches the table is left unchanged without any
        ''' error.
        ''' </summary>
        Public Sub UpdatePDFFileName(ByVal strBadgeNo As String, ByVal strEmployeeNo As String, ByVal strFileName As String)
            Using objConnection As New System.Data.SqlClient.SqlConnection(strConnection)
            objConnection.Open()
            Dim OBjCommand As System.Data.SqlClient.SqlCommand
            Dim strSql As String = String.Empty
            OBjCommand = New System.Data.SqlClient.SqlCommand
            OBjCommand.Connection = objConnection
            OBjCommand.CommandText = "UPDATE Employee SET strPDFfileName = @strFileName WHERE BadgeNo=@strBadgeNo AND EmployeeNo=@strEmployeeNo"
            OBjCommand.Parameters.AddWithValue("@strBadgeNo", strBadgeNo)
            OBjCommand.Parameters.AddWithValue("@strEmployeeNo", strEmployeeNo)
            OBjCommand.Parameters.AddWithValue("@strFileName", strFileName)
            OBjCommand.ExecuteNonQuery()

            objConnection.Close()
            End Using
        End Sub

#End Region
    End Class

End Namespace
