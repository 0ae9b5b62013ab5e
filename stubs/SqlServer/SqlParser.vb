' Stand-in for Microsoft SQL Server: tokenizer, syntax tree and parser for the part of T-SQL that
' the program sends (SELECT/INSERT/UPDATE/DELETE, CREATE/ALTER/DROP TABLE, SET, IF, BEGIN...END).

Friend Enum TokKind
    EOF
    Ident
    Str
    Num
    Bin
    Param
    Op
End Enum

Friend Class Token
    Public Kind As TokKind
    Public Text As String
    Public Quoted As Boolean

    ''' <summary>True for an unquoted identifier spelled like strWord (any case).</summary>
    Public Function IsWord(strWord As String) As Boolean
        Return Kind = TokKind.Ident AndAlso Not Quoted AndAlso String.Equals(Text, strWord, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Overrides Function ToString() As String
        Return If(Kind = TokKind.EOF, "end of batch", Text)
    End Function
End Class

''' <summary>An error to send to the client as an ERROR token (SQL Server number and severity).</summary>
Friend Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public ReadOnly Severity As Byte

    Public Sub New(intNumber As Integer, strMessage As String, Optional bytSeverity As Byte = 16)
        MyBase.New(strMessage)
        Number = intNumber
        Severity = bytSeverity
    End Sub
End Class

' ---- Types --------------------------------------------------------------------------------------

