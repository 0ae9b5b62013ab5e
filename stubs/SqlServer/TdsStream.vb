' Stand-in for Microsoft SQL Server: TDS packet framing (8-byte headers, messages split at the
' negotiated packet size) and little-endian readers/writers for TDS tokens.

Imports System.Net.Sockets

''' <summary>
''' Frames TDS messages over a stream and encodes their contents. ReadMessage joins packet bodies
''' until a packet has the end-of-message status bit set, and keeps the first packet's type and
''' status. WriteMessage splits data into packets of at most PacketSize bytes, each with a rolling
''' packet id. TdsReader and TdsWriter read and build the little-endian token bodies carried inside
''' those messages.
''' </summary>
Friend Class TdsPackets
    Private ReadOnly m_objStream As Stream
    Private m_bytPacketId As Byte
    Public PacketSize As Integer = 4096

    Public Sub New(objStream As Stream)
        m_objStream = objStream
    End Sub

    ''' <summary>Reads one message (all packets up to end-of-message); Nothing when the client has gone.
    ''' bytStatus is the first packet's status (it carries the reset-connection flag).</summary>
    Public Function ReadMessage(ByRef bytType As Byte, ByRef bytStatus As Byte) As Byte()
        Dim ms As New MemoryStream()
        Dim blnFirst = True
        Do
            Dim arrHead = ReadExact(8)
            If arrHead Is Nothing Then Return Nothing
            Dim intLen = (CInt(arrHead(2)) << 8) Or arrHead(3)
            If intLen < 8 Then Return Nothing
            Dim arrBody = ReadExact(intLen - 8)
            If arrBody Is Nothing Then Return Nothing
            If blnFirst Then bytType = arrHead(0) : bytStatus = arrHead(1) : blnFirst = False
            ms.Write(arrBody, 0, arrBody.Length)
            If (arrHead(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function ReadExact(intCount As Integer) As Byte()
        Dim arr(intCount - 1) As Byte
        Dim intDone = 0
        While intDone < intCount
            Dim n = m_objStream.Read(arr, intDone, intCount - intDone)
            If n <= 0 Then Return Nothing
            intDone += n
        End While
        Return arr
    End Function

    ''' <summary>Sends a message as packets of at most PacketSize bytes.</summary>
    Public Sub WriteMessage(bytType As Byte, arrData As Byte())
        Dim intMax = PacketSize - 8
        Dim intPos = 0
        Do
            Dim n = Math.Min(intMax, arrData.Length - intPos)
            Dim blnLast = intPos + n >= arrData.Length
            Dim arrPacket(n + 7) As Byte
            arrPacket(0) = bytType
            arrPacket(1) = If(blnLast, CByte(1), CByte(0))
            arrPacket(2) = CByte((n + 8) >> 8)
            arrPacket(3) = CByte((n + 8) And &HFF)
            m_bytPacketId = CByte((m_bytPacketId + 1) And &HFF)
            ' Header bytes 4-5 (the SPID) and byte 7 (the window) stay zero in this stub, whereas
            ' SQL Server puts the session's SPID in bytes 4-5 of every packet it sends.
            arrPacket(6) = m_bytPacketId
            Buffer.BlockCopy(arrData, intPos, arrPacket, 8, n)
            m_objStream.Write(arrPacket, 0, arrPacket.Length)
            intPos += n
            If blnLast Then Exit Do
        Loop
        m_objStream.Flush()
    End Sub
End Class

Friend Class TdsReader
    Private ReadOnly m_arr As Byte()
    Public Pos As Integer

    Public Sub New(arr As Byte(), Optional intPos As Integer = 0)
        m_arr = arr
        Pos = intPos
    End Sub

    Public ReadOnly Property Remaining As Integer
        Get
            Return m_arr.Length - Pos
        End Get
    End Property

    Public Function ReadByte() As Byte
        Pos += 1
        Return m_arr(Pos - 1)
    End Function

    Public Function ReadUShort() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(m_arr, Pos - 2)
    End Function

    Public Function ReadInt() As Integer
        Pos += 4
        Return BitConverter.ToInt32(m_arr, Pos - 4)
    End Function

    Public Function ReadLong() As Long
        Pos += 8
        Return BitConverter.ToInt64(m_arr, Pos - 8)
    End Function

    Public Function ReadBytes(n As Integer) As Byte()
        Dim a(n - 1) As Byte
        Buffer.BlockCopy(m_arr, Pos, a, 0, n)
        Pos += n
        Return a
    End Function

    Public Function ReadUnicode(intChars As Integer) As String
        Dim s = Encoding.Unicode.GetString(m_arr, Pos, intChars * 2)
        Pos += intChars * 2
        Return s
    End Function

    Public Function ReadBVarChar() As String
        Return ReadUnicode(ReadByte())
    End Function

    ''' <summary>A PLP value (8-byte total length, then chunks ending with a zero-length chunk).</summary>
    Public Function ReadPlp() As Byte()
        Dim lngTotal = ReadLong()
        If lngTotal = -1 Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim n = ReadInt()
            If n = 0 Then Exit Do
            ms.Write(m_arr, Pos, n)
            Pos += n
        Loop
        Return ms.ToArray()
    End Function
End Class

Friend Class TdsWriter
    Public ReadOnly Buffer As New MemoryStream()

    Public Sub WriteByte(b As Integer)
        Buffer.WriteByte(CByte(b And &HFF))
    End Sub

    Public Sub WriteUShort(v As Integer)
        WriteBytes(BitConverter.GetBytes(CUShort(v And &HFFFF)))
    End Sub

    Public Sub WriteInt(v As Integer)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteUInt(v As UInteger)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteLong(v As Long)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteBytes(a As Byte())
        Buffer.Write(a, 0, a.Length)
    End Sub

    Public Sub WriteUnicode(s As String)
        WriteBytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub WriteBVarChar(s As String)
        If s.Length > 255 Then s = s.Substring(0, 255)
        WriteByte(s.Length)
        WriteUnicode(s)
    End Sub

    Public Sub WriteUSVarChar(s As String)
        WriteUShort(s.Length)
        WriteUnicode(s)
    End Sub

    Public ReadOnly Property Position As Integer
        Get
            Return CInt(Buffer.Position)
        End Get
    End Property

    ''' <summary>Writes a token whose body is preceded by its 2-byte length.</summary>
    Public Sub WriteToken(bytToken As Byte, actBody As Action(Of TdsWriter))
        Dim body As New TdsWriter()
        actBody(body)
        WriteByte(bytToken)
        WriteUShort(CInt(body.Buffer.Length))
        body.Buffer.WriteTo(Buffer)
    End Sub

    Public Function ToArray() As Byte()
        Return Buffer.ToArray()
    End Function
End Class
