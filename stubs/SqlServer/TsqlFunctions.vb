' Stand-in for Microsoft SQL Server: the T-SQL built-ins and conversions that SQLite lacks, as one
' SQLite function tsql('name', args...), plus the TSQL collation (case-insensitive, trailing
' spaces ignored, like SQL Server's default collation). Datetime values are kept as text in one
' sortable form, yyyy-MM-dd HH:mm:ss.fff.

Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

<SqliteFunction(Name:="TSQL", FuncType:=FunctionType.Collation)>
Public Class TsqlCollation
    Inherits SqliteFunction

    Public Overrides Function Compare(a As String, b As String) As Integer
        Return CultureInfo.InvariantCulture.CompareInfo.Compare(a.TrimEnd(" "c), b.TrimEnd(" "c),
            CompareOptions.IgnoreCase Or CompareOptions.IgnoreKanaType Or CompareOptions.IgnoreWidth)
    End Function
End Class

<SqliteFunction(Name:="tsql", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Public Class TsqlFunction
    Inherits SqliteFunction

    ''' <summary>Set by a function that fails; the statement is then interrupted and this error is
    ''' reported instead of SQLite's (an exception must not cross SQLite's native frames).</summary>
    <ThreadStatic> Friend Shared PendingError As SqlError
    <ThreadStatic> Friend Shared CurrentCommand As SqliteCommand

    Public Overrides Function Invoke(args() As Object) As Object
        Try
            Return Evaluate(CStr(args(0)), args.Skip(1).Select(Function(v) If(IsDBNull(v), Nothing, v)).ToArray())
        Catch ex As Exception
            If PendingError Is Nothing Then PendingError = If(TryCast(ex, SqlError), New SqlError(50000, ex.Message))
            CurrentCommand?.Cancel()
            Return Nothing
        End Try
    End Function

    Private Shared ReadOnly s_objEnUs As CultureInfo = CultureInfo.GetCultureInfo("en-US")
    Friend Const DATE_FORMAT As String = "yyyy-MM-dd HH:mm:ss.fff"
    Private Shared ReadOnly s_dtmBase As New DateTime(1900, 1, 1)

    Private Shared Function Evaluate(strName As String, a() As Object) As Object
        Select Case strName
            Case "like"
                If a(0) Is Nothing OrElse a(1) Is Nothing Then Return Nothing
                ' trailing spaces of the tested value do not count (as on SQL Server)
                Dim re = LikeRegex(CStr(a(1)), If(a.Length > 2 AndAlso a(2) IsNot Nothing, CStr(a(2)), ""))
                Return If(re.IsMatch(CStr(a(0))) OrElse re.IsMatch(CStr(a(0)).TrimEnd(" "c)), 1L, 0L)
            Case "date"
                If a(0) Is Nothing Then Return Nothing
                Return ToDate(a(0), If(a.Length > 1 AndAlso a(1) IsNot Nothing, CInt(a(1)), 0)).ToString(DATE_FORMAT, CultureInfo.InvariantCulture)
            Case "datestr"
                If a(0) Is Nothing Then Return Nothing
                Return DateToString(ToDate(a(0), 0), If(a(1) Is Nothing, 0, CInt(a(1))))
            Case "decstr"
                If a(0) Is Nothing Then Return Nothing
                Dim intScale = CInt(a(1))
                Return Math.Round(ToDecimal(a(0), "numeric"), intScale, MidpointRounding.AwayFromZero).ToString("F" & intScale, CultureInfo.InvariantCulture)
            Case "floatstr"
                If a(0) Is Nothing Then Return Nothing
                Return CDbl(a(0)).ToString("G6", CultureInfo.InvariantCulture)
            Case "int"
                Return If(a(0) Is Nothing, Nothing, CObj(ToLong(a(0), "int")))
            Case "dec"
                If a(0) Is Nothing Then Return Nothing
                Return CDbl(Math.Round(ToDecimal(a(0), "numeric"), CInt(a(1)), MidpointRounding.AwayFromZero))
            Case "float"
                If a(0) Is Nothing Then Return Nothing
                If TypeOf a(0) Is String Then
                    Dim s = CStr(a(0)).Trim()
                    If s = "" Then Return 0.0
                    Dim dbl As Double
                    If Not Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, dbl) Then Throw New SqlError(8114, "Error converting data type nvarchar to float.")
                    Return dbl
                End If
                Return System.Convert.ToDouble(a(0), CultureInfo.InvariantCulture)
            Case "bit"
                If a(0) Is Nothing Then Return Nothing
                If TypeOf a(0) Is String Then
                    Dim s = CStr(a(0)).Trim()
                    If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                    If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                    Dim dbl As Double
                    If Not Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, dbl) Then Throw New SqlError(245, "Conversion failed when converting the nvarchar value '" & CStr(a(0)) & "' to data type bit.")
                    Return If(dbl <> 0, 1L, 0L)
                End If
                Return If(System.Convert.ToDouble(a(0), CultureInfo.InvariantCulture) <> 0, 1L, 0L)
            Case "divisor"
                If a(0) IsNot Nothing AndAlso Not TypeOf a(0) Is String AndAlso System.Convert.ToDouble(a(0)) = 0 Then Throw New SqlError(8134, "Divide by zero error encountered.")
                Return a(0)
            Case "dateadd"
                If a(1) Is Nothing OrElse a(2) Is Nothing Then Return Nothing
                Return DateAdd(CStr(a(0)), System.Convert.ToDouble(a(1)), ToDate(a(2), 0)).ToString(DATE_FORMAT, CultureInfo.InvariantCulture)
            Case "format"
                Return Format(a)
            Case "str"
                If a(0) Is Nothing Then Return Nothing
                Return StrFunction(CDbl(a(0)), If(a.Length > 1, CInt(a(1)), 10), If(a.Length > 2, CInt(a(2)), 0))
            Case "substring"
                If a(0) Is Nothing OrElse a(1) Is Nothing OrElse a(2) Is Nothing Then Return Nothing
                Dim s = CStr(a(0))
                Dim intStart = CInt(a(1)), intLen = CInt(a(2))
                If intLen < 0 Then Throw New SqlError(537, "Invalid length parameter passed to the LEFT or SUBSTRING function.")
                Dim intEnd = Math.Min(CLng(intStart) + intLen, s.Length + 1)
                intStart = Math.Max(intStart, 1)
                Return If(intEnd <= intStart, "", s.Substring(intStart - 1, CInt(intEnd) - intStart))
            Case "left", "right"
                If a(0) Is Nothing OrElse a(1) Is Nothing Then Return Nothing
                Dim s = CStr(a(0))
                Dim n = CInt(a(1))
                If n < 0 Then Throw New SqlError(536, "Invalid length parameter passed to the " & strName.ToUpperInvariant() & " function.")
                n = Math.Min(n, s.Length)
                Return If(strName = "left", s.Substring(0, n), s.Substring(s.Length - n))
            Case "upper"
                Return If(a(0) Is Nothing, Nothing, CStr(a(0)).ToUpperInvariant())
            Case "lower"
                Return If(a(0) Is Nothing, Nothing, CStr(a(0)).ToLowerInvariant())
            Case "replace"
                If a(0) Is Nothing OrElse a(1) Is Nothing OrElse a(2) Is Nothing Then Return Nothing
                If CStr(a(1)) = "" Then Return a(0)
                Return Regex.Replace(CStr(a(0)), Regex.Escape(CStr(a(1))), CStr(a(2)).Replace("$", "$$"), RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
        End Select
        Throw New SqlError(50000, "Unknown function " & strName & ".")
    End Function

    ' ---- conversions ----

    Private Shared Function ToLong(v As Object, strType As String) As Long
        If TypeOf v Is Long Then Return CLng(v)
        If TypeOf v Is Double Then Return CLng(Math.Truncate(CDbl(v)))
        Dim s = System.Convert.ToString(v, CultureInfo.InvariantCulture).Trim()
        If s = "" Then Return 0
        Dim lng As Long
        ' Values outside the 32-bit range are accepted here, because the parse is into Long, while
        ' SQL Server raises an overflow error when such text is converted to int.
        If Not Long.TryParse(s, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, lng) Then
            Throw New SqlError(245, "Conversion failed when converting the nvarchar value '" & System.Convert.ToString(v) & "' to data type " & strType & ".")
        End If
        Return lng
    End Function

    Private Shared Function ToDecimal(v As Object, strType As String) As Decimal
        If TypeOf v Is Long Then Return CDec(CLng(v))
        If TypeOf v Is Double Then Return CDec(CDbl(v))
        Dim d As Decimal
        If Not Decimal.TryParse(System.Convert.ToString(v, CultureInfo.InvariantCulture).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then
            Throw New SqlError(8114, "Error converting data type nvarchar to " & strType & ".")
        End If
        Return d
    End Function

    ''' <summary>A stored or given value as a date: text in SQL Server's accepted forms (month first,
    ''' or day first for styles 3/103, 4/104, 5/105), or a number of days after 1900-01-01.</summary>
    Friend Shared Function ToDate(v As Object, intStyle As Integer) As DateTime
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return s_dtmBase.AddDays(CDbl(v))
        If TypeOf v Is DateTime Then Return CDate(v)
        Dim s = System.Convert.ToString(v, CultureInfo.InvariantCulture)
        Dim dtm As DateTime
        If s.Length = DATE_FORMAT.Length AndAlso DateTime.TryParseExact(s, DATE_FORMAT, CultureInfo.InvariantCulture, DateTimeStyles.None, dtm) Then Return dtm
        Return ParseDate(s, intStyle)
    End Function

    Private Const TIME_PART As String = "(?:\s*(?<h>\d{1,2})(?::(?<mi>\d{1,2})(?::(?<s>\d{1,2})(?:(?<sep>[.:])(?<f>\d{1,7}))?)?)?\s*(?<ampm>[AaPp][Mm])?)"

    Private Shared ReadOnly s_reIso As New Regex("^(?<y>\d{4})-(?<m>\d{1,2})-(?<d>\d{1,2})T" & TIME_PART & "Z?$")
    Private Shared ReadOnly s_reCompact As New Regex("^(?<y>\d{4})(?<m>\d{2})(?<d>\d{2})(?:\s+" & TIME_PART & ")?$")
    Private Shared ReadOnly s_reNumeric As New Regex("^(?<a>\d{1,4})(?<sp>[-/.])(?<b>\d{1,2})\k<sp>(?<c>\d{1,4})(?:\s+" & TIME_PART & ")?$")
    Private Shared ReadOnly s_reMonthFirst As New Regex("^(?<mon>[A-Za-z]{3,})\.?\s+(?<d>\d{1,2}),?\s+(?<y>\d{2,4})(?:\s+" & TIME_PART & ")?$")
    Private Shared ReadOnly s_reDayFirst As New Regex("^(?<d>\d{1,2})\s+(?<mon>[A-Za-z]{3,})\.?,?\s+(?<y>\d{2,4})(?:\s+" & TIME_PART & ")?$")
    Private Shared ReadOnly s_reTimeOnly As New Regex("^" & TIME_PART & "$")

    Private Shared Function ParseDate(strText As String, intStyle As Integer) As DateTime
        Dim s = strText.Trim()
        If s = "" Then Return s_dtmBase
        ' Without one of these day-first styles, numeric dates such as 03/04/2020 are always read
        ' month first. SQL Server instead follows the session's DATEFORMAT setting, which is month
        ' first only under languages such as us_english.
        Dim blnDmy = {3, 4, 5, 103, 104, 105}.Contains(intStyle)
        Dim y, mo, d As Integer
        Dim m = s_reIso.Match(s)
        If Not m.Success Then m = s_reCompact.Match(s)
        If m.Success Then
            y = CInt(m.Groups("y").Value) : mo = CInt(m.Groups("m").Value) : d = CInt(m.Groups("d").Value)
        Else
            m = s_reNumeric.Match(s)
            If m.Success Then
                Dim a = m.Groups("a").Value, b = CInt(m.Groups("b").Value), c = m.Groups("c").Value
                If a.Length >= 3 Then
                    y = CInt(a) : mo = b : d = CInt(c)
                ElseIf blnDmy Then
                    d = CInt(a) : mo = b : y = Year(c)
                Else
                    mo = CInt(a) : d = b : y = Year(c)
                End If
            Else
                m = s_reMonthFirst.Match(s)
                If Not m.Success Then m = s_reDayFirst.Match(s)
                If m.Success Then
                    mo = MonthNumber(m.Groups("mon").Value)
                    d = CInt(m.Groups("d").Value) : y = Year(m.Groups("y").Value)
                Else
                    m = s_reTimeOnly.Match(s)
                    If Not m.Success OrElse Not m.Groups("mi").Success AndAlso Not m.Groups("ampm").Success Then Throw DateError()
                    y = 1900 : mo = 1 : d = 1
                End If
            End If
        End If
        Dim h = If(m.Groups("h").Success, CInt(m.Groups("h").Value), 0)
        Dim mi = If(m.Groups("mi").Success, CInt(m.Groups("mi").Value), 0)
        Dim sec = If(m.Groups("s").Success, CInt(m.Groups("s").Value), 0)
        Dim ms = 0
        If m.Groups("f").Success Then
            Dim f = m.Groups("f").Value
            ms = If(m.Groups("sep").Value = ":", CInt(f), CInt(Math.Round(Double.Parse("0." & f, CultureInfo.InvariantCulture) * 1000)))
        End If
        If m.Groups("ampm").Success Then
            If h > 12 Then Throw DateError()
            Dim blnPm = m.Groups("ampm").Value.ToUpperInvariant() = "PM"
            If h = 12 Then h = 0
            If blnPm Then h += 12
        End If
        If y < 1753 OrElse y > 9999 OrElse mo < 1 OrElse mo > 12 OrElse d < 1 OrElse d > DateTime.DaysInMonth(y, mo) OrElse h > 23 OrElse mi > 59 OrElse sec > 59 OrElse ms > 999 Then
            Throw New SqlError(242, "The conversion of a nvarchar data type to a datetime data type resulted in an out-of-range value.")
        End If
        ' Milliseconds are kept exactly as parsed, whereas SQL Server's datetime rounds them to
        ' increments of .000, .003 or .007 seconds.
        Return New DateTime(y, mo, d, h, mi, sec).AddMilliseconds(ms)
    End Function

    Private Shared Function DateError() As SqlError
        Return New SqlError(241, "Conversion failed when converting date and/or time from character string.")
    End Function

    Private Shared Function Year(s As String) As Integer
        Dim y = CInt(s)
        If s.Length <= 2 Then y += If(y < 50, 2000, 1900)
        Return y
    End Function

    Private Shared Function MonthNumber(s As String) As Integer
        For i = 1 To 12
            If s_objEnUs.DateTimeFormat.GetMonthName(i).StartsWith(s, StringComparison.OrdinalIgnoreCase) AndAlso s.Length >= 3 Then Return i
        Next
        Throw DateError()
    End Function

    ''' <summary>CONVERT(varchar, datetime, style) for the styles SQL Server documents.</summary>
    Private Shared Function DateToString(dtm As DateTime, intStyle As Integer) As String
        Dim c = CultureInfo.InvariantCulture
        Dim strMon = s_objEnUs.DateTimeFormat.GetAbbreviatedMonthName(dtm.Month)
        Dim h12 = If(dtm.Hour Mod 12 = 0, 12, dtm.Hour Mod 12)
        Dim strAm = If(dtm.Hour < 12, "AM", "PM")
        Dim blnCentury = intStyle >= 100
        Dim yy = If(blnCentury, dtm.ToString("yyyy", c), dtm.ToString("yy", c))
        Select Case intStyle Mod 100
            Case 0 : Return strMon & " " & dtm.Day.ToString().PadLeft(2) & " " & dtm.ToString("yyyy", c) & " " & h12.ToString().PadLeft(2) & ":" & dtm.ToString("mm", c) & strAm
            Case 1 : Return dtm.ToString("MM/dd/", c) & yy
            Case 2 : Return yy & dtm.ToString(".MM.dd", c)
            Case 3 : Return dtm.ToString("dd/MM/", c) & yy
            Case 4 : Return dtm.ToString("dd.MM.", c) & yy
            Case 5 : Return dtm.ToString("dd-MM-", c) & yy
            Case 6 : Return dtm.ToString("dd ", c) & strMon & " " & yy
            Case 7 : Return strMon & dtm.ToString(" dd, ", c) & yy
            Case 8, 24 : Return dtm.ToString("HH:mm:ss", c)
            Case 9 : Return strMon & " " & dtm.Day.ToString().PadLeft(2) & " " & dtm.ToString("yyyy", c) & " " & h12.ToString().PadLeft(2) & dtm.ToString(":mm:ss:fff", c) & strAm
            Case 10 : Return dtm.ToString("MM-dd-", c) & yy
            Case 11 : Return yy & dtm.ToString("/MM/dd", c)
            Case 12 : Return yy & dtm.ToString("MMdd", c)
            Case 13 : Return dtm.ToString("dd ", c) & strMon & dtm.ToString(" yyyy HH:mm:ss:fff", c)
            Case 14 : Return dtm.ToString("HH:mm:ss:fff", c)
            Case 20 : Return dtm.ToString("yyyy-MM-dd HH:mm:ss", c)
            Case 21, 25 : Return dtm.ToString(DATE_FORMAT, c)
            Case 23 : Return dtm.ToString("yyyy-MM-dd", c)
            Case 26, 27 : Return dtm.ToString("yyyy-MM-ddTHH:mm:ss", c) & If(dtm.Millisecond = 0, "", dtm.ToString(".fff", c))
        End Select
        Throw New SqlError(281, intStyle & " is not a valid style number when converting from datetime to a character string.")
    End Function

    Private Shared Function PartName(strPart As String) As String
        Select Case strPart.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "year"
            Case "quarter", "qq", "q" : Return "quarter"
            Case "month", "mm", "m" : Return "month"
            Case "dayofyear", "dy", "y" : Return "dayofyear"
            Case "day", "dd", "d" : Return "day"
            Case "week", "wk", "ww" : Return "week"
            Case "weekday", "dw", "w" : Return "weekday"
            Case "hour", "hh" : Return "hour"
            Case "minute", "mi", "n" : Return "minute"
            Case "second", "ss", "s" : Return "second"
            Case "millisecond", "ms" : Return "millisecond"
        End Select
        Throw New SqlError(155, "'" & strPart & "' is not a recognized datepart option.", 15)
    End Function

    ''' <summary>
    ''' Results before 1753-01-01 are not rejected here, unlike SQL Server's datetime, which raises
    ''' overflow error 517 for any DATEADD result outside its range. A result past year 9999 fails
    ''' inside DateTime and surfaces as the generic 50000 error instead.
    ''' </summary>
    Private Shared Function DateAdd(strPart As String, n As Double, d As DateTime) As DateTime
        Dim i = CInt(Math.Truncate(n))
        Select Case PartName(strPart)
            Case "year" : Return d.AddYears(i)
            Case "quarter" : Return d.AddMonths(3 * i)
            Case "month" : Return d.AddMonths(i)
            Case "week" : Return d.AddDays(7 * i)
            Case "hour" : Return d.AddHours(i)
            Case "minute" : Return d.AddMinutes(i)
            Case "second" : Return d.AddSeconds(i)
            Case "millisecond" : Return d.AddMilliseconds(i)
            Case Else : Return d.AddDays(i)
        End Select
    End Function

    ''' <summary>FORMAT(value, format[, culture]) with .NET format strings (culture en-US by default);
    ''' an unusable format gives NULL as on SQL Server.</summary>
    Private Shared Function Format(a() As Object) As Object
        If a(0) Is Nothing OrElse a(1) Is Nothing Then Return Nothing
        Dim strKind = CStr(a(2))
        If strKind = "t" Then Throw New SqlError(8116, "Argument data type nvarchar is invalid for argument 1 of format function.")
        Try
            Dim objCulture = If(a.Length > 3 AndAlso a(3) IsNot Nothing, CultureInfo.GetCultureInfo(CStr(a(3))), s_objEnUs)
            If strKind = "d" Then Return ToDate(a(0), 0).ToString(CStr(a(1)), objCulture)
            If TypeOf a(0) Is Long Then Return CLng(a(0)).ToString(CStr(a(1)), objCulture)
            Return System.Convert.ToDouble(a(0)).ToString(CStr(a(1)), objCulture)
        Catch ex As FormatException
            Return Nothing
        Catch ex As CultureNotFoundException
            Return Nothing
        End Try
    End Function

    ''' <summary>STR(x, length, decimals): right-aligned; fewer decimals if needed; stars if too long.</summary>
    Private Shared Function StrFunction(x As Double, intLen As Integer, intDec As Integer) As String
        If intLen <= 0 OrElse intLen > 8000 Then Return Nothing
        intDec = Math.Max(0, Math.Min(intDec, 16))
        For d = intDec To 0 Step -1
            Dim s = Math.Round(x, d, MidpointRounding.AwayFromZero).ToString("F" & d, CultureInfo.InvariantCulture)
            If s.Length <= intLen Then Return s.PadLeft(intLen)
        Next
        Return New String("*"c, intLen)
    End Function

    Private Shared ReadOnly s_dicLike As New System.Collections.Concurrent.ConcurrentDictionary(Of String, Regex)

    ''' <summary>A T-SQL LIKE pattern (% _ [set] [^set], optional escape) as a case-insensitive regex.</summary>
    Private Shared Function LikeRegex(strPattern As String, strEscape As String) As Regex
        Return s_dicLike.GetOrAdd(strEscape & ChrW(0) & strPattern,
            Function(k)
                Dim sb As New StringBuilder("^")
                Dim i = 0
                While i < strPattern.Length
                    Dim c = strPattern(i)
                    If strEscape <> "" AndAlso c = strEscape(0) AndAlso i + 1 < strPattern.Length Then
                        sb.Append(Regex.Escape(strPattern(i + 1).ToString())) : i += 2 : Continue While
                    End If
                    Select Case c
                        Case "%"c : sb.Append(".*")
                        Case "_"c : sb.Append(".")
                        Case "["c
                            Dim j = strPattern.IndexOf("]"c, i + 1)
                            If j < 0 Then
                                sb.Append("\[")
                            Else
                                Dim strSet = strPattern.Substring(i + 1, j - i - 1)
                                Dim blnNeg = strSet.StartsWith("^")
                                If blnNeg Then strSet = strSet.Substring(1)
                                sb.Append("[").Append(If(blnNeg, "^", "")).Append(strSet.Replace("\", "\\").Replace("[", "\[")).Append("]")
                                i = j
                            End If
                        Case Else : sb.Append(Regex.Escape(c.ToString()))
                    End Select
                    i += 1
                End While
                Return New Regex(sb.Append("$").ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant)
            End Function)
    End Function
End Class
