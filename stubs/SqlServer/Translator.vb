' Stand-in for Microsoft SQL Server: turns parsed T-SQL into SQLite SQL. Every expression gets a
' SQL Server type (from the table definitions, parameters and literals) so that mixed expressions
' convert the way SQL Server's data type precedence says: text + text joins, a number + a numeric
' string adds, datetime compared with a string compares dates, text compares ignore case (the
' TSQL collation) and trailing spaces. Run-time conversions go through the tsql(...) function.

Friend Class ColInfo
    Public Name As String
    Public Type As SqlType
    Public BaseTable As String     ' Nothing for an expression
    Public BaseColumn As String
    Public IsKey, IsIdentity As Boolean
    Public Nullable As Boolean = True
End Class

Friend Class TableInfo
    Public Name As String
    Public Columns As New List(Of ColInfo)

    Public Function Find(strCol As String) As ColInfo
        Return Columns.FirstOrDefault(Function(c) String.Equals(c.Name, strCol, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

''' <summary>A translated SELECT: the SQLite text and the result columns with their types.</summary>
Friend Class SelectResult
    Public Sql As String
    Public Columns As New List(Of ColInfo)
End Class

Friend Class Translator
    ''' <summary>An expression in SQLite text with its SQL Server type.</summary>
    Private Class TExpr
        Public Sql As String
        Public Type As SqlType
        Public Col As ColInfo
        Public Sub New(strSql As String, t As SqlType, Optional c As ColInfo = Nothing)
            Sql = strSql : Type = t : Col = c
        End Sub
    End Class

    Friend Class Source
        Public [Alias] As String
        Public Columns As List(Of ColInfo)
    End Class

    Friend Class Scope
        Public Parent As Scope
        Public Sources As New List(Of Source)
    End Class

    Private ReadOnly m_fnGetTable As Func(Of String, TableInfo)
    Private ReadOnly m_dicParams As Dictionary(Of String, SqlType)
    Public Identity As Object = DBNull.Value
    Public IdentityInsertTable As String

    Private Const NOW_SQL As String = "strftime('%Y-%m-%d %H:%M:%f','now','localtime')"

    Public Sub New(fnGetTable As Func(Of String, TableInfo), dicParams As Dictionary(Of String, SqlType))
        m_fnGetTable = fnGetTable
        m_dicParams = If(dicParams, New Dictionary(Of String, SqlType)(StringComparer.OrdinalIgnoreCase))
    End Sub

    ''' <summary>The SQLite name of a T-SQL parameter (@strID -> @p_strid).</summary>
    Public Shared Function ParamName(strName As String) As String
        Return "@p_" & System.Text.RegularExpressions.Regex.Replace(strName.TrimStart("@"c).ToLowerInvariant(), "[^a-z0-9_]", "_")
    End Function

    Public Shared Function Q(strName As String) As String
        Return """" & strName.Replace("""", """""") & """"
    End Function

    Public Shared Function Lit(strValue As String) As String
        Return "'" & strValue.Replace("'", "''") & "'"
    End Function

    Private Function GetTable(strName As String) As TableInfo
        Dim t = m_fnGetTable(strName)
        If t Is Nothing Then Throw New SqlError(208, "Invalid object name '" & strName & "'.")
        Return t
    End Function

    ' ---- statements ----

    Public Function TranslateSelect(s As SelectStmt, Optional outer As Scope = Nothing, Optional lstTarget As List(Of SqlType) = Nothing) As SelectResult
        Dim lstCores = s.Cores.Select(Function(c) TranslateCore(c, outer)).ToList()
        Dim intCount = lstCores(0).Items.Count
        If lstCores.Any(Function(c) c.Items.Count <> intCount) Then
            Throw New SqlError(205, "All queries combined using a UNION, INTERSECT or EXCEPT operator must have an equal number of expressions in their target lists.")
        End If
        If lstTarget IsNot Nothing AndAlso lstTarget.Count <> intCount Then
            Throw New SqlError(213, "Column name or number of supplied values does not match table definition.")
        End If
        Dim blnCompound = lstCores.Count > 1
        Dim res As New SelectResult()
        ' result columns: names and base columns of the first query, types unified over all
        For i = 0 To intCount - 1
            Dim intCol = i
            Dim first = lstCores(0).Items(i)
            Dim t = If(lstTarget IsNot Nothing, lstTarget(i), HighestType(lstCores.Select(Function(c) c.Items(intCol).Type)))
            Dim ci As New ColInfo With {.Name = lstCores(0).Names(i), .Type = t}
            If first.Col IsNot Nothing AndAlso Not blnCompound AndAlso first.Type.Kind = t.Kind Then
                ci.BaseTable = first.Col.BaseTable : ci.BaseColumn = first.Col.BaseColumn
                ci.IsKey = first.Col.IsKey : ci.IsIdentity = first.Col.IsIdentity : ci.Nullable = first.Col.Nullable
            End If
            res.Columns.Add(ci)
        Next
        Dim sb As New StringBuilder()
        For k = 0 To lstCores.Count - 1
            If k > 0 Then sb.Append(" ").Append(s.Ops(k - 1)).Append(" ")
            Dim c = lstCores(k)
            Dim lstItems As New List(Of String)
            For i = 0 To intCount - 1
                Dim strItem = Coerce(c.Items(i), res.Columns(i).Type)
                If blnCompound AndAlso res.Columns(i).Type.Kind = TK.Text Then strItem &= " COLLATE TSQL"
                lstItems.Add(strItem & " AS " & Q(c.Names(i)))
            Next
            Dim strCore = "SELECT " & If(c.Distinct, "DISTINCT ", "") & String.Join(", ", lstItems) & c.Tail
            If blnCompound Then
                If c.Limit IsNot Nothing Then strCore = "SELECT * FROM (" & strCore & c.Limit & ")"
            ElseIf s.OrderBy.Count = 0 AndAlso c.Limit IsNot Nothing Then
                strCore &= c.Limit
            End If
            sb.Append(strCore)
        Next
        If s.OrderBy.Count > 0 Then
            Dim lstOrder As New List(Of String)
            For Each o In s.OrderBy
                Dim te = OrderTerm(o.Value, lstCores(0), res.Columns, blnCompound)
                lstOrder.Add(te.Sql & If(te.Type.Kind = TK.Text, " COLLATE TSQL", "") & If(o.Desc, " DESC", ""))
            Next
            sb.Append(" ORDER BY ").Append(String.Join(", ", lstOrder))
            If Not blnCompound AndAlso lstCores(0).Limit IsNot Nothing Then sb.Append(lstCores(0).Limit)
        End If
        res.Sql = sb.ToString()
        Return res
    End Function

    Private Class CoreParts
        Public Distinct As Boolean
        Public Items As New List(Of TExpr)
        Public Names As New List(Of String)
        Public Tail As String
        Public Limit As String
        Public Scope As Scope
    End Class

    Private Function TranslateCore(c As SelectCore, outer As Scope) As CoreParts
        Dim p As New CoreParts With {.Distinct = c.Distinct, .Scope = New Scope With {.Parent = outer}}
        Dim sb As New StringBuilder()
        For Each r In c.From
            Dim src As New Source()
            Dim strSql As String
            If r.Query IsNot Nothing Then
                Dim sr = TranslateSelect(r.Query, outer)
                src.Alias = r.Alias
                src.Columns = sr.Columns
                strSql = "(" & sr.Sql & ") AS " & Q(r.Alias)
            Else
                Dim t = GetTable(r.Name)
                src.Alias = If(r.Alias, r.Name)
                src.Columns = t.Columns
                strSql = Q(t.Name) & " AS " & Q(src.Alias)
            End If
            p.Scope.Sources.Add(src)
            Select Case r.Join
                Case "" : sb.Append(" FROM ").Append(strSql)
                Case "," : sb.Append(", ").Append(strSql)
                Case "INNER" : sb.Append(" JOIN ").Append(strSql)
                Case Else : sb.Append(" ").Append(r.Join).Append(" JOIN ").Append(strSql)
            End Select
            If r.OnExpr IsNot Nothing Then sb.Append(" ON ").Append(Emit(r.OnExpr, p.Scope).Sql)
        Next
        For Each it In c.Items
            If it.Value.Kind = EK.Star Then
                Dim blnFound = False
                For Each src In p.Scope.Sources
                    If it.Value.Parts.Length > 0 AndAlso Not String.Equals(src.Alias, it.Value.Parts.Last(), StringComparison.OrdinalIgnoreCase) Then Continue For
                    blnFound = True
                    For Each col In src.Columns
                        p.Items.Add(New TExpr(Q(src.Alias) & "." & Q(col.Name), col.Type, col))
                        p.Names.Add(col.Name)
                    Next
                Next
                If Not blnFound Then
                    If it.Value.Parts.Length = 0 Then Throw New SqlError(263, "Must specify table to select from.")
                    Throw New SqlError(107, "The column prefix '" & it.Value.Parts.Last() & "' does not match with a table name or alias name used in the query.")
                End If
            Else
                p.Items.Add(Emit(it.Value, p.Scope))
                p.Names.Add(If(it.Alias, If(it.Value.Kind = EK.Col, it.Value.Parts.Last(), "")))
            End If
        Next
        If c.Where IsNot Nothing Then sb.Append(" WHERE ").Append(Emit(c.Where, p.Scope).Sql)
        If c.GroupBy.Count > 0 Then sb.Append(" GROUP BY ").Append(String.Join(", ", c.GroupBy.Select(Function(g) Emit(g, p.Scope).Sql)))
        If c.Having IsNot Nothing Then sb.Append(" HAVING ").Append(Emit(c.Having, p.Scope).Sql)
        p.Tail = sb.ToString()
        If c.Top IsNot Nothing Then p.Limit = " LIMIT " & Coerce(Emit(c.Top, p.Scope), New SqlType(TK.BigInt))
        Return p
    End Function

    ''' <summary>An ORDER BY term: a position, a select-list alias, or an expression over FROM.</summary>
    Private Function OrderTerm(e As Expr, core As CoreParts, lstCols As List(Of ColInfo), blnCompound As Boolean) As TExpr
        If e.Kind = EK.Num Then
            Dim intPos = CInt(e.Text)
            If intPos < 1 OrElse intPos > lstCols.Count Then Throw New SqlError(108, "The ORDER BY position number " & e.Text & " is out of range of the number of items in the select list.")
            Return New TExpr(e.Text, lstCols(intPos - 1).Type)
        End If
        If e.Kind = EK.Col AndAlso (e.Parts.Length = 1 OrElse blnCompound) Then
            ' a select-list name (alias or column) wins over a FROM column of the same name
            For i = 0 To lstCols.Count - 1
                If String.Equals(lstCols(i).Name, e.Parts.Last(), StringComparison.OrdinalIgnoreCase) Then Return New TExpr((i + 1).ToString(), lstCols(i).Type)
            Next
        End If
        If blnCompound Then Throw New SqlError(104, "ORDER BY items must appear in the select list if the statement contains a UNION, INTERSECT or EXCEPT operator.")
        Return Emit(e, core.Scope)
    End Function

    Public Function TranslateInsert(s As InsertStmt) As String
        Dim t = GetTable(s.Table)
        Dim lstCols As List(Of ColInfo)
        If s.Columns.Count > 0 Then
            lstCols = s.Columns.Select(Function(n) FindColumn(t, n)).ToList()
        Else
            lstCols = t.Columns.Where(Function(c) Not c.IsIdentity OrElse IsIdentityInsert(t)).ToList()
        End If
        If lstCols.Any(Function(c) c.IsIdentity) AndAlso Not IsIdentityInsert(t) Then
            Throw New SqlError(544, "Cannot insert explicit value for identity column in table '" & t.Name & "' when IDENTITY_INSERT is set to OFF.")
        End If
        Dim strHead = "INSERT INTO " & Q(t.Name)
        If s.Rows.Count = 1 AndAlso s.Rows(0).Count = 0 AndAlso s.Query Is Nothing Then Return strHead & " DEFAULT VALUES"
        strHead &= " (" & String.Join(", ", lstCols.Select(Function(c) Q(c.Name))) & ")"
        If s.Query IsNot Nothing Then
            Return strHead & " " & TranslateSelect(s.Query, Nothing, lstCols.Select(Function(c) c.Type).ToList()).Sql
        End If
        Dim lstRows As New List(Of String)
        Dim scope As New Scope()
        For Each row In s.Rows
            If row.Count <> lstCols.Count Then
                If s.Columns.Count = 0 Then Throw New SqlError(213, "Column name or number of supplied values does not match table definition.")
                If row.Count > lstCols.Count Then Throw New SqlError(110, "There are fewer columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.")
                Throw New SqlError(109, "There are more columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.")
            End If
            lstRows.Add("(" & String.Join(", ", row.Select(Function(v, i) Coerce(Emit(v, scope), lstCols(i).Type))) & ")")
        Next
        Return strHead & " VALUES " & String.Join(", ", lstRows)
    End Function

    Private Function IsIdentityInsert(t As TableInfo) As Boolean
        Return String.Equals(IdentityInsertTable, t.Name, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function FindColumn(t As TableInfo, strName As String) As ColInfo
        Dim c = t.Find(strName)
        If c Is Nothing Then Throw New SqlError(207, "Invalid column name '" & strName & "'.")
        Return c
    End Function

    Private Function TableScope(t As TableInfo) As Scope
        Dim scope As New Scope()
        scope.Sources.Add(New Source With {.Alias = t.Name, .Columns = t.Columns})
        Return scope
    End Function

    Public Function TranslateUpdate(s As UpdateStmt) As String
        Dim t = GetTable(s.Table)
        Dim scope = TableScope(t)
        Dim lstSets As New List(Of String)
        For Each kv In s.Sets
            Dim c = FindColumn(t, kv.Key)
            If c.IsIdentity Then Throw New SqlError(8102, "Cannot update identity column '" & c.Name & "'.")
            lstSets.Add(Q(c.Name) & " = " & Coerce(Emit(kv.Value, scope), c.Type))
        Next
        Return "UPDATE " & Q(t.Name) & " SET " & String.Join(", ", lstSets) & WhereSql(s.Where, scope)
    End Function

    Public Function TranslateDelete(s As DeleteStmt) As String
        Dim t = GetTable(s.Table)
        Return "DELETE FROM " & Q(t.Name) & WhereSql(s.Where, TableScope(t))
    End Function

    Private Function WhereSql(e As Expr, scope As Scope) As String
        Return If(e Is Nothing, "", " WHERE " & Emit(e, scope).Sql)
    End Function

    ''' <summary>A condition evaluated by SELECT (for IF).</summary>
    Public Function TranslateCondition(e As Expr) As String
        Return "SELECT CASE WHEN " & Emit(e, New Scope()).Sql & " THEN 1 ELSE 0 END"
    End Function

    ''' <summary>CREATE TABLE in SQLite: declared types keep the T-SQL names (read back by PRAGMA
    ''' table_info); identity keys become AUTOINCREMENT row ids; text columns use the TSQL collation
    ''' and a length check (SQL Server refuses text longer than the column).</summary>
    Public Function TranslateCreateTable(s As CreateTableStmt) As String
        If m_fnGetTable(s.Table) IsNot Nothing Then Throw New SqlError(2714, "There is already an object named '" & s.Table & "' in the database.")
        Dim lstPk = s.PrimaryKey.Concat(s.Columns.Where(Function(c) c.PrimaryKey).Select(Function(c) c.Name)).ToList()
        Dim ident = s.Columns.FirstOrDefault(Function(c) c.Identity)
        Dim lstParts As New List(Of String)
        For Each c In s.Columns
            lstParts.Add(ColumnSql(c, ident Is c, lstPk.Contains(c.Name, StringComparer.OrdinalIgnoreCase)))
        Next
        Dim lstOtherPk = lstPk.Where(Function(n) ident Is Nothing OrElse Not String.Equals(n, ident.Name, StringComparison.OrdinalIgnoreCase)).ToList()
        If lstOtherPk.Count > 0 Then
            ' A declared primary key that does not match the identity column becomes only a UNIQUE
            ' constraint here, because the identity column has already taken the row-id primary
            ' key; SQL Server keeps the declared key as the primary key.
            lstParts.Add(If(ident Is Nothing, "PRIMARY KEY", "UNIQUE") & " (" & String.Join(", ", lstOtherPk.Select(AddressOf Q)) & ")")
        End If
        For Each u In s.Uniques
            lstParts.Add("UNIQUE (" & String.Join(", ", u.Select(AddressOf Q)) & ")")
        Next
        Return "CREATE TABLE " & Q(s.Table) & " (" & String.Join(", ", lstParts) & ")"
    End Function

    Private Function ColumnSql(c As ColumnDef, blnIdentity As Boolean, blnPk As Boolean) As String
        ' An IDENTITY column always becomes the SQLite row-id primary key in this stub, while SQL
        ' Server lets an IDENTITY column be a plain, non-key column.
        If blnIdentity Then Return Q(c.Name) & " INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL"
        Dim sb As New StringBuilder(Q(c.Name) & " " & c.Type.Name)
        If c.NotNull OrElse blnPk Then sb.Append(" NOT NULL")
        If c.Unique Then sb.Append(" UNIQUE")
        If c.DefaultValue IsNot Nothing Then sb.Append(" DEFAULT (").Append(Coerce(Emit(c.DefaultValue, New Scope()), c.Type)).Append(")")
        If c.Type.Kind = TK.Text Then
            sb.Append(" COLLATE TSQL")
            If c.Type.Length > 0 Then sb.Append(" CONSTRAINT ").Append(Q("len_" & c.Name)).Append(" CHECK (length(").Append(Q(c.Name)).Append(") <= ").Append(c.Type.Length).Append(")")
        End If
        Return sb.ToString()
    End Function

    Public Function TranslateAddColumn(strTable As String, c As ColumnDef) As String
        Dim t = GetTable(strTable)
        If t.Find(c.Name) IsNot Nothing Then Throw New SqlError(2705, "Column names in each table must be unique. Column name '" & c.Name & "' in table '" & t.Name & "' is specified more than once.")
        Return "ALTER TABLE " & Q(t.Name) & " ADD COLUMN " & ColumnSql(c, False, False)
    End Function

    ' ---- expressions ----

    Private Function Emit(e As Expr, scope As Scope) As TExpr
        Select Case e.Kind
            Case EK.Lit
                Return New TExpr(Lit(e.Text), New SqlType(TK.Text, Math.Max(1, e.Text.Length)))
            Case EK.Num
                If e.Text.Contains("e") OrElse e.Text.Contains("E") Then Return New TExpr(e.Text, New SqlType(TK.Float))
                If e.Text.Contains(".") Then
                    Dim intScale = e.Text.Length - e.Text.IndexOf("."c) - 1
                    ' A literal such as 1.50 gets decimal(18,2) here (the precision is at least
                    ' 18), whereas SQL Server types a constant by its own digits, giving
                    ' numeric(3,2); only the scale follows SQL Server.
                    Return New TExpr(e.Text, New SqlType(TK.Decimal) With {.Scale = intScale, .Precision = Math.Max(18, intScale + 1)})
                End If
                Dim lng As Long
                ' A whole number outside the int range becomes bigint in this stub, whereas SQL
                ' Server types such a constant as numeric, so 3000000000 is numeric(10,0) there.
                If Long.TryParse(e.Text, lng) Then Return New TExpr(e.Text, New SqlType(If(lng > Integer.MaxValue OrElse lng < Integer.MinValue, TK.BigInt, TK.Int)))
                Return New TExpr(e.Text, New SqlType(TK.Decimal))
            Case EK.Bin
                Return New TExpr("X'" & If(e.Text.Length Mod 2 = 1, "0", "") & e.Text & "'", New SqlType(TK.Binary))
            Case EK.Null
                Return New TExpr("NULL", SqlType.Unknown)
            Case EK.Param
                Dim strName = e.Text.ToLowerInvariant()
                If strName = "@@identity" Then Return IdentityExpr()
                Dim t As SqlType = Nothing
                If Not m_dicParams.TryGetValue(strName, t) Then Throw New SqlError(137, "Must declare the scalar variable """ & e.Text & """.", 15)
                Return New TExpr(ParamName(strName), t)
            Case EK.Col
                Return ResolveColumn(e.Parts, scope)
            Case EK.Star
                Throw New SqlError(102, "Incorrect syntax near '*'.", 15)
            Case EK.Binary
                Return EmitArithmetic(e.Text, Emit(e.A, scope), Emit(e.B, scope))
            Case EK.Unary
                Dim a = Emit(e.A, scope)
                If a.Type.Kind = TK.Text Then a = New TExpr(Coerce(a, New SqlType(TK.Float)), New SqlType(TK.Float))
                Return New TExpr("(" & e.Text & a.Sql & ")", a.Type)
            Case EK.NotE
                Return New TExpr("(NOT " & Emit(e.A, scope).Sql & ")", New SqlType(TK.Bit))
            Case EK.AndOr
                Return New TExpr("(" & Emit(e.A, scope).Sql & " " & e.Text & " " & Emit(e.B, scope).Sql & ")", New SqlType(TK.Bit))
            Case EK.Compare
                Return EmitCompare(e.Text, Emit(e.A, scope), Emit(e.B, scope))
            Case EK.Between
                Dim a = Emit(e.A, scope), lo = Emit(e.B, scope), hi = Emit(e.C, scope)
                Dim t = HighestType({a.Type, lo.Type, hi.Type})
                Return New TExpr("(" & Coerce(a, t) & If(t.Kind = TK.Text, " COLLATE TSQL", "") & If(e.Negate, " NOT", "") &
                                 " BETWEEN " & Coerce(lo, t) & " AND " & Coerce(hi, t) & ")", New SqlType(TK.Bit))
            Case EK.LikeE
                Dim strSql = "tsql('like', " & Coerce(Emit(e.A, scope), New SqlType(TK.Text)) & ", " & Coerce(Emit(e.B, scope), New SqlType(TK.Text)) &
                             If(e.C IsNot Nothing, ", " & Emit(e.C, scope).Sql, "") & ")"
                Return New TExpr(If(e.Negate, "(NOT " & strSql & ")", strSql), New SqlType(TK.Bit))
            Case EK.IsNullE
                Return New TExpr("(" & Emit(e.A, scope).Sql & If(e.Negate, " IS NOT NULL)", " IS NULL)"), New SqlType(TK.Bit))
            Case EK.Exists
                Return New TExpr("EXISTS (" & TranslateSelect(e.Query, scope).Sql & ")", New SqlType(TK.Bit))
            Case EK.SubQ
                Dim sr = TranslateSelect(e.Query, scope)
                If sr.Columns.Count <> 1 Then Throw New SqlError(116, "Only one expression can be specified in the select list when the subquery is not introduced with EXISTS.")
                Return New TExpr("(" & sr.Sql & ")", sr.Columns(0).Type)
            Case EK.InE
                Return EmitIn(e, scope)
            Case EK.CaseE
                Return EmitCase(e, scope)
            Case EK.Conv
                Return EmitConvert(Emit(e.A, scope), e.TargetType, If(e.B Is Nothing, Nothing, Emit(e.B, scope).Sql))
            Case EK.Func
                Return EmitFunction(e, scope)
        End Select
        Throw New SqlError(50000, "Unsupported expression.")
    End Function

    Private Function IdentityExpr() As TExpr
        Return New TExpr(If(IsDBNull(Identity), "NULL", CStr(Identity)), New SqlType(TK.Decimal) With {.Precision = 38, .Scale = 0})
    End Function

    Private Function ResolveColumn(arrParts As String(), scope As Scope) As TExpr
        Dim strCol = arrParts.Last()
        Dim strQual = If(arrParts.Length >= 2, arrParts(arrParts.Length - 2), Nothing)
        Dim s = scope
        While s IsNot Nothing
            Dim found As TExpr = Nothing
            For Each src In s.Sources
                If strQual IsNot Nothing AndAlso Not String.Equals(src.Alias, strQual, StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim c = src.Columns.FirstOrDefault(Function(x) String.Equals(x.Name, strCol, StringComparison.OrdinalIgnoreCase))
                If c Is Nothing Then Continue For
                If found IsNot Nothing Then Throw New SqlError(209, "Ambiguous column name '" & strCol & "'.")
                found = New TExpr(Q(src.Alias) & "." & Q(c.Name), c.Type, c)
            Next
            If found IsNot Nothing Then Return found
            s = s.Parent
        End While
        If strQual IsNot Nothing Then Throw New SqlError(4104, "The multi-part identifier """ & String.Join(".", arrParts) & """ could not be bound.")
        Throw New SqlError(207, "Invalid column name '" & strCol & "'.")
    End Function

    Private Shared Function HighestType(types As IEnumerable(Of SqlType)) As SqlType
        Dim best As SqlType = SqlType.Unknown
        For Each t In types
            If t.Kind > best.Kind Then
                best = t
            ElseIf t.Kind = best.Kind AndAlso t.Kind = TK.Text AndAlso best.Length > 0 AndAlso (t.Length < 0 OrElse t.Length > best.Length) Then
                best = t
            ElseIf t.Kind = best.Kind AndAlso t.Kind = TK.Decimal AndAlso t.Scale > best.Scale Then
                best = t
            End If
        Next
        Return best
    End Function

    Private Function EmitArithmetic(strOp As String, a As TExpr, b As TExpr) As TExpr
        Dim ka = a.Type.Kind, kb = b.Type.Kind
        Dim blnTextA = ka = TK.Text OrElse ka = TK.Unknown, blnTextB = kb = TK.Text OrElse kb = TK.Unknown
        If strOp = "+" AndAlso blnTextA AndAlso blnTextB AndAlso (ka = TK.Text OrElse kb = TK.Text) Then
            Dim intLen = If(a.Type.Length < 0 OrElse b.Type.Length < 0, -1, a.Type.Length + b.Type.Length)
            Return New TExpr("(" & a.Sql & " || " & b.Sql & ")", New SqlType(TK.Text, intLen))
        End If
        If strOp = "+" OrElse strOp = "-" Then
            If ka = TK.DateTime AndAlso kb <> TK.DateTime Then
                Return New TExpr("tsql('dateadd', 'day', " & If(strOp = "-", "-", "") & Coerce(b, New SqlType(TK.Float)) & ", " & a.Sql & ")", a.Type)
            ElseIf kb = TK.DateTime AndAlso ka <> TK.DateTime AndAlso strOp = "+" Then
                Return New TExpr("tsql('dateadd', 'day', " & Coerce(a, New SqlType(TK.Float)) & ", " & b.Sql & ")", b.Type)
            End If
        End If
        Dim t = HighestType({a.Type, b.Type})
        If t.Kind = TK.Text OrElse t.Kind = TK.Binary OrElse t.Kind = TK.DateTime Then
            If t.Kind = TK.Unknown Then Return New TExpr("NULL", t)
            Throw New SqlError(8117, "Operand data type " & If(t.Kind = TK.Text, "nvarchar", t.Kind.ToString().ToLowerInvariant()) & " is invalid for " & OpName(strOp) & " operator.")
        End If
        If t.Kind = TK.Bit Then t = New SqlType(TK.Int)
        Dim sa = Coerce(a, t), sb = Coerce(b, t)
        If strOp = "/" Then
            If t.Kind >= TK.Money Then sa = "CAST(" & sa & " AS REAL)"
            sb = "tsql('divisor', " & sb & ")"
        End If
        Return New TExpr("(" & sa & " " & strOp & " " & sb & ")", t)
    End Function

    Private Shared Function OpName(strOp As String) As String
        Select Case strOp
            Case "+" : Return "add"
            Case "-" : Return "subtract"
            Case "*" : Return "multiply"
            Case "/" : Return "divide"
            Case "%" : Return "modulo"
        End Select
        Return strOp
    End Function

    Private Function EmitCompare(strOp As String, a As TExpr, b As TExpr) As TExpr
        Dim t = HighestType({a.Type, b.Type})
        Return New TExpr("(" & Coerce(a, t) & " " & strOp & " " & Coerce(b, t) & If(t.Kind = TK.Text, " COLLATE TSQL", "") & ")", New SqlType(TK.Bit))
    End Function

    Private Function EmitIn(e As Expr, scope As Scope) As TExpr
        Dim a = Emit(e.A, scope)
        Dim strNot = If(e.Negate, " NOT", "")
        If e.Query IsNot Nothing Then
            Dim sr = TranslateSelect(e.Query, scope)
            If sr.Columns.Count <> 1 Then Throw New SqlError(116, "Only one expression can be specified in the select list when the subquery is not introduced with EXISTS.")
            Dim t = HighestType({a.Type, sr.Columns(0).Type})
            If t.Kind <> sr.Columns(0).Type.Kind Then sr = TranslateSelect(e.Query, scope, New List(Of SqlType) From {t})
            Return New TExpr("(" & Coerce(a, t) & If(t.Kind = TK.Text, " COLLATE TSQL", "") & strNot & " IN (" & sr.Sql & "))", New SqlType(TK.Bit))
        End If
        Dim lst = e.Args.Select(Function(x) Emit(x, scope)).ToList()
        Dim tl = HighestType(lst.Select(Function(x) x.Type).Concat({a.Type}))
        Return New TExpr("(" & Coerce(a, tl) & If(tl.Kind = TK.Text, " COLLATE TSQL", "") & strNot & " IN (" &
                         String.Join(", ", lst.Select(Function(x) Coerce(x, tl))) & "))", New SqlType(TK.Bit))
    End Function

    Private Function EmitCase(e As Expr, scope As Scope) As TExpr
        Dim lstWhen As New List(Of String)
        Dim lstThen As New List(Of TExpr)
        Dim operand = If(e.A Is Nothing, Nothing, Emit(e.A, scope))
        For i = 0 To e.Args.Count - 1 Step 2
            Dim w = Emit(e.Args(i), scope)
            lstWhen.Add(If(operand Is Nothing, w.Sql, EmitCompare("=", operand, w).Sql))
            lstThen.Add(Emit(e.Args(i + 1), scope))
        Next
        Dim els = If(e.C Is Nothing, Nothing, Emit(e.C, scope))
        Dim t = HighestType(lstThen.Select(Function(x) x.Type).Concat(If(els Is Nothing, {}, {els.Type})))
        Dim sb As New StringBuilder("CASE")
        For i = 0 To lstWhen.Count - 1
            sb.Append(" WHEN ").Append(lstWhen(i)).Append(" THEN ").Append(Coerce(lstThen(i), t))
        Next
        If els IsNot Nothing Then sb.Append(" ELSE ").Append(Coerce(els, t))
        Return New TExpr(sb.Append(" END").ToString(), t)
    End Function

    ''' <summary>Implicit conversion of x to type t (as in assignments and comparisons).</summary>
    Private Function Coerce(x As TExpr, t As SqlType) As String
        Return Convert(x, t, Nothing, False)
    End Function

    Private Function EmitConvert(x As TExpr, t As SqlType, strStyle As String) As TExpr
        Return New TExpr(Convert(x, t, strStyle, True), t)
    End Function

    ''' <summary>SQLite text converting x to t; blnExplicit (CAST/CONVERT) also cuts text to the length.</summary>
    Private Function Convert(x As TExpr, t As SqlType, strStyle As String, blnExplicit As Boolean) As String
        Dim k = x.Type.Kind
        If t.Kind = TK.Unknown OrElse x.Sql = "NULL" Then Return x.Sql
        If k = t.Kind Then
            ' same kind: only an explicit cut of text or a smaller decimal scale changes the value
            If t.Kind = TK.Decimal AndAlso x.Type.Scale > t.Scale Then Return "tsql('dec', " & x.Sql & ", " & t.Scale & ")"
            If Not (blnExplicit AndAlso t.Kind = TK.Text) Then Return x.Sql
        End If
        Dim strStyleArg = If(strStyle Is Nothing, "", ", " & strStyle)
        Select Case t.Kind
            Case TK.Text
                Dim s As String
                Select Case k
                    Case TK.DateTime : s = "tsql('datestr', " & x.Sql & If(strStyle Is Nothing, ", 0", strStyleArg) & ")"
                    Case TK.Decimal : s = "tsql('decstr', " & x.Sql & ", " & x.Type.Scale & ")"
                    Case TK.Money : s = "tsql('decstr', " & x.Sql & ", 2)"
                    Case TK.Float : s = "tsql('floatstr', " & x.Sql & ")"
                    Case TK.Int, TK.BigInt, TK.Bit : s = "CAST(" & x.Sql & " AS TEXT)"
                    Case TK.Binary : s = "CAST(" & x.Sql & " AS TEXT)"
                    Case Else : s = x.Sql
                End Select
                If blnExplicit Then s = "substr(" & s & ", 1, " & If(t.Length = 0, 30, If(t.Length < 0, 1073741823, t.Length)) & ")"
                Return s
            Case TK.DateTime
                Return "tsql('date', " & x.Sql & strStyleArg & ")"
            Case TK.Int, TK.BigInt
                If k = TK.Text OrElse k = TK.DateTime OrElse k = TK.Unknown Then Return "tsql('int', " & x.Sql & ")"
                If k = TK.Bit OrElse k = TK.Int OrElse k = TK.BigInt Then Return x.Sql
                Return "CAST(" & x.Sql & " AS INTEGER)"
            Case TK.Decimal, TK.Money
                Return "tsql('dec', " & x.Sql & ", " & t.Scale & ")"
            Case TK.Float
                If k = TK.Text OrElse k = TK.Unknown Then Return "tsql('float', " & x.Sql & ")"
                Return "CAST(" & x.Sql & " AS REAL)"
            Case TK.Bit
                Return "tsql('bit', " & x.Sql & ")"
        End Select
        Return x.Sql
    End Function

    Private Function EmitFunction(e As Expr, scope As Scope) As TExpr
        Dim a = e.Args.Select(Function(x) Emit(x, scope)).ToList()
        Dim tText As New SqlType(TK.Text)
        Dim tInt As New SqlType(TK.Int)
        Dim tDate As New SqlType(TK.DateTime)
        Dim txt = Function(i As Integer) Coerce(a(i), tText)
        Dim num = Function(i As Integer) Coerce(a(i), tInt)
        Dim dat = Function(i As Integer) Coerce(a(i), tDate)
        Dim need = Sub(intMin As Integer, intMax As Integer)
                       If a.Count < intMin OrElse a.Count > intMax Then
                           Throw New SqlError(174, "The " & e.Text.ToLowerInvariant() & " function requires " & intMin & " argument(s).", 15)
                       End If
                   End Sub
        Select Case e.Text
            Case "COUNT"
                If e.Star Then Return New TExpr("count(*)", tInt)
                need(1, 1)
                Return New TExpr("count(" & If(e.Distinct, "DISTINCT ", "") & a(0).Sql & ")", tInt)
            Case "SUM", "MAX", "MIN", "AVG"
                need(1, 1)
                ' SUM and AVG over a bit column are accepted here and typed int, whereas SQL
                ' Server rejects bit as an operand of sum and avg.
                Dim t = If(a(0).Type.Kind = TK.Bit AndAlso e.Text <> "MAX" AndAlso e.Text <> "MIN", tInt, a(0).Type)
                Dim strArg = If(e.Distinct, "DISTINCT ", "") & a(0).Sql
                Dim s = e.Text.ToLowerInvariant() & "(" & strArg & ")"
                If e.Text = "AVG" AndAlso (t.Kind = TK.Int OrElse t.Kind = TK.BigInt) Then s = "CAST(avg(" & strArg & ") AS INTEGER)"
                Return New TExpr(s, t)
            Case "COALESCE"
                If a.Count < 2 Then need(2, 99)
                Dim t = HighestType(a.Select(Function(x) x.Type))
                Return New TExpr("coalesce(" & String.Join(", ", a.Select(Function(x) Coerce(x, t))) & ")", t)
            Case "ISNULL"
                need(2, 2)
                Dim t = If(a(0).Type.Kind = TK.Unknown, a(1).Type, a(0).Type)
                Return New TExpr("coalesce(" & Coerce(a(0), t) & ", " & Coerce(a(1), t) & ")", t)
            Case "NULLIF"
                need(2, 2)
                Return New TExpr("nullif(" & a(0).Sql & ", " & Coerce(a(1), a(0).Type) & ")", a(0).Type)
            Case "IIF"
                need(3, 3)
                Dim t = HighestType({a(1).Type, a(2).Type})
                Return New TExpr("CASE WHEN " & a(0).Sql & " THEN " & Coerce(a(1), t) & " ELSE " & Coerce(a(2), t) & " END", t)
            Case "GETDATE", "SYSDATETIME"
                need(0, 0)
                ' SYSDATETIME is typed datetime here with millisecond text, the same as GETDATE,
                ' whereas SQL Server returns datetime2(7) for it.
                Return New TExpr(NOW_SQL, tDate)
            Case "GETUTCDATE"
                need(0, 0)
                Return New TExpr("strftime('%Y-%m-%d %H:%M:%f','now')", tDate)
            Case "DATEADD"
                need(3, 3)
                Return New TExpr("tsql('dateadd', " & a(0).Sql & ", " & num(1) & ", " & dat(2) & ")", tDate)
            Case "FORMAT"
                need(2, 3)
                Dim strKind = If(a(0).Type.Kind = TK.DateTime, "'d'", If(a(0).Type.IsNumeric(), "'n'", "'t'"))
                Return New TExpr("tsql('format', " & a(0).Sql & ", " & txt(1) & ", " & strKind & If(a.Count > 2, ", " & txt(2), "") & ")", New SqlType(TK.Text, 4000))
            Case "STR"
                need(1, 3)
                ' The result is always typed as text of length 10 in this stub, even when a length
                ' argument is given, whereas SQL Server's STR result length follows that argument.
                Return New TExpr("tsql('str', " & Coerce(a(0), New SqlType(TK.Float)) & If(a.Count > 1, ", " & num(1), "") & If(a.Count > 2, ", " & num(2), "") & ")", New SqlType(TK.Text, 10))
            Case "SUBSTRING"
                need(3, 3)
                Return New TExpr("tsql('substring', " & txt(0) & ", " & num(1) & ", " & num(2) & ")", TextLike(a(0)))
            Case "LEFT", "RIGHT"
                need(2, 2)
                Return New TExpr("tsql('" & e.Text.ToLowerInvariant() & "', " & txt(0) & ", " & num(1) & ")", TextLike(a(0)))
            Case "LTRIM", "RTRIM", "TRIM"
                need(1, 1)
                Return New TExpr(e.Text.ToLowerInvariant() & "(" & txt(0) & ", ' ')", TextLike(a(0)))
            Case "LEN"
                need(1, 1)
                Return New TExpr("length(rtrim(" & txt(0) & ", ' '))", tInt)
            Case "UPPER", "LOWER"
                need(1, 1)
                Return New TExpr("tsql('" & e.Text.ToLowerInvariant() & "', " & txt(0) & ")", TextLike(a(0)))
            Case "REPLACE"
                need(3, 3)
                Return New TExpr("tsql('replace', " & txt(0) & ", " & txt(1) & ", " & txt(2) & ")", New SqlType(TK.Text, If(a(0).Type.Kind = TK.Text AndAlso a(0).Type.Length < 0, -1, 4000)))
            Case "SCOPE_IDENTITY", "IDENT_CURRENT"
                ' SCOPE_IDENTITY, IDENT_CURRENT and @@IDENTITY all return the same stored Identity
                ' value here. Any table name passed to IDENT_CURRENT is ignored and the argument
                ' count is not checked. In SQL Server these differ: IDENT_CURRENT is per table
                ' across sessions, and SCOPE_IDENTITY is limited to the current scope.
                Return IdentityExpr()
        End Select
        Throw New SqlError(195, "'" & e.Text & "' is not a recognized built-in function name.", 15)
    End Function

    Private Shared Function TextLike(x As TExpr) As SqlType
        Return If(x.Type.Kind = TK.Text, x.Type, New SqlType(TK.Text, 30))
    End Function
End Class
