' Reads and writes the application's settings held in the SettingParameter table, treated as a
' single record. getData loads that record into a SettingParameterData object through
' WinFunction.p_SetDataFromSqlReader. Update and UpdateFTP send their object to p_UpdateData,
' which picks an UPDATE statement by a function-name string. Other methods read or write single
' columns (strParam4 and strDefaultWebcamResolution) without touching the rest. Each call opens
' its own connection from strConnection and closes it before returning, so no connection is shared
' between calls.
Namespace MsSettingParameter
    Public Class SettingParameter

        ''' <summary>
        ''' Returns the settings record built from the row the reader is positioned on;
        ''' WinFunction.p_SetDataFromSqlReader fills the fields from that row, so the object carries
        ''' only the values that routine copies across. SELECT * is used, so columns added to the
        ''' table reach the reader without changing this query.
        ''' </summary>
        Function getData() As SettingParameterData
            Dim objCmd As SqlClient.SqlCommand
            Dim DtReader As SqlClient.SqlDataReader
            Dim strSQL As String
            Dim dt As New DataTable
            Dim obj As SettingParameterData = Nothing
            Dim sqlConnection1 As New SqlClient.SqlConnection(strConnection)
            Try
                sqlConnection1.Open()
                strSQL = "SELECT * FROM SettingParameter"

                objCmd = New SqlClient.SqlCommand
                objCmd.Connection = sqlConnection1

                objCmd.CommandText = strSQL

                DtReader = objCmd.ExecuteReader()
                obj = Nothing

                Dim win_func As New WinFunction
                Try
                    ' Only one row is consumed. If the table holds several rows, the rest are
                    ' ignored, and which one comes first is not fixed because the query has no
                    ' ORDER BY.
                    DtReader.Read()
                    obj = New SettingParameterData
                    win_func.p_SetDataFromSqlReader(obj, DtReader)
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The reader is closed in this inner Finally before the connection, so it is
                    ' released even when copying the row throws.
                    If Not DtReader.IsClosed Then DtReader.Close()
                End Try
                ' The connection is closed both here and in the outer Finally. Closing an already
                ' closed SqlConnection has no effect, so the second call only matters on the error
                ' path.
                sqlConnection1.Close()

                Return obj
            Catch ex As Exception
                Throw ex
            Finally
                sqlConnection1.Close()
            End Try
        End Function

        ''' <summary>
        ''' Writes the general settings through the Edit branch. The FTP credentials and the webcam
        ''' resolution are not part of that statement.
        ''' </summary>
        Sub Update(ByVal objData As SettingParameterData)
            p_UpdateData("Edit", objData)
        End Sub
        ''' <summary>
        ''' Writes only the FTP server, login and password columns and leaves the other settings as
        ''' they are in the table.
        ''' </summary>
        Sub UpdateFTP(ByVal objData As SettingParameterData)
            p_UpdateData("EditFTP", objData)
        End Sub

        Sub Insert(ByVal objData As SettingParameterData)
            p_UpdateData("New", objData)
        End Sub

        Sub Delete(ByVal strID As String)
            Dim objData As New SettingParameterData
            p_UpdateData("Delete", objData)
        End Sub

        ''' <summary>
        ''' Builds and runs one UPDATE chosen by par_function: "Edit" writes the general columns and
        ''' "EditFTP" writes the FTP columns. Neither statement has a WHERE clause, so the values
        ''' are applied to every row of SettingParameter, which fits the single-record reading in
        ''' getData.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As SettingParameterData)
            ' The connection is opened before any Try, so if opening fails the exception goes
            ' straight to the caller.
            Dim sqlConnection1 As New SqlClient.SqlConnection(strConnection)
            sqlConnection1.Open()

            Dim strSQL As String = String.Empty
            Dim objCmd = New SqlClient.SqlCommand
            objCmd.Connection = sqlConnection1

            If par_function = "Edit" Then

                ' Each @name placeholder in this statement needs a matching AddWithValue call
                ' below. If a placeholder has no parameter, the server rejects the command for an
                ' undeclared variable.
                strSQL = "Update SettingParameter " & _
                "SET bolUseSession = @bolUseSession, intSessionLimit = @intSessionLimit , bitParam1 = @bitParam1, bitParam2 = @bitParam2, bitParam3 = @bitParam3, " & _
                "intParam1 = @intParam1, intParam2 = @intParam2, intParam3 = @intParam3, " & _
                "dtmParam1 = @dtmParam1, dtmParam2 = @dtmParam2, dtmParam3 = @dtmParam3, dtmParam4 = @dtmParam4, " & _
                "monParam1 = @monParam1, monParam2 = @monParam2, monParam3 = @monParam3, " & _
                "strParam1 = @strParam1, strParam2 = @strParam2, strParam3 = @strParam3, strParam4 = @strParam4, strParam5 = @strParam5, strDirectoryOnServer = @strDirectoryOnServer, strDirectoryArchieveOnServer = @strDirectoryArchieveOnServer, " & _
                "bolBadgeTabLast = @bolBadgeTabLast, bolShowDataFromAllCompany = @bolShowDataFromAllCompany, bolDefaultTranslator = @bolDefaultTranslator, bolNaForSection3 = @bolNaForSection3, " & _
                "strPrinterBadge = @strPrinterBadge, strPrinterDocument = @strPrinterDocument, " &
                "bolHidePrintMultiBadge = @bolHidePrintMultiBadge, bolEmployeeNoOnForms = @bolEmployeeNoOnForms, bolDontAutoCreateMrg = @bolDontAutoCreateMrg, bolCreateMrgOnSave = @bolCreateMrgOnSave, bolInactiveSSNValidation = @bolInactiveSSNValidation, " &
                "bolNotUseNAForSection2 = @bolNotUseNAForSection2, " &
                "bolInactiveMaritalStatusValidation = @bolInactiveMaritalStatusValidation, bolUseBlankForSection3 = @bolUseBlankForSection3, " &
                "bolUseFarm = @bolUseFarm, " &
                "bolRemoveStateCode = @bolRemoveStateCode, " &
                "bolSupervisor = @bolSupervisor, " &
                "bolTempWorker = @bolTempWorker, " &
                "bolDisableEnglishPacket = @bolDisableEnglishPacket, bolDisableSpanishPacket = @bolDisableSpanishPacket, " &
                "bolNotUseNAForSection1 = @bolNotUseNAForSection1, " &
                "bolUsePreparerAsDefault = @bolUsePreparerAsDefault, " &
                "bolBlankOnSection1No3 = @bolBlankOnSection1No3, bolBlankOnSection1No1No2 = @bolBlankOnSection1No1No2"

                objCmd.CommandText = strSQL
                ' AddWithValue infers each SQL type from the .NET value: Boolean is sent as bit,
                ' Decimal as decimal and Date as datetime. The field types of SettingParameterData
                ' therefore decide the parameter types.
                objCmd.Parameters.AddWithValue("@bolUseSession", objData.bolUseSession)
                objCmd.Parameters.AddWithValue("@intSessionLimit", objData.intSessionLimit)
                objCmd.Parameters.AddWithValue("@bitParam1", objData.bitParam1)
                objCmd.Parameters.AddWithValue("@bitParam2", objData.bitParam2)
                objCmd.Parameters.AddWithValue("@bitParam3", objData.bitParam3)
                objCmd.Parameters.AddWithValue("@intParam1", objData.intParam1)
                objCmd.Parameters.AddWithValue("@intParam2", objData.intParam2)
                objCmd.Parameters.AddWithValue("@intParam3", objData.intParam3)
                ' Date fields default to 1900-01-01 in SettingParameterData, so dates that were
                ' never set are stored as that day rather than as NULL.
                objCmd.Parameters.AddWithValue("@dtmParam1", objData.dtmParam1)
                objCmd.Parameters.AddWithValue("@dtmParam2", objData.dtmParam2)
                objCmd.Parameters.AddWithValue("@dtmParam3", objData.dtmParam3)
                objCmd.Parameters.AddWithValue("@dtmParam4", objData.dtmParam4)
                objCmd.Parameters.AddWithValue("@monParam1", objData.monParam1)
                objCmd.Parameters.AddWithValue("@monParam2", objData.monParam2)
                objCmd.Parameters.AddWithValue("@monParam3", objData.monParam3)
                ' String fields default to String.Empty, so text columns that were never set are
                ' written as empty strings.
                objCmd.Parameters.AddWithValue("@strParam1", objData.strParam1)
                objCmd.Parameters.AddWithValue("@strParam2", objData.strParam2)
                objCmd.Parameters.AddWithValue("@strParam3", objData.strParam3)
                objCmd.Parameters.AddWithValue("@strParam4", objData.strParam4)
                objCmd.Parameters.AddWithValue("@strParam5", objData.strParam5)
                objCmd.Parameters.AddWithValue("@strDirectoryOnServer", objData.strDirectoryOnServer)
                objCmd.Parameters.AddWithValue("@strDirectoryArchieveOnServer", objData.strDirectoryArchieveOnServer)
                objCmd.Parameters.AddWithValue("@bolBadgeTabLast", objData.bolBadgeTabLast)
                objCmd.Parameters.AddWithValue("@bolShowDataFromAllCompany", objData.bolShowDataFromAllCompany)
                objCmd.Parameters.AddWithValue("@bolDefaultTranslator", objData.bolDefaultTranslator)
                objCmd.Parameters.AddWithValue("@bolNaForSection3", objData.bolNaForSection3)
                objCmd.Parameters.AddWithValue("@strPrinterBadge", objData.strPrinterBadge)
                objCmd.Parameters.AddWithValue("@strPrinterDocument", objData.strPrinterDocument)
                objCmd.Parameters.AddWithValue("@bolHidePrintMultiBadge", objData.bolHidePrintMultiBadge)
                objCmd.Parameters.AddWithValue("@bolEmployeeNoOnForms", objData.bolEmployeeNoOnForms)
                objCmd.Parameters.AddWithValue("@bolDontAutoCreateMrg", objData.bolDontAutoCreateMrg)
                objCmd.Parameters.AddWithValue("@bolCreateMrgOnSave", objData.bolCreateMrgOnSave)
                objCmd.Parameters.AddWithValue("@bolInactiveSSNValidation", objData.bolInactiveSSNValidation)
                objCmd.Parameters.AddWithValue("@bolNotUseNAForSection2", objData.bolNotUseNAForSection2)
                objCmd.Parameters.AddWithValue("@bolInactiveMaritalStatusValidation", objData.bolInactiveMaritalStatusValidation)
                objCmd.Parameters.AddWithValue("@bolUseBlankForSection3", objData.bolUseBlankForSection3)
                objCmd.Parameters.AddWithValue("@bolUseFarm", objData.bolUseFarm)
                objCmd.Parameters.AddWithValue("@bolRemoveStateCode", objData.bolRemoveStateCode)
                objCmd.Parameters.AddWithValue("@bolSupervisor", objData.bolSupervisor)
                objCmd.Parameters.AddWithValue("@bolTempWorker", objData.bolTempWorker)
                objCmd.Parameters.AddWithValue("@bolDisableEnglishPacket", objData.bolDisableEnglishPacket)
                objCmd.Parameters.AddWithValue("@bolDisableSpanishPacket", objData.bolDisableSpanishPacket)
                objCmd.Parameters.AddWithValue("@bolNotUseNAForSection1", objData.bolNotUseNAForSection1)
                objCmd.Parameters.AddWithValue("@bolUsePreparerAsDefault", objData.bolUsePreparerAsDefault)
                objCmd.Parameters.AddWithValue("@bolBlankOnSection1No3", objData.bolBlankOnSection1No3)
                objCmd.Parameters.AddWithValue("@bolBlankOnSection1No1No2", objData.bolBlankOnSection1No1No2)


            ElseIf par_function = "EditFTP" Then
                ' The Edit statement names none of these three columns, so the FTP credentials
                ' change only through this branch. This statement also has no WHERE clause, so
                ' every row is updated.
                strSQL = "Update SettingParameter " & _
                "SET strFTPServer = @strFTPServer, strFTPLogin = @strFTPLogin, strFTPPassword = @strFTPPassword"

                objCmd.CommandText = strSQL
                objCmd.Parameters.AddWithValue("@strFTPServer", objData.strFTPServer)
                objCmd.Parameters.AddWithValue("@strFTPLogin", objData.strFTPLogin)
                objCmd.Parameters.AddWithValue("@strFTPPassword", objData.strFTPPassword)
            End If
            ' The Try covers only the execute call, so the connection is closed whether or not the
            ' statement succeeds; exceptions still reach the caller.
            Try
                objCmd.ExecuteNonQuery()
            Finally
                sqlConnection1.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Sets strParam4 on every row to the given directory with leading and trailing spaces
        ''' removed; getPathImportEmployeeData reads the same column back. A Nothing argument fails
        ''' on Trim inside the Try, and the connection is still closed by the Finally.
        ''' </summary>
        Public Sub UpdatePathImportEmployeeData(ByVal strDirectory As String)
            Dim sqlConnection1 As New SqlClient.SqlConnection(strConnection)
            sqlConnection1.Open()

            Dim strSQL As String = String.Empty
            Dim objCmd = New SqlClient.SqlCommand
            objCmd.Connection = sqlConnection1


            strSQL = "Update SettingParameter " & _
            "SET strParam4 = @strParam4 "

            objCmd.CommandText = strSQL
            Try
                objCmd.Parameters.AddWithValue("@strParam4", strDirectory.Trim)


                objCmd.ExecuteNonQuery()
            Finally
                sqlConnection1.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Returns strParam4 as a string; COALESCE in the query turns NULL into an empty string.
        ''' The loop keeps the value of the last row read, so with several rows the last one wins,
        ''' and with no rows the result stays "".
        ''' </summary>
        Public Function getPathImportEmployeeData() As String
            Dim sqlConnection1 As New SqlClient.SqlConnection(strConnection)
            sqlConnection1.Open()

            Dim objCmd As SqlClient.SqlCommand
            Dim DtReader As SqlClient.SqlDataReader
            Dim strPathImportDataEmployee As String = "SELECT COALESCE(strParam4,'') as strParam4 FROM SettingParameter"

            objCmd = New SqlClient.SqlCommand
            objCmd.CommandText = strPathImportDataEmployee
            objCmd.Connection = sqlConnection1

            ' If the reader cannot be opened, the connection is closed here before rethrowing,
            ' because the later Finally is reached only once a reader exists.
            Try
                DtReader = objCmd.ExecuteReader()
            Catch
                sqlConnection1.Close()
                Throw
            End Try
            Dim strResult As String = ""

            Try
                While DtReader.Read()
                    ' Item returns Object, and the assignment converts it to String. Because of
                    ' the COALESCE, the value is never DBNull.
                    strResult = DtReader.Item("strParam4")
                End While

            Catch ex As Exception
                Throw ex
            Finally
                If Not DtReader.IsClosed Then DtReader.Close()
                sqlConnection1.Close()
            End Try

            Return strResult
        End Function

        ''' <summary>
        ''' Writes only strDefaultWebcamResolution, on every row. The Edit statement does not
        ''' include this column, so general saves leave it as it is.
        ''' </summary>
        Public Sub updateDefaultWebcamResolution(ByVal prmResolution As String)
            Dim sqlConnection1 As New SqlClient.SqlConnection(strConnection)
            sqlConnection1.Open()

            Dim strSQL As String = String.Empty
            Dim objCmd = New SqlClient.SqlCommand
            objCmd.Connection = sqlConnection1


            strSQL = "Update SettingParameter " & _
            "SET strDefaultWebcamResolution = @strDefaultWebcamResolution"

            objCmd.CommandText = strSQL
            Try
                objCmd.Parameters.AddWithValue("@strDefaultWebcamResolution", prmResolution)


                objCmd.ExecuteNonQuery()
            Finally
                sqlConnection1.Close()
            End Try
        End Sub

    End Class
    ''' <summary>
    ''' Holds one settings record, with one public field per column that the update statements
    ''' write. The field defaults let a fresh object be written without NULLs: False, zero, empty
    ''' strings and the date 1900-01-01.
    ''' </summary>
    Public Class SettingParameterData

        Public bolUseSession As Boolean = False
        Public intSessionLimit As Integer = 0
        Public bitParam1 As Boolean = False
        Public bitParam2 As Boolean = False
        Public bitParam3 As Boolean = False
        Public intParam1 As Int32 = 0
        Public intParam2 As Int32 = 0
        Public intParam3 As Int32 = 0
        ''' <summary>
        ''' The literal reads as 1 January 1900 whether the current culture puts month or day first,
        ''' since both parts are 01.
        ''' </summary>
        Public dtmParam1 As Date = Convert.ToDateTime("01/01/1900")
        Public dtmParam2 As Date = Convert.ToDateTime("01/01/1900")
        Public dtmParam3 As Date = Convert.ToDateTime("01/01/1900")
        Public dtmParam4 As Date = Convert.ToDateTime("01/01/1900")
        Public monParam1 As Decimal = Decimal.Zero
        Public monParam2 As Decimal = Decimal.Zero
        Public monParam3 As Decimal = Decimal.Zero
        Public strParam1 As String = String.Empty
        Public strParam2 As String = String.Empty
        Public strParam3 As String = String.Empty
        Public strParam4 As String = String.Empty
        Public strParam5 As String = String.Empty
        Public strDirectoryOnServer As String = String.Empty
        Public strDirectoryArchieveOnServer As String = String.Empty
        ''' <summary>
        ''' These three fields are written only by UpdateFTP.
        ''' </summary>
        Public strFTPServer As String = String.Empty
        Public strFTPLogin As String = String.Empty
        Public strFTPPassword As String = String.Empty
        Public bolBadgeTabLast As Boolean = False
        Public bolShowDataFromAllCompany As Boolean = False
        Public bolDefaultTranslator As Boolean = False
        Public bolNaForSection3 As Boolean = False
        Public strPrinterBadge As String = String.Empty
        Public strPrinterDocument As String = String.Empty
        Public bolHidePrintMultiBadge As Boolean = False
        Public bolEmployeeNoOnForms As Boolean = False
        Public bolDontAutoCreateMrg As Boolean = False
        Public bolCreateMrgOnSave As Boolean = False
        Public bolInactiveSSNValidation As Boolean = False
        ''' <summary>
        ''' Written only through updateDefaultWebcamResolution, never by Update.
        ''' </summary>
        Public strDefaultWebcamResolution As String = String.Empty
        Public bolNotUseNAForSection2 As Boolean = False
        Public bolInactiveMaritalStatusValidation As Boolean = False
        Public bolUseBlankForSection3 As Boolean = False
        Public bolUseFarm As Boolean = False
        Public bolRemoveStateCode As Boolean = False
        Public bolSupervisor As Boolean = False
        Public bolTempWorker As Boolean = False
        Public bolDisableEnglishPacket As Boolean = False
        Public bolDisableSpanishPacket As Boolean = False
        Public bolNotUseNAForSection1 As Boolean = False
        Public bolUsePreparerAsDefault As Boolean = False
        Public bolBlankOnSection1No3 As Boolean = False
        Public bolBlankOnSection1No1No2 As Boolean = False

    End Class
End Namespace
