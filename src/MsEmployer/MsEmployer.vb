' Reads and writes MsEmployer rows, carried as EmployerData objects with an integer ID plus the
' seventeen other columns that Insert and Edit write. Each method opens its own SqlConnection from
' Setting.strConnection, so calls share no state. Insert, Update and Delete pass a mode word to
' p_UpdateData; its branches only prepare the command, and one ExecuteNonQuery at the end runs it.
' Error handling differs by method: GetDataTable swallows failures and returns what it has, while
' every other method passes exceptions to the caller.
Imports System.Data.SqlClient
Imports System.Data

Namespace MsEmployer

    Public Class Employer
        ''' <summary>
        ''' Returns every column of every MsEmployer row, with no filtering or ordering.
        ''' </summary>
        Public Function GetDataTable() As DataTable 'query does not knowing data
            Dim dt As New DataTable
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()
                Dim cmd As New SqlCommand
                cmd.CommandText = "SELECT * FROM MsEmployer"
                cmd.Connection = conn
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
                conn.Close()
                End Using
            Catch
            End Try
            ' The Catch above has no body, so any failure, from opening the connection to filling,
            ' ends silently here. The method then returns dt as it stands, usually empty.
            Return dt
        End Function

        Public Function GetDataTableForCombo() As DataTable 'query does not knowing data
            Dim dt As New DataTable
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()
                Dim cmd As New SqlCommand
                ' UNION ALL keeps the constant row (ID 0, empty name) and every employer,
                ' including rows with the same description. The combo text comes from
                ' strDescription, aliased as EmployerName, not from EmployerPrintName. No ORDER BY
                ' is given, so the server decides row order.
                Dim strSQL As String = " SELECT 0 as ID, '' as EmployerName UNION ALL "
                strSQL += " SELECT ID, strDescription  as EmployerName FROM MsEmployer"
                cmd.CommandText = strSQL
                cmd.Connection = conn
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
                conn.Close()
                End Using
            Catch ex As Exception
                ' Throw with no argument passes the original exception on with its stack trace
                ' unchanged.
                Throw
            End Try
            Return dt
        End Function

        ''' <summary>
        ''' Returns Nothing when no row has the given ID, so callers must check the result before
        ''' using it. TOP 1 limits the read to a single row.
        ''' </summary>
        Public Function getDatByID(ByVal strID As String) As EmployerData
            Dim dt As New DataTable
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()

                Dim strSQL As String = "SELECT TOP 1 * FROM MsEmployer " & _
                                        " WHERE ID = @strID"

                Dim cmd As New SqlCommand()
                cmd.Connection = conn
                cmd.CommandText = strSQL
                cmd.Parameters.AddWithValue("@strID", strID)

                Dim dr As SqlDataReader = cmd.ExecuteReader()

                Dim objData As EmployerData = Nothing
                Dim objWinFunction As New WinFunction
                Try
                    ' The HasRows check means p_SetDataFromSqlReader is reached only after Read
                    ' has positioned the reader on a row.
                    If dr.HasRows = True Then
                        dr.Read()
                        objData = New EmployerData
                        objWinFunction.p_SetDataFromSqlReader(objData, dr)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    If Not dr.IsClosed Then dr.Close()
                End Try

                conn.Close()
                Return objData
                End Using

            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Returns True when a row with this ID exists. As in DocumentTitle.isDatExist,
        ''' ExecuteScalar gives Nothing only when no row is returned.
        ''' </summary>
        Public Function isDataExist(ByVal strID As String) As Boolean
            Try
                Using conn As New SqlConnection(Setting.strConnection)
                conn.Open()

                Dim strSQL As String = String.Empty
                strSQL = "SELECT ID FROM MsEmployer " & _
                   " WHERE ID = @strID"


                Dim cmd As New SqlCommand()
                With cmd
                    .CommandText = strSQL
                    .Connection = conn
                    .Parameters.AddWithValue("@strID", strID)
                    Dim obj As Object = .ExecuteScalar

                    If obj Is Nothing Then
                        Return False
                    End If
                End With
                Return True
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Edit overwrites every column that Insert writes, on the row whose ID equals objData.ID.
        ''' objData should therefore be fully populated, for instance by getDatByID. Otherwise any
        ''' field left at a new EmployerData's default is stored as an empty string or False.
        ''' </summary>
        Public Sub Update(ByVal objData As EmployerData)
            p_UpdateData("Edit", objData)
        End Sub

        Public Sub Insert(ByVal objData As EmployerData)
            p_UpdateData("New", objData)
        End Sub

        Public Sub Delete(ByVal strID As String)
            Dim objData As New EmployerData
            ' CInt throws on text that is not a number, before any connection is opened. It rounds
            ' fractional text, so "12.6" deletes ID 13.
            objData.ID = CInt(strID)
            p_UpdateData("Delete", objData)
        End Sub

        ''' <summary>
        ''' Unlike the MsDocumentTitle version, any mode word other than New, Edit or Delete leaves
        ''' CommandText empty. The shared ExecuteNonQuery below then throws rather than doing
        ''' nothing.
        ''' </summary>
        Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As EmployerData)
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()
            Dim strSQL As String = String.Empty
            Dim cmd As New SqlCommand()
            cmd.Connection = conn

            If par_function = "New" Then
                ' ID is not in the column list, so the database supplies it. getLastID can find it
                ' afterwards by EmployerPrintName. strDescription is written here as well as by
                ' Edit, so a new employer shows in the combo with its description.
                strSQL = "INSERT INTO MsEmployer (EmployerPrintName,EmployerPrintTitle,EmployerSignature,EmployerSignatureReport,EmployerBusinessOrganizationName,EmployerStreetNameAndNo,EmployerCity,EmployerState,EmployerZipCode,EmployerOfficeCode,EmployerIdentificationNumber,EmployerPrintNameFirst,strBadgeRange,bolUseFarmInI9Page1, strNewHireEnglishFilename, strNewHireSpanishFilename, strDescription) " & _
                       "VALUES (@EmployerPrintName,@EmployerPrintTitle,@EmployerSignature,@EmployerSignatureReport,@EmployerBusinessOrganizationName,@EmployerStreetNameAndNo,@EmployerCity,@EmployerState,@EmployerZipCode,@EmployerOfficeCode,@EmployerIdentificationNumber,@EmployerPrintNameFirst,@strBadgeRange,@bolUseFarmInI9Page1, @strNewHireEnglishFilename, @strNewHireSpanishFilename, @strDescription)"
                cmd.CommandText = strSQL

                cmd.Parameters.AddWithValue("@EmployerPrintName", objData.EmployerPrintName)
                cmd.Parameters.AddWithValue("@EmployerPrintTitle", objData.EmployerPrintTitle)
                cmd.Parameters.AddWithValue("@EmployerSignature", objData.EmployerSignature)
                cmd.Parameters.AddWithValue("@EmployerSignatureReport", objData.EmployerSignatureReport)
                cmd.Parameters.AddWithValue("@EmployerBusinessOrganizationName", objData.EmployerBusinessOrganizationName)
                cmd.Parameters.AddWithValue("@EmployerStreetNameAndNo", objData.EmployerStreetNameAndNo)
                cmd.Parameters.AddWithValue("@EmployerCity", objData.EmployerCity)
                cmd.Parameters.AddWithValue("@EmployerState", objData.EmployerState)
                cmd.Parameters.AddWithValue("@EmployerZipCode", objData.EmployerZipCode)
                cmd.Parameters.AddWithValue("@EmployerOfficeCode", objData.EmployerOfficeCode)
                cmd.Parameters.AddWithValue("@EmployerIdentificationNumber", objData.EmployerIdentificationNumber)
                cmd.Parameters.AddWithValue("@EmployerPrintNameFirst", objData.EmployerPrintNameFirst)
                cmd.Parameters.AddWithValue("@strBadgeRange", objData.strBadgeRange)
                cmd.Parameters.AddWithValue("@bolUseFarmInI9Page1", objData.bolUseFarmInI9Page1)
                cmd.Parameters.AddWithValue("@strNewHireEnglishFilename", objData.strNewHireEnglishFilename)
                cmd.Parameters.AddWithValue("@strNewHireSpanishFilename", objData.strNewHireSpanishFilename)
                cmd.Parameters.AddWithValue("@strDescription", objData.strDescription)

            ElseIf par_function = "Edit" Then
                ' ID is not in the SET list, so an edit never changes an employer's key, unlike
                ' the MsDocumentTitle Edit. Only the row found by @strID is touched.
                strSQL = "Update MsEmployer " & _
                    "SET  EmployerPrintName = @EmployerPrintName, EmployerPrintTitle = @EmployerPrintTitle  " & _
                    ",EmployerSignature = @EmployerSignature, EmployerSignatureReport = @EmployerSignatureReport, EmployerBusinessOrganizationName = @EmployerBusinessOrganizationName " & _
                    ",EmployerStreetNameAndNo = @EmployerStreetNameAndNo, EmployerCity = @EmployerCity, EmployerState = @EmployerState " & _
                    ",EmployerZipCode = @EmployerZipCode, EmployerOfficeCode = @EmployerOfficeCode, EmployerIdentificationNumber = @EmployerIdentificationNumber " & _
                    ",EmployerPrintNameFirst = @EmployerPrintNameFirst, strBadgeRange = @strBadgeRange, bolUseFarmInI9Page1 = @bolUseFarmInI9Page1  " & _
                    ",strNewHireEnglishFilename = @strNewHireEnglishFilename, strNewHireSpanishFilename = @strNewHireSpanishFilename, strDescription = @strDescription " & _
                    " WHERE ID = @strID"

                cmd.CommandText = strSQL

                ' SqlClient matches parameters by name, so @strID can be added before the others
                ' even though it appears last in the statement.
                cmd.Parameters.AddWithValue("@strID", objData.ID)
                cmd.Parameters.AddWithValue("@EmployerPrintName", objData.EmployerPrintName)
                cmd.Parameters.AddWithValue("@EmployerPrintTitle", objData.EmployerPrintTitle)
                cmd.Parameters.AddWithValue("@EmployerSignature", objData.EmployerSignature)
                cmd.Parameters.AddWithValue("@EmployerSignatureReport", objData.EmployerSignatureReport)
                cmd.Parameters.AddWithValue("@EmployerBusinessOrganizationName", objData.EmployerBusinessOrganizationName)
                cmd.Parameters.AddWithValue("@EmployerStreetNameAndNo", objData.EmployerStreetNameAndNo)
                cmd.Parameters.AddWithValue("@EmployerCity", objData.EmployerCity)
                cmd.Parameters.AddWithValue("@EmployerState", objData.EmployerState)
                cmd.Parameters.AddWithValue("@EmployerZipCode", objData.EmployerZipCode)
                cmd.Parameters.AddWithValue("@EmployerOfficeCode", objData.EmployerOfficeCode)
                cmd.Parameters.AddWithValue("@EmployerIdentificationNumber", objData.EmployerIdentificationNumber)
                cmd.Parameters.AddWithValue("@EmployerPrintNameFirst", objData.EmployerPrintNameFirst)
                cmd.Parameters.AddWithValue("@strBadgeRange", objData.strBadgeRange)
                cmd.Parameters.AddWithValue("@bolUseFarmInI9Page1", objData.bolUseFarmInI9Page1)
                cmd.Parameters.AddWithValue("@strNewHireEnglishFilename", objData.strNewHireEnglishFilename)
                cmd.Parameters.AddWithValue("@strNewHireSpanishFilename", objData.strNewHireSpanishFilename)
                cmd.Parameters.AddWithValue("@strDescription", objData.strDescription)

            ElseIf par_function = "Delete" Then
                ' Only objData.ID is used. Every other field of the object built by Delete stays
                ' at its default.
                strSQL = "DELETE FROM MsEmployer WHERE ID = @strID"
                cmd.CommandText = strSQL
                cmd.Parameters.AddWithValue("@strID", objData.ID)

            End If
            ' Runs whichever statement the branch above prepared. The affected-row count is
            ' ignored, so an Edit or Delete that matches no row completes quietly.
            cmd.ExecuteNonQuery()
            conn.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Despite the parameter name, the argument is compared with EmployerPrintName, not ID. TOP
        ''' 1 with ORDER BY ID DESC returns the highest ID among rows with that print name; for
        ''' example, two rows with the same name and IDs 4 and 9 give 9. With no matching row the
        ''' loop never runs and 0 is returned.
        ''' </summary>
        Public Function getLastID(strID As String) As Integer
            Dim intReturn As Integer
            Using conn As New SqlConnection(Setting.strConnection)
            conn.Open()

            ' COALESCE turns a NULL ID into 0, so the assignment to the Integer below never
            ' receives DBNull.
            Dim strSQL As String = "SELECT TOP 1 COALESCE(ID,0) as ID FROM MsEmployer WHERE EmployerPrintName = @strID ORDER BY ID DESC"

            Dim cmd As New SqlCommand()
            With cmd
                .CommandText = strSQL
                .Connection = conn
                .Parameters.AddWithValue("@strID", strID)
                Dim dr As SqlDataReader = .ExecuteReader()
                Try
                    Do While dr.Read()
                        intReturn = dr("ID")

                    Loop
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The reader is closed in Finally before conn.Close, so it is released even
                    ' when reading or converting the ID throws.
                    If Not dr.IsClosed Then dr.Close()
                End Try
            End With

            conn.Close()
            Return intReturn
            End Using
        End Function
    End Class


    ''' <summary>
    ''' Holds one MsEmployer row, with one field per column that Insert and Edit send plus ID. The
    ''' constructor sets ID to 0, which is also the ID of the combo's blank row. Every string starts
    ''' empty and bolUseFarmInI9Page1 starts False, and those are the values Insert or Edit store
    ''' for any field the caller leaves unset.
    ''' </summary>
    Public Class EmployerData
        Public ID As Integer
        Public EmployerPrintName As String
        Public EmployerPrintTitle As String
        Public EmployerSignature As String
        Public EmployerSignatureReport As String
        Public EmployerBusinessOrganizationName As String
        Public EmployerStreetNameAndNo As String
        Public EmployerCity As String
        Public EmployerState As String
        Public EmployerZipCode As String
        Public EmployerOfficeCode As String
        Public EmployerIdentificationNumber As String
        Public EmployerPrintNameFirst As String
        Public strBadgeRange As String
        Public bolUseFarmInI9Page1 As Boolean
        Public strNewHireEnglishFilename As String
        Public strNewHireSpanishFilename As String
        Public strDescription As String
        Public Sub New()
            ID = 0
            EmployerPrintName = String.Empty
            EmployerPrintTitle = String.Empty
            EmployerSignature = String.Empty
            EmployerSignatureReport = String.Empty
            EmployerBusinessOrganizationName = String.Empty
            EmployerStreetNameAndNo = String.Empty
            EmployerCity = String.Empty
            EmployerState = String.Empty
            EmployerZipCode = String.Empty
            EmployerOfficeCode = String.Empty
            EmployerIdentificationNumber = String.Empty
            EmployerPrintNameFirst = String.Empty
            strBadgeRange = String.Empty
            bolUseFarmInI9Page1 = False
            strNewHireEnglishFilename = String.Empty
            strNewHireSpanishFilename = String.Empty
            strDescription = String.Empty
        End Sub

    End Class


End Namespace