''' <summary>Type kinds in SQL Server's data type precedence order (higher wins in mixed expressions).</summary>
Friend Enum TK
    Unknown = 0
    Binary = 1
    Text = 2
    Bit = 3
    Int = 4
    BigInt = 5
    Money = 6
    [Decimal] = 7
    Float = 8
    DateTime = 9
End Enum

Friend Class SqlType
    Public Kind As TK
    Public Length As Integer       ' text: characters, binary: bytes; -1 = max; 0 = not given
    Public Precision As Integer = 18
    Public Scale As Integer
    Public Name As String = ""     ' T-SQL spelling, kept as the SQLite declared type

    Public Sub New(kind As TK, Optional intLength As Integer = 0)
        Me.Kind = kind
        Length = intLength
    End Sub

    Public Shared ReadOnly Unknown As New SqlType(TK.Unknown)

    ''' <summary>Maps a T-SQL type name with its arguments ("nvarchar", {"50"}) to a type.</summary>
    Public Shared Function FromName(strName As String, lstArgs As List(Of String)) As SqlType
        Dim t As SqlType
        Dim strLower = strName.ToLowerInvariant()
        Select Case strLower
            ' smallint and tinyint get the same TK.Int kind as int here, so the type does not
            ' carry their narrower SQL Server ranges (-32,768 to 32,767 and 0 to 255); only Name
            ' keeps the spelling.
            Case "int", "integer", "smallint", "tinyint" : t = New SqlType(TK.Int)
            Case "bigint" : t = New SqlType(TK.BigInt)
            Case "bit" : t = New SqlType(TK.Bit)
            Case "decimal", "numeric", "dec"
                t = New SqlType(TK.Decimal)
                If lstArgs.Count > 0 Then t.Precision = CInt(lstArgs(0))
                t.Scale = If(lstArgs.Count > 1, CInt(lstArgs(1)), 0)
            ' smallmoney gets money's precision 19 and scale 4 here, while SQL Server's smallmoney
            ' is a smaller type with precision 10 and scale 4 (range about ±214,748.3648).
            Case "money", "smallmoney" : t = New SqlType(TK.Money) With {.Precision = 19, .Scale = 4}
            ' real gets the same TK.Float kind as float here, though SQL Server's real is a 4-byte
            ' single-precision float. "double" is accepted on its own, while SQL Server knows it
            ' only in the two-word form "double precision".
            Case "float", "real", "double" : t = New SqlType(TK.Float)
            ' smalldatetime, date, datetime2 and datetimeoffset all get TK.DateTime here, so the
            ' kind does not show that date has no time part or that datetimeoffset has an offset.
            ' In SQL Server each is a distinct type.
            Case "datetime", "smalldatetime", "date", "datetime2", "datetimeoffset" : t = New SqlType(TK.DateTime)
            ' timestamp and rowversion are plain Binary-kind types here, while SQL Server fills
            ' such a column itself on every insert and update. "blob" is also accepted, though SQL
            ' Server has no type by that name.
            Case "binary", "varbinary", "image", "timestamp", "rowversion", "blob" : t = New SqlType(TK.Binary, If(strLower = "image", -1, 0))
            ' time is text here, while SQL Server has a time type that ranks above float in its
            ' precedence order. uniqueidentifier is 36-character text here rather than SQL
            ' Server's 16-byte GUID type.
            Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "sysname", "uniqueidentifier", "xml", "time"
                t = New SqlType(TK.Text, If(strLower.EndsWith("text") OrElse strLower = "xml", -1, 0))
                If strLower = "sysname" Then t.Length = 128
                If strLower = "uniqueidentifier" Then t.Length = 36
            Case Else
                Throw New SqlError(2715, "Column, parameter, or variable: Cannot find data type " & strName & ".")
        End Select
        If t.Kind = TK.Text OrElse t.Kind = TK.Binary Then
            If lstArgs.Count > 0 Then t.Length = If(lstArgs(0).ToLowerInvariant() = "max", -1, CInt(lstArgs(0)))
        End If
        ' kept as SQLite's declared type, which takes numbers only: max is written -1
        t.Name = strLower & If(lstArgs.Count > 0, "(" & String.Join(",", lstArgs.Select(Function(a) If(a.ToLowerInvariant() = "max", "-1", a))) & ")", "")
        Return t
    End Function

    ''' <summary>Reads a declared column type as SQLite keeps it ("nvarchar(50)", "INTEGER").</summary>
    Public Shared Function FromDecl(strDecl As String) As SqlType
        If String.IsNullOrEmpty(strDecl) Then Return Unknown
        Dim m = System.Text.RegularExpressions.Regex.Match(strDecl.Trim(), "^(\w+)\s*(?:\(\s*([^)]*)\))?")
        Dim lstArgs As New List(Of String)
        If m.Groups(2).Success Then lstArgs.AddRange(m.Groups(2).Value.Split(","c).Select(Function(s) s.Trim()))
        Try
            Return FromName(m.Groups(1).Value, lstArgs)
        Catch ex As SqlError
            Return Unknown
        End Try
    End Function

    Public Function IsNumeric() As Boolean
        Return Kind >= TK.Bit AndAlso Kind <= TK.Float
    End Function
End Class

' ---- Syntax tree --------------------------------------------------------------------------------

Friend Enum EK
    Lit         ' Text = string value
    Num         ' Text = number as written
    Bin         ' Text = hex digits
    Null
    Param       ' Text = @name
    Col         ' Parts = qualifier parts and column name
    Star        ' Parts = qualifier (may be empty)
    Binary      ' Text = operator, A op B
    Unary       ' Text = operator, A
    NotE        ' NOT A
    AndOr       ' Text = AND/OR
    Compare     ' Text = operator
    Func        ' Text = name, Args, Distinct, B = Nothing; COUNT(*) has Args empty and Star
    Conv        ' CAST/CONVERT: TargetType, A, B = style
    CaseE       ' A = operand or Nothing, Args = when, then, when, then..., C = else
    SubQ        ' Query
    Exists      ' Query
    InE         ' A IN (Args) or A IN (Query)
    Between     ' A BETWEEN B AND C
    LikeE       ' A LIKE B ESCAPE C
    IsNullE     ' A IS [NOT] NULL
End Enum

Friend Class Expr
    Public Kind As EK
    Public Text As String
    Public Parts As String()
    Public A, B, C As Expr
    Public Args As New List(Of Expr)
    Public Query As SelectStmt
    Public TargetType As SqlType
    Public Negate, Distinct, Star As Boolean

    Public Sub New(kind As EK, Optional strText As String = Nothing)
        Me.Kind = kind
        Text = strText
    End Sub
End Class

Friend MustInherit Class Stmt
End Class

Friend Class SelectItem
    Public Value As Expr
    Public [Alias] As String
End Class

Friend Class TableRef
    Public Name As String            ' base table (last part of a dotted name)
    Public Query As SelectStmt       ' derived table
    Public [Alias] As String
    Public Join As String = ""       ' "" first source, ",", INNER, LEFT, RIGHT, CROSS
    Public OnExpr As Expr
End Class

Friend Class SelectCore
    Public Distinct As Boolean
    Public Top As Expr
    Public Items As New List(Of SelectItem)
    Public From As New List(Of TableRef)
    Public Where As Expr
    Public GroupBy As New List(Of Expr)
    Public Having As Expr
End Class

Friend Class OrderItem
    Public Value As Expr
    Public Desc As Boolean
End Class

Friend Class SelectStmt
    Inherits Stmt
    Public Cores As New List(Of SelectCore)
    Public Ops As New List(Of String)  ' UNION, UNION ALL, EXCEPT, INTERSECT between cores
    Public OrderBy As New List(Of OrderItem)
End Class

Friend Class InsertStmt
    Inherits Stmt
    Public Table As String
    Public Columns As New List(Of String)
    Public Rows As New List(Of List(Of Expr))
    Public Query As SelectStmt
End Class

Friend Class UpdateStmt
    Inherits Stmt
    Public Table As String
    Public Sets As New List(Of KeyValuePair(Of String, Expr))
    Public Where As Expr
End Class

Friend Class DeleteStmt
    Inherits Stmt
    Public Table As String
    Public Where As Expr
End Class

Friend Class ColumnDef
    Public Name As String
    Public Type As SqlType
    Public Identity, NotNull, PrimaryKey, Unique As Boolean
    Public DefaultValue As Expr
End Class

Friend Class CreateTableStmt
    Inherits Stmt
    Public Table As String
    Public Columns As New List(Of ColumnDef)
    Public PrimaryKey As New List(Of String)
    Public Uniques As New List(Of List(Of String))
End Class

Friend Class AlterAddStmt
    Inherits Stmt
    Public Table As String
    Public Columns As New List(Of ColumnDef)
    Public DefaultFor As String     ' ADD [CONSTRAINT x] DEFAULT (v) FOR col
    Public DefaultValue As Expr
End Class

Friend Class CreateIndexStmt
    Inherits Stmt
    Public Name, Table As String
    Public Unique As Boolean
    Public Columns As New List(Of String)
End Class

Friend Class DropTableStmt
    Inherits Stmt
    Public Table As String
    Public IfExists As Boolean
End Class

Friend Class TruncateStmt
    Inherits Stmt
    Public Table As String
End Class

Friend Class SetStmt
    Inherits Stmt
    Public Options As New List(Of String)
    Public Value As String          ' ON / OFF / other word
    Public Table As String          ' IDENTITY_INSERT table
End Class

Friend Class IfStmt
    Inherits Stmt
    Public Condition As Expr
    Public ThenStmt, ElseStmt As Stmt
End Class

Friend Class BlockStmt
    Inherits Stmt
    Public Body As New List(Of Stmt)
End Class

''' <summary>A statement that has no effect here (USE, PRINT, BEGIN TRAN, COMMIT, ...).</summary>
Friend Class NopStmt
    Inherits Stmt
End Class

' ---- Tokenizer and parser -----------------------------------------------------------------------

