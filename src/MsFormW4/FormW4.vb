' Reads employee and FormW4 data from SQL Server for reports and edit screens, and writes FormW4
' edits back. Each method opens its own SqlConnection from Setting.strConnection and closes it
' when done, so calls share no connection. The two report methods return a DataTable and swallow
' any error, which leaves an empty or partly filled table. getDatByID rethrows errors and fills a
' FormW4Data through WinFunction. Update, Insert and Delete each pass an action name to
' p_UpdateData, which builds the command for that name and runs it.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection

Namespace MsFormW4
Public Class FormW4

    ''' <summary>
    ''' Returns the report rows for one employee. strDate picks the source of the dtmCreatedDate
    ''' column, and any failure returns an empty table instead of raising an error.
    ''' </summary>
    Public Function GetReportByEmployeeID(strID As String, strDate As String) As DataTable
        Dim dt As New DataTable

        Try

            ' The directory of the assembly's CodeBase is passed as @strPath. The query adds a
            ' backslash and E.EmployeeSignature to it to build EmployeeSignatureReportNew.
            Dim strPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.CodeBase)

            ' This is the default date column. An empty DateHire falls back to dtmCreatedDate, so
            ' DateHire '' gives the creation date and any other DateHire is used as it is. Any
            ' strDate other than the three values below keeps this default.
            Dim strDateColumn = ", CASE WHEN E.DateHire = '' THEN E.dtmCreatedDate ELSE E.DateHire END as dtmCreatedDate"

            If strDate = "Today Date" Then
                strDateColumn = ", GETDATE() as dtmCreatedDate "
            ElseIf strDate = "Creation Date" Then
                strDateColumn = ", E.dtmCreatedDate as dtmCreatedDate "
            ElseIf strDate = "Date Hire" Then
                strDateColumn = ", E.DateHire as dtmCreatedDate "
            End If

            Dim sql As String
            Dim cnn As New SqlConnection(Setting.strConnection)
            cnn.Open()

            Dim cms As New SqlCommand

            ' A non-empty MiddleName joins with a comma, so "Ann" and "Marie" become "Ann, Marie".
            ' With no FormI9 row, I9.S1AptNo is NULL, and ISNULL then leaves Address as E.Address
            ' alone. The ON 1 = 1 joins repeat each employee once for every settings and company
            ' row, so two settings rows give two result rows.
            sql = "SELECT CASE WHEN E.MiddleName <> '' " &
                        "THEN E.FirstName + ', ' + E.MiddleName " &
                        "ELSE E.FirstName " &
                  "END as FirstName, " &
                  "E.LastName, " &
                  " E.Address + ISNULL(' ' + I9.S1AptNo, '') as Address, " &
                  "E.City + ', ' + E.State + ', ' + E.PostalCode as City, " &
                  "E.SocialSecurityNo, E.EmployeeSignature, E.EmployeeSignatureReport, " &
                  "  F.*, " &
                  " CI.CompanyName + ', ' + SP.EmployerStreetNameAndNo + ', ' + SP.EmployerCity + ', ' + SP.EmployerState + ', ' + SP.EmployerZipCode as EmployerNameAndAddress, " &
                  " SP.EmployerOfficeCode, SP.EmployerIdentificationNumber, SP.EmployerUseInReport, @strPath + '\' + E.EmployeeSignature as  EmployeeSignatureReportNew" &
                  strDateColumn &
                  " FROM Employee E " &
                  "LEFT JOIN FormW4 F " &
                  "ON E.ID = F.EmployeeID " &
                  "LEFT JOIN FormI9 I9 " &
                  "ON E.ID = I9.EmployeeID " &
                  "LEFT JOIN SettingPreparerAndEmployer SP " &
                  "ON 1 = 1 " &
                  "LEFT JOIN CompanyInformation CI " &
                  "ON 1 = 1 " &
                  "WHERE E.ID = @strID"

            ' Under SQL Server's default NULL handling, a + concatenation with any NULL part is
            ' NULL. So EmployerNameAndAddress is NULL when there is no settings or company row,
            ' and City is NULL if any of City, State or PostalCode is NULL.
            cms.Connection = cnn
            cms.CommandText = sql
            cms.Parameters.AddWithValue("@strID", strID)
            cms.Parameters.AddWithValue("@strPath", strPath)

            Dim das As New SqlDataAdapter(cms)
            Try
                ' Fill leaves an already open connection open, which is why the Finally closes it.
                ' The Finally runs whether or not Fill throws, and any exception then reaches the
                ' outer empty Catch.
                das.Fill(dt)
            Finally
                cnn.Close()
            End Try


        Catch


        End Try

        ' If Open or Fill fails, dt has no rows and may have no columns, so callers cannot tell a
        ' failure from an employee with no match.
        Return dt

    End Function

    ''' <summary>
    ''' Returns report rows for every employee that has a row in RptFormW4, because the INNER JOIN
    ''' drops the rest. There is no WHERE and no date choice, so dtmCreatedDate always uses the
    ''' DateHire fallback. EmployerNameAndAddress here leaves out EmployerStreetNameAndNo.
    ''' </summary>
    Public Function GetReportMultiEmployee() As DataTable
        Dim dt As New DataTable

        Try

            Dim strPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.CodeBase)

            Dim sql As String
            Dim cnn As New SqlConnection(Setting.strConnection)
            cnn.Open()

            Dim cms As New SqlCommand

            sql = "SELECT CASE WHEN E.MiddleName <> '' " &
                        "THEN E.FirstName + ', ' + E.MiddleName " &
                        "ELSE E.FirstName " &
                  "END as FirstName, " &
                  "E.LastName, " &
                  " E.Address + ISNULL(' ' + I9.S1AptNo, '') as Address, " &
                  "E.City + ', ' + E.State + ', ' + E.PostalCode as City, " &
                  "E.SocialSecurityNo, E.EmployeeSignature, E.EmployeeSignatureReport, " &
                  "CASE WHEN E.DateHire = '' THEN E.dtmCreatedDate ELSE E.DateHire END as dtmCreatedDate, " &
                  " F.*, " &
                  "CI.CompanyName + ', ' + SP.EmployerCity + ', ' + SP.EmployerState + ', ' + SP.EmployerZipCode as EmployerNameAndAddress, " &
                  " SP.EmployerOfficeCode, SP.EmployerIdentificationNumber, SP.EmployerUseInReport, @strPath + '\' + E.EmployeeSignature as  EmployeeSignatureReportNew  FROM Employee E " &
                  "LEFT JOIN FormW4 F " &
                  "ON E.ID = F.EmployeeID " &
                  "LEFT JOIN FormI9 I9 " &
                  "ON E.ID = I9.EmployeeID " &
                  "INNER JOIN RptFormW4 Rpt " &
                  "ON E.ID = Rpt.ID " &
                  "LEFT JOIN SettingPreparerAndEmployer SP " &
                  "ON 1 = 1 " &
                  "LEFT JOIN CompanyInformation CI " &
                  "ON 1 = 1"

            cms.Connection = cnn
            cms.CommandText = sql
            cms.Parameters.AddWithValue("@strPath", strPath)

            Dim das As New SqlDataAdapter(cms)
            Try
                das.Fill(dt)
            Finally
                cnn.Close()
            End Try


        Catch


        End Try

        Return dt

    End Function

    ''' <summary>
    ''' Loads one employee's name, address and signature together with all FormW4 columns into a new
    ''' FormW4Data, and rethrows any database error to the caller.
    ''' </summary>
    Public Function getDatByID(strID As String) As FormW4Data

        Dim dt As New DataTable

        Try

            Using cnn As New SqlConnection(Setting.strConnection)
            cnn.Open()

            Dim sql As String = "SELECT E.FirstName, E.MiddleName, E.LastName, " &
                " E.Address, E.City, E.State, E.PostalCode, E.SocialSecurityNo, E.EmployeeSignature, " &
                " F.* " &
                "FROM Employee E " &
                "LEFT JOIN FormW4 F " &
                "ON E.ID = F.EmployeeID " &
                "WHERE E.ID = @strID"

            Dim cms As New SqlCommand
            cms.Connection = cnn
            cms.CommandText = sql
            cms.Parameters.AddWithValue("@strID", strID)

            Dim data As SqlDataReader = cms.ExecuteReader
            Dim objData As FormW4Data = Nothing

            Dim objWinFuntion As New WinFunction

            Try
                ' Only the first row is read, so if the LEFT JOIN returns several FormW4 rows for
                ' the employee, the others are ignored.
                data.Read()
                objData = New FormW4Data
                objWinFuntion.p_SetDataFromSqlReader(objData, data)

            Catch ex As Exception
                Throw ex
            Finally
                ' The reader is closed before the connection on both the success and failure
                ' paths. The Using block then disposes the connection, which has no further effect
                ' after Close.
                If Not data.IsClosed Then
                    data.Close()
                End If
                cnn.Close()
            End Try

            Return objData
            End Using

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Update, Insert and Delete differ only in the action name they pass to p_UpdateData.
    ''' </summary>
    Public Sub Update(objData As FormW4Data)
        p_UpdateData("Edit", objData)
    End Sub

    Public Sub Insert(objData As FormW4Data)
        p_UpdateData("New", objData)
    End Sub

    Public Sub Delete(strID As String)
        Dim objData As New FormW4Data
        ' CInt throws for text that is not a number, so a bad strID fails before any connection is
        ' opened.
        objData.EmployeeID = CInt(strID)
        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' Opens a connection, fills cms according to par_function and runs it with ExecuteNonQuery.
    ''' The Finally closes the connection whether or not the command succeeds.
    ''' </summary>
    Private Sub p_UpdateData(par_function As String, objData As FormW4Data)
        Dim cnn As New SqlConnection(Setting.strConnection)
        cnn.Open()

        Dim sql As String = String.Empty
        Dim cms As New SqlCommand
        cms.Connection = cnn

        If par_function = "New" Then
        ElseIf par_function = "Edit" Then
            ' Writes only FormW4 columns, to the row whose EmployeeID matches. The name and
            ' address fields of objData are not saved, and if no row matches, nothing changes and
            ' no error is raised.
            sql = "Update FormW4 SET MaritalStatus = @MaritalStatus, " &
                      "LastNameDifferent = @LastNameDifferent, TotalNumberAllowance = @TotalNumberAllowance, " &
                      "AdditionalAmount = @AdditionalAmount, Exemption = @Exemption, " &
                      "EmployeeNameAndAddress = @EmployeeNameAndAddress, " &
                      "EmployeeOfficeCode = @EmployeeOfficeCode, EIN = @EIN, EmployeeSignatureDate = @EmployeeSignatureDate, " &
                      "WorkingState = @WorkingState, " &
                      " strDependentsNumberChildren = @strDependentsNumberChildren, strDependentsOther = @strDependentsOther, " &
                      "strOtherIncome = @strOtherIncome, strDeduction = @strDeduction, strExtraWithholding = @strExtraWithholding " &
                      "WHERE EmployeeID = @strID"
            cms.CommandText = sql
            cms.Parameters.AddWithValue("@strID", objData.EmployeeID)
            cms.Parameters.AddWithValue("@MaritalStatus", objData.MaritalStatus)
            cms.Parameters.AddWithValue("@LastNameDifferent", objData.LastNameDifferent)
            cms.Parameters.AddWithValue("@TotalNumberAllowance", objData.TotalNumberAllowance)
            cms.Parameters.AddWithValue("@AdditionalAmount", objData.AdditionalAmount)
            cms.Parameters.AddWithValue("@Exemption", objData.Exemption)
            cms.Parameters.AddWithValue("@EmployeeNameAndAddress", objData.EmployeeNameAndAddress)
            cms.Parameters.AddWithValue("@EmployeeOfficeCode", objData.EmployeeOfficeCode)
            cms.Parameters.AddWithValue("@EIN", objData.EIN)
            ' Parameters are matched by name, so the order of these calls does not matter. Each
            ' value's .NET type sets the SQL type, so Strings go as nvarchar, the Date as datetime
            ' and EmployeeID as int.
            cms.Parameters.AddWithValue("@EmployeeSignatureDate", objData.EmployeeSignatureDate)

            cms.Parameters.AddWithValue("@WorkingState", objData.WorkingState)
            cms.Parameters.AddWithValue("@strDependentsNumberChildren", objData.strDependentsNumberChildren)
            cms.Parameters.AddWithValue("@strDependentsOther", objData.strDependentsOther)
            cms.Parameters.AddWithValue("@strOtherIncome", objData.strOtherIncome)
            cms.Parameters.AddWithValue("@strDeduction", objData.strDeduction)
            cms.Parameters.AddWithValue("@strExtraWithholding", objData.strExtraWithholding)

        ElseIf par_function = "Delete" Then

        End If

        Try
            cms.ExecuteNonQuery()
        Finally
            cnn.Close()
        End Try
    End Sub

End Class
End Namespace
