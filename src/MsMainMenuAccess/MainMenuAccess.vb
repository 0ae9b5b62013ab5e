' Stores menu permissions in MainMenuAccess as rows keyed by strModuleID, with one flag column per
' menu area. GetDataTable and getDatByID read the rows for a module, and Insert, Update and Delete
' go through p_UpdateData, which binds one parameter set shared by its INSERT and UPDATE
' statements. MainMenuAccessData mirrors a row, and every flag defaults to False until set. Each
' call opens its own connection: the read methods release it through Using, and p_UpdateData
' closes it in a Finally block.
Imports System.Data.SqlClient
Imports BadgeEntry.Setting

Namespace MsMainMenuAccess
    Public Class MainMenuAccess

        ''' <summary>
        ''' Returns the rows for one module as a table. Exceptions are swallowed, so a failed query
        ''' looks the same as a module with no rows.
        ''' </summary>
        Public Function GetDataTable(ByVal strModuleID As String) As DataTable

            Dim objDT As New DataTable

            Try
                Using objCon As New SqlConnection(strConnection)
                objCon.Open()

                Dim objSqlCommand As New SqlCommand
                Dim objsqlDataAdapt As SqlDataAdapter
                Dim strsql As String = "SELECT * FROM MainMenuAccess  WHERE strModuleID = @strModuleID"

                objSqlCommand.Connection = objCon
                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@strModuleID", strModuleID)
                objSqlCommand.CommandText = strsql


                objSqlCommand.Connection = objCon
                objsqlDataAdapt = New SqlDataAdapter(objSqlCommand)
                objsqlDataAdapt.Fill(objDT)

                objCon.Close()
                End Using
            Catch
            End Try
            Return objDT
        End Function

        ''' <summary>
        ''' Checks HasRows first and returns Nothing when the module has no row, so callers must
        ''' test for Nothing. When several rows share the module ID, only the first is mapped.
        ''' </summary>
        Public Function getDatByID(ByVal strModuleID As String) As MainMenuAccessData
            Dim objDT As New DataTable

            Try
                Using objCon As New SqlConnection(strConnection)
                objCon.Open()
                Dim strsql As String = "SELECT * FROM MainMenuAccess  WHERE strModuleID = @strModuleID"
                Dim objSqlCommand As New SqlCommand
                objSqlCommand.Connection = objCon
                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@strModuleID", strModuleID)

                Dim objDReader As SqlDataReader = objSqlCommand.ExecuteReader()
                Dim objData As MainMenuAccessData = Nothing
                Dim objFunction As New WinFunction
                Try
                    If objDReader.HasRows Then
                        objDReader.Read()

                        objData = New MainMenuAccessData
                        objFunction.p_SetDataFromSqlReader(objData, objDReader)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    If Not objDReader.IsClosed Then
                        objDReader.Close()
                    End If
                End Try

                objCon.Close()

                Return objData
                End Using

            Catch ex As Exception
                Throw ex
            End Try
        End Function

        Public Sub Update(ByVal objData As MainMenuAccessData)
            p_UpdateData("Edit", objData)
        End Sub

        Public Sub Insert(ByVal objData As MainMenuAccessData)
            p_UpdateData("New", objData)
        End Sub

        Public Sub Delete(ByVal strModuleID As String)
            Dim objData As New MainMenuAccessData
            objData.strModuleID = strModuleID

            p_UpdateData("Delete", objData)
        End Sub

        ''' <summary>
        ''' New and Edit share one parameter list: the INSERT text is built first and replaced by
        ''' the UPDATE text for Edit, then the same nineteen parameters are bound by name. Adding a
        ''' flag means changing both SQL strings, the parameter list and MainMenuAccessData
        ''' together.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As MainMenuAccessData)

            Dim objCon As New SqlConnection(strConnection)
            objCon.Open()

            Dim strsql As String = String.Empty
            Dim objSqlCommand As New SqlCommand
            objSqlCommand.Connection = objCon

            If par_function = "New" OrElse par_function = "Edit" Then
                strsql = "INSERT INTO MainMenuAccess (strModuleID,bolBadgeEntry,bolFormI9 ,bolFormW4,bolSetting,bolDelimitedExport ,bolSettingBadge,bolExportToDT,bolExportToFamousSoftware ,bolExportToPDF,bolExportToBadgeOnline,bolReportTemplate,bolNewHire, bolCrew, bolTaskGroup, bolTrainer, bolPosition, bolAuditTrail, bolCompanyName) " & _
                    " VALUES (@strModuleID,@bolBadgeEntry,@bolFormI9,@bolFormW4,@bolSetting,@bolDelimitedExport ,@bolSettingBadge,@bolExportToDT,@bolExportToFamousSoftware ,@bolExportToPDF,@bolExportToBadgeOnline,@bolReportTemplate, @bolNewHire, @bolCrew, @bolTaskGroup, @bolTrainer, @bolPosition, @bolAuditTrail, @bolCompanyName) "
                ' Edit never inserts: for a module with no row the UPDATE matches nothing and the
                ' module stays absent, so a module seen for the first time has to go through
                ' Insert.
                If par_function = "Edit" Then
                    strsql = "UPDATE MainMenuAccess SET bolBadgeEntry = @bolBadgeEntry, bolFormI9 = @bolFormI9, bolFormW4 = @bolFormW4, bolSetting = @bolSetting, bolDelimitedExport = @bolDelimitedExport, bolSettingBadge = @bolSettingBadge, bolExportToDT = @bolExportToDT, bolExportToFamousSoftware = @bolExportToFamousSoftware, bolExportToPDF = @bolExportToPDF, bolExportToBadgeOnline = @bolExportToBadgeOnline, bolReportTemplate = @bolReportTemplate, bolNewHire = @bolNewHire, bolCrew = @bolCrew, bolTaskGroup = @bolTaskGroup, bolTrainer = @bolTrainer, bolPosition = @bolPosition, bolAuditTrail = @bolAuditTrail, bolCompanyName = @bolCompanyName " & _
                        " WHERE strModuleID = @strModuleID"
                End If

                objSqlCommand.CommandText = strsql
                ' For Edit this value appears only in the WHERE clause, so the module ID itself is
                ' never changed.
                objSqlCommand.Parameters.AddWithValue("@strModuleID", objData.strModuleID)
                ' Boolean values passed through AddWithValue are sent as SQL bit parameters.
                objSqlCommand.Parameters.AddWithValue("@bolBadgeEntry", objData.bolBadgeEntry)
                objSqlCommand.Parameters.AddWithValue("@bolFormI9", objData.bolFormI9)
                objSqlCommand.Parameters.AddWithValue("@bolFormW4", objData.bolFormW4)
                objSqlCommand.Parameters.AddWithValue("@bolSetting", objData.bolSetting)
                objSqlCommand.Parameters.AddWithValue("@bolDelimitedExport", objData.bolDelimitedExport)
                objSqlCommand.Parameters.AddWithValue("@bolSettingBadge", objData.bolSettingBadge)
                objSqlCommand.Parameters.AddWithValue("@bolExportToDT", objData.bolExportToDT)
                objSqlCommand.Parameters.AddWithValue("@bolExportToFamousSoftware", objData.bolExportToFamousSoftware)
                objSqlCommand.Parameters.AddWithValue("@bolExportToPDF", objData.bolExportToPDF)
                objSqlCommand.Parameters.AddWithValue("@bolExportToBadgeOnline", objData.bolExportToBadgeOnline)
                objSqlCommand.Parameters.AddWithValue("@bolReportTemplate", objData.bolReportTemplate)
                objSqlCommand.Parameters.AddWithValue("@bolNewHire", objData.bolNewHire)
                objSqlCommand.Parameters.AddWithValue("@bolCrew", objData.bolCrew)
                objSqlCommand.Parameters.AddWithValue("@bolTaskGroup", objData.bolTaskGroup)
                objSqlCommand.Parameters.AddWithValue("@bolTrainer", objData.bolTrainer)
                objSqlCommand.Parameters.AddWithValue("@bolPosition", objData.bolPosition)
                objSqlCommand.Parameters.AddWithValue("@bolAuditTrail", objData.bolAuditTrail)
                objSqlCommand.Parameters.AddWithValue("@bolCompanyName", objData.bolCompanyName)

            ElseIf par_function = "Delete" Then
                ' Deletes every row for the module; the other fields of objData are ignored.
                strsql = "DELETE FROM MainMenuAccess WHERE strModuleID = @strModuleID"
                objSqlCommand.CommandText = strsql
                objSqlCommand.Parameters.AddWithValue("@strModuleID", objData.strModuleID)
            End If

            ' The Finally closes the connection whether or not the statement throws, as the Using
            ' blocks do in the other methods.
            Try
                objSqlCommand.ExecuteNonQuery()
            Finally
                objCon.Close()
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' Field names match the column and parameter names used in p_UpdateData, and every flag starts
    ''' as False.
    ''' </summary>
    Public Class MainMenuAccessData

        Public strModuleID As String = String.Empty
        Public bolBadgeEntry As Boolean = False
        Public bolFormI9 As Boolean = False
        Public bolFormW4 As Boolean = False
        Public bolSetting As Boolean = False
        Public bolDelimitedExport As Boolean = False
        Public bolSettingBadge As Boolean = False
        Public bolExportToDT As Boolean = False
        Public bolExportToFamousSoftware As Boolean = False
        Public bolExportToPDF As Boolean = False
        Public bolExportToBadgeOnline As Boolean = False
        Public bolReportTemplate As Boolean = False
        Public bolNewHire As Boolean = False
        Public bolCrew As Boolean = False
        Public bolTaskGroup As Boolean = False
        Public bolTrainer As Boolean = False
        Public bolPosition As Boolean = False
        Public bolAuditTrail As Boolean = False
        Public bolCompanyName As Boolean = False

    End Class
End Namespace