Friend Class SqlParser
    Private ReadOnly m_lstTok As List(Of Token)
    Private m_intPos As Integer

    ' Words that end an expression or cannot be an alias without AS.
    Private Shared ReadOnly s_setReserved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "GROUP", "HAVING", "ORDER", "UNION", "EXCEPT", "INTERSECT", "ON", "JOIN",
        "INNER", "LEFT", "RIGHT", "FULL", "CROSS", "OUTER", "AS", "AND", "OR", "NOT", "SET", "INSERT", "UPDATE",
        "DELETE", "VALUES", "INTO", "WHEN", "THEN", "ELSE", "END", "CASE", "IS", "NULL", "IN", "LIKE", "BETWEEN",
        "EXISTS", "ASC", "DESC", "BY", "TOP", "DISTINCT", "ALL", "IF", "BEGIN", "CREATE", "DROP", "ALTER",
        "DECLARE", "EXEC", "EXECUTE", "PRINT", "USE", "WITH", "OPTION", "ESCAPE", "COLLATE", "GO", "TRUNCATE",
        "RETURN", "COMMIT", "ROLLBACK", "WHILE", "PRIMARY", "CONSTRAINT", "DEFAULT", "UNIQUE", "FOREIGN", "CHECK"}

    Public Sub New(strSql As String)
        m_lstTok = Tokenize(strSql)
    End Sub

    ''' <summary>Parses a whole batch into statements (semicolons optional, as in T-SQL).</summary>
    Public Shared Function ParseBatch(strSql As String) As List(Of Stmt)
        Dim p As New SqlParser(strSql)
        Dim lst As New List(Of Stmt)
        Do
            While p.AcceptOp(";") : End While
            If p.Peek().Kind = TokKind.EOF Then Exit Do
            lst.Add(p.ParseStatement())
        Loop
        Return lst
    End Function

    ''' <summary>Splits a script into batches at lines holding only GO.</summary>
    Public Shared Function SplitScript(strScript As String) As List(Of String)
        Dim lst As New List(Of String)
        Dim sb As New StringBuilder()
        For Each strLine In strScript.Replace(vbCrLf, vbLf).Split(ChrW(10))
            ' A line such as "GO 5", which sqlcmd treats as a separator with a repeat count, does
            ' not match this pattern. It stays inside the batch text instead of ending the batch.
            If System.Text.RegularExpressions.Regex.IsMatch(strLine, "^\s*GO\s*(--.*)?$", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                lst.Add(sb.ToString()) : sb.Clear()
            Else
                sb.Append(strLine).Append(vbLf)
            End If
        Next
        lst.Add(sb.ToString())
        Return lst.Where(Function(s) s.Trim() <> "").ToList()
    End Function

    Private Shared Function Tokenize(s As String) As List(Of Token)
        Dim lst As New List(Of Token)
        Dim i = 0
        While i < s.Length
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "-"c Then
                While i < s.Length AndAlso s(i) <> ChrW(10) : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "*"c Then
                Dim intDepth = 0
                Do
                    If i + 1 < s.Length AndAlso s(i) = "/"c AndAlso s(i + 1) = "*"c Then
                        intDepth += 1 : i += 2
                    ElseIf i + 1 < s.Length AndAlso s(i) = "*"c AndAlso s(i + 1) = "/"c Then
                        intDepth -= 1 : i += 2
                    Else
                        i += 1
                    End If
                Loop While intDepth > 0 AndAlso i < s.Length
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < s.Length AndAlso s(i + 1) = "'"c) Then
                ' The N prefix is skipped, so N'abc' and 'abc' give the same Str token. In SQL
                ' Server a literal without N is varchar and can lose characters outside its
                ' collation's code page.
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder()
                i += 1
                Do
                    If i >= s.Length Then Throw New SqlError(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                    If s(i) = "'"c Then
                        If i + 1 < s.Length AndAlso s(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2
                        Else
                            i += 1 : Exit Do
                        End If
                    Else
                        sb.Append(s(i)) : i += 1
                    End If
                Loop
                lst.Add(New Token With {.Kind = TokKind.Str, .Text = sb.ToString()})
            ElseIf c = "["c OrElse c = """"c Then
                Dim chrEnd = If(c = "["c, "]"c, """"c)
                Dim sb As New StringBuilder()
                i += 1
                Do
                    If i >= s.Length Then Throw New SqlError(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                    If s(i) = chrEnd Then
                        If i + 1 < s.Length AndAlso s(i + 1) = chrEnd Then
                            sb.Append(chrEnd) : i += 2
                        Else
                            i += 1 : Exit Do
                        End If
                    Else
                        sb.Append(s(i)) : i += 1
                    End If
                Loop
                lst.Add(New Token With {.Kind = TokKind.Ident, .Text = sb.ToString(), .Quoted = True})
            ElseIf c = "0"c AndAlso i + 1 < s.Length AndAlso (s(i + 1) = "x"c OrElse s(i + 1) = "X"c) Then
                Dim j = i + 2
                While j < s.Length AndAlso Uri.IsHexDigit(s(j)) : j += 1 : End While
                lst.Add(New Token With {.Kind = TokKind.Bin, .Text = s.Substring(i + 2, j - i - 2)})
                i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < s.Length AndAlso Char.IsDigit(s(i + 1))) Then
                Dim j = i
                While j < s.Length AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                If j < s.Length AndAlso (s(j) = "e"c OrElse s(j) = "E"c) Then
                    j += 1
                    If j < s.Length AndAlso (s(j) = "+"c OrElse s(j) = "-"c) Then j += 1
                    While j < s.Length AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                End If
                lst.Add(New Token With {.Kind = TokKind.Num, .Text = s.Substring(i, j - i)})
                i = j
            ElseIf c = "@"c OrElse Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "@"c OrElse s(j) = "#"c OrElse s(j) = "$"c) : j += 1 : End While
                lst.Add(New Token With {.Kind = If(c = "@"c, TokKind.Param, TokKind.Ident), .Text = s.Substring(i, j - i)})
                i = j
            Else
                Dim strOp = c.ToString()
                If i + 1 < s.Length Then
                    Dim str2 = s.Substring(i, 2)
                    If {"<>", "!=", "<=", ">=", "!<", "!>"}.Contains(str2) Then strOp = str2
                End If
                lst.Add(New Token With {.Kind = TokKind.Op, .Text = strOp})
                i += strOp.Length
            End If
        End While
        lst.Add(New Token With {.Kind = TokKind.EOF, .Text = ""})
        Return lst
    End Function

    ' ---- token helpers ----

    Private Function Peek(Optional intAhead As Integer = 0) As Token
        Return m_lstTok(Math.Min(m_intPos + intAhead, m_lstTok.Count - 1))
    End Function

    Private Function NextTok() As Token
        Dim t = Peek()
        If m_intPos < m_lstTok.Count - 1 Then m_intPos += 1
        Return t
    End Function

    Private Function IsWord(strWord As String, Optional intAhead As Integer = 0) As Boolean
        Return Peek(intAhead).IsWord(strWord)
    End Function

    Private Function AcceptWord(strWord As String) As Boolean
        If Not IsWord(strWord) Then Return False
        m_intPos += 1
        Return True
    End Function

    Private Sub ExpectWord(strWord As String)
        If Not AcceptWord(strWord) Then Fail()
    End Sub

    Private Function IsOp(strOp As String) As Boolean
        Return Peek().Kind = TokKind.Op AndAlso Peek().Text = strOp
    End Function

    Private Function AcceptOp(strOp As String) As Boolean
        If Not IsOp(strOp) Then Return False
        m_intPos += 1
        Return True
    End Function

    Private Sub ExpectOp(strOp As String)
        If Not AcceptOp(strOp) Then Fail()
    End Sub

    Private Sub Fail()
        Dim t = Peek()
        If t.Kind = TokKind.Ident AndAlso Not t.Quoted AndAlso s_setReserved.Contains(t.Text) Then
            Throw New SqlError(156, "Incorrect syntax near the keyword '" & t.Text.ToUpperInvariant() & "'.", 15)
        End If
        Throw New SqlError(102, "Incorrect syntax near '" & t.ToString() & "'.", 15)
    End Sub

    Private Function IsName() As Boolean
        Dim t = Peek()
        Return t.Kind = TokKind.Ident AndAlso (t.Quoted OrElse Not s_setReserved.Contains(t.Text))
    End Function

    Private Function ParseName() As String
        If Peek().Kind <> TokKind.Ident Then Fail()
        Return NextTok().Text
    End Function

    ''' <summary>Reads a dotted object name (server.db.schema.table) and keeps its last part.</summary>
    Private Function ParseObjectName() As String
        Dim strName = ParseName()
        While AcceptOp(".")
            If IsOp(".") Then Continue While ' db..table
            strName = ParseName()
        End While
        Return strName
    End Function

    ' ---- statements ----

    Private Function ParseStatement() As Stmt
        Dim t = Peek()
        If t.IsWord("SELECT") OrElse IsOp("(") Then Return ParseSelect()
        If t.IsWord("INSERT") Then Return ParseInsert()
        If t.IsWord("UPDATE") Then Return ParseUpdate()
        If t.IsWord("DELETE") Then Return ParseDelete()
        If t.IsWord("CREATE") Then Return ParseCreate()
        If t.IsWord("ALTER") Then Return ParseAlter()
        If t.IsWord("SET") Then Return ParseSet()
        If t.IsWord("IF") Then
            NextTok()
            Dim s As New IfStmt With {.Condition = ParseExpr()}
            s.ThenStmt = ParseStatement()
            While AcceptOp(";") : End While
            If AcceptWord("ELSE") Then s.ElseStmt = ParseStatement()
            Return s
        End If
        If t.IsWord("BEGIN") Then
            NextTok()
            If AcceptWord("TRAN") OrElse AcceptWord("TRANSACTION") Then
                If IsName() Then NextTok()
                Return New NopStmt()
            End If
            Dim b As New BlockStmt()
            Do
                While AcceptOp(";") : End While
                If AcceptWord("END") Then Exit Do
                If Peek().Kind = TokKind.EOF Then Fail()
                b.Body.Add(ParseStatement())
            Loop
            Return b
        End If
        ' COMMIT and ROLLBACK both become NopStmt, so ROLLBACK undoes nothing here, whereas SQL
        ' Server discards the open transaction's changes.
        If t.IsWord("COMMIT") OrElse t.IsWord("ROLLBACK") Then
            NextTok()
            If AcceptWord("TRAN") OrElse AcceptWord("TRANSACTION") OrElse AcceptWord("WORK") Then
                If IsName() Then NextTok()
            End If
            Return New NopStmt()
        End If
        ' USE only reads the name and does not change the session's database, unlike SQL Server.
        If t.IsWord("USE") Then
            NextTok() : ParseName()
            Return New NopStmt()
        End If
        If t.IsWord("PRINT") Then
            NextTok() : ParseExpr()
            Return New NopStmt()
        End If
        ' Only DROP TABLE with a single name is taken. SQL Server's DROP TABLE accepts a comma
        ' list, and DROP also covers views, indexes and procedures; here these end in a syntax
        ' error.
        If t.IsWord("DROP") Then
            NextTok()
            ExpectWord("TABLE")
            Dim d As New DropTableStmt()
            If AcceptWord("IF") Then ExpectWord("EXISTS") : d.IfExists = True
            d.Table = ParseObjectName()
            Return d
        End If
        If t.IsWord("TRUNCATE") Then
            NextTok() : ExpectWord("TABLE")
            Return New TruncateStmt With {.Table = ParseObjectName()}
        End If
        ' Statements that SQL Server runs, such as DECLARE, EXEC, WHILE and RETURN, reach Fail
        ' here. Because those words are in the reserved set, they get error 156.
        Fail()
        Return Nothing
    End Function

    Private Function ParseSet() As Stmt
        ExpectWord("SET")
        Dim s As New SetStmt()
        If IsWord("IDENTITY_INSERT") Then
            NextTok()
            s.Options.Add("IDENTITY_INSERT")
            s.Table = ParseObjectName()
        ElseIf IsWord("TRANSACTION") Then
            ' SET TRANSACTION ISOLATION LEVEL ...: no effect here
            While Peek().Kind = TokKind.Ident AndAlso Not IsStatementStart() : NextTok() : End While
            Return New NopStmt()
        ElseIf Peek().Kind = TokKind.Param Then
            ' Because DECLARE is never accepted, SET of any @variable raises error 137 here. In
            ' SQL Server, SET @v = ... succeeds once @v has been declared.
            Throw New SqlError(137, "Must declare the scalar variable """ & Peek().Text & """.", 15)
        Else
            Do
                s.Options.Add(ParseName().ToUpperInvariant())
            Loop While AcceptOp(",")
        End If
        s.Value = NextTok().Text.ToUpperInvariant()
        Return s
    End Function

    Private Function IsStatementStart() As Boolean
        For Each strWord In {"SELECT", "INSERT", "UPDATE", "DELETE", "SET", "IF", "BEGIN", "CREATE", "ALTER", "DROP", "COMMIT", "ROLLBACK", "TRUNCATE", "USE", "PRINT", "END", "ELSE"}
            If IsWord(strWord) Then Return True
        Next
        Return False
    End Function

    Private Function ParseInsert() As Stmt
        ExpectWord("INSERT")
        AcceptWord("INTO")
        Dim s As New InsertStmt With {.Table = ParseObjectName()}
        If IsOp("(") AndAlso Not IsWord("SELECT", 1) Then
            NextTok()
            Do
                s.Columns.Add(ParseName())
            Loop While AcceptOp(",")
            ExpectOp(")")
        End If
        If AcceptWord("VALUES") Then
            Do
                ExpectOp("(")
                Dim lst As New List(Of Expr)
                Do
                    lst.Add(ParseExpr())
                Loop While AcceptOp(",")
                ExpectOp(")")
                s.Rows.Add(lst)
            Loop While AcceptOp(",")
        ElseIf AcceptWord("DEFAULT") Then
            ExpectWord("VALUES")
            s.Rows.Add(New List(Of Expr))
        Else
            s.Query = ParseSelect()
        End If
        Return s
    End Function

    Private Function ParseUpdate() As Stmt
        ExpectWord("UPDATE")
        Dim s As New UpdateStmt With {.Table = ParseObjectName()}
        ExpectWord("SET")
        Do
            Dim strCol = ParseName()
            While AcceptOp(".") : strCol = ParseName() : End While
            ExpectOp("=")
            s.Sets.Add(New KeyValuePair(Of String, Expr)(strCol, ParseExpr()))
        Loop While AcceptOp(",")
        If IsWord("FROM") Then Throw New SqlError(50000, "UPDATE ... FROM is not supported by this server.")
        If AcceptWord("WHERE") Then s.Where = ParseExpr()
        Return s
    End Function

    Private Function ParseDelete() As Stmt
        ExpectWord("DELETE")
        AcceptWord("FROM")
        Dim s As New DeleteStmt With {.Table = ParseObjectName()}
        If IsWord("FROM") Then Throw New SqlError(50000, "DELETE ... FROM ... is not supported by this server.")
        If AcceptWord("WHERE") Then s.Where = ParseExpr()
        Return s
    End Function

    Private Function ParseCreate() As Stmt
        ExpectWord("CREATE")
        Dim blnUnique = AcceptWord("UNIQUE")
        AcceptWord("CLUSTERED") : AcceptWord("NONCLUSTERED")
        If AcceptWord("INDEX") Then
            Dim ci As New CreateIndexStmt With {.Unique = blnUnique, .Name = ParseName()}
            ExpectWord("ON")
            ci.Table = ParseObjectName()
            ci.Columns = ParseColumnList()
            SkipTableOptions()
            Return ci
        End If
        ExpectWord("TABLE")
        Dim s As New CreateTableStmt With {.Table = ParseObjectName()}
        ExpectOp("(")
        Do
            If IsOp(")") Then Exit Do
            If IsWord("CONSTRAINT") OrElse IsWord("PRIMARY") OrElse IsWord("UNIQUE") OrElse IsWord("FOREIGN") OrElse IsWord("CHECK") Then
                ParseTableConstraint(s.PrimaryKey, s.Uniques)
            Else
                s.Columns.Add(ParseColumnDef())
            End If
        Loop While AcceptOp(",")
        ExpectOp(")")
        SkipTableOptions()
        Return s
    End Function

    Private Function ParseAlter() As Stmt
        ExpectWord("ALTER")
        ExpectWord("TABLE")
        Dim s As New AlterAddStmt With {.Table = ParseObjectName()}
        If AcceptWord("WITH") Then NextTok() ' WITH CHECK / NOCHECK
        If IsWord("CHECK") OrElse IsWord("NOCHECK") Then
            ' ALTER TABLE t CHECK CONSTRAINT x: nothing to do
            While Peek().Kind <> TokKind.EOF AndAlso Not IsOp(";") AndAlso Not IsStatementStart() : NextTok() : End While
            Return New NopStmt()
        End If
        ExpectWord("ADD")
        Do
            If AcceptWord("CONSTRAINT") Then ParseName()
            If AcceptWord("DEFAULT") Then
                s.DefaultValue = ParseExpr()
                ExpectWord("FOR")
                s.DefaultFor = ParseName()
            ElseIf IsWord("PRIMARY") OrElse IsWord("UNIQUE") OrElse IsWord("FOREIGN") OrElse IsWord("CHECK") Then
                ParseTableConstraint(New List(Of String), New List(Of List(Of String)))
            Else
                s.Columns.Add(ParseColumnDef())
            End If
        Loop While AcceptOp(",")
        SkipTableOptions()
        Return s
    End Function

    ''' <summary>Skips ON [PRIMARY], TEXTIMAGE_ON [PRIMARY], WITH (...) after a table or constraint.</summary>
    Private Sub SkipTableOptions()
        Do
            If AcceptWord("WITH") Then
                SkipParens()
            ElseIf IsWord("ON") OrElse IsWord("TEXTIMAGE_ON") Then
                NextTok() : NextTok()
            ElseIf AcceptWord("ASC") OrElse AcceptWord("DESC") Then
            Else
                Exit Do
            End If
        Loop
    End Sub

    Private Sub SkipParens()
        If Not IsOp("(") Then Return
        Dim intDepth = 0
        Do
            Dim t = NextTok()
            If t.Kind = TokKind.EOF Then Fail()
            If t.Kind = TokKind.Op AndAlso t.Text = "(" Then intDepth += 1
            If t.Kind = TokKind.Op AndAlso t.Text = ")" Then intDepth -= 1
        Loop While intDepth > 0
    End Sub

    Private Function ParseColumnList() As List(Of String)
        Dim lst As New List(Of String)
        ExpectOp("(")
        Do
            lst.Add(ParseName())
            AcceptWord("ASC") : AcceptWord("DESC")
        Loop While AcceptOp(",")
        ExpectOp(")")
        Return lst
    End Function

    Private Sub ParseTableConstraint(lstPk As List(Of String), lstUniques As List(Of List(Of String)))
        If AcceptWord("CONSTRAINT") Then ParseName()
        If AcceptWord("PRIMARY") Then
            ExpectWord("KEY")
            AcceptWord("CLUSTERED") : AcceptWord("NONCLUSTERED")
            lstPk.AddRange(ParseColumnList())
        ElseIf AcceptWord("UNIQUE") Then
            AcceptWord("CLUSTERED") : AcceptWord("NONCLUSTERED")
            lstUniques.Add(ParseColumnList())
        ElseIf AcceptWord("FOREIGN") Then
            ' Foreign keys are not enforced (SQLite leaves them off by default).
            ExpectWord("KEY") : ParseColumnList()
            ExpectWord("REFERENCES") : ParseObjectName()
            If IsOp("(") Then ParseColumnList()
            While AcceptWord("ON")
                NextTok() : If Not AcceptWord("CASCADE") Then NextTok() : NextTok()
            End While
        ElseIf AcceptWord("CHECK") Then
            ParseExpr()  ' kept out: the check is not enforced here
        Else
            Fail()
        End If
        SkipTableOptions()
    End Sub

    Private Function ParseType() As SqlType
        Dim strName = ParseName()
        Dim lstArgs As New List(Of String)
        If AcceptOp("(") Then
            Do
                lstArgs.Add(NextTok().Text)
            Loop While AcceptOp(",")
            ExpectOp(")")
        End If
        Return SqlType.FromName(strName, lstArgs)
    End Function

    Private Function ParseColumnDef() As ColumnDef
        Dim c As New ColumnDef With {.Name = ParseName(), .Type = ParseType()}
        Do
            If AcceptWord("IDENTITY") Then
                SkipParens()
                c.Identity = True
            ElseIf AcceptWord("NOT") Then
                ExpectWord("NULL") : c.NotNull = True
            ElseIf AcceptWord("NULL") Then
            ElseIf AcceptWord("CONSTRAINT") Then
                ParseName()
            ElseIf AcceptWord("DEFAULT") Then
                c.DefaultValue = ParseUnary()
            ElseIf AcceptWord("PRIMARY") Then
                ExpectWord("KEY") : c.PrimaryKey = True
                AcceptWord("CLUSTERED") : AcceptWord("NONCLUSTERED")
                SkipTableOptions()
            ElseIf AcceptWord("UNIQUE") Then
                c.Unique = True
                AcceptWord("CLUSTERED") : AcceptWord("NONCLUSTERED")
            ElseIf AcceptWord("COLLATE") Then
                ParseName()
            ElseIf AcceptWord("ROWGUIDCOL") OrElse AcceptWord("SPARSE") Then
            ElseIf AcceptWord("CHECK") Then
                ParsePrimary()
            ElseIf AcceptWord("REFERENCES") Then
                ParseObjectName()
                If IsOp("(") Then ParseColumnList()
            Else
                Exit Do
            End If
        Loop
        Return c
    End Function

    ' ---- SELECT ----

    Friend Function ParseSelect() As SelectStmt
        Dim s As New SelectStmt()
        s.Cores.Add(ParseSelectCore())
        Do
            Dim strOp As String = Nothing
            If AcceptWord("UNION") Then
                strOp = If(AcceptWord("ALL"), "UNION ALL", "UNION")
            ElseIf AcceptWord("EXCEPT") Then
                strOp = "EXCEPT"
            ElseIf AcceptWord("INTERSECT") Then
                strOp = "INTERSECT"
            Else
                Exit Do
            End If
            s.Ops.Add(strOp)
            s.Cores.Add(ParseSelectCore())
        Loop
        If AcceptWord("ORDER") Then
            ExpectWord("BY")
            Do
                Dim o As New OrderItem With {.Value = ParseExpr()}
                If AcceptWord("DESC") Then
                    o.Desc = True
                Else
                    AcceptWord("ASC")
                End If
                s.OrderBy.Add(o)
            Loop While AcceptOp(",")
        End If
        Return s
    End Function

    Private Function ParseSelectCore() As SelectCore
        If AcceptOp("(") Then
            ' (SELECT ...) as a member of a UNION
            Dim inner = ParseSelect()
            ExpectOp(")")
            If inner.Cores.Count = 1 AndAlso inner.OrderBy.Count = 0 Then Return inner.Cores(0)
            Dim wrap As New SelectCore()
            wrap.Items.Add(New SelectItem With {.Value = New Expr(EK.Star) With {.Parts = {}}})
            wrap.From.Add(New TableRef With {.Query = inner, .Alias = "_u"})
            Return wrap
        End If
        ExpectWord("SELECT")
        Dim c As New SelectCore()
        If AcceptWord("DISTINCT") Then c.Distinct = True Else AcceptWord("ALL")
        If AcceptWord("TOP") Then
            If AcceptOp("(") Then
                c.Top = ParseExpr() : ExpectOp(")")
            Else
                c.Top = ParsePrimary()
            End If
            If IsWord("PERCENT") Then Throw New SqlError(50000, "TOP ... PERCENT is not supported by this server.")
        End If
        Do
            c.Items.Add(ParseSelectItem())
        Loop While AcceptOp(",")
        If AcceptWord("INTO") Then Throw New SqlError(50000, "SELECT ... INTO is not supported by this server.")
        If AcceptWord("FROM") Then
            c.From.Add(ParseTableRef(""))
            Do
                Dim strJoin As String = Nothing
                If AcceptOp(",") Then
                    strJoin = ","
                ElseIf AcceptWord("INNER") OrElse IsWord("JOIN") Then
                    strJoin = "INNER"
                ElseIf AcceptWord("LEFT") Then
                    strJoin = "LEFT"
                ElseIf AcceptWord("RIGHT") Then
                    strJoin = "RIGHT"
                ElseIf AcceptWord("FULL") Then
                    strJoin = "FULL"
                ElseIf AcceptWord("CROSS") Then
                    strJoin = "CROSS"
                Else
                    Exit Do
                End If
                If strJoin <> "," Then AcceptWord("OUTER") : ExpectWord("JOIN")
                Dim r = ParseTableRef(strJoin)
                If strJoin <> "," AndAlso strJoin <> "CROSS" Then
                    ExpectWord("ON")
                    r.OnExpr = ParseExpr()
                End If
                c.From.Add(r)
            Loop
        End If
        If AcceptWord("WHERE") Then c.Where = ParseExpr()
        If AcceptWord("GROUP") Then
            ExpectWord("BY")
            Do
                c.GroupBy.Add(ParseExpr())
            Loop While AcceptOp(",")
        End If
        If AcceptWord("HAVING") Then c.Having = ParseExpr()
        Return c
    End Function

    Private Function ParseSelectItem() As SelectItem
        Dim it As New SelectItem()
        If IsOp("*") Then
            NextTok()
            it.Value = New Expr(EK.Star) With {.Parts = {}}
            Return it
        End If
        If Peek().Kind = TokKind.Ident AndAlso Peek(1).Kind = TokKind.Op AndAlso Peek(1).Text = "." AndAlso Peek(2).Kind = TokKind.Op AndAlso Peek(2).Text = "*" Then
            it.Value = New Expr(EK.Star) With {.Parts = {NextTok().Text}}
            NextTok() : NextTok()
            Return it
        End If
        ' alias = expression form
        If IsName() AndAlso Peek(1).Kind = TokKind.Op AndAlso Peek(1).Text = "=" Then
            it.Alias = NextTok().Text : NextTok()
            it.Value = ParseExpr()
            Return it
        End If
        If Peek().Kind = TokKind.Str AndAlso Peek(1).Kind = TokKind.Op AndAlso Peek(1).Text = "=" Then
            it.Alias = NextTok().Text : NextTok()
            it.Value = ParseExpr()
            Return it
        End If
        it.Value = ParseExpr()
        If AcceptWord("AS") Then
            it.Alias = If(Peek().Kind = TokKind.Str, NextTok().Text, ParseName())
        ElseIf IsName() OrElse Peek().Kind = TokKind.Str Then
            it.Alias = NextTok().Text
        End If
        Return it
    End Function

    Private Function ParseTableRef(strJoin As String) As TableRef
        Dim r As New TableRef With {.Join = strJoin}
        If AcceptOp("(") Then
            r.Query = ParseSelect()
            ExpectOp(")")
        Else
            r.Name = ParseObjectName()
        End If
        If AcceptWord("AS") Then
            r.Alias = ParseName()
        ElseIf IsName() Then
            r.Alias = NextTok().Text
        End If
        If r.Query IsNot Nothing AndAlso r.Alias Is Nothing Then Fail()
        If IsWord("WITH") AndAlso Peek(1).Kind = TokKind.Op AndAlso Peek(1).Text = "(" Then NextTok() : SkipParens() ' table hints
        Return r
    End Function

    ' ---- expressions ----

    Friend Function ParseExpr() As Expr
        Dim e = ParseAnd()
        While AcceptWord("OR")
            e = New Expr(EK.AndOr, "OR") With {.A = e, .B = ParseAnd()}
        End While
        Return e
    End Function

    Private Function ParseAnd() As Expr
        Dim e = ParseNot()
        While AcceptWord("AND")
            e = New Expr(EK.AndOr, "AND") With {.A = e, .B = ParseNot()}
        End While
        Return e
    End Function

    Private Function ParseNot() As Expr
        If AcceptWord("NOT") Then Return New Expr(EK.NotE) With {.A = ParseNot()}
        Return ParsePredicate()
    End Function

    Private Function ParsePredicate() As Expr
        If IsWord("EXISTS") Then
            NextTok() : ExpectOp("(")
            Dim ex As New Expr(EK.Exists) With {.Query = ParseSelect()}
            ExpectOp(")")
            Return ex
        End If
        Dim e = ParseAdditive()
        Dim t = Peek()
        If t.Kind = TokKind.Op AndAlso {"=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>"}.Contains(t.Text) Then
            NextTok()
            Dim strOp = t.Text
            If strOp = "!=" Then strOp = "<>"
            If strOp = "!<" Then strOp = ">="
            If strOp = "!>" Then strOp = "<="
            Return New Expr(EK.Compare, strOp) With {.A = e, .B = ParseAdditive()}
        End If
        Dim blnNot = False
        If IsWord("NOT") AndAlso (IsWord("LIKE", 1) OrElse IsWord("IN", 1) OrElse IsWord("BETWEEN", 1)) Then
            NextTok() : blnNot = True
        End If
        If AcceptWord("LIKE") Then
            Dim ex As New Expr(EK.LikeE) With {.A = e, .B = ParseAdditive(), .Negate = blnNot}
            If AcceptWord("ESCAPE") Then ex.C = ParseAdditive()
            Return ex
        End If
        If AcceptWord("IN") Then
            Dim ex As New Expr(EK.InE) With {.A = e, .Negate = blnNot}
            ExpectOp("(")
            If IsWord("SELECT") Then
                ex.Query = ParseSelect()
            Else
                Do
                    ex.Args.Add(ParseExpr())
                Loop While AcceptOp(",")
            End If
            ExpectOp(")")
            Return ex
        End If
        If AcceptWord("BETWEEN") Then
            Dim ex As New Expr(EK.Between) With {.A = e, .B = ParseAdditive(), .Negate = blnNot}
            ExpectWord("AND")
            ex.C = ParseAdditive()
            Return ex
        End If
        If AcceptWord("IS") Then
            Dim ex As New Expr(EK.IsNullE) With {.A = e, .Negate = AcceptWord("NOT")}
            ExpectWord("NULL")
            Return ex
        End If
        Return e
    End Function

    Private Function ParseAdditive() As Expr
        Dim e = ParseMultiplicative()
        Do
            Dim t = Peek()
            If t.Kind = TokKind.Op AndAlso (t.Text = "+" OrElse t.Text = "-" OrElse t.Text = "&" OrElse t.Text = "|" OrElse t.Text = "^") Then
                NextTok()
                e = New Expr(EK.Binary, t.Text) With {.A = e, .B = ParseMultiplicative()}
            Else
                Return e
            End If
        Loop
    End Function

    Private Function ParseMultiplicative() As Expr
        Dim e = ParseUnary()
        Do
            Dim t = Peek()
            If t.Kind = TokKind.Op AndAlso (t.Text = "*" OrElse t.Text = "/" OrElse t.Text = "%") Then
                NextTok()
                e = New Expr(EK.Binary, t.Text) With {.A = e, .B = ParseUnary()}
            Else
                Return e
            End If
        Loop
    End Function

    Private Function ParseUnary() As Expr
        If IsOp("-") OrElse IsOp("+") OrElse IsOp("~") Then
            Dim strOp = NextTok().Text
            Dim a = ParseUnary()
            If strOp = "-" AndAlso a.Kind = EK.Num Then a.Text = "-" & a.Text : Return a
            Return New Expr(EK.Unary, strOp) With {.A = a}
        End If
        Dim e = ParsePrimary()
        If AcceptWord("COLLATE") Then ParseName() ' all text compares ignore case here anyway
        Return e
    End Function

    Private Function ParsePrimary() As Expr
        Dim t = Peek()
        Select Case t.Kind
            Case TokKind.Str
                NextTok()
                Return New Expr(EK.Lit, t.Text)
            Case TokKind.Num
                NextTok()
                Return New Expr(EK.Num, t.Text)
            Case TokKind.Bin
                NextTok()
                Return New Expr(EK.Bin, t.Text)
            Case TokKind.Param
                NextTok()
                If t.Text.StartsWith("@@") AndAlso AcceptOp("(") Then ExpectOp(")")
                Return New Expr(EK.Param, t.Text)
            Case TokKind.Op
                If t.Text = "(" Then
                    NextTok()
                    Dim e As Expr
                    If IsWord("SELECT") Then
                        e = New Expr(EK.SubQ) With {.Query = ParseSelect()}
                    Else
                        e = ParseExpr()
                    End If
                    ExpectOp(")")
                    Return e
                End If
            Case TokKind.Ident
                If t.IsWord("NULL") Then NextTok() : Return New Expr(EK.Null)
                If t.IsWord("CASE") Then Return ParseCase()
                If Not t.Quoted AndAlso Peek(1).Kind = TokKind.Op AndAlso Peek(1).Text = "(" Then Return ParseFunction()
                If t.IsWord("CURRENT_TIMESTAMP") Then NextTok() : Return New Expr(EK.Func, "GETDATE")
                If Not IsName() Then Fail()
                Dim lst As New List(Of String) From {NextTok().Text}
                While IsOp(".")
                    NextTok()
                    lst.Add(ParseName())
                End While
                Return New Expr(EK.Col) With {.Parts = lst.ToArray()}
        End Select
        Fail()
        Return Nothing
    End Function

    Private Function ParseCase() As Expr
        ExpectWord("CASE")
        Dim e As New Expr(EK.CaseE)
        If Not IsWord("WHEN") Then e.A = ParseExpr()
        While AcceptWord("WHEN")
            e.Args.Add(ParseExpr())
            ExpectWord("THEN")
            e.Args.Add(ParseExpr())
        End While
        If AcceptWord("ELSE") Then e.C = ParseExpr()
        ExpectWord("END")
        Return e
    End Function

    Private Function ParseFunction() As Expr
        Dim strName = NextTok().Text.ToUpperInvariant()
        ExpectOp("(")
        Dim e As New Expr(EK.Func, strName)
        Select Case strName
            Case "CAST"
                e.Kind = EK.Conv
                e.A = ParseExpr()
                ExpectWord("AS")
                e.TargetType = ParseType()
            Case "CONVERT", "TRY_CONVERT"
                e.Kind = EK.Conv
                e.TargetType = ParseType()
                ExpectOp(",")
                e.A = ParseExpr()
                If AcceptOp(",") Then e.B = ParseExpr()
            Case "DATEADD"
                ' the first argument is a date part word, kept as a string
                e.Args.Add(New Expr(EK.Lit, ParseName().ToLowerInvariant()))
                While AcceptOp(",")
                    e.Args.Add(ParseExpr())
                End While
            Case Else
                If IsOp("*") Then
                    NextTok()
                    e.Star = True
                ElseIf Not IsOp(")") Then
                    If AcceptWord("DISTINCT") Then e.Distinct = True Else AcceptWord("ALL")
                    Do
                        e.Args.Add(ParseExpr())
                    Loop While AcceptOp(",")
                End If
        End Select
        ExpectOp(")")
        Return e
    End Function
End Class
