' Stand-in for Microsoft SQL Server: one client connection speaking TDS 7.4 as SqlClient uses it:
' PRELOGIN (no encryption), LOGIN7, SQL batches, RPC sp_executesql with typed parameters,
' attention, local transactions (begin, commit, rollback); replies with COLMETADATA/ROW
' (+ TABNAME/COLINFO in browse mode), DONE counts and ERROR tokens.

Imports System.Net.Sockets

''' <summary>
''' Serves one TCP client: Run reads whole TDS messages, dispatches on the packet type to pre-login,
''' login, SQL batch, RPC, attention or transaction handling, and sends one reply message for each.
''' Login opens the database and creates the SqlSession that later requests use. Respond gathers
''' everything a request writes into m_objOut, including what arrives through this class's
''' IResultSink methods, and closes it with the final DONE or DONEPROC. An open transaction is
''' rolled back when the connection ends.
''' </summary>
Friend Class TdsSession
    Implements IResultSink

    Private ReadOnly m_objClient As TcpClient
    Private ReadOnly m_objPackets As TdsPackets
    Private m_objSql As SqlSession
    Private m_objOut As TdsWriter
    Private m_blnRpc As Boolean
    Private m_intDoneStatusPos As Integer = -1

    ' SQL_Latin1_General_CP1_CI_AS
    Private Shared ReadOnly s_arrCollation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Const TYPE_REPLY As Byte = 4

    Public Sub New(objClient As TcpClient)
        m_objClient = objClient
        m_objPackets = New TdsPackets(objClient.GetStream())
    End Sub

    Public Sub Run()
        Try
            Do
                Dim bytType As Byte, bytStatus As Byte
                Dim arrData = m_objPackets.ReadMessage(bytType, bytStatus)
                If arrData Is Nothing Then Exit Do
                If (bytStatus And &H18) <> 0 AndAlso m_objSql IsNot Nothing Then m_objSql.Reset()
                Select Case bytType
                    Case &H12 : SendPrelogin()
                    Case &H10 : HandleLogin(arrData)
                    Case &H1 : Respond(False, Sub() HandleBatch(arrData))
                    Case &H3 : Respond(True, Sub() HandleRpc(arrData))
                    ' Attention is acknowledged at once, and nothing is cancelled, since each
                    ' request runs to completion before the next message is read; SQL Server
                    ' instead stops the running batch.
                    Case &H6
                        Dim w As New TdsWriter()
                        WriteDone(w, &HFD, &H20, 0, 0)
                        m_objPackets.WriteMessage(TYPE_REPLY, w.ToArray())
                    Case &HE : Respond(False, Sub() HandleTransaction(arrData))
                    Case Else
                        Exit Do
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("connection dropped: " & ex.ToString())
        Finally
            If m_objSql IsNot Nothing AndAlso m_objSql.InTransaction Then m_objSql.EndTransaction(False)
            m_objClient.Close()
        End Try
    End Sub

    ' ---- pre-login and login ----

    Private Sub SendPrelogin()
        ' options: VERSION, ENCRYPTION (not supported), INSTOPT, MARS; then their data
        Dim arrOptions = {New Byte() {0, &HF, 0, &H7, &HD0, 0, 0}, New Byte() {1, 2}, New Byte() {2, 0}, New Byte() {4, 0}}
        ' Unlike SQL Server, which can negotiate TLS during pre-login, this reply never enables
        ' encryption, so a client that requires encryption cannot connect.
        Dim w As New TdsWriter()
        Dim intOffset = arrOptions.Length * 5 + 1
        For Each opt In arrOptions
            w.WriteByte(opt(0))
            w.WriteByte(intOffset >> 8) : w.WriteByte(intOffset And &HFF)
            w.WriteByte(0) : w.WriteByte(opt.Length - 1)
            intOffset += opt.Length - 1
        Next
        w.WriteByte(&HFF)
        For Each opt In arrOptions
            w.Buffer.Write(opt, 1, opt.Length - 1)
        Next
        m_objPackets.WriteMessage(TYPE_REPLY, w.ToArray())
    End Sub

    Private Sub HandleLogin(arrData As Byte())
        ' The user name and password in LOGIN7 are never read, so any login is accepted, whereas
        ' SQL Server authenticates it.
        Dim r As New TdsReader(arrData, 8)
        Dim intPacketSize = r.ReadInt()
        r.Pos = 68
        Dim intDbOffset = r.ReadUShort(), intDbLen = r.ReadUShort()
        r.Pos = intDbOffset
        ' With no database named in LOGIN7, the session opens master, which is an ordinary
        ' database of this store, not the login's default database that SQL Server would use.
        Dim strDb = If(intDbLen = 0, "master", r.ReadUnicode(intDbLen))
        Dim w As New TdsWriter()
        Try
            m_objSql = New SqlSession(Database.Open(strDb))
        Catch ex As SqlError
            WriteError(w, ex)
            WriteDone(w, &HFD, 2, 0, 0)
            m_objPackets.WriteMessage(TYPE_REPLY, w.ToArray())
            Return
        End Try
        intPacketSize = Math.Max(512, Math.Min(32767, If(intPacketSize <= 0, 4096, intPacketSize)))
        w.WriteToken(&HE3, Sub(b)
                               b.WriteByte(1) : b.WriteBVarChar(m_objSql.Db.Name) : b.WriteBVarChar("master")
                           End Sub)
        w.WriteToken(&HE3, Sub(b)
                               b.WriteByte(7) : b.WriteByte(5) : b.WriteBytes(s_arrCollation) : b.WriteByte(0)
                           End Sub)
        w.WriteToken(&HAD, Sub(b)
                               b.WriteByte(1)
                               b.WriteBytes({&H74, 0, 0, &H4})
                               b.WriteBVarChar("Microsoft SQL Server")
                               b.WriteBytes({&HF, 0, &H7, &HD0})
                           End Sub)
        w.WriteToken(&HE3, Sub(b)
                               b.WriteByte(4) : b.WriteBVarChar(intPacketSize.ToString()) : b.WriteBVarChar("4096")
                           End Sub)
        WriteDone(w, &HFD, 0, 0, 0)
        m_objPackets.WriteMessage(TYPE_REPLY, w.ToArray())
        m_objPackets.PacketSize = intPacketSize
    End Sub

    ' ---- requests ----

    ''' <summary>Runs a request and sends its whole reply: results, then ERROR on failure, then the
    ''' final DONE (batch) or RETURNSTATUS + DONEPROC (RPC).</summary>
    Private Sub Respond(blnRpc As Boolean, actRun As Action)
        m_objOut = New TdsWriter()
        m_blnRpc = blnRpc
        m_intDoneStatusPos = -1
        Dim intError = 0
        Try
            If m_objSql Is Nothing Then Throw New SqlError(18456, "Login failed.", 14)
            actRun()
        Catch ex As SqlError
            WriteError(m_objOut, ex)
            intError = 2
        Catch ex As Exception
            Console.Error.WriteLine("internal error: " & ex.ToString())
            WriteError(m_objOut, New SqlError(50000, ex.Message))
            intError = 2
        End Try
        If blnRpc Then
            m_objOut.WriteByte(&H79) : m_objOut.WriteInt(If(intError = 0, 0, -6))
            WriteDone(m_objOut, &HFE, intError, 0, 0)
        ElseIf intError = 0 AndAlso m_intDoneStatusPos >= 0 AndAlso m_intDoneStatusPos + 12 = m_objOut.Position Then
            ' the last statement's DONE becomes the final one
            m_objOut.Buffer.Position = m_intDoneStatusPos
            m_objOut.WriteByte(m_objOut.Buffer.GetBuffer()(m_intDoneStatusPos) And &HFE)
            m_objOut.Buffer.Position = m_objOut.Buffer.Length
        Else
            WriteDone(m_objOut, &HFD, intError, 0, 0)
        End If
        m_objPackets.WriteMessage(TYPE_REPLY, m_objOut.ToArray())
        m_objOut = Nothing
    End Sub

    Private Shared Sub SkipAllHeaders(r As TdsReader)
        Dim intLen = r.ReadInt()
        r.Pos += intLen - 4
    End Sub

    Private Sub HandleBatch(arrData As Byte())
        Dim r As New TdsReader(arrData)
        SkipAllHeaders(r)
        m_objSql.ExecuteBatch(r.ReadUnicode(r.Remaining \ 2), Nothing, Me)
    End Sub

    ''' <summary>Transaction manager request: begin, commit or rollback of a local transaction,
    ''' answered with the ENVCHANGE that carries the transaction's descriptor.</summary>
    Private Sub HandleTransaction(arrData As Byte())
        Dim r As New TdsReader(arrData)
        SkipAllHeaders(r)
        Dim intRequest = r.ReadUShort()
        If intRequest < 5 OrElse intRequest > 8 OrElse intRequest = 6 Then Throw New SqlError(50000, "Distributed transactions and savepoints are not supported by this server.")
        If intRequest = 5 Then m_objSql.BeginTransaction() Else m_objSql.EndTransaction(intRequest = 7)
        m_objOut.WriteToken(&HE3, Sub(b)
                                      ' types 8, 9, 10: begin, commit, rollback; the descriptor is the new value on begin, the old one after
                                      b.WriteByte(If(intRequest = 5, 8, intRequest + 2))
                                      If intRequest <> 5 Then b.WriteByte(0)
                                      ' Every transaction gets the same descriptor 1, where SQL
                                      ' Server gives each transaction its own.
                                      b.WriteByte(8) : b.WriteLong(1)
                                      If intRequest = 5 Then b.WriteByte(0)
                                  End Sub)
    End Sub

    Private Sub HandleRpc(arrData As Byte())
        Dim r As New TdsReader(arrData)
        SkipAllHeaders(r)
        Dim intNameLen = r.ReadUShort()
        Dim strProc As String
        If intNameLen = &HFFFF Then
            Dim intId = r.ReadUShort()
            ' A procedure sent by number is recognised only for 10, which TDS assigns to
            ' sp_executesql; the others fail below as missing, while SQL Server runs them
            ' (sp_prepare, sp_execute and the like).
            strProc = If(intId = 10, "sp_executesql", "procedure " & intId)
        Else
            strProc = r.ReadUnicode(intNameLen)
        End If
        r.ReadUShort() ' option flags
        Dim lstParams As New List(Of KeyValuePair(Of String, ParamValue))
        While r.Remaining > 0
            Dim b = r.ReadByte()
            If b = &H80 OrElse b = &HFF Then Exit While ' further RPCs of a batch: not used by the client
            r.Pos -= 1
            Dim strName = r.ReadBVarChar()
            r.ReadByte() ' status flags (output parameters are not returned)
            lstParams.Add(New KeyValuePair(Of String, ParamValue)(strName, ReadParam(r)))
        End While
        Select Case strProc.ToLowerInvariant()
            Case "sp_executesql"
                If lstParams.Count = 0 Then Throw New SqlError(201, "Procedure or function 'sp_executesql' expects parameter '@statement', which was not supplied.")
                Dim dic As New Dictionary(Of String, ParamValue)(StringComparer.OrdinalIgnoreCase)
                ' The second parameter, the declaration list, is skipped. Types come from each
                ' value's TYPE_INFO and undeclared names are not rejected, whereas SQL Server
                ' checks the values against that declaration.
                For Each kv In lstParams.Skip(2)
                    dic(kv.Key) = kv.Value
                Next
                m_objSql.ExecuteBatch(CStr(lstParams(0).Value.Value), dic, Me)
            Case "sp_reset_connection"
                m_objSql.Reset()
            Case Else
                Throw New SqlError(2812, "Could not find stored procedure '" & strProc & "'.")
        End Select
    End Sub

    ''' <summary>Reads one RPC parameter: TYPE_INFO and value, as the T-SQL type and a .NET value.</summary>
    Private Shared Function ReadParam(r As TdsReader) As ParamValue
        Dim bytType = r.ReadByte()
        Dim p As New ParamValue()
        Select Case bytType
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN BITN FLTN MONEYN DATETIMEN GUID
                r.ReadByte()
                Dim n = r.ReadByte()
                Dim arr = r.ReadBytes(n)
                Select Case bytType
                    Case &H26 : p.Type = New SqlType(If(n = 8, TK.BigInt, TK.Int))
                    Case &H68 : p.Type = New SqlType(TK.Bit)
                    Case &H6D : p.Type = New SqlType(TK.Float)
                    Case &H6E : p.Type = New SqlType(TK.Money) With {.Scale = 4}
                    Case &H6F : p.Type = New SqlType(TK.DateTime)
                    Case Else : p.Type = New SqlType(TK.Text, 36)
                End Select
                If n > 0 Then p.Value = FixedValue(bytType, arr)
            Case &H6A, &H6C ' DECIMALN NUMERICN
                r.ReadByte()
                p.Type = New SqlType(TK.Decimal) With {.Precision = r.ReadByte(), .Scale = r.ReadByte()}
                Dim n = r.ReadByte()
                If n > 0 Then
                    Dim blnPositive = r.ReadByte() = 1
                    Dim arr = r.ReadBytes(n - 1)
                    Dim arrInts(3) As Integer
                    Buffer.BlockCopy(arr, 0, arrInts, 0, Math.Min(arr.Length, 16))
                    p.Value = New Decimal(arrInts(0), arrInts(1), arrInts(2), Not blnPositive, CByte(p.Type.Scale))
                End If
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' character and binary types
                Dim intMax = r.ReadUShort()
                Dim blnText = bytType <> &HA5 AndAlso bytType <> &HAD
                If blnText Then r.ReadBytes(5)
                Dim arr As Byte()
                If intMax = &HFFFF Then
                    arr = r.ReadPlp()
                Else
                    Dim n = r.ReadUShort()
                    arr = If(n = &HFFFF, Nothing, r.ReadBytes(n))
                End If
                Dim blnUnicode = bytType = &HE7 OrElse bytType = &HEF
                p.Type = New SqlType(If(blnText, TK.Text, TK.Binary), If(intMax = &HFFFF, -1, If(blnUnicode, intMax \ 2, intMax)))
                ' varchar values are decoded as code page 1252 whatever collation the client sent,
                ' because the collation bytes read above are discarded, while SQL Server decodes
                ' them by that collation's code page.
                If arr IsNot Nothing Then p.Value = If(Not blnText, CObj(arr), If(blnUnicode, Encoding.Unicode.GetString(arr), Encoding.GetEncoding(1252).GetString(arr)))
            Case &H63, &H23, &H22 ' NTEXT TEXT IMAGE: the client sends statements over 4000 characters as NTEXT
                r.ReadInt()
                If bytType <> &H22 Then r.ReadBytes(5)
                Dim n = r.ReadInt()
                p.Type = New SqlType(If(bytType = &H22, TK.Binary, TK.Text), -1)
                If n <> -1 Then
                    Dim arr = r.ReadBytes(n)
                    p.Value = If(bytType = &H22, CObj(arr), If(bytType = &H63, Encoding.Unicode.GetString(arr), Encoding.GetEncoding(1252).GetString(arr)))
                End If
            Case &H1F ' NULL type
                p.Type = SqlType.Unknown
            Case Else
                Throw New SqlError(8009, "The incoming tabular data stream (TDS) remote procedure call (RPC) protocol stream is incorrect. Parameter type 0x" & bytType.ToString("X2") & " is not supported by this server.")
        End Select
        Return p
    End Function

    Private Shared Function FixedValue(bytType As Byte, a As Byte()) As Object
        Select Case bytType
            Case &H68 : Return a(0) <> 0
            Case &H6D : Return If(a.Length = 4, CDbl(BitConverter.ToSingle(a, 0)), BitConverter.ToDouble(a, 0))
            Case &H6E
                Dim lng = If(a.Length = 4, CLng(BitConverter.ToInt32(a, 0)), (CLng(BitConverter.ToInt32(a, 0)) << 32) Or BitConverter.ToUInt32(a, 4))
                Return CDec(lng) / 10000D
            Case &H6F
                If a.Length = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(a, 0)).AddMinutes(BitConverter.ToUInt16(a, 2))
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(a, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(a, 4) * 10 / 3.0))
            Case &H24 : Return New Guid(a)
            Case Else
                Select Case a.Length
                    Case 1 : Return CInt(a(0))
                    Case 2 : Return CInt(BitConverter.ToInt16(a, 0))
                    Case 4 : Return BitConverter.ToInt32(a, 0)
                    Case Else : Return BitConverter.ToInt64(a, 0)
                End Select
        End Select
    End Function

    ' ---- replies ----

    Private Class ColOut
        Public TdsType As Byte
        Public MaxLen As Integer
        Public Precision, Scale As Byte
        Public Plp, Nullable As Boolean
    End Class

    ''' <summary>A column without NULLs (NOT NULL, and no NULL in the rows) goes out as the fixed
    ''' type (INT4, BIT, ...): the client reads non-nullable columns in that form.</summary>
    Private Shared Function ChooseType(c As ColInfo, lstRows As List(Of Object()), i As Integer) As ColOut
        Dim o = ChooseNullableType(c, lstRows, i)
        o.Nullable = c.Nullable OrElse (lstRows IsNot Nothing AndAlso lstRows.Any(Function(r) r(i) Is Nothing OrElse IsDBNull(r(i))))
        If Not o.Nullable Then
            Select Case o.TdsType
                Case &H26 : o.TdsType = CByte(If(o.MaxLen = 8, &H7F, &H38))
                Case &H68 : o.TdsType = &H32
                Case &H6D : o.TdsType = &H3E
                Case &H6E : o.TdsType = &H3C
                Case &H6F : o.TdsType = &H3D
            End Select
        End If
        Return o
    End Function

    Public Sub ResultSet(lstCols As List(Of ColInfo), lstRows As List(Of Object())) Implements IResultSink.ResultSet
        ' written aside first, so that a failure leaves no half result set in the reply
        Dim w As New TdsWriter()
        WriteResultSet(w, lstCols, lstRows)
        w.Buffer.WriteTo(m_objOut.Buffer)
    End Sub

    Private Sub WriteResultSet(w As TdsWriter, lstCols As List(Of ColInfo), lstRows As List(Of Object()))
        Dim lstOut = lstCols.Select(Function(c, i) ChooseType(c, lstRows, i)).ToList()
        w.WriteByte(&H81)
        w.WriteUShort(lstCols.Count)
        For i = 0 To lstCols.Count - 1
            Dim c = lstCols(i), o = lstOut(i)
            w.WriteUInt(0)
            Dim intFlags = If(o.Nullable, 1, 0)
            If c.IsIdentity Then intFlags = intFlags Or &H10 Else If c.BaseTable IsNot Nothing Then intFlags = intFlags Or &H8
            w.WriteUShort(intFlags)
            w.WriteByte(o.TdsType)
            Select Case o.TdsType
                ' Every character column is described with this one fixed collation rather than
                ' the column's own collation as in SQL Server.
                Case &HE7 : w.WriteUShort(If(o.Plp, &HFFFF, o.MaxLen)) : w.WriteBytes(s_arrCollation)
                Case &HA5 : w.WriteUShort(If(o.Plp, &HFFFF, o.MaxLen))
                Case &H6A : w.WriteByte(17) : w.WriteByte(o.Precision) : w.WriteByte(o.Scale)
                Case &H38, &H7F, &H32, &H3E, &H3C, &H3D ' fixed-length types have no length
                Case Else : w.WriteByte(o.MaxLen)
            End Select
            w.WriteBVarChar(c.Name)
        Next
        If m_objSql.BrowseMode Then WriteBrowseInfo(w, lstCols)
        If lstRows Is Nothing Then Return
        For Each row In lstRows
            w.WriteByte(&HD1)
            For i = 0 To lstCols.Count - 1
                WriteValue(w, lstOut(i), row(i))
            Next
        Next
    End Sub

    ''' <summary>TABNAME and COLINFO: base tables, key columns and base names, which
    ''' SqlCommandBuilder needs to write INSERT/UPDATE/DELETE commands.</summary>
    Private Sub WriteBrowseInfo(w As TdsWriter, lstCols As List(Of ColInfo))
        Dim lstTables = lstCols.Where(Function(c) c.BaseTable IsNot Nothing).Select(Function(c) c.BaseTable).Distinct(StringComparer.OrdinalIgnoreCase).ToList()
        w.WriteToken(&HA4, Sub(b)
                               For Each t In lstTables
                                   b.WriteByte(1) : b.WriteUSVarChar(t)
                               Next
                           End Sub)
        w.WriteToken(&HA5, Sub(b)
                               For i = 0 To lstCols.Count - 1
                                   Dim c = lstCols(i)
                                   b.WriteByte(i + 1)
                                   If c.BaseTable Is Nothing Then
                                       b.WriteByte(0) : b.WriteByte(&H4)
                                   Else
                                       b.WriteByte(lstTables.FindIndex(Function(t) String.Equals(t, c.BaseTable, StringComparison.OrdinalIgnoreCase)) + 1)
                                       Dim blnRenamed = Not String.Equals(c.Name, c.BaseColumn, StringComparison.Ordinal)
                                       b.WriteByte(If(c.IsKey, &H8, 0) Or If(blnRenamed, &H20, 0))
                                       If blnRenamed Then b.WriteBVarChar(c.BaseColumn)
                                   End If
                               Next
                           End Sub)
    End Sub

    ''' <summary>The TDS type of a result column: from its T-SQL type, or from the values when the
    ''' type is not known (NULL literals); text longer than 4000 characters goes out as nvarchar(max).</summary>
    Private Shared Function ChooseNullableType(c As ColInfo, lstRows As List(Of Object()), i As Integer) As ColOut
        Dim k = c.Type.Kind
        If k = TK.Unknown AndAlso lstRows IsNot Nothing Then
            Dim v = lstRows.Select(Function(r) r(i)).FirstOrDefault(Function(x) x IsNot Nothing AndAlso Not IsDBNull(x))
            If TypeOf v Is String Then k = TK.Text
            If TypeOf v Is Double Then k = TK.Float
            If TypeOf v Is Byte() Then k = TK.Binary
            If TypeOf v Is Long OrElse TypeOf v Is Integer Then k = TK.Int
            If TypeOf v Is Boolean Then k = TK.Bit
            If TypeOf v Is DateTime Then k = TK.DateTime
            If TypeOf v Is Decimal Then k = TK.Float
        End If
        Select Case k
            Case TK.BigInt : Return New ColOut With {.TdsType = &H26, .MaxLen = 8}
            Case TK.Bit : Return New ColOut With {.TdsType = &H68, .MaxLen = 1}
            Case TK.Float : Return New ColOut With {.TdsType = &H6D, .MaxLen = 8}
            Case TK.Money : Return New ColOut With {.TdsType = &H6E, .MaxLen = 8}
            Case TK.DateTime : Return New ColOut With {.TdsType = &H6F, .MaxLen = 8}
            Case TK.Decimal : Return New ColOut With {.TdsType = &H6A, .Precision = CByte(Math.Max(1, Math.Min(38, c.Type.Precision))), .Scale = CByte(Math.Max(0, Math.Min(c.Type.Scale, 38)))}
            Case TK.Text, TK.Binary
                Dim blnText = k = TK.Text
                Dim intUnit = If(blnText, 2, 1)
                Dim intDecl = c.Type.Length
                Dim intLongest = 0
                If lstRows IsNot Nothing Then
                    For Each r In lstRows
                        Dim v = r(i)
                        If v Is Nothing OrElse IsDBNull(v) Then Continue For
                        intLongest = Math.Max(intLongest, If(blnText, ToText(v).Length, If(TypeOf v Is Byte(), DirectCast(v, Byte()).Length, 8000)))
                    Next
                End If
                Dim o As New ColOut With {.TdsType = CByte(If(blnText, &HE7, &HA5))}
                If intDecl < 0 OrElse intLongest * intUnit > 8000 Then
                    o.Plp = True
                Else
                    o.MaxLen = Math.Max(If(intDecl > 0, intDecl, 4000), intLongest) * intUnit
                    If o.MaxLen > 8000 Then o.MaxLen = 8000
                End If
                Return o
            Case Else
                Dim blnBig = lstRows IsNot Nothing AndAlso lstRows.Any(Function(r) (TypeOf r(i) Is Long) AndAlso (CLng(r(i)) > Integer.MaxValue OrElse CLng(r(i)) < Integer.MinValue))
                Return New ColOut With {.TdsType = &H26, .MaxLen = If(blnBig, 8, 4)}
        End Select
    End Function

    Private Shared Function ToText(v As Object) As String
        If TypeOf v Is DateTime Then Return CDate(v).ToString(TsqlFunction.DATE_FORMAT, Globalization.CultureInfo.InvariantCulture)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(DirectCast(v, Byte()))
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        Return System.Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Sub WriteValue(w As TdsWriter, o As ColOut, v As Object)
        Dim blnNull = v Is Nothing OrElse IsDBNull(v)
        Dim ci = Globalization.CultureInfo.InvariantCulture
        Select Case o.TdsType
            Case &HE7, &HA5
                Dim arr As Byte() = Nothing
                If Not blnNull Then arr = If(o.TdsType = &HE7, Encoding.Unicode.GetBytes(ToText(v)), If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.UTF8.GetBytes(ToText(v))))
                If o.Plp Then
                    If arr Is Nothing Then w.WriteLong(-1) : Return
                    w.WriteLong(arr.Length)
                    If arr.Length > 0 Then w.WriteInt(arr.Length) : w.WriteBytes(arr)
                    w.WriteInt(0)
                Else
                    If arr Is Nothing Then w.WriteUShort(&HFFFF) : Return
                    w.WriteUShort(arr.Length) : w.WriteBytes(arr)
                End If
                Return
        End Select
        If blnNull Then w.WriteByte(0) : Return
        Dim blnFixed = Not o.Nullable AndAlso o.TdsType <> &H6A
        Select Case o.TdsType
            Case &H26, &H38, &H7F
                Dim lng = If(TypeOf v Is String, Long.Parse(CStr(v).Trim(), ci), System.Convert.ToInt64(v, ci))
                If Not blnFixed Then w.WriteByte(o.MaxLen)
                If o.MaxLen = 8 Then w.WriteLong(lng) Else w.WriteInt(CInt(lng))
            Case &H68, &H32
                Dim bln As Boolean
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim()
                    bln = s.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse (Double.TryParse(s, Globalization.NumberStyles.Float, ci, Nothing) AndAlso Double.Parse(s, ci) <> 0)
                Else
                    bln = System.Convert.ToDouble(v, ci) <> 0
                End If
                If Not blnFixed Then w.WriteByte(1)
                w.WriteByte(If(bln, 1, 0))
            Case &H6D, &H3E
                If Not blnFixed Then w.WriteByte(8)
                w.WriteBytes(BitConverter.GetBytes(System.Convert.ToDouble(v, ci)))
            Case &H6E, &H3C
                Dim lng = CLng(Math.Round(ToDecimal(v) * 10000D))
                If Not blnFixed Then w.WriteByte(8)
                w.WriteInt(CInt(lng >> 32)) : w.WriteUInt(CUInt(lng And &HFFFFFFFFL))
            Case &H6F, &H3D
                Dim dtm = If(TypeOf v Is DateTime, CDate(v), TsqlFunction.ToDate(v, 0))
                Dim intDays = CInt((dtm.Date - New DateTime(1900, 1, 1)).TotalDays)
                Dim lngTicks = CLng(Math.Round(dtm.TimeOfDay.TotalMilliseconds * 0.3))
                If lngTicks >= 25920000L Then intDays += 1 : lngTicks = 0
                If Not blnFixed Then w.WriteByte(8)
                w.WriteInt(intDays) : w.WriteUInt(CUInt(lngTicks))
            Case &H6A
                Dim d = Math.Round(ToDecimal(v), o.Scale, MidpointRounding.AwayFromZero)
                Dim arrBits = Decimal.GetBits(Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, o.Scale))))
                w.WriteByte(17) : w.WriteByte(If(d < 0, 0, 1))
                w.WriteInt(arrBits(0)) : w.WriteInt(arrBits(1)) : w.WriteInt(arrBits(2)) : w.WriteInt(0)
        End Select
    End Sub

    Private Shared Function ToDecimal(v As Object) As Decimal
        If TypeOf v Is String Then Return Decimal.Parse(CStr(v).Trim(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture)
        Return System.Convert.ToDecimal(v, Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub Done(lngCount As Long?, intCurCmd As Integer) Implements IResultSink.Done
        Dim intStatus = 1 Or If(lngCount.HasValue, &H10, 0)
        m_intDoneStatusPos = m_objOut.Position + 1
        WriteDone(m_objOut, If(m_blnRpc, &HFF, &HFD), intStatus, intCurCmd, If(lngCount, 0))
    End Sub

    Private Shared Sub WriteDone(w As TdsWriter, bytToken As Byte, intStatus As Integer, intCurCmd As Integer, lngCount As Long)
        w.WriteByte(bytToken)
        w.WriteUShort(intStatus)
        w.WriteUShort(intCurCmd)
        w.WriteLong(lngCount)
    End Sub

    Private Shared Sub WriteError(w As TdsWriter, ex As SqlError)
        w.WriteToken(&HAA, Sub(b)
                               b.WriteInt(ex.Number)
                               b.WriteByte(1)
                               b.WriteByte(ex.Severity)
                               b.WriteUSVarChar(ex.Message)
                               ' The server name is always SqlServer, the procedure name empty and
                               ' the line number 1, where SQL Server reports its instance name and
                               ' the failing statement's procedure and line.
                               b.WriteBVarChar("SqlServer")
                               b.WriteBVarChar("")
                               b.WriteInt(1)
                           End Sub)
    End Sub
End Class
