' Stand-in for Microsoft SQL Server: the databases (one SQLite file per database name) and the
' execution of T-SQL batches against them (SqlSession keeps the per-connection SET options).

Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

''' <summary>
''' Keeps one SQLite connection per database name, opened once and cached, and runs T-SQL through
''' SqlSession. SqlSession parses each batch, translates its statements to SQLite SQL under the
''' database's lock, and reports results to an IResultSink. SQLite error messages are mapped back to
''' SQL Server error numbers. Table metadata is read back from SQLite and cached until a schema
''' change clears it.
''' </summary>
Friend Class Database
    Public ReadOnly Name As String
    Public ReadOnly SyncRoot As New Object()
    Private ReadOnly m_objConn As SqliteConnection
    Private m_dicTables As Dictionary(Of String, TableInfo)

    Public Shared DataDir As String = "data"
    Public Shared ScriptDir As String = Path.Combine("src", "Database")
    Private Shared ReadOnly s_dicOpen As New Dictionary(Of String, Database)(StringComparer.OrdinalIgnoreCase)

    Shared Sub New()
        SqliteFunction.RegisterFunction(GetType(TsqlCollation))
        SqliteFunction.RegisterFunction(GetType(TsqlFunction))
    End Sub

    Private Sub New(strName As String, strPath As String)
        Name = strName
        m_objConn = New SqliteConnection("Data Source=" & strPath)
        m_objConn.Open()
        Using cmd = m_objConn.CreateCommand()
            cmd.CommandText = "PRAGMA journal_mode=WAL; PRAGMA synchronous=NORMAL;"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Opens a database by name; a new one runs scripts/&lt;name&gt;.sql when that exists.</summary>
    Public Shared Function Open(strName As String) As Database
        If String.IsNullOrWhiteSpace(strName) OrElse strName.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse strName.StartsWith(".") Then
            Throw New SqlError(4060, "Cannot open database """ & strName & """ requested by the login. The login failed.", 11)
        End If
        SyncLock s_dicOpen
            Dim db As Database = Nothing
            If s_dicOpen.TryGetValue(strName, db) Then Return db
            ' A missing database is created here, as a new file plus the script of the same name
            ' when one exists, whereas SQL Server refuses a login to a database that does not
            ' exist with error 4060.
            Directory.CreateDirectory(DataDir)
            Dim strPath = FindFile(DataDir, strName & ".sqlite")
            Dim blnNew = Not File.Exists(strPath)
            db = New Database(strName, strPath)
            Dim strScript = FindFile(ScriptDir, strName & ".sql")
            If blnNew AndAlso File.Exists(strScript) Then db.RunScript(File.ReadAllText(strScript), strScript)
            s_dicOpen(strName) = db
            Return db
        End SyncLock
    End Function

    ''' <summary>The file of that name in the folder, matched ignoring case as database names are.</summary>
    Private Shared Function FindFile(strDir As String, strFile As String) As String
        If Directory.Exists(strDir) Then
            Dim strFound = Directory.GetFiles(strDir).FirstOrDefault(Function(f) String.Equals(Path.GetFileName(f), strFile, StringComparison.OrdinalIgnoreCase))
            If strFound IsNot Nothing Then Return strFound
        End If
        Return Path.Combine(strDir, strFile)
    End Function

    ''' <summary>Runs a T-SQL script batch by batch (GO lines); errors are reported and skipped.</summary>
    Public Sub RunScript(strScript As String, strSource As String)
        Dim session As New SqlSession(Me)
        For Each strBatch In SqlParser.SplitScript(strScript)
            Try
                session.ExecuteBatch(strBatch, Nothing, Nothing)
            Catch ex As SqlError
                Console.Error.WriteLine(strSource & ": Msg " & ex.Number & ": " & ex.Message & vbLf & "  in: " & strBatch.Trim().Split(ChrW(10))(0))
            End Try
        Next
    End Sub

    ''' <summary>Table definitions read back from SQLite (declared types are the T-SQL ones).</summary>
    Public Function GetTable(strName As String) As TableInfo
        If m_dicTables Is Nothing Then
            Dim dic As New Dictionary(Of String, TableInfo)(StringComparer.OrdinalIgnoreCase)
            For Each row In Query("SELECT name, sql FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite_%'", Nothing)
                Dim t As New TableInfo With {.Name = CStr(row(0))}
                Dim blnAutoInc = CStr(row(1)).IndexOf("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) >= 0
                For Each c In Query("PRAGMA table_info(" & Translator.Q(t.Name) & ")", Nothing)
                    Dim strType = If(IsDBNull(c(2)), "", CStr(c(2)))
                    Dim ci As New ColInfo With {.Name = CStr(c(1)), .Type = SqlType.FromDecl(strType), .BaseTable = t.Name,
                        .Nullable = CLng(c(3)) = 0, .IsKey = CLng(c(5)) > 0}
                    ci.BaseColumn = ci.Name
                    ci.IsIdentity = blnAutoInc AndAlso ci.IsKey AndAlso strType.Equals("INTEGER", StringComparison.OrdinalIgnoreCase)
                    If ci.IsIdentity Then ci.Nullable = False
                    t.Columns.Add(ci)
                Next
                dic(t.Name) = t
            Next
            m_dicTables = dic
        End If
        Dim ti As TableInfo = Nothing
        m_dicTables.TryGetValue(strName, ti)
        Return ti
    End Function

    Public Sub InvalidateSchema()
        m_dicTables = Nothing
    End Sub

    ''' <summary>Runs a query and returns its rows (values as Mono.Data.Sqlite reads them).</summary>
    Public Function Query(strSql As String, dicValues As Dictionary(Of String, Object)) As List(Of Object())
        Dim lst As New List(Of Object())
        Run(strSql, dicValues,
            Sub(cmd)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Dim arr(r.FieldCount - 1) As Object
                        r.GetValues(arr)
                        lst.Add(arr)
                    End While
                End Using
            End Sub)
        Return lst
    End Function

    Public Function NonQuery(strSql As String, dicValues As Dictionary(Of String, Object)) As Integer
        Dim n = 0
        Run(strSql, dicValues, Sub(cmd) n = cmd.ExecuteNonQuery())
        Return n
    End Function

    Public Function LastInsertRowId() As Long
        Return CLng(Query("SELECT last_insert_rowid()", Nothing)(0)(0))
    End Function

    Private Sub Run(strSql As String, dicValues As Dictionary(Of String, Object), actRun As Action(Of SqliteCommand))
        Using cmd = m_objConn.CreateCommand()
            cmd.CommandText = strSql
            If dicValues IsNot Nothing Then
                For Each kv In dicValues
                    If strSql.IndexOf(kv.Key, StringComparison.Ordinal) >= 0 Then cmd.Parameters.Add(New SqliteParameter(kv.Key, kv.Value))
                Next
            End If
            TsqlFunction.PendingError = Nothing
            TsqlFunction.CurrentCommand = cmd
            Try
                actRun(cmd)
            Catch ex As SqliteException
                If TsqlFunction.PendingError IsNot Nothing Then Throw TsqlFunction.PendingError
                Throw MapError(ex)
            Finally
                TsqlFunction.CurrentCommand = Nothing
            End Try
            If TsqlFunction.PendingError IsNot Nothing Then Throw TsqlFunction.PendingError
        End Using
    End Sub

    ''' <summary>SQLite's constraint errors as the SQL Server errors the program would see.</summary>
    Private Function MapError(ex As SqliteException) As SqlError
        Dim strMsg = ex.Message
        Dim m = Regex.Match(strMsg, "UNIQUE constraint failed: (\w+)\.(\w+)")
        If m.Success Then
            Dim t = GetTable(m.Groups(1).Value)
            Dim strTable = If(t Is Nothing, m.Groups(1).Value, t.Name)
            Dim blnPk = t IsNot Nothing AndAlso t.Find(m.Groups(2).Value)?.IsKey
            ' The reported constraint name is built from PK_ or UQ_ plus the table name, not the
            ' name the constraint was declared with, which is what SQL Server reports.
            Return New SqlError(2627, "Violation of " & If(blnPk, "PRIMARY KEY constraint 'PK_", "UNIQUE KEY constraint 'UQ_") & strTable &
                                "'. Cannot insert duplicate key in object 'dbo." & strTable & "'.", 14)
        End If
        m = Regex.Match(strMsg, "NOT NULL constraint failed: (\w+)\.(\w+)")
        If m.Success Then
            Return New SqlError(515, "Cannot insert the value NULL into column '" & m.Groups(2).Value & "', table '" & Name & ".dbo." & m.Groups(1).Value & "'; column does not allow nulls. INSERT fails.")
        End If
        If strMsg.Contains("CHECK constraint failed: len_") Then Return New SqlError(8152, "String or binary data would be truncated.")
        m = Regex.Match(strMsg, "no such table: (\S+)")
        If m.Success Then Return New SqlError(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        ' Any other SQLite error comes out as number 50000 with SQLite's own text, where SQL
        ' Server would raise its own number and message.
        Return New SqlError(50000, strMsg.Replace(vbCr, "").Replace(vbLf, " "))
    End Function
End Class

''' <summary>A parameter of an RPC call: its T-SQL type and .NET value (Nothing = NULL).</summary>
Friend Class ParamValue
    Public Type As SqlType
    Public Value As Object
End Class

''' <summary>Where the results of a batch go (the TDS response writer).</summary>
Friend Interface IResultSink
    ''' <summary>A result set; lstRows is Nothing under SET FMTONLY ON (metadata only).</summary>
    Sub ResultSet(lstCols As List(Of ColInfo), lstRows As List(Of Object()))
    ''' <summary>End of a statement; lngCount Nothing = no row count (SET NOCOUNT ON).</summary>
    Sub Done(lngCount As Long?, intCurCmd As Integer)
End Interface

''' <summary>One connection's state and the execution of its batches.</summary>
Friend Class SqlSession
    Public Db As Database
    Public NoCount, FmtOnly, BrowseMode As Boolean
    Public IdentityInsertTable As String
    Public LastIdentity As Object = DBNull.Value
    Public InTransaction As Boolean

    Public Const CMD_SELECT As Integer = &HC1, CMD_INSERT As Integer = &HC3, CMD_DELETE As Integer = &HC4, CMD_UPDATE As Integer = &HC5

    Private m_dicTypes As Dictionary(Of String, SqlType)
    Private m_dicValues As Dictionary(Of String, Object)

    Public Sub New(db As Database)
        Me.Db = db
    End Sub

    ''' <summary>Connection reset by the client's pool (sp_reset_connection).</summary>
    Public Sub Reset()
        NoCount = False : FmtOnly = False : BrowseMode = False : IdentityInsertTable = Nothing
    End Sub

    ''' <summary>A transaction holds the database's lock until it ends, so other connections wait
    ''' for it as they would for SQL Server's locks.</summary>
    Public Sub BeginTransaction()
        ' BEGIN TRANSACTION inside an open transaction fails here, while SQL Server accepts it and
        ' only raises @@TRANCOUNT.
        If InTransaction Then Throw New SqlError(50000, "Nested transactions are not supported by this server.")
        ' The lock covers the whole database, not rows or pages as in SQL Server. While one
        ' connection holds a transaction, every other connection's statement on any table of that
        ' database waits.
        Threading.Monitor.Enter(Db.SyncRoot)
        InTransaction = True
        Db.NonQuery("BEGIN", Nothing)
    End Sub

    Public Sub EndTransaction(blnCommit As Boolean)
        ' A COMMIT and a ROLLBACK without a transaction both get error 3902 with the COMMIT text,
        ' whereas SQL Server reports a stray ROLLBACK as 3903.
        If Not InTransaction Then Throw New SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        Try
            Db.NonQuery(If(blnCommit, "COMMIT", "ROLLBACK"), Nothing)
        Finally
            Db.InvalidateSchema()
            InTransaction = False
            Threading.Monitor.Exit(Db.SyncRoot)
        End Try
    End Sub

    Public Sub ExecuteBatch(strSql As String, dicParams As Dictionary(Of String, ParamValue), sink As IResultSink)
        m_dicTypes = New Dictionary(Of String, SqlType)(StringComparer.OrdinalIgnoreCase)
        m_dicValues = New Dictionary(Of String, Object)
        If dicParams IsNot Nothing Then
            For Each kv In dicParams
                m_dicTypes(kv.Key) = kv.Value.Type
                m_dicValues(Translator.ParamName(kv.Key)) = ToSqliteValue(kv.Value.Value)
            Next
        End If
        For Each s In SqlParser.ParseBatch(strSql)
            Execute(s, sink)
        Next
    End Sub

    Private Shared Function ToSqliteValue(v As Object) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        If TypeOf v Is DateTime Then Return CDate(v).ToString(TsqlFunction.DATE_FORMAT, Globalization.CultureInfo.InvariantCulture)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return System.Convert.ToDouble(v)
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return System.Convert.ToInt64(v)
        If TypeOf v Is Guid Then Return v.ToString()
        Return v
    End Function

    Private Function NewTranslator() As Translator
        Return New Translator(AddressOf Db.GetTable, m_dicTypes) With {.Identity = LastIdentity, .IdentityInsertTable = IdentityInsertTable}
    End Function

    Private Sub Execute(s As Stmt, sink As IResultSink)
        If TypeOf s Is SetStmt Then
            ApplySet(DirectCast(s, SetStmt))
            Return
        End If
        If TypeOf s Is BlockStmt Then
            For Each x In DirectCast(s, BlockStmt).Body : Execute(x, sink) : Next
            Return
        End If
        If TypeOf s Is NopStmt Then Return
        Dim stmtNext As Stmt = Nothing
        SyncLock Db.SyncRoot
            Dim tr = NewTranslator()
            Select Case True
                Case TypeOf s Is IfStmt
                    Dim f = DirectCast(s, IfStmt)
                    Dim blnTrue = CLng(Db.Query(tr.TranslateCondition(f.Condition), m_dicValues)(0)(0)) = 1
                    stmtNext = If(blnTrue, f.ThenStmt, f.ElseStmt)
                Case TypeOf s Is SelectStmt
                    Dim sr = tr.TranslateSelect(DirectCast(s, SelectStmt))
                    If FmtOnly Then
                        sink?.ResultSet(sr.Columns, Nothing)
                        sink?.Done(Nothing, CMD_SELECT)
                    Else
                        Dim lstRows = Db.Query(sr.Sql, m_dicValues)
                        sink?.ResultSet(sr.Columns, lstRows)
                        sink?.Done(If(NoCount, Nothing, CType(lstRows.Count, Long?)), CMD_SELECT)
                    End If
                Case TypeOf s Is InsertStmt
                    Dim ins = DirectCast(s, InsertStmt)
                    Dim strSql = tr.TranslateInsert(ins)
                    If FmtOnly Then Return
                    Dim n = Db.NonQuery(strSql, m_dicValues)
                    If n > 0 AndAlso Db.GetTable(ins.Table).Columns.Any(Function(c) c.IsIdentity) Then LastIdentity = Db.LastInsertRowId()
                    sink?.Done(If(NoCount, Nothing, CType(n, Long?)), CMD_INSERT)
                Case TypeOf s Is UpdateStmt
                    Dim strSql = tr.TranslateUpdate(DirectCast(s, UpdateStmt))
                    If FmtOnly Then Return
                    Dim n = Db.NonQuery(strSql, m_dicValues)
                    sink?.Done(If(NoCount, Nothing, CType(n, Long?)), CMD_UPDATE)
                Case TypeOf s Is DeleteStmt
                    Dim strSql = tr.TranslateDelete(DirectCast(s, DeleteStmt))
                    If FmtOnly Then Return
                    Dim n = Db.NonQuery(strSql, m_dicValues)
                    sink?.Done(If(NoCount, Nothing, CType(n, Long?)), CMD_DELETE)
                Case Else
                    If Not FmtOnly Then ExecuteDdl(s, tr)
            End Select
        End SyncLock
        If stmtNext IsNot Nothing Then Execute(stmtNext, sink)
    End Sub

    Private Sub ExecuteDdl(s As Stmt, tr As Translator)
        Try
            If TypeOf s Is CreateTableStmt Then
                Db.NonQuery(tr.TranslateCreateTable(DirectCast(s, CreateTableStmt)), Nothing)
            ElseIf TypeOf s Is AlterAddStmt Then
                Dim a = DirectCast(s, AlterAddStmt)
                If a.DefaultFor IsNot Nothing Then Throw New SqlError(50000, "ALTER TABLE ... ADD DEFAULT ... FOR is not supported by this server; declare the DEFAULT in CREATE TABLE.")
                For Each c In a.Columns
                    Db.NonQuery(tr.TranslateAddColumn(a.Table, c), Nothing)
                    Db.InvalidateSchema()
                Next
            ElseIf TypeOf s Is CreateIndexStmt Then
                Dim ci = DirectCast(s, CreateIndexStmt)
                If Db.GetTable(ci.Table) Is Nothing Then Throw New SqlError(1088, "Cannot find the object """ & ci.Table & """ because it does not exist or you do not have permissions.")
                Db.NonQuery("CREATE " & If(ci.Unique, "UNIQUE ", "") & "INDEX " & Translator.Q(ci.Table & "_" & ci.Name) & " ON " & Translator.Q(ci.Table) &
                            " (" & String.Join(", ", ci.Columns.Select(AddressOf Translator.Q)) & ")", Nothing)
            ElseIf TypeOf s Is DropTableStmt Then
                Dim d = DirectCast(s, DropTableStmt)
                If Db.GetTable(d.Table) Is Nothing Then
                    If d.IfExists Then Return
                    Throw New SqlError(3701, "Cannot drop the table '" & d.Table & "', because it does not exist or you do not have permission.", 11)
                End If
                Db.NonQuery("DROP TABLE " & Translator.Q(d.Table), Nothing)
            ElseIf TypeOf s Is TruncateStmt Then
                Dim t = Db.GetTable(DirectCast(s, TruncateStmt).Table)
                If t Is Nothing Then Throw New SqlError(4701, "Cannot find the object """ & DirectCast(s, TruncateStmt).Table & """ because it does not exist or you do not have permissions.")
                Db.NonQuery("DELETE FROM " & Translator.Q(t.Name), Nothing)
                If t.Columns.Any(Function(c) c.IsIdentity) Then Db.NonQuery("DELETE FROM sqlite_sequence WHERE name = " & Translator.Lit(t.Name), Nothing)
            End If
        Finally
            Db.InvalidateSchema()
        End Try
    End Sub

    Private Sub ApplySet(s As SetStmt)
        Dim blnOn = s.Value = "ON"
        For Each strOpt In s.Options
            Select Case strOpt
                Case "NOCOUNT" : NoCount = blnOn
                Case "FMTONLY" : FmtOnly = blnOn
                Case "NO_BROWSETABLE" : BrowseMode = blnOn
                Case "IDENTITY_INSERT"
                    SyncLock Db.SyncRoot
                        Dim t = Db.GetTable(s.Table)
                        If t Is Nothing Then Throw New SqlError(208, "Invalid object name '" & s.Table & "'.")
                        If Not t.Columns.Any(Function(c) c.IsIdentity) Then Throw New SqlError(8106, "Table '" & t.Name & "' does not have the identity property. Cannot perform SET operation.")
                        IdentityInsertTable = If(blnOn, t.Name, Nothing)
                    End SyncLock
                Case "DATEFORMAT"
                    If s.Value <> "MDY" Then Throw New SqlError(50000, "Only SET DATEFORMAT mdy is supported by this server.")
                Case Else
                    ' ANSI_NULLS, QUOTED_IDENTIFIER, TEXTSIZE, LANGUAGE, ...: SQL Server's defaults apply
            End Select
        Next
    End Sub
End Class
