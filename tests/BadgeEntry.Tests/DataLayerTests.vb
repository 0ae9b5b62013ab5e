Imports System.Data.SqlClient
Imports System.Configuration
Imports Xunit
Imports BadgeEntry

''' <summary>
''' The data classes against the SQL Server stand-in on a fresh database made from src/Database.
''' </summary>
<Collection("Database")>
Public Class DataLayerTests

    ''' <summary>
    ''' Opens a new connection with the connection string from DataAccess and returns it already
    ''' open. The caller owns it and must dispose it, as Scalar does with Using.
    ''' </summary>
    Private Shared Function Connection() As SqlConnection
        Dim objConn As New SqlConnection(New GARVOVAN.SystemManager.DataAccess().GetConnectionString())
        objConn.Open()
        Return objConn
    End Function

    ''' <summary>
    ''' Returns the first column of the first row of the query. The Using block closes the
    ''' connection after ExecuteScalar has produced the value.
    ''' </summary>
    Private Shared Function Scalar(ByVal strSql As String) As Object
        Using objConn As SqlConnection = Connection()
            Return New SqlCommand(strSql, objConn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Looks up the seeded administrator, compares passwords, reads the profile, then changes the
    ''' password and sets it back.
    ''' </summary>
    <Fact>
    Public Sub UsersLogInWithTheSeededAdministratorAndChangePassword()
        Dim objUser As New MsUser.User
        ' md5 of the upper-case password, as the login hashes it
        Const strAdminHash As String = "73acd9a5972130b75066c82595a1fae3"

        ' The username lookup ignores case, so both spellings find the same seeded row.
        Assert.True(objUser.isUsernameExist("admin"))
        Assert.True(objUser.isUsernameExist("ADMIN"))
        Assert.False(objUser.isUsernameExist("nobody"))
        ' isPasswordCorrect compares the given string with the stored value as it is, so the test
        ' passes the stored hash and not a plain password.
        Assert.True(objUser.isPasswordCorrect("admin", strAdminHash))
        Assert.False(objUser.isPasswordCorrect("admin", "0123"))

        Dim objData As MsUser.UserData = objUser.getDatByID("admin")
        ' Profile and module ID come back as strings, and both are "1" for the seeded
        ' administrator.
        Assert.Equal("1", objData.Profile)
        Assert.Equal("1", objData.strModuleID)

        ' After changePassword, the same literal "abc" is accepted, so the login check reads back
        ' exactly the stored string.
        objUser.changePassword("admin", "abc")
        Assert.True(objUser.isPasswordCorrect("admin", "abc"))
        ' Puts the seeded hash back so that later tests and runs can log in as admin again.
        objUser.changePassword("admin", strAdminHash)
    End Sub

    ''' <summary>
    ''' Runs one employee through insert, lookup, list, update and delete, and checks the rows
    ''' created alongside it.
    ''' </summary>
    <Fact>
    Public Sub EmployeeIsInsertedWithItsFormRowsListedUpdatedAndDeleted()
        Dim objEmployees As New MsEmployees.Employees
        Dim objData As New MsEmployees.EmployeesData
        objData.EmployeeNo = "E100"
        objData.BadgeNo = "100"
        objData.FirstName = "Ana"
        objData.LastName = "Lopez"
        objData.LastUpdateTime = "20260115120000"
        objData.dtmCreatedDate = New Date(2026, 1, 15)
        ' Insert returns no ID, so the next line finds the new row through its employee number.
        objEmployees.Insert(objData)

        Dim strID As String = objEmployees.getEmployeeIDByEmployeeNo("E100").ToString
        Dim objRead As MsEmployees.EmployeesData = objEmployees.getDatByID(strID)
        Assert.Equal("Ana", objRead.FirstName)
        ' Inserting an employee also makes an I9 row and a W4 row under the same employee ID. The
        ' W4 row carries the employee's last name.
        Assert.Equal(strID, New MsFormI9.FormI9().getDatByID(strID).EmployeeID.ToString)
        Assert.Equal("Lopez", New MsFormW4.FormW4().getDatByID(strID).LastName)

        ' GetDataTable is filtered in memory with DataTable.Select. strID can come back padded,
        ' hence the Trim. strCreatedDate is formatted month/day/year, the same as style 101 in the
        ' theory below.
        Dim drList As DataRow = objEmployees.GetDataTable().Select("EmployeeNo = 'E100'")(0)
        Assert.Equal(strID, drList("strID").ToString.Trim)
        Assert.Equal("01/15/2026", drList("strCreatedDate"))

        objRead.FirstName = "Anna"
        objEmployees.Update(objRead)
        Assert.Equal("Anna", objEmployees.getDatByID(strID).FirstName)

        ' Once the employee is deleted, the employee-number lookup returns 0 instead of throwing.
        objEmployees.Delete(strID)
        Assert.Equal(0, objEmployees.getEmployeeIDByEmployeeNo("E100"))
    End Sub

    <Fact>
    Public Sub AuditTrailRowIsFoundByUserAndDateRange()
        Dim objAudit As New MsAuditTrailHistory.AuditTrailHistory
        Dim objData As New MsAuditTrailHistory.AuditTrailHistoryData
        objData.dtmDate = New Date(2026, 3, 5, 17, 45, 0)
        objData.Username = "auditor"
        objData.strForm = "frmLogin"
        objData.strAction = "Login"
        objAudit.Insert(objData)

        ' The first argument matches "auditor" by its start. A row at 17:45 is found when both
        ' bounds are the same day, so the range takes in all of its last day.
        Assert.Equal(1, objAudit.GetDataTableSearch("audit", "", "", "", "", New Date(2026, 3, 5), New Date(2026, 3, 5)).Rows.Count)
        ' A range starting the next day leaves out the row.
        Assert.Equal(0, objAudit.GetDataTableSearch("audit", "", "", "", "", New Date(2026, 3, 6), New Date(2026, 3, 9)).Rows.Count)

        ' an entry is rewritten by its ID, then deleted
        objData.ID = objAudit.GetDataTableSearch("audit", "", "", "", "", New Date(2026, 3, 5), New Date(2026, 3, 5)).Rows(0)("ID").ToString
        ' Update rewrites the row found by the ID read above, and only the action changes.
        objData.strAction = "Logout"
        objAudit.Update(objData)
        ' The third search argument filters on the action, so "Logout" finds the updated row.
        Assert.Equal(1, objAudit.GetDataTableSearch("audit", "", "Logout", "", "", New Date(2026, 3, 5), New Date(2026, 3, 5)).Rows.Count)
        objAudit.Delete(objData.ID)
        ' After Delete, the same search that found one row finds none.
        Assert.Equal(0, objAudit.GetDataTableSearch("audit", "", "", "", "", New Date(2026, 3, 5), New Date(2026, 3, 5)).Rows.Count)
    End Sub

    <Fact>
    Public Sub SettingsAreReadAndUpdated()
        Dim objSetting As New MsSettingParameter.SettingParameter
        Dim objData As MsSettingParameter.SettingParameterData = objSetting.getData()
        ' The seeded settings row holds a session limit of 30.
        Assert.Equal(30, objData.intSessionLimit)

        objData.bolUseSession = True
        objData.intSessionLimit = 15
        objData.monParam1 = 12.5D
        ' One Update writes a Boolean, an Integer and a Decimal, and the reload below checks each
        ' of them.
        objSetting.Update(objData)

        objData = objSetting.getData()
        Assert.True(objData.bolUseSession)
        Assert.Equal(15, objData.intSessionLimit)
        Assert.Equal(12.5D, objData.monParam1)
    End Sub

    <Fact>
    Public Sub FarmAndEmployerListsShowWhatWasSaved()
        Dim objFarm As New MsFarm.Farm
        Dim objFarmData As New MsFarm.FarmData
        objFarmData.strFarm = "North Orchard"
        objFarm.Insert(objFarmData)
        ' The combo filter matches part of the name and ignores case, so "orch" finds "North
        ' Orchard". The check reads only the first row.
        Assert.Equal("North Orchard", objFarm.GetDataTableForCombo("orch").Rows(0)(0))

        Dim objEmployer As New MsEmployer.Employer
        Dim objEmployerData As New MsEmployer.EmployerData
        objEmployerData.EmployerPrintName = "Valley Growers"
        objEmployer.Insert(objEmployerData)
        ' getLastID looks up the employer just inserted by its print name, so the Update below
        ' targets that row.
        objEmployerData.ID = objEmployer.getLastID("Valley Growers")
        objEmployerData.strDescription = "Valley Growers"
        objEmployer.Update(objEmployerData)
        ' Print name and description are both "Valley Growers", so this check on the EmployerName
        ' column holds whichever of the two fields fills it.
        Assert.Contains(objEmployer.GetDataTableForCombo().Rows.Cast(Of DataRow), Function(r) r("EmployerName").ToString = "Valley Growers")
    End Sub

    ''' <summary>
    ''' The ID is a unique key, so a second insert with the same ID fails inside the database and
    ''' the exception reaches the caller unwrapped.
    ''' </summary>
    <Fact>
    Public Sub PositionKeyTakenTwiceIsRefused()
        Dim objPosition As New MsPosition.Position
        Dim objData As New MsPosition.PositionData
        objData.ID = "PK1"
        objData.Positions = "Picker"
        objData.Tandem = "T7"
        objPosition.Insert(objData)

        ' Lookup by name ignores case: "picker" finds the row stored as "Picker".
        Assert.Equal("T7", objPosition.getDatByName("picker").Tandem)
        Assert.Throws(Of SqlException)(Sub() objPosition.Insert(objData))
        ' An unknown ID gives Nothing, not an empty data object.
        Assert.Null(objPosition.getDatByID("none"))
    End Sub

    ''' <summary>
    ''' Each case runs one T-SQL expression and compares its text. STR(42) right-aligns in width 10,
    ''' giving eight spaces and then 42. Style 103 gives day/month/year before the slashes become
    ''' dashes. The RIGHT case pads "12307" with zeros to 12 digits. The CASE on 'ABC' = 'abc' shows
    ''' that comparisons ignore case. The last case expects no duplicate state names.
    ''' </summary>
    <Theory>
    <InlineData("SELECT STR(42)", "        42")>
    <InlineData("SELECT CONVERT(nvarchar(10), CONVERT(datetime, '2026-01-15 13:20:00'), 101)", "01/15/2026")>
    <InlineData("SELECT REPLACE(CONVERT(NVARCHAR(10), CONVERT(datetime, '01/15/2026'), 103), '/', '-')", "15-01-2026")>
    <InlineData("SELECT CONVERT(varchar(8), CONVERT(datetime, '20260115', 112), 112)", "20260115")>
    <InlineData("SELECT CONVERT(nvarchar(10), CONVERT(datetime, (SUBSTRING(LTRIM(RTRIM(' 20260115120000 ')),1,8)), 101), 101)", "01/15/2026")>
    <InlineData("SELECT FORMAT(DATEADD(year, 1, CONVERT(datetime, '02/03/2025')), 'MM/dd/yy')", "02/03/26")>
    <InlineData("SELECT COALESCE(NULL, 'a') + 'b' + CONVERT(nvarchar(5), 1 + 2)", "ab3")>
    <InlineData("SELECT IIF(1 = 1, 'yes', 'no')", "yes")>
    <InlineData("SELECT CASE WHEN 'ABC' = 'abc' THEN 'same' ELSE 'different' END", "same")>
    <InlineData("SELECT CASE WHEN 'Garcia' LIKE '%' + 'RCI' + '%' THEN 1 ELSE 0 END", "1")>
    <InlineData("SELECT RIGHT('000000000000' + ('123' + '07'), 12)", "000000012307")>
    <InlineData("SELECT TOP 1 strName FROM (SELECT 'b' AS strName UNION SELECT 'a' AS strName) A ORDER BY strName", "a")>
    <InlineData("SELECT COUNT(*) FROM MsState WHERE strState IN (SELECT strState FROM MsState GROUP BY strState HAVING COUNT(strState) > 1)", "0")>
    Public Sub TransactSqlGivesSqlServersResult(ByVal strSql As String, ByVal strExpected As String)
        ' Convert.ToString turns numeric results into text, so "1" and "0" compare as strings.
        Assert.Equal(strExpected, Convert.ToString(Scalar(strSql)))
    End Sub

    <Fact>
    Public Sub ParametersOfEveryTypeRoundTrip()
        Using objConn As SqlConnection = Connection()
            ' Selects one row with six columns, and AddWithValue takes each parameter's SQL type
            ' from its .NET value.
            Dim objCmd As New SqlCommand("SELECT @s + 'x', @i + 1, @b, DATEADD(day, 1, @d), @m * 2, @y", objConn)
            objCmd.Parameters.AddWithValue("@s", "ab")
            objCmd.Parameters.AddWithValue("@i", 41)
            objCmd.Parameters.AddWithValue("@b", True)
            objCmd.Parameters.AddWithValue("@d", New Date(2026, 2, 28))
            objCmd.Parameters.AddWithValue("@m", 1.25D)
            objCmd.Parameters.AddWithValue("@y", New Byte() {1, 2, 3})
            Using objReader As SqlDataReader = objCmd.ExecuteReader()
                Assert.True(objReader.Read())
                Assert.Equal("abx", objReader.GetString(0))
                Assert.Equal(42, Convert.ToInt32(objReader(1)))
                Assert.True(Convert.ToBoolean(objReader(2)))
                ' Adding a day to 28 February rolls over to 1 March because 2026 is not a leap
                ' year.
                Assert.Equal(New Date(2026, 3, 1), objReader.GetDateTime(3))
                Assert.Equal(2.5D, Convert.ToDecimal(objReader(4)))
                ' Assert.Equal compares the byte arrays element by element.
                Assert.Equal(New Byte() {1, 2, 3}, DirectCast(objReader(5), Byte()))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub UnknownTableReachesTheCallerAsSqlException()
        ' The lambda is a Function so that Assert.Throws runs Scalar and hands back the exception.
        ' Its message names the missing table.
        Dim ex As SqlException = Assert.Throws(Of SqlException)(Function() Scalar("SELECT * FROM NoSuchTable"))
        Assert.Contains("NoSuchTable", ex.Message)
    End Sub
End Class
