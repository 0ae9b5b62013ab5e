Imports System.Data.SqlClient
Namespace MsFormI9
''' <summary>
''' Data access for the I-9 form record and the report rows built from it. Each public method opens
''' its own connection from Setting.strConnection and closes it before returning normally.
''' </summary>
Public Class FormI9
    ''' <summary>
    ''' Full file paths of the two report logos, set once per instance in the constructor and passed
    ''' into the report queries as parameters.
    ''' </summary>
    Dim strUSlogo As String
    ''' <summary>
    ''' Paired with strUSlogo and filled by the same constructor. Neither field is reassigned after
    ''' construction, so every report query run through one instance binds the same two paths, and
    ''' each returned row repeats them unchanged in the strUSLogo and strStopLogo columns.
    ''' </summary>
    Dim strStoplogo As String
    ''' <summary>
    ''' Only builds the two path strings; no file is opened or checked here, so a missing image is
    ''' not detected when the object is created. Apart from these two paths the class holds no
    ''' instance state, so one instance can serve any number of calls.
    ''' </summary>
    Public Sub New()
        ' Both logo paths are taken from the folder of the executing assembly, not the working
        ' directory, so they move with the program files. Files are expected in an images
        ' subfolder there.
        strUSlogo = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase) & "\images\UsLogo.jpg"
        ' Same directory expression as the line above, evaluated a second time; only the file name
        ' at the end differs. If the directory value were D, the two fields would hold
        ' D\images\UsLogo.jpg and D\images\Stop.jpg.
        strStoplogo = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase) & "\images\Stop.jpg"
    End Sub

    ''' <summary>
    ''' Returns report rows for one employee, with one preparer's details placed under fixed *New
    ''' column names. strID must match Employee.ID. The result normally holds one row per settings
    ''' row, or none when no employee has that ID.
    ''' </summary>
    Public Function GetReportByEmployeeID(ByVal strID As String, ByVal strPreparer As String) As DataTable
        ' Created outside the Try so the Return after End Try can reach it. It starts with no
        ' columns; Fill below creates them from the result schema of the select, so the column
        ' names a report sees are exactly the aliases and raw names in the query text.
        Dim objData As New DataTable
        ' The Catch below only rethrows, so this Try does not change which exceptions reach the
        ' caller; any failure while opening, building, binding or filling leaves the method
        ' without a return value.
        Try
            ' This is the base folder that the select prepends to every stored signature file
            ' name. It is taken from the same assembly location as the logo paths.
            Dim strpath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            ' Setting.strConnection is read again at each call. Disposal at End Using releases the
            ' connection on every path, including the exception paths where the explicit Close
            ' further down is skipped.
            Using objDBconnection As SqlConnection = New SqlConnection(Setting.strConnection)
            ' Opened explicitly before any query text is built, so a bad connection string or an
            ' unreachable server fails here first.
            objDBconnection.Open()
            ' Created empty; its connection, text and parameters are set only after the whole
            ' select string is finished, because the text depends on which strPreparer branch is
            ' taken below.
            Dim objcommand As New SqlClient.SqlCommand


            ' Several columns here are derived rather than read as stored. dtmCreatedDate falls
            ' back to the creation date only when DateHire equals the empty string; a NULL
            ' DateHire fails that test and is returned as NULL. The COALESCE calls turn an
            ' unmatched document title ID into '' instead of NULL. EmployerBusinessNameComplete
            ' joins five parts with ", ". For example, Org, 12 Main St, Town, NY and 10001 give
            ' "Org, 12 Main St, Town, NY, 10001". Under default settings, a NULL in any part makes
            ' the whole value NULL. F.* and SP.* also bring every raw column, so the *New aliases
            ' below sit alongside the numbered originals.
            Dim strsql As String = "SELECT E.FirstName, E.MiddleName, E.LastName, E.MaidenName, E.dtmBOD, " & _
                                " E.Address, E.City, E.State, E.PostalCode, E.SocialSecurityNo, E.ImigrationStatus, E.EmployeeSignatureReport, " & _
                                " E.Email, E.PhoneNo, CASE WHEN E.DateHire = '' THEN E.dtmCreatedDate ELSE E.DateHire END as dtmCreatedDate, " & _
                                " COALESCE(DTA.strTitle,'') as R_S2ListADocTitle, COALESCE(DTB.strTitle,'') as R_S2ListBDocTitle, COALESCE(DTC.strTitle,'') as R_S2ListCDocTitle, " & _
                                " COALESCE(DTD.strTitle,'') as R_S2ListADocTitle2, COALESCE(DTE.strTitle,'') as R_S2ListADocTitle3, " & _
                                " F.*, SP.*, " & _
                                " SP.EmployerBusinessOrganizationName + ', ' + SP.EmployerStreetNameAndNo + ', ' + SP.EmployerCity + ', ' + SP.EmployerState+ ', ' + SP.EmployerZipCode as EmployerBusinessNameComplete, "
            ' strPreparer picks which numbered preparer column set (2 to 25) is renamed to the
            ' fixed *New aliases, so the report binds to one set of names whichever preparer is
            ' chosen. Any other value falls through to the unnumbered columns, including "", "1",
            ' Nothing or "26". Every branch must emit the same aliases in the same form and end
            ' with ", ", because the shared tail continues the same select list.
            If strPreparer = "2" Then
                ' The first append of each branch renames the title and the four address columns.
                ' The five aliases are identical in every branch, for example SP.PreparerCity2
                ' here and SP.PreparerCity9 in the "9" branch both arrive as PreparerCityNew, so
                ' the report reads one column whichever slot was chosen.
                strsql += " SP.PreparerPrintTitle2 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo2 as PreparerStreetNameAndNoNew, SP.PreparerCity2 as PreparerCityNew, SP.PreparerState2 as PreparerStateNew, SP.PreparerZipCode2 as PreparerZipCodeNew, "
                ' The two name columns of slot 2 become PreparerPrintNameNew and
                ' PreparerPrintNameFirstNew. These are the same two source columns that
                ' GetPreparerForCombo joins into the description of the "2" entry, so the name
                ' shown in the picker matches the name printed.
                strsql += " SP.PreparerPrintName2 as PreparerPrintNameNew, SP.PreparerPrintNameFirst2 as PreparerPrintNameFirstNew, "
                ' Joins the program folder and the stored file name into a full path for the
                ' report image. For example, a strPath of C:\App and a PreparerSignature2 of
                ' sig2.png give C:\App\sig2.png. The '\' is a plain one-character literal, because
                ' neither T-SQL nor VB treats backslash as an escape. With SQL Server's default
                ' null handling, a NULL file name makes the whole path NULL. The bare file name is
                ' returned separately as PreparerSignatureNew.
                strsql += "@strPath + '\' + SP.PreparerSignature2 as  PreparerSignatureReportNew, "
                ' The stored value is returned twice for each slot: once joined to the folder in
                ' PreparerSignatureReportNew and once bare here, so the plain stored value is
                ' still available without stripping the folder off.
                strsql += " SP.PreparerSignature2 as  PreparerSignatureNew, "
            ElseIf strPreparer = "3" Then
                ' Slot 3 repeats the slot 2 statements with every source column suffix changed
                ' from 2 to 3; the aliases and the trailing ", " stay the same. Adding a slot
                ' means copying a branch and changing only the suffixes, in this method and in
                ' GetReportMultiEmployee.
                strsql += " SP.PreparerPrintTitle3 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo3 as PreparerStreetNameAndNoNew, SP.PreparerCity3 as PreparerCityNew, SP.PreparerState3 as PreparerStateNew, SP.PreparerZipCode3 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName3 as PreparerPrintNameNew, SP.PreparerPrintNameFirst3 as PreparerPrintNameFirstNew, "
                ' Each branch joins its own slot's stored file name, here PreparerSignature3, so
                ' the signature image printed follows the chosen preparer rather than a fixed one.
                strsql += "@strPath + '\' + SP.PreparerSignature3 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature3 as  PreparerSignatureNew, "
            ElseIf strPreparer = "4" Then
                strsql += " SP.PreparerPrintTitle4 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo4 as PreparerStreetNameAndNoNew, SP.PreparerCity4 as PreparerCityNew, SP.PreparerState4 as PreparerStateNew, SP.PreparerZipCode4 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName4 as PreparerPrintNameNew, SP.PreparerPrintNameFirst4 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature4 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature4 as  PreparerSignatureNew, "
            ElseIf strPreparer = "5" Then
                ' The ElseIf chain is checked top to bottom, so "5" is compared with "2", "3" and
                ' "4" first. Each test is an exact whole-string match, so the order never changes
                ' which branch a value reaches.
                strsql += " SP.PreparerPrintTitle5 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo5 as PreparerStreetNameAndNoNew, SP.PreparerCity5 as PreparerCityNew, SP.PreparerState5 as PreparerStateNew, SP.PreparerZipCode5 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName5 as PreparerPrintNameNew, SP.PreparerPrintNameFirst5 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature5 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature5 as  PreparerSignatureNew, "
            ElseIf strPreparer = "6" Then
                strsql += " SP.PreparerPrintTitle6 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo6 as PreparerStreetNameAndNoNew, SP.PreparerCity6 as PreparerCityNew, SP.PreparerState6 as PreparerStateNew, SP.PreparerZipCode6 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName6 as PreparerPrintNameNew, SP.PreparerPrintNameFirst6 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature6 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature6 as  PreparerSignatureNew, "
            ElseIf strPreparer = "7" Then
                ' Within a branch, the order of the appends sets the order of the columns in the
                ' result; what every branch keeps identical is the alias names, not their
                ' positions relative to the raw SP.* columns.
                strsql += " SP.PreparerPrintTitle7 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo7 as PreparerStreetNameAndNoNew, SP.PreparerCity7 as PreparerCityNew, SP.PreparerState7 as PreparerStateNew, SP.PreparerZipCode7 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName7 as PreparerPrintNameNew, SP.PreparerPrintNameFirst7 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature7 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature7 as  PreparerSignatureNew, "
            ElseIf strPreparer = "8" Then
                strsql += " SP.PreparerPrintTitle8 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo8 as PreparerStreetNameAndNoNew, SP.PreparerCity8 as PreparerCityNew, SP.PreparerState8 as PreparerStateNew, SP.PreparerZipCode8 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName8 as PreparerPrintNameNew, SP.PreparerPrintNameFirst8 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature8 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature8 as  PreparerSignatureNew, "
            ElseIf strPreparer = "9" Then
                ' Exact matching means the text must be just the digits: " 9" or "09" match no
                ' numbered branch and fall through to the Else, which uses the unnumbered preparer
                ' columns instead of slot 9.
                strsql += " SP.PreparerPrintTitle9 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo9 as PreparerStreetNameAndNoNew, SP.PreparerCity9 as PreparerCityNew, SP.PreparerState9 as PreparerStateNew, SP.PreparerZipCode9 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName9 as PreparerPrintNameNew, SP.PreparerPrintNameFirst9 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature9 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature9 as  PreparerSignatureNew, "
            ElseIf strPreparer = "10" Then
                ' The first two-digit slot. Because whole strings are compared, "10" reaches only
                ' this branch and is never taken by a shorter prefix such as "1".
                strsql += " SP.PreparerPrintTitle10 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo10 as PreparerStreetNameAndNoNew, SP.PreparerCity10 as PreparerCityNew, SP.PreparerState10 as PreparerStateNew, SP.PreparerZipCode10 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName10 as PreparerPrintNameNew, SP.PreparerPrintNameFirst10 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature10 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature10 as  PreparerSignatureNew, "
            ElseIf strPreparer = "11" Then
                strsql += " SP.PreparerPrintTitle11 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo11 as PreparerStreetNameAndNoNew, SP.PreparerCity11 as PreparerCityNew, SP.PreparerState11 as PreparerStateNew, SP.PreparerZipCode11 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName11 as PreparerPrintNameNew, SP.PreparerPrintNameFirst11 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature11 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature11 as  PreparerSignatureNew, "
            ElseIf strPreparer = "12" Then
                ' Within one branch all nine aliases read the same numbered slot, so the title,
                ' address, names and signature in one result always belong to one preparer.
                strsql += " SP.PreparerPrintTitle12 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo12 as PreparerStreetNameAndNoNew, SP.PreparerCity12 as PreparerCityNew, SP.PreparerState12 as PreparerStateNew, SP.PreparerZipCode12 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName12 as PreparerPrintNameNew, SP.PreparerPrintNameFirst12 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature12 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature12 as  PreparerSignatureNew, "
            ElseIf strPreparer = "13" Then
                strsql += " SP.PreparerPrintTitle13 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo13 as PreparerStreetNameAndNoNew, SP.PreparerCity13 as PreparerCityNew, SP.PreparerState13 as PreparerStateNew, SP.PreparerZipCode13 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName13 as PreparerPrintNameNew, SP.PreparerPrintNameFirst13 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature13 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature13 as  PreparerSignatureNew, "
            ElseIf strPreparer = "14" Then
                strsql += " SP.PreparerPrintTitle14 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo14 as PreparerStreetNameAndNoNew, SP.PreparerCity14 as PreparerCityNew, SP.PreparerState14 as PreparerStateNew, SP.PreparerZipCode14 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName14 as PreparerPrintNameNew, SP.PreparerPrintNameFirst14 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature14 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature14 as  PreparerSignatureNew, "
            ElseIf strPreparer = "15" Then
                strsql += " SP.PreparerPrintTitle15 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo15 as PreparerStreetNameAndNoNew, SP.PreparerCity15 as PreparerCityNew, SP.PreparerState15 as PreparerStateNew, SP.PreparerZipCode15 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName15 as PreparerPrintNameNew, SP.PreparerPrintNameFirst15 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature15 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature15 as  PreparerSignatureNew, "
            ElseIf strPreparer = "16" Then
                strsql += " SP.PreparerPrintTitle16 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo16 as PreparerStreetNameAndNoNew, SP.PreparerCity16 as PreparerCityNew, SP.PreparerState16 as PreparerStateNew, SP.PreparerZipCode16 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName16 as PreparerPrintNameNew, SP.PreparerPrintNameFirst16 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature16 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature16 as  PreparerSignatureNew, "
            ElseIf strPreparer = "17" Then
                strsql += " SP.PreparerPrintTitle17 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo17 as PreparerStreetNameAndNoNew, SP.PreparerCity17 as PreparerCityNew, SP.PreparerState17 as PreparerStateNew, SP.PreparerZipCode17 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName17 as PreparerPrintNameNew, SP.PreparerPrintNameFirst17 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature17 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature17 as  PreparerSignatureNew, "
            ElseIf strPreparer = "18" Then
                strsql += " SP.PreparerPrintTitle18 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo18 as PreparerStreetNameAndNoNew, SP.PreparerCity18 as PreparerCityNew, SP.PreparerState18 as PreparerStateNew, SP.PreparerZipCode18 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName18 as PreparerPrintNameNew, SP.PreparerPrintNameFirst18 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature18 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature18 as  PreparerSignatureNew, "
            ElseIf strPreparer = "19" Then
                strsql += " SP.PreparerPrintTitle19 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo19 as PreparerStreetNameAndNoNew, SP.PreparerCity19 as PreparerCityNew, SP.PreparerState19 as PreparerStateNew, SP.PreparerZipCode19 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName19 as PreparerPrintNameNew, SP.PreparerPrintNameFirst19 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature19 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature19 as  PreparerSignatureNew, "
            ElseIf strPreparer = "20" Then
                strsql += " SP.PreparerPrintTitle20 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo20 as PreparerStreetNameAndNoNew, SP.PreparerCity20 as PreparerCityNew, SP.PreparerState20 as PreparerStateNew, SP.PreparerZipCode20 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName20 as PreparerPrintNameNew, SP.PreparerPrintNameFirst20 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature20 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature20 as  PreparerSignatureNew, "
            ElseIf strPreparer = "21" Then
                strsql += " SP.PreparerPrintTitle21 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo21 as PreparerStreetNameAndNoNew, SP.PreparerCity21 as PreparerCityNew, SP.PreparerState21 as PreparerStateNew, SP.PreparerZipCode21 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName21 as PreparerPrintNameNew, SP.PreparerPrintNameFirst21 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature21 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature21 as  PreparerSignatureNew, "
            ElseIf strPreparer = "22" Then
                strsql += " SP.PreparerPrintTitle22 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo22 as PreparerStreetNameAndNoNew, SP.PreparerCity22 as PreparerCityNew, SP.PreparerState22 as PreparerStateNew, SP.PreparerZipCode22 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName22 as PreparerPrintNameNew, SP.PreparerPrintNameFirst22 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature22 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature22 as  PreparerSignatureNew, "
            ElseIf strPreparer = "23" Then
                strsql += " SP.PreparerPrintTitle23 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo23 as PreparerStreetNameAndNoNew, SP.PreparerCity23 as PreparerCityNew, SP.PreparerState23 as PreparerStateNew, SP.PreparerZipCode23 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName23 as PreparerPrintNameNew, SP.PreparerPrintNameFirst23 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature23 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature23 as  PreparerSignatureNew, "
            ElseIf strPreparer = "24" Then
                strsql += " SP.PreparerPrintTitle24 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo24 as PreparerStreetNameAndNoNew, SP.PreparerCity24 as PreparerCityNew, SP.PreparerState24 as PreparerStateNew, SP.PreparerZipCode24 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName24 as PreparerPrintNameNew, SP.PreparerPrintNameFirst24 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature24 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature24 as  PreparerSignatureNew, "
            ElseIf strPreparer = "25" Then
                ' Slot 25 is the last numbered branch and matches the highest ID
                ' GetPreparerForCombo can emit, so every value from the picker either has a branch
                ' here or is the "" default handled by the Else.
                strsql += " SP.PreparerPrintTitle25 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo25 as PreparerStreetNameAndNoNew, SP.PreparerCity25 as PreparerCityNew, SP.PreparerState25 as PreparerStateNew, SP.PreparerZipCode25 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName25 as PreparerPrintNameNew, SP.PreparerPrintNameFirst25 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature25 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature25 as  PreparerSignatureNew, "
            Else
                ' Fallback for every strPreparer value not matched above. The combo's first row
                ' has strID "", which lands here, so the unnumbered columns act as the default
                ' preparer.
                strsql += " SP.PreparerPrintTitle as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo as PreparerStreetNameAndNoNew, SP.PreparerCity as PreparerCityNew, SP.PreparerState as PreparerStateNew, SP.PreparerZipCode as PreparerZipCodeNew, "
                ' The unnumbered name columns fill the same two aliases. GetPreparerForCombo
                ' builds its first picker entry from these same two columns, so the default entry
                ' and this branch describe one preparer.
                strsql += " SP.PreparerPrintName as PreparerPrintNameNew, SP.PreparerPrintNameFirst as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature as  PreparerSignatureReportNew, "
                ' Ends with ", " like every numbered branch, because the shared tail below starts
                ' directly with the employee signature expression and adds no separator of its
                ' own.
                strsql += " SP.PreparerSignature as  PreparerSignatureNew, "
            End If
            ' The shared tail of the select list follows every preparer branch.
            ' SettingPreparerAndEmployer is joined ON 1 = 1, so each employee row is repeated once
            ' for every row in that table: one settings row gives one row per employee. LEFT keeps
            ' the employee row when the settings table is empty, with all SP columns and the
            ' values built from them returned as NULL. Likewise, the LEFT JOIN to FormI9 keeps an
            ' employee who has no form record, with every F column NULL.
            strsql += "@strPath + '\' + E.EmployeeSignature as  EmployeeSignatureReportNew, " & _
                    "@strPath + '\' + SP.EmployerSignature as  EmployerSignatureReportNew, " & _
                    "SP.EmployerSignature as  EmployerSignatureNew, " & _
                    "E.EmployeeSignature as  EmployeeSignatureNew, " & _
                    "@strUSlogo as strUSLogo, " & _
                    "@strStoplogo as strStopLogo " & _
                    " FROM Employee E" & _
                    " LEFT JOIN FormI9 F ON E.ID = F.EmployeeID" & _
                    " LEFT JOIN MsDocumentTitle DTA ON F.S2ListADocTitleID = DTA.intNo LEFT JOIN MsDocumentTitle DTB ON F.S2ListBDocTitleID = DTB.intNo LEFT JOIN MsDocumentTitle DTC ON F.S2ListCDocTitleID = DTC.intNo LEFT JOIN MsDocumentTitle DTD ON F.S2ListADocTitleID2 = DTD.intNo LEFT JOIN MsDocumentTitle DTE ON F.S2ListADocTitleID3 = DTE.intNo LEFT JOIN SettingPreparerAndEmployer SP ON 1 = 1 WHERE E.ID = @strID"


            ' Binds the command to the connection opened at the start; the adapter runs on this
            ' connection rather than opening its own.
            objcommand.Connection = objDBconnection
            ' The text holds only placeholders for caller input; strID is never spliced into the
            ' string and travels only as the value of @strID.
            objcommand.CommandText = strsql
            ' All four placeholders in the text are bound here. @strPath appears several times in
            ' the select but is bound only once.
            objcommand.Parameters.AddWithValue("@strID", strID)
            ' AddWithValue takes the parameter type from the String passed in, so @strPath is sent
            ' as Unicode text and each @strPath + '\' + ... expression in the select is a string
            ' join.
            objcommand.Parameters.AddWithValue("@strPath", strpath)
            ' Both logo values come from the fields set in the constructor rather than being
            ' recomputed here, so they stay fixed for the life of the instance.
            objcommand.Parameters.AddWithValue("@strUSlogo", strUSlogo)
            objcommand.Parameters.AddWithValue("@strStoplogo", strStoplogo)
            ' The adapter wraps objcommand as its select command; only Fill is called on it, so no
            ' insert, update or delete commands are set.
            Dim objDataAdapter As New SqlDataAdapter(objcommand)
            ' The connection is already open, so Fill runs the query on it and leaves it open. The
            ' explicit Close that follows releases it on success.
            objDataAdapter.Fill(objData)
            objDBconnection.Close()
            End Using
        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace, so the
            ' caller sees the SQL or connection error exactly as raised.
            Throw
        End Try
        ' Reached only when nothing was thrown. An ID with no employee gives a table that has
        ' every column of the select but no rows, so callers test Rows.Count rather than Nothing.
        Return objData
    End Function
    ''' <summary>
    ''' Builds the preparer picker list from the settings object. strID holds the text value that
    ''' GetReportByEmployeeID and GetReportMultiEmployee expect as strPreparer, and strDescription
    ''' holds the display text. Only two columns are defined, both as strings.
    ''' </summary>
    Public Function GetPreparerForCombo() As DataTable
        ' One variable is reused for every row; each NewRow call replaces the reference, and a row
        ' becomes part of the table only when Rows.Add is called on it.
        Dim objData As DataRow
        ' Every description and slot test below reads from the data this settings instance
        ' returns, so the list reflects the settings as they stand at this call.
        Dim obj_Setting As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
        Dim objdataSetting As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployerData
        ' getData is called once per list, so the default row and all slot tests below read one
        ' consistent snapshot of the settings.
        objdataSetting = obj_Setting.getData()
        Dim objReturn As New DataTable
        ' Both columns are String, so slot numbers are stored as text such as "12". The report
        ' methods compare strPreparer with string literals, so the selected strID can be passed to
        ' them unchanged.
        objReturn.Columns.Add(New System.Data.DataColumn("strID", GetType(String)))
        ' strDescription holds only display text; nothing in the report queries reads it.
        objReturn.Columns.Add(New System.Data.DataColumn("strDescription", GetType(String)))

        ' The default preparer is always listed first with strID "". This happens even when its
        ' names are empty, which gives a description of just " - ". That empty ID is what the
        ' report queries treat as the unnumbered preparer columns.
        objData = objReturn.NewRow()
        objData("strID") = ""
        ' The description is PreparerPrintNameFirst, then " - ", then PreparerPrintName. For
        ' example, "Ann" and "Lee" give "Ann - Lee".
        objData("strDescription") = objdataSetting.PreparerPrintNameFirst & " - " & objdataSetting.PreparerPrintName
        ' Added before any numbered slot, so the default preparer is always row 0 and appears
        ' first in anything bound to the table.
        objReturn.Rows.Add(objData)

        ' Slots 2 to 25 appear only when their print name is set, so the strID values in the list
        ' can skip numbers, for example "", "2", "5". In VB, a Nothing string compares equal to
        ' String.Empty, so a slot whose name is Nothing is also left out.
        If objdataSetting.PreparerPrintName2 <> String.Empty Then
            ' A fresh row per slot is required: a DataRow that already belongs to the table cannot
            ' be added again, so reusing the previous row object would raise an ArgumentException.
            objData = objReturn.NewRow()
            ' Slot numbers are written without padding, as "2" not "02", because the report
            ' branches test for exactly these strings.
            objData("strID") = "2"
            ' Only the print name is tested, not PreparerPrintNameFirst2; if the first part is
            ' empty the description starts with the separator, for example "" and "Lee" give " -
            ' Lee".
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst2 & " - " & objdataSetting.PreparerPrintName2
            objReturn.Rows.Add(objData)
        End If

        ' Each slot is tested on its own, with no early exit, so an empty slot 3 does not stop
        ' slots 4 to 25 from being listed.
        If objdataSetting.PreparerPrintName3 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "3"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst3 & " - " & objdataSetting.PreparerPrintName3
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName4 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "4"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst4 & " - " & objdataSetting.PreparerPrintName4
            objReturn.Rows.Add(objData)
        End If

        ' Slot 5 again tests only the print name; a slot with a first name but no print name stays
        ' out of the list and so cannot be chosen for the reports through this picker.
        If objdataSetting.PreparerPrintName5 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "5"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst5 & " - " & objdataSetting.PreparerPrintName5
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName6 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "6"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst6 & " - " & objdataSetting.PreparerPrintName6
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName7 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "7"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst7 & " - " & objdataSetting.PreparerPrintName7
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName8 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "8"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst8 & " - " & objdataSetting.PreparerPrintName8
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName9 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "9"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst9 & " - " & objdataSetting.PreparerPrintName9
            objReturn.Rows.Add(objData)
        End If

        ' Rows are added in slot order, so "10" follows "9" in the table even though a text sort
        ' would place "10" before "2".
        If objdataSetting.PreparerPrintName10 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "10"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst10 & " - " & objdataSetting.PreparerPrintName10
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName11 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "11"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst11 & " - " & objdataSetting.PreparerPrintName11
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName12 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "12"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst12 & " - " & objdataSetting.PreparerPrintName12
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName13 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "13"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst13 & " - " & objdataSetting.PreparerPrintName13
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName14 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "14"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst14 & " - " & objdataSetting.PreparerPrintName14
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName15 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "15"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst15 & " - " & objdataSetting.PreparerPrintName15
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName16 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "16"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst16 & " - " & objdataSetting.PreparerPrintName16
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName17 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "17"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst17 & " - " & objdataSetting.PreparerPrintName17
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName18 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "18"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst18 & " - " & objdataSetting.PreparerPrintName18
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName19 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "19"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst19 & " - " & objdataSetting.PreparerPrintName19
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName20 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "20"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst20 & " - " & objdataSetting.PreparerPrintName20
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName21 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "21"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst21 & " - " & objdataSetting.PreparerPrintName21
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName22 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "22"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst22 & " - " & objdataSetting.PreparerPrintName22
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName23 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "23"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst23 & " - " & objdataSetting.PreparerPrintName23
            objReturn.Rows.Add(objData)
        End If

        If objdataSetting.PreparerPrintName24 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "24"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst24 & " - " & objdataSetting.PreparerPrintName24
            objReturn.Rows.Add(objData)
        End If

        ' The last slot tested. With the default row always present, the table holds from 1 to 25
        ' rows: one for the default plus one for each of slots 2 to 25 whose print name is set.
        If objdataSetting.PreparerPrintName25 <> String.Empty Then
            objData = objReturn.NewRow()
            objData("strID") = "25"
            objData("strDescription") = objdataSetting.PreparerPrintNameFirst25 & " - " & objdataSetting.PreparerPrintName25
            objReturn.Rows.Add(objData)
        End If

        ' Marks the added rows as unchanged, so the returned table reports no pending additions to
        ' any code that checks row state.
        objReturn.AcceptChanges()
        ' The returned table has no pending changes and nothing in this class keeps a reference to
        ' it, so the caller owns it and may edit or bind it freely.
        Return objReturn
    End Function
    ''' <summary>
    ''' Returns report rows for every employee listed in RptFormI9, using the same columns and
    ''' preparer choice as GetReportByEmployeeID.
    ''' </summary>
    Public Function GetReportMultiEmployee(ByVal strPreparer As String) As DataTable
        ' Returned after the Try; when RptFormI9 holds no IDs it still carries every column of the
        ' select, just with no rows.
        Dim objData As New DataTable
        ' As in GetReportByEmployeeID, the Catch only rethrows, so failures reach the caller
        ' unchanged.
        Try
            ' Computed per call from the executing assembly's directory, the same expression the
            ' constructor uses for the logo paths, so signature paths and logo paths share one
            ' base folder.
            Dim strpath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            ' Opens a separate connection from GetReportByEmployeeID; nothing is shared between
            ' the two report calls except the instance's logo fields.
            Using objDBconnection As SqlConnection = New SqlConnection(Setting.strConnection)
            objDBconnection.Open()
            Dim objcommand As New SqlClient.SqlCommand


            ' The head of the select is the same text as in GetReportByEmployeeID, so the DateHire
            ' fallback, the COALESCE title lookups and the five-part employer name give identical
            ' values here.
            Dim strsql As String = "SELECT E.FirstName, E.MiddleName, E.LastName, E.MaidenName, E.dtmBOD, " & _
                                " E.Address, E.City, E.State, E.PostalCode, E.SocialSecurityNo, E.ImigrationStatus, E.EmployeeSignatureReport, " & _
                                " E.Email, E.PhoneNo, CASE WHEN E.DateHire = '' THEN E.dtmCreatedDate ELSE E.DateHire END as dtmCreatedDate, " & _
                                " COALESCE(DTA.strTitle,'') as R_S2ListADocTitle, COALESCE(DTB.strTitle,'') as R_S2ListBDocTitle, COALESCE(DTC.strTitle,'') as R_S2ListCDocTitle, " & _
                                " COALESCE(DTD.strTitle,'') as R_S2ListADocTitle2, COALESCE(DTE.strTitle,'') as R_S2ListADocTitle3, " & _
                                " F.*, SP.*, " & _
                                " SP.EmployerBusinessOrganizationName + ', ' + SP.EmployerStreetNameAndNo + ', ' + SP.EmployerCity + ', ' + SP.EmployerState+ ', ' + SP.EmployerZipCode as EmployerBusinessNameComplete, "
            ' These branches repeat those in GetReportByEmployeeID. A preparer slot added or
            ' renamed there must be changed here too, or the two reports will bind to different
            ' columns.
            If strPreparer = "2" Then
                ' Slot 2 here must stay identical to the "2" branch of GetReportByEmployeeID; a
                ' mismatch would give the two reports different sources for PreparerCityNew or
                ' PreparerPrintTitleNew for one choice.
                strsql += " SP.PreparerPrintTitle2 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo2 as PreparerStreetNameAndNoNew, SP.PreparerCity2 as PreparerCityNew, SP.PreparerState2 as PreparerStateNew, SP.PreparerZipCode2 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName2 as PreparerPrintNameNew, SP.PreparerPrintNameFirst2 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature2 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature2 as  PreparerSignatureNew, "
            ElseIf strPreparer = "3" Then
                strsql += " SP.PreparerPrintTitle3 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo3 as PreparerStreetNameAndNoNew, SP.PreparerCity3 as PreparerCityNew, SP.PreparerState3 as PreparerStateNew, SP.PreparerZipCode3 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName3 as PreparerPrintNameNew, SP.PreparerPrintNameFirst3 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature3 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature3 as  PreparerSignatureNew, "
            ElseIf strPreparer = "4" Then
                strsql += " SP.PreparerPrintTitle4 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo4 as PreparerStreetNameAndNoNew, SP.PreparerCity4 as PreparerCityNew, SP.PreparerState4 as PreparerStateNew, SP.PreparerZipCode4 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName4 as PreparerPrintNameNew, SP.PreparerPrintNameFirst4 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature4 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature4 as  PreparerSignatureNew, "
            ElseIf strPreparer = "5" Then
                strsql += " SP.PreparerPrintTitle5 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo5 as PreparerStreetNameAndNoNew, SP.PreparerCity5 as PreparerCityNew, SP.PreparerState5 as PreparerStateNew, SP.PreparerZipCode5 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName5 as PreparerPrintNameNew, SP.PreparerPrintNameFirst5 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature5 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature5 as  PreparerSignatureNew, "
            ElseIf strPreparer = "6" Then
                strsql += " SP.PreparerPrintTitle6 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo6 as PreparerStreetNameAndNoNew, SP.PreparerCity6 as PreparerCityNew, SP.PreparerState6 as PreparerStateNew, SP.PreparerZipCode6 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName6 as PreparerPrintNameNew, SP.PreparerPrintNameFirst6 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature6 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature6 as  PreparerSignatureNew, "
            ElseIf strPreparer = "7" Then
                strsql += " SP.PreparerPrintTitle7 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo7 as PreparerStreetNameAndNoNew, SP.PreparerCity7 as PreparerCityNew, SP.PreparerState7 as PreparerStateNew, SP.PreparerZipCode7 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName7 as PreparerPrintNameNew, SP.PreparerPrintNameFirst7 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature7 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature7 as  PreparerSignatureNew, "
            ElseIf strPreparer = "8" Then
                strsql += " SP.PreparerPrintTitle8 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo8 as PreparerStreetNameAndNoNew, SP.PreparerCity8 as PreparerCityNew, SP.PreparerState8 as PreparerStateNew, SP.PreparerZipCode8 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName8 as PreparerPrintNameNew, SP.PreparerPrintNameFirst8 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature8 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature8 as  PreparerSignatureNew, "
            ElseIf strPreparer = "9" Then
                strsql += " SP.PreparerPrintTitle9 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo9 as PreparerStreetNameAndNoNew, SP.PreparerCity9 as PreparerCityNew, SP.PreparerState9 as PreparerStateNew, SP.PreparerZipCode9 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName9 as PreparerPrintNameNew, SP.PreparerPrintNameFirst9 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature9 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature9 as  PreparerSignatureNew, "
            ElseIf strPreparer = "10" Then
                strsql += " SP.PreparerPrintTitle10 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo10 as PreparerStreetNameAndNoNew, SP.PreparerCity10 as PreparerCityNew, SP.PreparerState10 as PreparerStateNew, SP.PreparerZipCode10 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName10 as PreparerPrintNameNew, SP.PreparerPrintNameFirst10 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature10 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature10 as  PreparerSignatureNew, "
            ElseIf strPreparer = "11" Then
                strsql += " SP.PreparerPrintTitle11 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo11 as PreparerStreetNameAndNoNew, SP.PreparerCity11 as PreparerCityNew, SP.PreparerState11 as PreparerStateNew, SP.PreparerZipCode11 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName11 as PreparerPrintNameNew, SP.PreparerPrintNameFirst11 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature11 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature11 as  PreparerSignatureNew, "
            ElseIf strPreparer = "12" Then
                strsql += " SP.PreparerPrintTitle12 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo12 as PreparerStreetNameAndNoNew, SP.PreparerCity12 as PreparerCityNew, SP.PreparerState12 as PreparerStateNew, SP.PreparerZipCode12 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName12 as PreparerPrintNameNew, SP.PreparerPrintNameFirst12 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature12 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature12 as  PreparerSignatureNew, "
            ElseIf strPreparer = "13" Then
                strsql += " SP.PreparerPrintTitle13 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo13 as PreparerStreetNameAndNoNew, SP.PreparerCity13 as PreparerCityNew, SP.PreparerState13 as PreparerStateNew, SP.PreparerZipCode13 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName13 as PreparerPrintNameNew, SP.PreparerPrintNameFirst13 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature13 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature13 as  PreparerSignatureNew, "
            ElseIf strPreparer = "14" Then
                strsql += " SP.PreparerPrintTitle14 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo14 as PreparerStreetNameAndNoNew, SP.PreparerCity14 as PreparerCityNew, SP.PreparerState14 as PreparerStateNew, SP.PreparerZipCode14 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName14 as PreparerPrintNameNew, SP.PreparerPrintNameFirst14 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature14 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature14 as  PreparerSignatureNew, "
            ElseIf strPreparer = "15" Then
                strsql += " SP.PreparerPrintTitle15 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo15 as PreparerStreetNameAndNoNew, SP.PreparerCity15 as PreparerCityNew, SP.PreparerState15 as PreparerStateNew, SP.PreparerZipCode15 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName15 as PreparerPrintNameNew, SP.PreparerPrintNameFirst15 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature15 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature15 as  PreparerSignatureNew, "
            ElseIf strPreparer = "16" Then
                strsql += " SP.PreparerPrintTitle16 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo16 as PreparerStreetNameAndNoNew, SP.PreparerCity16 as PreparerCityNew, SP.PreparerState16 as PreparerStateNew, SP.PreparerZipCode16 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName16 as PreparerPrintNameNew, SP.PreparerPrintNameFirst16 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature16 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature16 as  PreparerSignatureNew, "
            ElseIf strPreparer = "17" Then
                strsql += " SP.PreparerPrintTitle17 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo17 as PreparerStreetNameAndNoNew, SP.PreparerCity17 as PreparerCityNew, SP.PreparerState17 as PreparerStateNew, SP.PreparerZipCode17 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName17 as PreparerPrintNameNew, SP.PreparerPrintNameFirst17 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature17 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature17 as  PreparerSignatureNew, "
            ElseIf strPreparer = "18" Then
                strsql += " SP.PreparerPrintTitle18 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo18 as PreparerStreetNameAndNoNew, SP.PreparerCity18 as PreparerCityNew, SP.PreparerState18 as PreparerStateNew, SP.PreparerZipCode18 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName18 as PreparerPrintNameNew, SP.PreparerPrintNameFirst18 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature18 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature18 as  PreparerSignatureNew, "
            ElseIf strPreparer = "19" Then
                strsql += " SP.PreparerPrintTitle19 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo19 as PreparerStreetNameAndNoNew, SP.PreparerCity19 as PreparerCityNew, SP.PreparerState19 as PreparerStateNew, SP.PreparerZipCode19 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName19 as PreparerPrintNameNew, SP.PreparerPrintNameFirst19 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature19 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature19 as  PreparerSignatureNew, "
            ElseIf strPreparer = "20" Then
                strsql += " SP.PreparerPrintTitle20 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo20 as PreparerStreetNameAndNoNew, SP.PreparerCity20 as PreparerCityNew, SP.PreparerState20 as PreparerStateNew, SP.PreparerZipCode20 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName20 as PreparerPrintNameNew, SP.PreparerPrintNameFirst20 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature20 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature20 as  PreparerSignatureNew, "
            ElseIf strPreparer = "21" Then
                strsql += " SP.PreparerPrintTitle21 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo21 as PreparerStreetNameAndNoNew, SP.PreparerCity21 as PreparerCityNew, SP.PreparerState21 as PreparerStateNew, SP.PreparerZipCode21 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName21 as PreparerPrintNameNew, SP.PreparerPrintNameFirst21 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature21 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature21 as  PreparerSignatureNew, "
            ElseIf strPreparer = "22" Then
                strsql += " SP.PreparerPrintTitle22 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo22 as PreparerStreetNameAndNoNew, SP.PreparerCity22 as PreparerCityNew, SP.PreparerState22 as PreparerStateNew, SP.PreparerZipCode22 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName22 as PreparerPrintNameNew, SP.PreparerPrintNameFirst22 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature22 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature22 as  PreparerSignatureNew, "
            ElseIf strPreparer = "23" Then
                strsql += " SP.PreparerPrintTitle23 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo23 as PreparerStreetNameAndNoNew, SP.PreparerCity23 as PreparerCityNew, SP.PreparerState23 as PreparerStateNew, SP.PreparerZipCode23 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName23 as PreparerPrintNameNew, SP.PreparerPrintNameFirst23 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature23 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature23 as  PreparerSignatureNew, "
            ElseIf strPreparer = "24" Then
                strsql += " SP.PreparerPrintTitle24 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo24 as PreparerStreetNameAndNoNew, SP.PreparerCity24 as PreparerCityNew, SP.PreparerState24 as PreparerStateNew, SP.PreparerZipCode24 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName24 as PreparerPrintNameNew, SP.PreparerPrintNameFirst24 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature24 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature24 as  PreparerSignatureNew, "
            ElseIf strPreparer = "25" Then
                ' Slot 25 ends the numbered chain here as well; no higher ID comes from
                ' GetPreparerForCombo.
                strsql += " SP.PreparerPrintTitle25 as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo25 as PreparerStreetNameAndNoNew, SP.PreparerCity25 as PreparerCityNew, SP.PreparerState25 as PreparerStateNew, SP.PreparerZipCode25 as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName25 as PreparerPrintNameNew, SP.PreparerPrintNameFirst25 as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature25 as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature25 as  PreparerSignatureNew, "
            Else
                strsql += " SP.PreparerPrintTitle as PreparerPrintTitleNew, SP.PreparerStreetNameAndNo as PreparerStreetNameAndNoNew, SP.PreparerCity as PreparerCityNew, SP.PreparerState as PreparerStateNew, SP.PreparerZipCode as PreparerZipCodeNew, "
                strsql += " SP.PreparerPrintName as PreparerPrintNameNew, SP.PreparerPrintNameFirst as PreparerPrintNameFirstNew, "
                strsql += "@strPath + '\' + SP.PreparerSignature as  PreparerSignatureReportNew, "
                strsql += " SP.PreparerSignature as  PreparerSignatureNew, "
            End If
            ' This tail must match GetReportByEmployeeID column for column so one report layout
            ' can bind to either result. The INNER JOIN to RptFormI9 replaces the WHERE clause:
            ' only employees whose ID appears in RptFormI9 are returned, so that table must be
            ' filled before this call. An ID listed twice there yields the employee twice, and an
            ' empty RptFormI9 yields no rows.
            strsql += "@strPath + '\' + E.EmployeeSignature as  EmployeeSignatureReportNew, " & _
                    "@strPath + '\' + SP.EmployerSignature as  EmployerSignatureReportNew, " & _
                    "SP.EmployerSignature as  EmployerSignatureNew, " & _
                    "E.EmployeeSignature as  EmployeeSignatureNew, " & _
                    "@strUSlogo as strUSLogo, " & _
                    "@strStoplogo as strStopLogo " & _
                    " FROM Employee E" & _
                    " LEFT JOIN FormI9 F ON E.ID = F.EmployeeID" & _
                    " LEFT JOIN MsDocumentTitle DTA ON F.S2ListADocTitleID = DTA.intNo LEFT JOIN MsDocumentTitle DTB ON F.S2ListBDocTitleID = DTB.intNo LEFT JOIN MsDocumentTitle DTC ON F.S2ListCDocTitleID = DTC.intNo LEFT JOIN MsDocumentTitle DTD ON F.S2ListADocTitleID2 = DTD.intNo LEFT JOIN MsDocumentTitle DTE ON F.S2ListADocTitleID3 = DTE.intNo LEFT JOIN SettingPreparerAndEmployer SP ON 1 = 1" & _
                    " INNER JOIN RptFormI9 Rpt ON E.ID = Rpt.ID"


            objcommand.Connection = objDBconnection
            objcommand.CommandText = strsql
            ' There is no @strID here, because RptFormI9 selects the employees.
            objcommand.Parameters.AddWithValue("@strPath", strpath)
            ' The logo fields are the same ones bound in the single-employee report, so both
            ' results carry identical logo paths for one instance.
            objcommand.Parameters.AddWithValue("@strUSlogo", strUSlogo)
            objcommand.Parameters.AddWithValue("@strStoplogo", strStoplogo)
            Dim objDataAdapter As New SqlDataAdapter(objcommand)
            ' Row count is the product of the joins: for one employee listed once in RptFormI9
            ' with two FormI9 rows, one settings row and title IDs that each match one intNo, Fill
            ' returns two rows.
            objDataAdapter.Fill(objData)
            ' Releases the connection on success; if Fill throws, the Using block disposes it
            ' instead.
            objDBconnection.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try
        ' Fill leaves the loaded rows in the Unchanged state by default, so the returned table
        ' shows no pending additions.
        Return objData
    End Function
    ''' <summary>
    ''' Loads one employee's personal fields and I-9 fields into a FormI9Data. Errors from opening
    ''' the connection, reading or filling are passed to the caller.
    ''' </summary>
    Public Function getDatByID(ByVal strID As String) As FormI9Data
        Dim dtData As New DataTable
        ' There are two layers of Try here: the inner one makes sure the reader is closed, and
        ' this outer one only rethrows to the caller.
        Try
            ' As in the report methods, End Using disposes the connection even when the inner Try
            ' rethrows.
            Using objDBconnection As SqlConnection = New SqlConnection(Setting.strConnection)
            objDBconnection.Open()

            ' The select holds personal columns from Employee, looked-up title text and all FormI9
            ' columns. Title IDs that match no MsDocumentTitle row come back as ''.
            Dim strsql As String = "SELECT E.FirstName, E.MiddleName, E.LastName, E.MaidenName, E.dtmBOD, " & _
                                " E.Address, E.City, E.State, E.PostalCode, E.SocialSecurityNo, E.ImigrationStatus, E.EmployeeSignature, " & _
                                " E.Email, E.PhoneNo, " & _
                                " COALESCE(DTA.strTitle,'') as R_S2ListADocTitle, COALESCE(DTB.strTitle,'') as R_S2ListBDocTitle, COALESCE(DTC.strTitle,'') as R_S2ListCDocTitle, " & _
                                " COALESCE(DTD.strTitle,'') as R_S2ListADocTitle2, COALESCE(DTE.strTitle,'') as R_S2ListADocTitle3, " & _
                                " F.* FROM Employee E" & _
                                " LEFT JOIN FormI9 F ON E.ID = F.EmployeeID" & _
                                " LEFT JOIN MsDocumentTitle DTA ON F.S2ListADocTitleID = DTA.intNo LEFT JOIN MsDocumentTitle DTB ON F.S2ListBDocTitleID = DTB.intNo LEFT JOIN MsDocumentTitle DTC ON F.S2ListCDocTitleID = DTC.intNo LEFT JOIN MsDocumentTitle DTD ON F.S2ListADocTitleID2 = DTD.intNo LEFT JOIN MsDocumentTitle DTE ON F.S2ListADocTitleID3 = DTE.intNo WHERE E.ID = @strID"
            ' Built after the text is final, with the employee ID as its only parameter.
            Dim objCommand As New SqlClient.SqlCommand
            objCommand.Connection = objDBconnection
            objCommand.CommandText = strsql
            ' strID is passed as a string parameter, and the select uses it only in the WHERE on
            ' E.ID.
            objCommand.Parameters.AddWithValue("@strID", strID)
            ' ExecuteReader runs on the connection opened above. While the reader is open, that
            ' connection cannot run another command unless the connection string enables MARS, so
            ' the reader is closed in the Finally before the connection is.
            Dim objDataReader As SqlClient.SqlDataReader = objCommand.ExecuteReader
            ' Declared before the inner Try so it is still in scope for the Return after the
            ' reader is closed.
            Dim objData As FormI9Data = Nothing
            ' This helper instance is used only for the single p_SetDataFromSqlReader call below.
            Dim clsWinFunction As New WinFunction
            Try
                ' Only the first row is consumed. If FormI9 holds several rows for the employee,
                ' the rest are ignored.
                objDataReader.Read()
                ' The object is created only after Read returns, so if Read throws, nothing is
                ' built and the exception goes on to the caller.
                objData = New FormI9Data
                'fill data into object
                clsWinFunction.p_SetDataFromSqlReader(objData, objDataReader)
            Catch ex As Exception
                Throw (ex)
            Finally
                ' Closing the reader in Finally releases it whether or not filling the object
                ' succeeded.
                If Not objDataReader.IsClosed Then
                    objDataReader.Close()
                End If
            End Try
            ' Closed explicitly before the Return on the success path; on an exception the Using
            ' block disposes it instead.
            objDBconnection.Close()
            ' Returning from inside the Using still runs its disposal, so the connection is
            ' released after objData is handed back.
            Return objData
            End Using
        Catch ex As Exception
            Throw (ex)
        End Try

    End Function
    ''' <summary>
    ''' Writes the edited I-9 fields for objData.EmployeeID. See p_UpdateData for the parameter
    ''' rules.
    ''' </summary>
    Public Sub Update(ByVal objData As FormI9Data)
        ' The tag text must be spelled exactly as p_UpdateData tests it; a different spelling
        ' matches no branch and nothing is written.
        p_UpdateData("Edit", objData)
    End Sub
    Public Sub Insert(ByVal objData As FormI9Data)
        p_UpdateData("New", objData)
    End Sub
    ''' <summary>
    ''' Removes by employee ID. strID must be text that CInt accepts: "12" and " 12 " both give 12.
    ''' "" or "abc" raise InvalidCastException before any connection is opened.
    ''' </summary>
    Public Sub Delete(ByVal strID As String)
        ' A fresh object with only EmployeeID set is enough, because the Delete branch binds no
        ' other property.
        Dim objData As New FormI9Data
        ' CInt also accepts decimal text and rounds it to the nearest even number on a tie: "12.5"
        ' gives 12 and "13.5" gives 14. Text beyond the Integer range raises OverflowException.
        objData.EmployeeID = CInt(strID)
        ' The Integer EmployeeID becomes the only parameter of the DELETE.
        p_UpdateData("Delete", objData)
    End Sub
    ''' <summary>
    ''' Runs the statement named by par_function on a new connection. The connection is opened
    ''' before the branch is chosen and closed once the branch ends.
    ''' </summary>
    Private Sub p_UpdateData(ByVal par_function As String, ByVal objData As FormI9Data)
        ' A new connection is made for each call, so one Update or Delete runs on its own; no
        ' transaction spans several calls.
        Using objDBconnection As SqlConnection = New SqlConnection(Setting.strConnection)
        objDBconnection.Open()
        ' Starts empty and is set by the chosen branch. A par_function that matches none of the
        ' tags leaves it empty, runs no command and only opens and closes the connection.
        Dim strsql As String = ""
        Dim objCommand As New SqlClient.SqlCommand
        ' Bound to the open connection once, before the branch, so each branch only sets its text
        ' and parameters.
        objCommand.Connection = objDBconnection
        If par_function = "New" Then

        ElseIf par_function = "Edit" Then
            ' The row is found by EmployeeID, not by a form key, so every FormI9 row for that
            ' employee receives the same values. Every listed column is overwritten on each call,
            ' so the object must carry the current value of every field, not just the ones that
            ' changed.
            strsql = "Update FormI9 SET " & _
                    "S1AptNo = @S1AptNo, " & _
                    "S1AlienNo = @S1AlienNo, " & _
                    "S1dtmAlienExpDate = @S1dtmAlienExpDate, " & _
                    "S1EmployeeSignature = @S1EmployeeSignature, " & _
                    "S1EmployeeSignatureDate = @S1EmployeeSignatureDate, " & _
                    "S1PreparerSignature = @S1PreparerSignature, " & _
                    "S1PreparerPrintName = @S1PreparerPrintName, " & _
                    "S1PreparerAddress = @S1PreparerAddress, " & _
                    "S1dtmPreparerSignatureDate = @S1dtmPreparerSignatureDate, " & _
                    "S2ListADocTitle = @S2ListADocTitle, " & _
                    "S2ListAIssuingAuthority = @S2ListAIssuingAuthority, " & _
                    "S2ListADocNo1 = @S2ListADocNo1, " & _
                    "S2ListADocExpirationDate1 = @S2ListADocExpirationDate1, " & _
                    "S2ListADocNo2 = @S2ListADocNo2, " & _
                    "S2ListADocExpirationDate2 = @S2ListADocExpirationDate2, " & _
                    "S2ListBDocTitle = @S2ListBDocTitle, " & _
                    "S2ListBIssuingAuthority = @S2ListBIssuingAuthority, " & _
                    "S2ListBDocNo = @S2ListBDocNo, " & _
                    "S2ListBDocExpirationDate = @S2ListBDocExpirationDate, " & _
                    "S2ListCDocTitle = @S2ListCDocTitle, " & _
                    "S2ListCIssuingAuthority = @S2ListCIssuingAuthority, " & _
                    "S2ListCDocNo = @S2ListCDocNo, " & _
                    "S2ListCDocExpirationDate = @S2ListCDocExpirationDate, " & _
                    "S2dtmCertificationBeganEmploymentDate = @S2dtmCertificationBeganEmploymentDate, " & _
                    "S2CertificationSignature = @S2CertificationSignature, " & _
                    "S2CertificationPrintName = @S2CertificationPrintName, " & _
                    "S2CertificationTitle = @S2CertificationTitle, " & _
                    "S2CertificationAddress = @S2CertificationAddress, " & _
                    "S2dtmCertificationDate = @S2dtmCertificationDate, " & _
                    "S3NewName = @S3NewName, " & _
                    "S3dtmDateOfRehire = @S3dtmDateOfRehire, " & _
                    "S3DocTitle = @S3DocTitle, " & _
                    "S3DocNo = @S3DocNo, " & _
                    "S3dtmExpirationDate = @S3dtmExpirationDate, " & _
                    "S3Signature = @S3Signature, " & _
                    "S3SignatureDate = @S3SignatureDate, " & _
                    "strDocumentType = @strDocumentType, " & _
                    "imgDocLocation1 = @imgDocLocation1, " & _
                    "imgDocLocation2 = @imgDocLocation2, " & _
                    "imgDocLocation3 = @imgDocLocation3, " & _
                    "imgDocLocation4 = @imgDocLocation4, " & _
                    "imgDocLocation5 = @imgDocLocation5, " & _
                    "imgDocReport1 = @imgDocReport1, " & _
                    "imgDocReport2 = @imgDocReport2, " & _
                    "imgDocReport3 = @imgDocReport3, " & _
                    "imgDocReport4 = @imgDocReport4, " & _
                    "imgDocReport5 = @imgDocReport5, " & _
                    "S1PreparerAddressStreetNameNo = @S1PreparerAddressStreetNameNo, " & _
                    "S1PreparerAddressCity = @S1PreparerAddressCity, " & _
                    "S1PreparerAddressState = @S1PreparerAddressState, " & _
                    "S1PreparerAddressZipCode = @S1PreparerAddressZipCode, " & _
                    "S2CertificationAddressName = @S2CertificationAddressName, " & _
                    "S2CertificationAddressStreetNameNo = @S2CertificationAddressStreetNameNo, " & _
                    "S2CertificationAddressCity = @S2CertificationAddressCity, " & _
                    "S2CertificationAddressState = @S2CertificationAddressState, " & _
                    "S2CertificationAddressZipCode = @S2CertificationAddressZipCode, " &
                    "S2ListADocTitleID = @S2ListADocTitleID, " &
                    "S2ListBDocTitleID = @S2ListBDocTitleID, " &
                    "S2ListCDocTitleID = @S2ListCDocTitleID, " &
                    "chkCitizen = @chkCitizen, " &
                    "S1ForeignPassportNo = @S1ForeignPassportNo, " &
                    "S1CountryOfIssuance = @S1CountryOfIssuance, " &
                    " S2ListADocTitle2 = @S2ListADocTitle2, " &
                    "S2ListADocTitle3 = @S2ListADocTitle3, " &
                    "S2ListAIssuingAuthority2 = @S2ListAIssuingAuthority2, " &
                    "S2ListAIssuingAuthority3 = @S2ListAIssuingAuthority3, " &
                    "S2ListADocNo3 = @S2ListADocNo3, " &
                    "S2ListADocExpirationDate3 = @S2ListADocExpirationDate3, " &
                    "S3NewNameFirst = @S3NewNameFirst, " &
                    "S3NewNameMiddle = @S3NewNameMiddle, " &
                    "chkAlienAuthorizedToWork = @chkAlienAuthorizedToWork, " &
                    " S2ListADocTitleID2 = @S2ListADocTitleID2, " &
                    "S2ListADocTitleID3 = @S2ListADocTitleID3, " &
                    "S1ResidentAlienDate = @S1ResidentAlienDate, " &
                    "S1I94AdmissionNumber = @S1I94AdmissionNumber WHERE EmployeeID = @strID"

            ' Assigned before the parameters; SqlClient needs both only by the time
            ' ExecuteNonQuery runs. The last SET column is followed directly by the WHERE, so a
            ' column appended after it also needs the separating comma added.
            objCommand.CommandText = strsql
            ' Every placeholder in the statement needs a parameter of the same name, and each
            ' value must be set. A property left as Nothing makes SqlClient report that parameter
            ' as not supplied and the statement fails, so a SQL NULL has to be passed as
            ' DBNull.Value. AddWithValue takes the SQL type from the .NET type of each property.
            objCommand.Parameters.AddWithValue("@strID", objData.EmployeeID)
            ' Parameters are matched to placeholders by name, not by position, so the order of
            ' these calls need not follow the order of the SET list.
            objCommand.Parameters.AddWithValue("@S1AptNo", objData.S1AptNo)
            objCommand.Parameters.AddWithValue("@S1AlienNo", objData.S1AlienNo)
            objCommand.Parameters.AddWithValue("@S1dtmAlienExpDate", objData.S1dtmAlienExpDate)
            objCommand.Parameters.AddWithValue("@S1EmployeeSignature", objData.S1EmployeeSignature)
            objCommand.Parameters.AddWithValue("@S1EmployeeSignatureDate", objData.S1EmployeeSignatureDate)
            objCommand.Parameters.AddWithValue("@S1PreparerSignature", objData.S1PreparerSignature)
            objCommand.Parameters.AddWithValue("@S1PreparerPrintName", objData.S1PreparerPrintName)
            objCommand.Parameters.AddWithValue("@S1PreparerAddress", objData.S1PreparerAddress)
            objCommand.Parameters.AddWithValue("@S1dtmPreparerSignatureDate", objData.S1dtmPreparerSignatureDate)
            ' The title text is written here, while S2ListADocTitleID, bound further down, holds
            ' the number that the load and report queries match against MsDocumentTitle.intNo.
            ' Both are written on every update, so the caller has to keep them consistent.
            objCommand.Parameters.AddWithValue("@S2ListADocTitle", objData.S2ListADocTitle)
            objCommand.Parameters.AddWithValue("@S2ListAIssuingAuthority", objData.S2ListAIssuingAuthority)
            objCommand.Parameters.AddWithValue("@S2ListADocNo1", objData.S2ListADocNo1)
            objCommand.Parameters.AddWithValue("@S2ListADocExpirationDate1", objData.S2ListADocExpirationDate1)
            objCommand.Parameters.AddWithValue("@S2ListADocNo2", objData.S2ListADocNo2)
            objCommand.Parameters.AddWithValue("@S2ListADocExpirationDate2", objData.S2ListADocExpirationDate2)
            objCommand.Parameters.AddWithValue("@S2ListBDocTitle", objData.S2ListBDocTitle)
            objCommand.Parameters.AddWithValue("@S2ListBIssuingAuthority", objData.S2ListBIssuingAuthority)
            objCommand.Parameters.AddWithValue("@S2ListBDocNo", objData.S2ListBDocNo)
            objCommand.Parameters.AddWithValue("@S2ListBDocExpirationDate", objData.S2ListBDocExpirationDate)
            objCommand.Parameters.AddWithValue("@S2ListCDocTitle", objData.S2ListCDocTitle)
            objCommand.Parameters.AddWithValue("@S2ListCIssuingAuthority", objData.S2ListCIssuingAuthority)
            objCommand.Parameters.AddWithValue("@S2ListCDocNo", objData.S2ListCDocNo)
            objCommand.Parameters.AddWithValue("@S2ListCDocExpirationDate", objData.S2ListCDocExpirationDate)
            objCommand.Parameters.AddWithValue("@S2dtmCertificationBeganEmploymentDate", objData.S2dtmCertificationBeganEmploymentDate)
            objCommand.Parameters.AddWithValue("@S2CertificationSignature", objData.S2CertificationSignature)
            objCommand.Parameters.AddWithValue("@S2CertificationPrintName", objData.S2CertificationPrintName)
            objCommand.Parameters.AddWithValue("@S2CertificationTitle", objData.S2CertificationTitle)
            objCommand.Parameters.AddWithValue("@S2CertificationAddress", objData.S2CertificationAddress)
            ' The placeholder name and the property name differ here (@S2dtmCertificationDate is
            ' bound from S2CertificationDate). A rename on either side must keep this pair
            ' matched.
            objCommand.Parameters.AddWithValue("@S2dtmCertificationDate", objData.S2CertificationDate)
            objCommand.Parameters.AddWithValue("@S3NewName", objData.S3NewName)
            objCommand.Parameters.AddWithValue("@S3dtmDateOfRehire", objData.S3dtmDateOfRehire)
            objCommand.Parameters.AddWithValue("@S3DocTitle", objData.S3DocTitle)
            objCommand.Parameters.AddWithValue("@S3DocNo", objData.S3DocNo)
            objCommand.Parameters.AddWithValue("@S3dtmExpirationDate", objData.S3dtmExpirationDate)
            objCommand.Parameters.AddWithValue("@S3Signature", objData.S3Signature)
            objCommand.Parameters.AddWithValue("@S3SignatureDate", objData.S3SignatureDate)
            objCommand.Parameters.AddWithValue("@strDocumentType", objData.strDocumentType)
            objCommand.Parameters.AddWithValue("@imgDocLocation1", objData.imgDocLocation1)
            objCommand.Parameters.AddWithValue("@imgDocLocation2", objData.imgDocLocation2)
            objCommand.Parameters.AddWithValue("@imgDocLocation3", objData.imgDocLocation3)
            objCommand.Parameters.AddWithValue("@imgDocLocation4", objData.imgDocLocation4)
            objCommand.Parameters.AddWithValue("@imgDocLocation5", objData.imgDocLocation5)
            objCommand.Parameters.AddWithValue("@imgDocReport1", objData.imgDocReport1)
            objCommand.Parameters.AddWithValue("@imgDocReport2", objData.imgDocReport2)
            objCommand.Parameters.AddWithValue("@imgDocReport3", objData.imgDocReport3)
            objCommand.Parameters.AddWithValue("@imgDocReport4", objData.imgDocReport4)
            objCommand.Parameters.AddWithValue("@imgDocReport5", objData.imgDocReport5)
            objCommand.Parameters.AddWithValue("@S1PreparerAddressStreetNameNo", objData.S1PreparerAddressStreetNameNo)
            objCommand.Parameters.AddWithValue("@S1PreparerAddressCity", objData.S1PreparerAddressCity)
            objCommand.Parameters.AddWithValue("@S1PreparerAddressState", objData.S1PreparerAddressState)
            objCommand.Parameters.AddWithValue("@S1PreparerAddressZipCode", objData.S1PreparerAddressZipCode)
            objCommand.Parameters.AddWithValue("@S2CertificationAddressName", objData.S2CertificationAddressName)
            objCommand.Parameters.AddWithValue("@S2CertificationAddressStreetNameNo", objData.S2CertificationAddressStreetNameNo)
            objCommand.Parameters.AddWithValue("@S2CertificationAddressCity", objData.S2CertificationAddressCity)
            objCommand.Parameters.AddWithValue("@S2CertificationAddressState", objData.S2CertificationAddressState)
            objCommand.Parameters.AddWithValue("@S2CertificationAddressZipCode", objData.S2CertificationAddressZipCode)
            ' These three IDs drive the DTA, DTB and DTC joins in the load and report queries; an
            ' ID with no matching intNo does not fail here and later reads back as '' through
            ' COALESCE.
            objCommand.Parameters.AddWithValue("@S2ListADocTitleID", objData.S2ListADocTitleID)
            objCommand.Parameters.AddWithValue("@S2ListBDocTitleID", objData.S2ListBDocTitleID)
            objCommand.Parameters.AddWithValue("@S2ListCDocTitleID", objData.S2ListCDocTitleID)
            objCommand.Parameters.AddWithValue("@chkCitizen", objData.chkCitizen)
            objCommand.Parameters.AddWithValue("@S1ForeignPassportNo", objData.S1ForeignPassportNo)
            objCommand.Parameters.AddWithValue("@S1CountryOfIssuance", objData.S1CountryOfIssuance)
            objCommand.Parameters.AddWithValue("@S2ListADocTitle2", objData.S2ListADocTitle2)
            objCommand.Parameters.AddWithValue("@S2ListADocTitle3", objData.S2ListADocTitle3)
            objCommand.Parameters.AddWithValue("@S2ListAIssuingAuthority2", objData.S2ListAIssuingAuthority2)
            objCommand.Parameters.AddWithValue("@S2ListAIssuingAuthority3", objData.S2ListAIssuingAuthority3)
            objCommand.Parameters.AddWithValue("@S2ListADocNo3", objData.S2ListADocNo3)
            objCommand.Parameters.AddWithValue("@S2ListADocExpirationDate3", objData.S2ListADocExpirationDate3)
            objCommand.Parameters.AddWithValue("@S3NewNameFirst", objData.S3NewNameFirst)
            objCommand.Parameters.AddWithValue("@S3NewNameMiddle", objData.S3NewNameMiddle)
            objCommand.Parameters.AddWithValue("@chkAlienAuthorizedToWork", objData.chkAlienAuthorizedToWork)
            ' The second and third List A title IDs feed the DTD and DTE joins, so changing them
            ' changes R_S2ListADocTitle2 and R_S2ListADocTitle3 on the next load.
            objCommand.Parameters.AddWithValue("@S2ListADocTitleID2", objData.S2ListADocTitleID2)
            objCommand.Parameters.AddWithValue("@S2ListADocTitleID3", objData.S2ListADocTitleID3)
            objCommand.Parameters.AddWithValue("@S1ResidentAlienDate", objData.S1ResidentAlienDate)
            objCommand.Parameters.AddWithValue("@S1I94AdmissionNumber", objData.S1I94AdmissionNumber)
            ' An EmployeeID with no FormI9 row updates nothing and raises no error, because the
            ' affected-row count is not checked.
            objCommand.ExecuteNonQuery()

        ElseIf par_function = "Delete" Then
            ' Removes every FormI9 row with this EmployeeID. The Employee row is left in place, so
            ' the load query still finds the employee afterwards, with NULL in every FormI9 column
            ' from the LEFT JOIN.
            strsql = "DELETE FROM FormI9 WHERE EmployeeID = @strID"

            objCommand.CommandText = strsql
            ' objData.EmployeeID here is the Integer set by Delete through CInt, so @strID is sent
            ' as a number despite its name.
            objCommand.Parameters.AddWithValue("@strID", objData.EmployeeID)
            ' Deleting for an employee that has no form row affects zero rows and is not treated
            ' as an error.
            objCommand.ExecuteNonQuery()
        End If
        ' Reached only when the chosen statement ran without an error.
        objDBconnection.Close()
        End Using
    End Sub
End Class
End Namespace
