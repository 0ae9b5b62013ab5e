Imports System.Data.SqlClient

Namespace MsSettingPreparerAndEmployer

''' <summary>
''' This class is the data access for the single preparer and employer settings record. getData
''' reads the record, and Update writes every column of it back in one UPDATE.
''' </summary>
Public Class SettingPreparerAndEmployer

    ''' <summary>
    ''' Returns a new SettingPreparerAndEmployerData built from the first row of the table. It
    ''' either returns an object or throws; it never returns Nothing, because objSPAE is assigned
    ''' before any path can reach the Return.
    ''' </summary>
    Function getData() As SettingPreparerAndEmployerData
        Dim objDatTable As New DataTable
        ' Each call builds its own SqlConnection from strConnection, the same source p_UpdateData
        ' uses. getData and the write methods therefore never share a connection or a transaction,
        ' and getData sees a save only after that UPDATE has finished.
        Dim conn As New SqlClient.SqlConnection(strConnection)
        Try
            ' Open is inside the outer Try, so a failure to connect goes straight to the outer
            ' Catch and is rethrown. The outer Finally then calls Close on a connection that never
            ' opened, which SqlConnection allows without error.
            conn.Open()

            ' The query is a fixed literal with no parameters and no filter. Every call reads the
            ' same table in full, and the caller has no way to pick a row.
            Dim strSQLCommand As String
            ' SELECT * returns every column of the table. New columns therefore reach the reader
            ' without any change here.
            strSQLCommand = "SELECT * FROM SettingPreparerAndEmployer"

            ' The command has no explicit CommandTimeout, so it runs under the SqlCommand default
            ' of 30 seconds before a timeout exception is raised.
            Dim sqlCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

            ' ExecuteReader needs an open connection assigned to the command. Both hold here
            ' because Open already ran and Connection is set before the call; doing these steps in
            ' the other order would make ExecuteReader throw InvalidOperationException.
            sqlCmd.Connection = conn
            sqlCmd.CommandText = strSQLCommand
            ' The reader is read once and then closed before the connection is closed below.
            Dim dr As SqlClient.SqlDataReader = sqlCmd.ExecuteReader()
            ' This stays Nothing only if an exception occurs, and in that case the exception is
            ' rethrown rather than returned.
            Dim objSPAE As SettingPreparerAndEmployerData = Nothing

            ' A fresh WinFunction is created on every call and used only for the fill step in the
            ' inner Try. Nothing from it outlives getData.
            Dim clsWinFunction As New WinFunction

            Try
                ' Only the first row the query returns is read; any further rows are ignored.
                ' SELECT * has no ORDER BY, so if the table ever held more than one row, which one
                ' comes first would not be defined.
                dr.Read()
                ' The data object is created only after Read returns, inside the inner Try. If
                ' Read throws, objSPAE is still Nothing, but control then leaves through the Catch
                ' and never reaches the Return.
                objSPAE = New SettingPreparerAndEmployerData
                ' clsWinFunction.p_SetDataFromSqlReader receives the new object and the reader
                ' while the reader is positioned on the row read above. This call must stay before
                ' the reader is closed in the Finally block.
                clsWinFunction.p_SetDataFromSqlReader(objSPAE, dr)
            Catch ex As Exception
                ' The rethrown exception first passes through the inner Finally, which closes the
                ' reader, and then reaches the outer Catch, which throws it again. The caller sees
                ' the original exception type, and both the reader and the connection are closed
                ' on the way out.
                Throw ex
            Finally
                ' The reader is closed in Finally so that it is released even when reading or
                ' filling the object throws. Without MARS, a connection with an open reader cannot
                ' run another command.
                If Not dr.IsClosed Then
                    ' The IsClosed check prevents a second close. Close may have to consume any
                    ' rows still pending from the SELECT before it returns, so on a table with
                    ' extra rows this step does more work than the single Read did.
                    dr.Close()
                End If
            End Try
            ' The connection is closed only after the reader has been closed in the Finally block
            ' above.
            conn.Close()
            ' The return value is taken before the outer Finally runs. That Finally then calls
            ' Close a second time, which has no effect on a SqlConnection, so the returned object
            ' is not affected.
            Return objSPAE
        Catch ex As Exception
            ' Failures from Open, ExecuteReader, Read or the fill step all end up here and are
            ' passed on to the caller of getData with their type unchanged. For the last three,
            ' the inner Finally has already closed the reader by this point.
            Throw ex
        Finally
            ' This Close runs on every path, success or failure, so the connection is released
            ' even when the reader or the fill step throws. On the success path it repeats the
            ' earlier Close.
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' This overwrites every column of the record, including all 25 preparer slots and the employer
    ''' fields. Pass a fully populated object, usually one loaded through getData and then edited.
    ''' Any property left at its default is written to the table like any other value.
    ''' </summary>
    Sub Update(ByVal objData As SettingPreparerAndEmployerData)
        ' Update adds no logic of its own and hands objData to p_UpdateData unchanged. The literal
        ' "Edit" is the value p_UpdateData tests to build the UPDATE, so this literal and that
        ' test must be changed together. objData must not be Nothing, because reading its first
        ' property in p_UpdateData would then throw a NullReferenceException.
        p_UpdateData("Edit", objData)
    End Sub

    Sub Insert(ByVal objData As SettingPreparerAndEmployerData)
        p_UpdateData("New", objData)
    End Sub

    Sub Delete(ByVal strID As String)
        Dim objData As New SettingPreparerAndEmployerData
        p_UpdateData("Delete", objData)
    End Sub

    ''' <summary>
    ''' par_function chooses which statement is built. The comparison with "Edit" is exact and
    ''' case-sensitive. A new connection is opened on every call.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As SettingPreparerAndEmployerData)

        ' A new SqlConnection on each call relies on ADO.NET connection pooling, which is on
        ' unless strConnection turns it off. Repeated saves therefore reuse physical connections
        ' instead of logging in each time.
        Dim conn As New SqlClient.SqlConnection(strConnection)
        ' Open comes before any Try. If the server cannot be reached, the exception leaves
        ' p_UpdateData at once and no statement is built or executed.
        conn.Open()

        ' SQL starts empty and only the Edit branch fills it. Its value is read once, when it is
        ' copied into CommandText.
        Dim SQL As String = String.Empty
        ' A single command holds all parameters for one round trip. Parameters are added only
        ' after CommandText is set inside the Edit branch.
        Dim oCmd As New SqlClient.SqlCommand
        ' The command is tied to the connection before its text and parameters exist. SqlCommand
        ' checks Connection and CommandText only when it executes, so the order of these
        ' assignments does not matter, as long as all of them are in place before ExecuteNonQuery.
        oCmd.Connection = conn

        ' The UPDATE text and all 239 parameters are built only inside this branch.
        If par_function = "Edit" Then
            ' The statement has no WHERE clause, so every row in SettingPreparerAndEmployer gets
            ' the same values. The table is handled as a single settings record, and Update
            ' depends on that one row already existing. Each string fragment starts with a comma
            ' or a space, which keeps the column names of neighbouring fragments apart once they
            ' are joined. Any new fragment must do the same. The last fragment ends with no
            ' trailing space, so anything appended after it, such as a WHERE clause, needs a
            ' leading space.
            SQL = "Update SettingPreparerAndEmployer SET " & _
                          " PreparerPrintName = @PreparerPrintName, PreparerSignature = @PreparerSignature, PreparerSignatureReport = @PreparerSignatureReport " & _
                          ",PreparerStreetNameAndNo = @PreparerStreetNameAndNo, PreparerCity = @PreparerCity, PreparerState = @PreparerState, PreparerZipCode = @PreparerZipCode " & _
                          ",PreparerPrintName2 = @PreparerPrintName2, PreparerSignature2 = @PreparerSignature2, PreparerSignatureReport2 = @PreparerSignatureReport2 " & _
                          ",PreparerStreetNameAndNo2 = @PreparerStreetNameAndNo2, PreparerCity2 = @PreparerCity2, PreparerState2 = @PreparerState2, PreparerZipCode2 = @PreparerZipCode2 " & _
                          ",PreparerPrintName3 = @PreparerPrintName3, PreparerSignature3 = @PreparerSignature3, PreparerSignatureReport3 = @PreparerSignatureReport3 " & _
                          ",PreparerStreetNameAndNo3 = @PreparerStreetNameAndNo3, PreparerCity3 = @PreparerCity3, PreparerState3 = @PreparerState3, PreparerZipCode3 = @PreparerZipCode3 " & _
                          ",PreparerPrintName4 = @PreparerPrintName4, PreparerSignature4 = @PreparerSignature4, PreparerSignatureReport4 = @PreparerSignatureReport4 " & _
                          ",PreparerStreetNameAndNo4 = @PreparerStreetNameAndNo4, PreparerCity4 = @PreparerCity4, PreparerState4 = @PreparerState4, PreparerZipCode4 = @PreparerZipCode4 " & _
                          ",PreparerPrintName5 = @PreparerPrintName5, PreparerSignature5 = @PreparerSignature5, PreparerSignatureReport5 = @PreparerSignatureReport5 " & _
                          ",PreparerStreetNameAndNo5 = @PreparerStreetNameAndNo5, PreparerCity5 = @PreparerCity5, PreparerState5 = @PreparerState5, PreparerZipCode5 = @PreparerZipCode5 " & _
                          ",EmployerPrintName = @EmployerPrintName, EmployerPrintTitle = @EmployerPrintTitle  " & _
                          " ,EmployerSignature = @EmployerSignature, EmployerSignatureReport = @EmployerSignatureReport, EmployerBusinessOrganizationName = @EmployerBusinessOrganizationName " & _
                          ",EmployerStreetNameAndNo = @EmployerStreetNameAndNo, EmployerCity = @EmployerCity, EmployerState = @EmployerState " & _
                          ",EmployerZipCode = @EmployerZipCode, EmployerOfficeCode = @EmployerOfficeCode, EmployerIdentificationNumber = @EmployerIdentificationNumber " & _
                          ",PreparerUseInReport = @PreparerUseInReport, EmployerUseInReport = @EmployerUseInReport " & _
                          ",PreparerPrintNameFirst = @PreparerPrintNameFirst, PreparerPrintNameFirst2 = @PreparerPrintNameFirst2" & _
                          ", PreparerPrintNameFirst3 = @PreparerPrintNameFirst3, PreparerPrintNameFirst4 = @PreparerPrintNameFirst4" & _
                          ", PreparerPrintNameFirst5 = @PreparerPrintNameFirst5 " & _
                          ",EmployerPrintNameFirst = @EmployerPrintNameFirst " & _
                          ",PreparerPrintTitle = @PreparerPrintTitle, PreparerPrintTitle2 = @PreparerPrintTitle2" & _
                          ", PreparerPrintTitle3 = @PreparerPrintTitle3, PreparerPrintTitle4 = @PreparerPrintTitle4" & _
                          ", PreparerPrintTitle5 = @PreparerPrintTitle5 " & _
                          ",PreparerPrintName6 = @PreparerPrintName6, PreparerSignature6 = @PreparerSignature6, PreparerSignatureReport6 = @PreparerSignatureReport6 " & _
                          ",PreparerStreetNameAndNo6 = @PreparerStreetNameAndNo6, PreparerCity6 = @PreparerCity6, PreparerState6 = @PreparerState6, PreparerZipCode6 = @PreparerZipCode6 " & _
                          ",PreparerPrintNameFirst6 = @PreparerPrintNameFirst6, PreparerPrintTitle6 = @PreparerPrintTitle6 " & _
                          ",PreparerPrintName7 = @PreparerPrintName7, PreparerSignature7 = @PreparerSignature7, PreparerSignatureReport7 = @PreparerSignatureReport7 " & _
                          ",PreparerStreetNameAndNo7 = @PreparerStreetNameAndNo7, PreparerCity7 = @PreparerCity7, PreparerState7 = @PreparerState7, PreparerZipCode7 = @PreparerZipCode7 " & _
                          ",PreparerPrintNameFirst7 = @PreparerPrintNameFirst7, PreparerPrintTitle7 = @PreparerPrintTitle7 " & _
                          ",PreparerPrintName8 = @PreparerPrintName8, PreparerSignature8 = @PreparerSignature8, PreparerSignatureReport8 = @PreparerSignatureReport8 " & _
                          ",PreparerStreetNameAndNo8 = @PreparerStreetNameAndNo8, PreparerCity8 = @PreparerCity8, PreparerState8 = @PreparerState8, PreparerZipCode8 = @PreparerZipCode8 " & _
                          ",PreparerPrintNameFirst8 = @PreparerPrintNameFirst8, PreparerPrintTitle8 = @PreparerPrintTitle8 " & _
                          ",PreparerPrintName9 = @PreparerPrintName9, PreparerSignature9 = @PreparerSignature9, PreparerSignatureReport9 = @PreparerSignatureReport9 " & _
                          ",PreparerStreetNameAndNo9 = @PreparerStreetNameAndNo9, PreparerCity9 = @PreparerCity9, PreparerState9 = @PreparerState9, PreparerZipCode9 = @PreparerZipCode9 " & _
                          ",PreparerPrintNameFirst9 = @PreparerPrintNameFirst9, PreparerPrintTitle9 = @PreparerPrintTitle9 " & _
                          ",PreparerPrintName10 = @PreparerPrintName10, PreparerSignature10 = @PreparerSignature10, PreparerSignatureReport10 = @PreparerSignatureReport10 " & _
                          ",PreparerStreetNameAndNo10 = @PreparerStreetNameAndNo10, PreparerCity10 = @PreparerCity10, PreparerState10 = @PreparerState10, PreparerZipCode10 = @PreparerZipCode10 " & _
                          ",PreparerPrintNameFirst10 = @PreparerPrintNameFirst10, PreparerPrintTitle10 = @PreparerPrintTitle10 " & _
                          ",PreparerPrintName11 = @PreparerPrintName11, PreparerSignature11 = @PreparerSignature11, PreparerSignatureReport11 = @PreparerSignatureReport11 " & _
                          ",PreparerStreetNameAndNo11 = @PreparerStreetNameAndNo11, PreparerCity11 = @PreparerCity11, PreparerState11 = @PreparerState11, PreparerZipCode11 = @PreparerZipCode11 " & _
                          ",PreparerPrintNameFirst11 = @PreparerPrintNameFirst11, PreparerPrintTitle11 = @PreparerPrintTitle11 " & _
                          ",PreparerPrintName12 = @PreparerPrintName12, PreparerSignature12 = @PreparerSignature12, PreparerSignatureReport12 = @PreparerSignatureReport12 " & _
                          ",PreparerStreetNameAndNo12 = @PreparerStreetNameAndNo12, PreparerCity12 = @PreparerCity12, PreparerState12 = @PreparerState12, PreparerZipCode12 = @PreparerZipCode12 " & _
                          ",PreparerPrintNameFirst12 = @PreparerPrintNameFirst12, PreparerPrintTitle12 = @PreparerPrintTitle12 " & _
                          ",PreparerPrintName13 = @PreparerPrintName13, PreparerSignature13 = @PreparerSignature13, PreparerSignatureReport13 = @PreparerSignatureReport13 " & _
                          ",PreparerStreetNameAndNo13 = @PreparerStreetNameAndNo13, PreparerCity13 = @PreparerCity13, PreparerState13 = @PreparerState13, PreparerZipCode13 = @PreparerZipCode13 " & _
                          ",PreparerPrintNameFirst13 = @PreparerPrintNameFirst13, PreparerPrintTitle13 = @PreparerPrintTitle13 " & _
                          ",PreparerPrintName14 = @PreparerPrintName14, PreparerSignature14 = @PreparerSignature14, PreparerSignatureReport14 = @PreparerSignatureReport14 " & _
                          ",PreparerStreetNameAndNo14 = @PreparerStreetNameAndNo14, PreparerCity14 = @PreparerCity14, PreparerState14 = @PreparerState14, PreparerZipCode14 = @PreparerZipCode14 " & _
                          ",PreparerPrintNameFirst14 = @PreparerPrintNameFirst14, PreparerPrintTitle14 = @PreparerPrintTitle14 " & _
                          ",PreparerPrintName15 = @PreparerPrintName15, PreparerSignature15 = @PreparerSignature15, PreparerSignatureReport15 = @PreparerSignatureReport15 " & _
                          ",PreparerStreetNameAndNo15 = @PreparerStreetNameAndNo15, PreparerCity15 = @PreparerCity15, PreparerState15 = @PreparerState15, PreparerZipCode15 = @PreparerZipCode15 " & _
                          ",PreparerPrintNameFirst15 = @PreparerPrintNameFirst15, PreparerPrintTitle15 = @PreparerPrintTitle15 " & _
                          ",PreparerPrintName16 = @PreparerPrintName16, PreparerSignature16 = @PreparerSignature16, PreparerSignatureReport16 = @PreparerSignatureReport16 " & _
                          ",PreparerStreetNameAndNo16 = @PreparerStreetNameAndNo16, PreparerCity16 = @PreparerCity16, PreparerState16 = @PreparerState16, PreparerZipCode16 = @PreparerZipCode16 " & _
                          ",PreparerPrintNameFirst16 = @PreparerPrintNameFirst16, PreparerPrintTitle16 = @PreparerPrintTitle16 " & _
                          ",PreparerPrintName17 = @PreparerPrintName17, PreparerSignature17 = @PreparerSignature17, PreparerSignatureReport17 = @PreparerSignatureReport17 " & _
                          ",PreparerStreetNameAndNo17 = @PreparerStreetNameAndNo17, PreparerCity17 = @PreparerCity17, PreparerState17 = @PreparerState17, PreparerZipCode17 = @PreparerZipCode17 " & _
                          ",PreparerPrintNameFirst17 = @PreparerPrintNameFirst17, PreparerPrintTitle17 = @PreparerPrintTitle17 " & _
                          ",PreparerPrintName18 = @PreparerPrintName18, PreparerSignature18 = @PreparerSignature18, PreparerSignatureReport18 = @PreparerSignatureReport18 " & _
                          ",PreparerStreetNameAndNo18 = @PreparerStreetNameAndNo18, PreparerCity18 = @PreparerCity18, PreparerState18 = @PreparerState18, PreparerZipCode18 = @PreparerZipCode18 " & _
                          ",PreparerPrintNameFirst18 = @PreparerPrintNameFirst18, PreparerPrintTitle18 = @PreparerPrintTitle18 " & _
                          ",PreparerPrintName19 = @PreparerPrintName19, PreparerSignature19 = @PreparerSignature19, PreparerSignatureReport19 = @PreparerSignatureReport19 " & _
                          ",PreparerStreetNameAndNo19 = @PreparerStreetNameAndNo19, PreparerCity19 = @PreparerCity19, PreparerState19 = @PreparerState19, PreparerZipCode19 = @PreparerZipCode19 " & _
                          ",PreparerPrintNameFirst19 = @PreparerPrintNameFirst19, PreparerPrintTitle19 = @PreparerPrintTitle19 " & _
                          ",PreparerPrintName20 = @PreparerPrintName20, PreparerSignature20 = @PreparerSignature20, PreparerSignatureReport20 = @PreparerSignatureReport20 " & _
                          ",PreparerStreetNameAndNo20 = @PreparerStreetNameAndNo20, PreparerCity20 = @PreparerCity20, PreparerState20 = @PreparerState20, PreparerZipCode20 = @PreparerZipCode20 " & _
                          ",PreparerPrintNameFirst20 = @PreparerPrintNameFirst20, PreparerPrintTitle20 = @PreparerPrintTitle20 " & _
                          ",PreparerPrintName21 = @PreparerPrintName21, PreparerSignature21 = @PreparerSignature21, PreparerSignatureReport21 = @PreparerSignatureReport21 " & _
                          ",PreparerStreetNameAndNo21 = @PreparerStreetNameAndNo21, PreparerCity21 = @PreparerCity21, PreparerState21 = @PreparerState21, PreparerZipCode21 = @PreparerZipCode21 " & _
                          ",PreparerPrintNameFirst21 = @PreparerPrintNameFirst21, PreparerPrintTitle21 = @PreparerPrintTitle21 " & _
                          ",PreparerPrintName22 = @PreparerPrintName22, PreparerSignature22 = @PreparerSignature22, PreparerSignatureReport22 = @PreparerSignatureReport22 " & _
                          ",PreparerStreetNameAndNo22 = @PreparerStreetNameAndNo22, PreparerCity22 = @PreparerCity22, PreparerState22 = @PreparerState22, PreparerZipCode22 = @PreparerZipCode22 " & _
                          ",PreparerPrintNameFirst22 = @PreparerPrintNameFirst22, PreparerPrintTitle22 = @PreparerPrintTitle22 " & _
                          ",PreparerPrintName23 = @PreparerPrintName23, PreparerSignature23 = @PreparerSignature23, PreparerSignatureReport23 = @PreparerSignatureReport23 " & _
                          ",PreparerStreetNameAndNo23 = @PreparerStreetNameAndNo23, PreparerCity23 = @PreparerCity23, PreparerState23 = @PreparerState23, PreparerZipCode23 = @PreparerZipCode23 " & _
                          ",PreparerPrintNameFirst23 = @PreparerPrintNameFirst23, PreparerPrintTitle23 = @PreparerPrintTitle23 " & _
                          ",PreparerPrintName24 = @PreparerPrintName24, PreparerSignature24 = @PreparerSignature24, PreparerSignatureReport24 = @PreparerSignatureReport24 " & _
                          ",PreparerStreetNameAndNo24 = @PreparerStreetNameAndNo24, PreparerCity24 = @PreparerCity24, PreparerState24 = @PreparerState24, PreparerZipCode24 = @PreparerZipCode24 " & _
                          ",PreparerPrintNameFirst24 = @PreparerPrintNameFirst24, PreparerPrintTitle24 = @PreparerPrintTitle24 " & _
                          ",PreparerPrintName25 = @PreparerPrintName25, PreparerSignature25 = @PreparerSignature25, PreparerSignatureReport25 = @PreparerSignatureReport25 " & _
                          ",PreparerStreetNameAndNo25 = @PreparerStreetNameAndNo25, PreparerCity25 = @PreparerCity25, PreparerState25 = @PreparerState25, PreparerZipCode25 = @PreparerZipCode25 " & _
                          ",PreparerPrintNameFirst25 = @PreparerPrintNameFirst25, PreparerPrintTitle25 = @PreparerPrintTitle25"

            ' The command text holds 239 placeholders: 25 preparer slots times 9 fields gives 225,
            ' plus 13 employer fields and the shared PreparerUseInReport flag. That is well below
            ' the SQL Server limit of 2100 parameters per request.
            oCmd.CommandText = SQL

            ' SqlClient binds parameters by name, not by position. That is why this list can
            ' follow a different order from the SET list, for example titles 1 to 5 being added
            ' after the employer block. Each name must exactly match a placeholder in SQL. The SQL
            ' type of each parameter is inferred from the .NET type of the property value.
            oCmd.Parameters.AddWithValue("@PreparerPrintName", objData.PreparerPrintName)
            ' The signature and the report signature are separate columns with separate
            ' placeholders, and both are in the SET list. Both are therefore written on every save
            ' even if only one changed; no column can be left untouched.
            oCmd.Parameters.AddWithValue("@PreparerSignature", objData.PreparerSignature)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport", objData.PreparerSignatureReport)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo", objData.PreparerStreetNameAndNo)
            ' When a property value is a String, AddWithValue infers NVarChar and sizes the
            ' parameter from that string's length. The same statement can therefore be sent with
            ' different parameter sizes from one save to the next.
            oCmd.Parameters.AddWithValue("@PreparerCity", objData.PreparerCity)
            oCmd.Parameters.AddWithValue("@PreparerState", objData.PreparerState)
            ' Nothing here checks the format or length of a value such as a state or zip code.
            ' Each value goes to its column exactly as the object holds it, and a value the column
            ' cannot accept surfaces as a SqlException when ExecuteNonQuery runs.
            oCmd.Parameters.AddWithValue("@PreparerZipCode", objData.PreparerZipCode)
            ' The first-name parameters for slots 1 to 5 are added inside each slot's block, even
            ' though their SET entries sit together near the end of the statement. Binding by name
            ' makes this difference in order harmless.
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst", objData.PreparerPrintNameFirst)

            ' Slot 1 is the only slot whose names carry no numeric suffix; slots 2 to 25 append
            ' their number. Code that builds names from a base and a number n would need a special
            ' case for n = 1, giving "@PreparerPrintName" rather than "@PreparerPrintName1".
            oCmd.Parameters.AddWithValue("@PreparerPrintName2", objData.PreparerPrintName2)
            oCmd.Parameters.AddWithValue("@PreparerSignature2", objData.PreparerSignature2)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport2", objData.PreparerSignatureReport2)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo2", objData.PreparerStreetNameAndNo2)
            oCmd.Parameters.AddWithValue("@PreparerCity2", objData.PreparerCity2)
            oCmd.Parameters.AddWithValue("@PreparerState2", objData.PreparerState2)
            ' If a property holds Nothing rather than DBNull.Value, SqlClient sends no value for
            ' its parameter and the server rejects the whole UPDATE for a missing parameter.
            ' Storing SQL NULL in a column needs DBNull.Value.
            oCmd.Parameters.AddWithValue("@PreparerZipCode2", objData.PreparerZipCode2)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst2", objData.PreparerPrintNameFirst2)

            ' A mistyped suffix, such as binding slot 3's city as "@PreparerCity2", would leave
            ' @PreparerCity3 without a value. The server would then refuse the entire statement
            ' rather than skip that one column.
            oCmd.Parameters.AddWithValue("@PreparerPrintName3", objData.PreparerPrintName3)
            oCmd.Parameters.AddWithValue("@PreparerSignature3", objData.PreparerSignature3)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport3", objData.PreparerSignatureReport3)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo3", objData.PreparerStreetNameAndNo3)
            oCmd.Parameters.AddWithValue("@PreparerCity3", objData.PreparerCity3)
            oCmd.Parameters.AddWithValue("@PreparerState3", objData.PreparerState3)
            oCmd.Parameters.AddWithValue("@PreparerZipCode3", objData.PreparerZipCode3)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst3", objData.PreparerPrintNameFirst3)

            ' Slot 4 uses the same eight fields in the same order as slots 2 and 3. Because the
            ' blocks differ only in the suffix, comparing neighbouring blocks shows a missing or
            ' duplicated line quickly.
            oCmd.Parameters.AddWithValue("@PreparerPrintName4", objData.PreparerPrintName4)
            oCmd.Parameters.AddWithValue("@PreparerSignature4", objData.PreparerSignature4)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport4", objData.PreparerSignatureReport4)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo4", objData.PreparerStreetNameAndNo4)
            oCmd.Parameters.AddWithValue("@PreparerCity4", objData.PreparerCity4)
            oCmd.Parameters.AddWithValue("@PreparerState4", objData.PreparerState4)
            oCmd.Parameters.AddWithValue("@PreparerZipCode4", objData.PreparerZipCode4)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst4", objData.PreparerPrintNameFirst4)

            ' Slot 5 is the last of the first group. Its title is bound further down with the
            ' other titles for slots 1 to 5.
            oCmd.Parameters.AddWithValue("@PreparerPrintName5", objData.PreparerPrintName5)
            oCmd.Parameters.AddWithValue("@PreparerSignature5", objData.PreparerSignature5)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport5", objData.PreparerSignatureReport5)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo5", objData.PreparerStreetNameAndNo5)
            oCmd.Parameters.AddWithValue("@PreparerCity5", objData.PreparerCity5)
            oCmd.Parameters.AddWithValue("@PreparerState5", objData.PreparerState5)
            oCmd.Parameters.AddWithValue("@PreparerZipCode5", objData.PreparerZipCode5)
            ' After this first name, 40 parameters are bound: 8 for each of the first five slots.
            ' Their five titles are still to come.
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst5", objData.PreparerPrintNameFirst5)

            ' Employer fields plus the two UseInReport flags, 14 parameters in total. There is
            ' only one employer per record, so none of these names carries a slot number.
            oCmd.Parameters.AddWithValue("@EmployerPrintName", objData.EmployerPrintName)
            ' The employer title is bound in the employer group, next to the employer name. The
            ' preparer titles for slots 1 to 5 have a group of their own further down.
            oCmd.Parameters.AddWithValue("@EmployerPrintTitle", objData.EmployerPrintTitle)
            ' Like the preparer slots, the employer has a signature and a report signature in two
            ' independent columns. Writing one does not copy it to the other.
            oCmd.Parameters.AddWithValue("@EmployerSignature", objData.EmployerSignature)
            oCmd.Parameters.AddWithValue("@EmployerSignatureReport", objData.EmployerSignatureReport)
            ' EmployerBusinessOrganizationName, EmployerOfficeCode and
            ' EmployerIdentificationNumber have no preparer counterpart in the SET list and exist
            ' only once per record.
            oCmd.Parameters.AddWithValue("@EmployerBusinessOrganizationName", objData.EmployerBusinessOrganizationName)
            oCmd.Parameters.AddWithValue("@EmployerStreetNameAndNo", objData.EmployerStreetNameAndNo)
            oCmd.Parameters.AddWithValue("@EmployerCity", objData.EmployerCity)
            oCmd.Parameters.AddWithValue("@EmployerState", objData.EmployerState)
            oCmd.Parameters.AddWithValue("@EmployerZipCode", objData.EmployerZipCode)
            oCmd.Parameters.AddWithValue("@EmployerOfficeCode", objData.EmployerOfficeCode)
            oCmd.Parameters.AddWithValue("@EmployerIdentificationNumber", objData.EmployerIdentificationNumber)
            ' PreparerUseInReport is a single column that covers all 25 preparer slots. There is
            ' no per-preparer flag.
            oCmd.Parameters.AddWithValue("@PreparerUseInReport", objData.PreparerUseInReport)
            ' EmployerUseInReport is written from its own property, separately from
            ' PreparerUseInReport, so setting one flag never changes the other.
            oCmd.Parameters.AddWithValue("@EmployerUseInReport", objData.EmployerUseInReport)
            ' EmployerPrintNameFirst sits in the SET list between the preparer first names and the
            ' preparer titles, but it is bound here with the employer group.
            oCmd.Parameters.AddWithValue("@EmployerPrintNameFirst", objData.EmployerPrintNameFirst)

            ' Titles for slots 1 to 5 are bound here as a group, matching the separate
            ' PreparerPrintTitle SET fragments. The blocks for slots 6 to 25 bind their own title
            ' inside the block.
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle", objData.PreparerPrintTitle)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle2", objData.PreparerPrintTitle2)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle3", objData.PreparerPrintTitle3)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle4", objData.PreparerPrintTitle4)
            ' With these five titles bound, 59 parameters are in place: 40 from slots 1 to 5, 14
            ' from the employer group and the 5 titles. Slots 6 to 25 then add 9 each, 180 more,
            ' for the 239 the statement expects.
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle5", objData.PreparerPrintTitle5)

            ' From slot 6 on, each block binds all nine fields of a preparer: name, signature,
            ' report signature, street, city, state, zip code, first name and title. The numeric
            ' suffix must match across the column name, the placeholder and the property.
            oCmd.Parameters.AddWithValue("@PreparerPrintName6", objData.PreparerPrintName6)
            oCmd.Parameters.AddWithValue("@PreparerSignature6", objData.PreparerSignature6)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport6", objData.PreparerSignatureReport6)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo6", objData.PreparerStreetNameAndNo6)
            oCmd.Parameters.AddWithValue("@PreparerCity6", objData.PreparerCity6)
            oCmd.Parameters.AddWithValue("@PreparerState6", objData.PreparerState6)
            oCmd.Parameters.AddWithValue("@PreparerZipCode6", objData.PreparerZipCode6)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst6", objData.PreparerPrintNameFirst6)
            ' From slot 6 on, each block ends with the title, in the same order as that slot's SET
            ' fragments. From here to the end, the parameter list and the SET list run in step.
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle6", objData.PreparerPrintTitle6)

            ' Slot 7 follows the same nine-field pattern as slot 6.
            oCmd.Parameters.AddWithValue("@PreparerPrintName7", objData.PreparerPrintName7)
            oCmd.Parameters.AddWithValue("@PreparerSignature7", objData.PreparerSignature7)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport7", objData.PreparerSignatureReport7)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo7", objData.PreparerStreetNameAndNo7)
            oCmd.Parameters.AddWithValue("@PreparerCity7", objData.PreparerCity7)
            oCmd.Parameters.AddWithValue("@PreparerState7", objData.PreparerState7)
            oCmd.Parameters.AddWithValue("@PreparerZipCode7", objData.PreparerZipCode7)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst7", objData.PreparerPrintNameFirst7)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle7", objData.PreparerPrintTitle7)

            ' After slot 8, the count is 59 plus three blocks of 9, or 86 parameters.
            oCmd.Parameters.AddWithValue("@PreparerPrintName8", objData.PreparerPrintName8)
            oCmd.Parameters.AddWithValue("@PreparerSignature8", objData.PreparerSignature8)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport8", objData.PreparerSignatureReport8)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo8", objData.PreparerStreetNameAndNo8)
            oCmd.Parameters.AddWithValue("@PreparerCity8", objData.PreparerCity8)
            oCmd.Parameters.AddWithValue("@PreparerState8", objData.PreparerState8)
            oCmd.Parameters.AddWithValue("@PreparerZipCode8", objData.PreparerZipCode8)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst8", objData.PreparerPrintNameFirst8)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle8", objData.PreparerPrintTitle8)

            oCmd.Parameters.AddWithValue("@PreparerPrintName9", objData.PreparerPrintName9)
            oCmd.Parameters.AddWithValue("@PreparerSignature9", objData.PreparerSignature9)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport9", objData.PreparerSignatureReport9)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo9", objData.PreparerStreetNameAndNo9)
            oCmd.Parameters.AddWithValue("@PreparerCity9", objData.PreparerCity9)
            oCmd.Parameters.AddWithValue("@PreparerState9", objData.PreparerState9)
            oCmd.Parameters.AddWithValue("@PreparerZipCode9", objData.PreparerZipCode9)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst9", objData.PreparerPrintNameFirst9)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle9", objData.PreparerPrintTitle9)

            ' From slot 10 on, suffixes have two digits. SQL Server reads a variable name up to
            ' the first character that cannot be part of a name, so @PreparerCity10 is a single
            ' name and not @PreparerCity1 followed by 0. The comma or space after each placeholder
            ' ends it.
            oCmd.Parameters.AddWithValue("@PreparerPrintName10", objData.PreparerPrintName10)
            oCmd.Parameters.AddWithValue("@PreparerSignature10", objData.PreparerSignature10)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport10", objData.PreparerSignatureReport10)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo10", objData.PreparerStreetNameAndNo10)
            oCmd.Parameters.AddWithValue("@PreparerCity10", objData.PreparerCity10)
            oCmd.Parameters.AddWithValue("@PreparerState10", objData.PreparerState10)
            oCmd.Parameters.AddWithValue("@PreparerZipCode10", objData.PreparerZipCode10)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst10", objData.PreparerPrintNameFirst10)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle10", objData.PreparerPrintTitle10)

            oCmd.Parameters.AddWithValue("@PreparerPrintName11", objData.PreparerPrintName11)
            oCmd.Parameters.AddWithValue("@PreparerSignature11", objData.PreparerSignature11)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport11", objData.PreparerSignatureReport11)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo11", objData.PreparerStreetNameAndNo11)
            oCmd.Parameters.AddWithValue("@PreparerCity11", objData.PreparerCity11)
            oCmd.Parameters.AddWithValue("@PreparerState11", objData.PreparerState11)
            oCmd.Parameters.AddWithValue("@PreparerZipCode11", objData.PreparerZipCode11)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst11", objData.PreparerPrintNameFirst11)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle11", objData.PreparerPrintTitle11)

            ' Each property is read once, when its parameter is added. The values saved are the
            ' ones objData held while this list was being built.
            oCmd.Parameters.AddWithValue("@PreparerPrintName12", objData.PreparerPrintName12)
            oCmd.Parameters.AddWithValue("@PreparerSignature12", objData.PreparerSignature12)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport12", objData.PreparerSignatureReport12)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo12", objData.PreparerStreetNameAndNo12)
            oCmd.Parameters.AddWithValue("@PreparerCity12", objData.PreparerCity12)
            oCmd.Parameters.AddWithValue("@PreparerState12", objData.PreparerState12)
            oCmd.Parameters.AddWithValue("@PreparerZipCode12", objData.PreparerZipCode12)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst12", objData.PreparerPrintNameFirst12)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle12", objData.PreparerPrintTitle12)

            oCmd.Parameters.AddWithValue("@PreparerPrintName13", objData.PreparerPrintName13)
            oCmd.Parameters.AddWithValue("@PreparerSignature13", objData.PreparerSignature13)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport13", objData.PreparerSignatureReport13)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo13", objData.PreparerStreetNameAndNo13)
            oCmd.Parameters.AddWithValue("@PreparerCity13", objData.PreparerCity13)
            oCmd.Parameters.AddWithValue("@PreparerState13", objData.PreparerState13)
            oCmd.Parameters.AddWithValue("@PreparerZipCode13", objData.PreparerZipCode13)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst13", objData.PreparerPrintNameFirst13)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle13", objData.PreparerPrintTitle13)

            ' Slots are fixed columns, not rows, so an unused slot is still written on every save
            ' with whatever its properties hold. Clearing a preparer means clearing all nine of
            ' its properties before Update is called.
            oCmd.Parameters.AddWithValue("@PreparerPrintName14", objData.PreparerPrintName14)
            oCmd.Parameters.AddWithValue("@PreparerSignature14", objData.PreparerSignature14)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport14", objData.PreparerSignatureReport14)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo14", objData.PreparerStreetNameAndNo14)
            oCmd.Parameters.AddWithValue("@PreparerCity14", objData.PreparerCity14)
            oCmd.Parameters.AddWithValue("@PreparerState14", objData.PreparerState14)
            oCmd.Parameters.AddWithValue("@PreparerZipCode14", objData.PreparerZipCode14)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst14", objData.PreparerPrintNameFirst14)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle14", objData.PreparerPrintTitle14)

            oCmd.Parameters.AddWithValue("@PreparerPrintName15", objData.PreparerPrintName15)
            oCmd.Parameters.AddWithValue("@PreparerSignature15", objData.PreparerSignature15)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport15", objData.PreparerSignatureReport15)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo15", objData.PreparerStreetNameAndNo15)
            oCmd.Parameters.AddWithValue("@PreparerCity15", objData.PreparerCity15)
            oCmd.Parameters.AddWithValue("@PreparerState15", objData.PreparerState15)
            oCmd.Parameters.AddWithValue("@PreparerZipCode15", objData.PreparerZipCode15)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst15", objData.PreparerPrintNameFirst15)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle15", objData.PreparerPrintTitle15)

            oCmd.Parameters.AddWithValue("@PreparerPrintName16", objData.PreparerPrintName16)
            oCmd.Parameters.AddWithValue("@PreparerSignature16", objData.PreparerSignature16)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport16", objData.PreparerSignatureReport16)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo16", objData.PreparerStreetNameAndNo16)
            oCmd.Parameters.AddWithValue("@PreparerCity16", objData.PreparerCity16)
            oCmd.Parameters.AddWithValue("@PreparerState16", objData.PreparerState16)
            oCmd.Parameters.AddWithValue("@PreparerZipCode16", objData.PreparerZipCode16)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst16", objData.PreparerPrintNameFirst16)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle16", objData.PreparerPrintTitle16)

            oCmd.Parameters.AddWithValue("@PreparerPrintName17", objData.PreparerPrintName17)
            oCmd.Parameters.AddWithValue("@PreparerSignature17", objData.PreparerSignature17)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport17", objData.PreparerSignatureReport17)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo17", objData.PreparerStreetNameAndNo17)
            oCmd.Parameters.AddWithValue("@PreparerCity17", objData.PreparerCity17)
            oCmd.Parameters.AddWithValue("@PreparerState17", objData.PreparerState17)
            oCmd.Parameters.AddWithValue("@PreparerZipCode17", objData.PreparerZipCode17)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst17", objData.PreparerPrintNameFirst17)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle17", objData.PreparerPrintTitle17)

            ' Slot 18 follows the same nine-field pattern. Only the suffix changes from one block
            ' to the next.
            oCmd.Parameters.AddWithValue("@PreparerPrintName18", objData.PreparerPrintName18)
            oCmd.Parameters.AddWithValue("@PreparerSignature18", objData.PreparerSignature18)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport18", objData.PreparerSignatureReport18)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo18", objData.PreparerStreetNameAndNo18)
            oCmd.Parameters.AddWithValue("@PreparerCity18", objData.PreparerCity18)
            oCmd.Parameters.AddWithValue("@PreparerState18", objData.PreparerState18)
            oCmd.Parameters.AddWithValue("@PreparerZipCode18", objData.PreparerZipCode18)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst18", objData.PreparerPrintNameFirst18)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle18", objData.PreparerPrintTitle18)

            oCmd.Parameters.AddWithValue("@PreparerPrintName19", objData.PreparerPrintName19)
            oCmd.Parameters.AddWithValue("@PreparerSignature19", objData.PreparerSignature19)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport19", objData.PreparerSignatureReport19)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo19", objData.PreparerStreetNameAndNo19)
            oCmd.Parameters.AddWithValue("@PreparerCity19", objData.PreparerCity19)
            oCmd.Parameters.AddWithValue("@PreparerState19", objData.PreparerState19)
            oCmd.Parameters.AddWithValue("@PreparerZipCode19", objData.PreparerZipCode19)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst19", objData.PreparerPrintNameFirst19)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle19", objData.PreparerPrintTitle19)

            ' Slot 20 begins here. When its block ends, 59 + 15 × 9 = 194 parameters are bound,
            ' which leaves 45 for slots 21 to 25.
            oCmd.Parameters.AddWithValue("@PreparerPrintName20", objData.PreparerPrintName20)
            oCmd.Parameters.AddWithValue("@PreparerSignature20", objData.PreparerSignature20)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport20", objData.PreparerSignatureReport20)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo20", objData.PreparerStreetNameAndNo20)
            oCmd.Parameters.AddWithValue("@PreparerCity20", objData.PreparerCity20)
            oCmd.Parameters.AddWithValue("@PreparerState20", objData.PreparerState20)
            oCmd.Parameters.AddWithValue("@PreparerZipCode20", objData.PreparerZipCode20)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst20", objData.PreparerPrintNameFirst20)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle20", objData.PreparerPrintTitle20)

            ' oCmd is a new command on every call, so the whole parameter list is rebuilt for each
            ' save and nothing carries over between saves.
            oCmd.Parameters.AddWithValue("@PreparerPrintName21", objData.PreparerPrintName21)
            oCmd.Parameters.AddWithValue("@PreparerSignature21", objData.PreparerSignature21)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport21", objData.PreparerSignatureReport21)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo21", objData.PreparerStreetNameAndNo21)
            oCmd.Parameters.AddWithValue("@PreparerCity21", objData.PreparerCity21)
            oCmd.Parameters.AddWithValue("@PreparerState21", objData.PreparerState21)
            oCmd.Parameters.AddWithValue("@PreparerZipCode21", objData.PreparerZipCode21)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst21", objData.PreparerPrintNameFirst21)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle21", objData.PreparerPrintTitle21)

            oCmd.Parameters.AddWithValue("@PreparerPrintName22", objData.PreparerPrintName22)
            oCmd.Parameters.AddWithValue("@PreparerSignature22", objData.PreparerSignature22)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport22", objData.PreparerSignatureReport22)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo22", objData.PreparerStreetNameAndNo22)
            oCmd.Parameters.AddWithValue("@PreparerCity22", objData.PreparerCity22)
            oCmd.Parameters.AddWithValue("@PreparerState22", objData.PreparerState22)
            oCmd.Parameters.AddWithValue("@PreparerZipCode22", objData.PreparerZipCode22)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst22", objData.PreparerPrintNameFirst22)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle22", objData.PreparerPrintTitle22)

            oCmd.Parameters.AddWithValue("@PreparerPrintName23", objData.PreparerPrintName23)
            oCmd.Parameters.AddWithValue("@PreparerSignature23", objData.PreparerSignature23)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport23", objData.PreparerSignatureReport23)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo23", objData.PreparerStreetNameAndNo23)
            oCmd.Parameters.AddWithValue("@PreparerCity23", objData.PreparerCity23)
            oCmd.Parameters.AddWithValue("@PreparerState23", objData.PreparerState23)
            oCmd.Parameters.AddWithValue("@PreparerZipCode23", objData.PreparerZipCode23)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst23", objData.PreparerPrintNameFirst23)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle23", objData.PreparerPrintTitle23)

            ' Slot 24 follows the same nine-field pattern as the slots before it.
            oCmd.Parameters.AddWithValue("@PreparerPrintName24", objData.PreparerPrintName24)
            oCmd.Parameters.AddWithValue("@PreparerSignature24", objData.PreparerSignature24)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport24", objData.PreparerSignatureReport24)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo24", objData.PreparerStreetNameAndNo24)
            oCmd.Parameters.AddWithValue("@PreparerCity24", objData.PreparerCity24)
            oCmd.Parameters.AddWithValue("@PreparerState24", objData.PreparerState24)
            oCmd.Parameters.AddWithValue("@PreparerZipCode24", objData.PreparerZipCode24)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst24", objData.PreparerPrintNameFirst24)
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle24", objData.PreparerPrintTitle24)

            ' Slot 25 is the last one. A 26th preparer would need a column in the table, a SET
            ' fragment, a parameter block here and a matching property on
            ' SettingPreparerAndEmployerData.
            oCmd.Parameters.AddWithValue("@PreparerPrintName25", objData.PreparerPrintName25)
            oCmd.Parameters.AddWithValue("@PreparerSignature25", objData.PreparerSignature25)
            oCmd.Parameters.AddWithValue("@PreparerSignatureReport25", objData.PreparerSignatureReport25)
            oCmd.Parameters.AddWithValue("@PreparerStreetNameAndNo25", objData.PreparerStreetNameAndNo25)
            oCmd.Parameters.AddWithValue("@PreparerCity25", objData.PreparerCity25)
            oCmd.Parameters.AddWithValue("@PreparerState25", objData.PreparerState25)
            oCmd.Parameters.AddWithValue("@PreparerZipCode25", objData.PreparerZipCode25)
            oCmd.Parameters.AddWithValue("@PreparerPrintNameFirst25", objData.PreparerPrintNameFirst25)
            ' With this last title, the Edit branch has bound 239 parameters, one for each
            ' placeholder, and the command is ready to run.
            oCmd.Parameters.AddWithValue("@PreparerPrintTitle25", objData.PreparerPrintTitle25)

        End If
        ' The affected-row count is discarded. If the table is empty, the UPDATE matches zero
        ' rows, nothing is saved and no error is raised. If the table has several rows, all of
        ' them are overwritten.
        Try
            ' SqlClient sends a parameterized command as a call to sp_executesql, with the text
            ' and the values passed separately. The values are never spliced into the SQL text.
            ' Because this is a single UPDATE statement, SQL Server applies it atomically: either
            ' every column changes or, on failure, none does.
            oCmd.ExecuteNonQuery()
        Finally
            ' There is no Catch, so a failure in ExecuteNonQuery, such as a conversion error or a
            ' timeout, reaches the caller of Update after this Finally has closed the connection.
            conn.Close()
        End Try

    End Sub

End Class

End Namespace
