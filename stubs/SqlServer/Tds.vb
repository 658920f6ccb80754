' A stand-in for SQL Server, written for GalroNex: the TDS 7.4 side (packets, tokens, values)
' that Mono's System.Data.SqlClient speaks.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics

''' <summary>One client message: its packet type, the status of its first packet and its payload.</summary>
Class TdsMessage
    Public Type As Integer
    Public Status As Integer
    Public Data As Byte()
End Class

''' <summary>Reads and writes TDS packets on one client socket.</summary>
Class TdsChannel
    Private ReadOnly _stream As NetworkStream
    Public PacketSize As Integer = 4096
    Private ReadOnly _header(7) As Byte

    Sub New(stream As NetworkStream)
        _stream = stream
    End Sub

    Public ReadOnly Property DataAvailable As Boolean
        Get
            Return _stream.DataAvailable
        End Get
    End Property

    Private Function ReadExact(buf As Byte(), offset As Integer, count As Integer) As Boolean
        While count > 0
            Dim n = _stream.Read(buf, offset, count)
            If n <= 0 Then Return False
            offset += n : count -= n
        End While
        Return True
    End Function

    ''' <summary>Reads packets up to the end of a message; Nothing when the client has gone.</summary>
    Public Function ReadMessage() As TdsMessage
        Dim msg As New TdsMessage
        Dim body As New MemoryStream
        Dim first = True
        Do
            If Not ReadExact(_header, 0, 8) Then Return Nothing
            Dim length = (CInt(_header(2)) << 8) Or _header(3)
            If first Then msg.Type = _header(0) : msg.Status = _header(1) : first = False
            If length > 8 Then
                Dim part(length - 9) As Byte
                If Not ReadExact(part, 0, part.Length) Then Return Nothing
                body.Write(part, 0, part.Length)
            End If
            If (_header(1) And 1) <> 0 Then Exit Do
        Loop
        msg.Data = body.ToArray()
        Return msg
    End Function

    ''' <summary>Sends a buffer as type-4 packets; the last carries end-of-message when final.</summary>
    Public Sub Send(data As Byte(), count As Integer, final As Boolean, Optional type As Integer = 4)
        Dim room = PacketSize - 8
        Dim offset = 0
        Do
            Dim n = Math.Min(room, count - offset)
            Dim last = final AndAlso offset + n >= count
            Dim packet(n + 7) As Byte
            packet(0) = CByte(type) : packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte((n + 8) >> 8) : packet(3) = CByte((n + 8) And 255)
            ' Every packet goes out with SPID 0 in bytes 4 and 5 and packet ID 1. SQL Server
            ' instead puts the session's SPID there and counts the packet ID up from packet to
            ' packet.
            packet(6) = 1
            Buffer.BlockCopy(data, offset, packet, 8, n)
            _stream.Write(packet, 0, packet.Length)
            offset += n
        Loop While offset < count
    End Sub
End Class

''' <summary>Builds the token stream of one response.</summary>
Class TdsWriter
    Public ReadOnly Buf As New MemoryStream
    ''' <summary>Turkish_CI_AS: LCID 0x041F, ignore case, kana and width.</summary>
    Public Shared ReadOnly Collation As Byte() = {&H1F, &H4, &H0, &HD, &H0}

    Public Sub B(v As Integer)
        Buf.WriteByte(CByte(v And 255))
    End Sub
    Public Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Public Sub U32(v As Long)
        U16(CInt(v And &HFFFF)) : U16(CInt((v >> 16) And &HFFFF))
    End Sub
    Public Sub U64(v As Long)
        U32(v And &HFFFFFFFFL) : U32((v >> 32) And &HFFFFFFFFL)
    End Sub
    Public Sub Bytes(v As Byte())
        Buf.Write(v, 0, v.Length)
    End Sub
    Public Sub BVarChar(s As String)
        If s Is Nothing Then s = ""
        If s.Length > 255 Then s = s.Substring(0, 255)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UsVarChar(s As String)
        If s.Length > 32000 Then s = s.Substring(0, 32000)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        Dim body As New TdsWriter
        body.B(type) : body.BVarChar(newValue) : body.BVarChar(oldValue)
        B(&HE3) : U16(CInt(body.Buf.Length)) : Bytes(body.Buf.ToArray())
    End Sub

    Public Sub EnvCollation()
        B(&HE3) : U16(8) : B(7) : B(5) : Bytes(Collation) : B(0)
    End Sub

    Public Sub Message(isError As Boolean, number As Integer, state As Integer, cls As Integer, text As String, Optional line As Integer = 1)
        Dim body As New TdsWriter
        body.U32(number) : body.B(state) : body.B(cls) : body.UsVarChar(text)
        ' The procedure name is always empty here, and the line is 1 unless a caller passes
        ' another. SQL Server reports the procedure that raised the message and the real line
        ' number in the batch.
        body.BVarChar(Program.ServerName) : body.BVarChar("") : body.U32(line)
        B(If(isError, &HAA, &HAB)) : U16(CInt(body.Buf.Length)) : Bytes(body.Buf.ToArray())
    End Sub

    Public Sub LoginAck()
        Dim body As New TdsWriter
        body.B(1) : body.B(&H74) : body.B(0) : body.B(0) : body.B(4)
        body.BVarChar("Microsoft SQL Server") : body.B(11) : body.B(0) : body.B(&HB) : body.B(&HB8)
        B(&HAD) : U16(CInt(body.Buf.Length)) : Bytes(body.Buf.ToArray())
    End Sub

    ''' <summary>DONE (0xFD), DONEPROC (0xFE) or DONEINPROC (0xFF).</summary>
    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, rows As Long)
        B(token) : U16(status) : U16(curCmd) : U64(rows)
    End Sub

    Public Sub ReturnStatus(v As Integer)
        B(&H79) : U32(v)
    End Sub

    Public Sub ColMetadata(cols As List(Of ResultColumn))
        B(&H81) : U16(cols.Count)
        For Each c In cols
            ' Every column gets user type 0 and flags 1. All columns therefore read as nullable
            ' and none as identity or updatable. SQL Server reports each column's actual flags.
            U32(0) : U16(1)
            Select Case c.Kind
                Case ColKind.Int : B(&H26) : B(c.Size)
                Case ColKind.Bit : B(&H68) : B(1)
                Case ColKind.Float : B(&H6D) : B(c.Size)
                ' Decimal columns are always declared with length 17, and the value writer always
                ' sends 17 bytes, whatever the precision. SQL Server uses 5, 9, 13 or 17 bytes
                ' depending on the precision.
                Case ColKind.Decimal : B(&H6A) : B(17) : B(c.Precision) : B(c.Scale)
                Case ColKind.DateTime : B(&H6F) : B(8)
                ' Text and binary columns declare either 8000 bytes or the max form. SQL Server
                ' instead declares the column's real maximum length, for example 100 bytes for
                ' nvarchar(50).
                Case ColKind.Text : B(&HE7) : U16(If(c.Size > 4000, &HFFFF, 8000)) : Bytes(Collation)
                Case ColKind.Binary : B(&HA5) : U16(If(c.Size > 8000, &HFFFF, 8000))
            End Select
            BVarChar(c.Name)
        Next
    End Sub

    Public Sub Row(cols As List(Of ResultColumn), values As Object())
        B(&HD1)
        For i = 0 To cols.Count - 1
            Value(cols(i), values(i))
        Next
    End Sub

    Private Sub Value(c As ResultColumn, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.Kind
            Case ColKind.Int
                If isNull Then B(0) : Return
                Dim n = Convert.ToInt64(v)
                B(c.Size)
                For k = 0 To c.Size - 1
                    B(CInt((n >> (8 * k)) And 255))
                Next
            Case ColKind.Bit
                If isNull Then B(0) Else B(1) : B(If(CBool(v), 1, 0))
            Case ColKind.Float
                If isNull Then B(0) : Return
                B(c.Size)
                Bytes(If(c.Size = 4, BitConverter.GetBytes(Convert.ToSingle(v)), BitConverter.GetBytes(Convert.ToDouble(v))))
            Case ColKind.Decimal
                If isNull Then B(0) : Return
                Dim d = Convert.ToDecimal(v)
                Dim digits = BigInteger.Parse(Math.Abs(Math.Round(d, c.Scale)).ToString("F" & c.Scale, CultureInfo.InvariantCulture).Replace(".", ""))
                Dim raw = digits.ToByteArray()
                B(17) : B(If(d < 0, 0, 1))
                For k = 0 To 15
                    B(If(k < raw.Length, raw(k), 0))
                Next
            Case ColKind.DateTime
                If isNull Then B(0) : Return
                Dim t = CDate(v)
                Dim days = CInt((t.Date - New Date(1900, 1, 1)).TotalDays)
                Dim ticks = CLng(Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks >= 25920000 Then ticks = 0 : days += 1
                B(8) : U32(days) : U32(ticks)
            Case ColKind.Text
                VarBytes(If(isNull, Nothing, Encoding.Unicode.GetBytes(CStr(v))), c.Size > 4000)
            Case ColKind.Binary
                VarBytes(If(isNull, Nothing, CType(v, Byte())), c.Size > 8000)
        End Select
    End Sub

    ''' <summary>A variable-length value (Nothing is NULL): with a 2-byte length, or as PLP chunks for (max) columns.</summary>
    Private Sub VarBytes(raw As Byte(), isMax As Boolean)
        If raw Is Nothing Then
            If isMax Then U64(-1) Else U16(&HFFFF)
        ElseIf isMax Then
            U64(raw.Length)
            If raw.Length > 0 Then U32(raw.Length) : Bytes(raw)
            U32(0)
        Else
            U16(raw.Length) : Bytes(raw)
        End If
    End Sub
End Class

Enum ColKind
    Int
    Bit
    Float
    [Decimal]
    DateTime
    Text
    Binary
End Enum

''' <summary>A result column as the client sees it.</summary>
Class ResultColumn
    Public Name As String
    Public Kind As ColKind
    Public Size As Integer
    Public Precision As Integer = 38
    Public Scale As Integer
End Class

''' <summary>Reads the parts of client messages: LOGIN7 fields, RPC names and parameter values.</summary>
Class TdsReader
    Private ReadOnly _d As Byte()
    Public Pos As Integer

    Sub New(data As Byte(), Optional start As Integer = 0)
        _d = data : Pos = start
    End Sub

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= _d.Length
        End Get
    End Property

    Public Function B() As Integer
        Pos += 1 : Return _d(Pos - 1)
    End Function
    Public Function U16() As Integer
        Pos += 2 : Return _d(Pos - 2) Or (CInt(_d(Pos - 1)) << 8)
    End Function
    Public Function I32() As Integer
        Pos += 4 : Return BitConverter.ToInt32(_d, Pos - 4)
    End Function
    Public Function I64() As Long
        Pos += 8 : Return BitConverter.ToInt64(_d, Pos - 8)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Buffer.BlockCopy(_d, Pos, r, 0, n) : Pos += n
        Return r
    End Function
    Public Function UcsString(chars As Integer) As String
        Pos += chars * 2 : Return Encoding.Unicode.GetString(_d, Pos - chars * 2, chars * 2)
    End Function
    Public Function BVarChar() As String
        Return UcsString(B())
    End Function

    ''' <summary>Skips ALL_HEADERS at the start of a batch or RPC request.</summary>
    Public Sub SkipAllHeaders()
        If _d.Length >= 4 Then
            Dim total = BitConverter.ToInt32(_d, 0)
            If total >= 4 AndAlso total <= _d.Length Then Pos = total
        End If
    End Sub

    ''' <summary>A LOGIN7 string field by the index of its offset/length pair.</summary>
    Public Function LoginField(index As Integer) As String
        Dim p = 36 + index * 4
        Dim off = _d(p) Or (CInt(_d(p + 1)) << 8)
        Dim len = _d(p + 2) Or (CInt(_d(p + 3)) << 8)
        If len = 0 OrElse off + len * 2 > _d.Length Then Return ""
        Return Encoding.Unicode.GetString(_d, off, len * 2)
    End Function

    ''' <summary>Reads a TYPE_INFO and the value after it, as a .NET value (DBNull for NULL).</summary>
    Public Function TypedValue() As Object
        Dim type = B()
        Select Case type
            Case &H30 : Return CByte(B())
            Case &H34 : Return CShort(U16())
            Case &H38 : Return I32()
            Case &H7F : Return I64()
            Case &H32 : Return B() <> 0
            Case &H3E : Pos += 8 : Return BitConverter.ToDouble(_d, Pos - 8)
            Case &H3B : Pos += 4 : Return CDbl(BitConverter.ToSingle(_d, Pos - 4))
            Case &H3C : Return Money(8)
            Case &H7A : Return Money(4)
            Case &H3D : Return DateTimeValue(8)
            Case &H3A : Return DateTimeValue(4)
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                B()
                Dim len = B()
                If len = 0 Then Return DBNull.Value
                Select Case type
                    Case &H26
                        Select Case len
                            Case 1 : Return CByte(B())
                            Case 2 : Return CShort(U16())
                            Case 4 : Return I32()
                            Case Else : Return I64()
                        End Select
                    Case &H68 : Return B() <> 0
                    Case &H6D
                        If len = 4 Then Pos += 4 : Return CDbl(BitConverter.ToSingle(_d, Pos - 4))
                        Pos += 8 : Return BitConverter.ToDouble(_d, Pos - 8)
                    Case &H6E : Return Money(len)
                    Case &H6F : Return DateTimeValue(len)
                    Case Else : Return New Guid(Bytes(16))
                End Select
            Case &H6A, &H6C
                B() : B()
                Dim scale = B()
                Dim len = B()
                If len = 0 Then Return DBNull.Value
                Dim positive = B() = 1
                Dim mag As New BigInteger(Bytes(len - 1).Concat({CByte(0)}).ToArray())
                Dim d = CDec(mag.ToString()) / CDec(Math.Pow(10, scale))
                Return If(positive, d, -d)
            Case &H28
                Dim len = B()
                If len = 0 Then Return DBNull.Value
                Return New Date(1, 1, 1).AddDays(B() Or (B() << 8) Or (B() << 16))
            Case &H29, &H2A, &H2B
                Dim scale = B()
                Dim len = B()
                If len = 0 Then Return DBNull.Value
                Dim timeLen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim raw = Bytes(timeLen).Concat(New Byte(7 - timeLen) {}).ToArray()
                Dim time = TimeSpan.FromTicks(CLng(BitConverter.ToInt64(raw, 0) * Math.Pow(10, 7 - scale)))
                If type = &H29 Then Return time
                Dim days = B() Or (B() << 8) Or (B() << 16)
                Dim value = New Date(1, 1, 1).AddDays(days).Add(time)
                If type = &H2B Then value = value.AddMinutes(CShort(U16()))
                Return value
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                Dim maxLen = U16()
                Dim coll As Byte() = Nothing
                If type <> &HA5 AndAlso type <> &HAD Then coll = Bytes(5)
                Dim raw As Byte()
                If maxLen = &HFFFF Then
                    raw = Plp()
                Else
                    Dim len = U16()
                    If len = &HFFFF Then Return DBNull.Value
                    raw = Bytes(len)
                End If
                If raw Is Nothing Then Return DBNull.Value
                If type = &HA5 OrElse type = &HAD Then Return raw
                If type = &HE7 OrElse type = &HEF Then Return Encoding.Unicode.GetString(raw)
                Return CodePage(coll).GetString(raw)
            Case &H23, &H63, &H22
                Pos += 4
                Dim coll As Byte() = Nothing
                If type <> &H22 Then coll = Bytes(5)
                Dim len = I32()
                If len = -1 Then Return DBNull.Value
                Dim raw = Bytes(len)
                If type = &H22 Then Return raw
                If type = &H63 Then Return Encoding.Unicode.GetString(raw)
                Return CodePage(coll).GetString(raw)
            Case Else
                ' Parameter types not listed above are refused here, such as xml (0xF1),
                ' sql_variant (0x62) or table-valued parameters, although SQL Server accepts them
                ' in RPC requests.
                Throw New NotSupportedException("The parameter type 0x" & type.ToString("X2") & " is not supported.")
        End Select
    End Function

    Private Function Plp() As Byte()
        Dim total = I64()
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim chunk = I32()
            If chunk = 0 Then Exit Do
            ms.Write(_d, Pos, chunk) : Pos += chunk
        Loop
        Return ms.ToArray()
    End Function

    Private Function Money(len As Integer) As Decimal
        Dim v As Long
        If len = 4 Then
            v = I32()
        Else
            Dim hi = CLng(I32()), lo = CLng(CUInt(I32() And &HFFFFFFFFL))
            v = (hi << 32) Or lo
        End If
        Return CDec(v) / 10000D
    End Function

    Private Function DateTimeValue(len As Integer) As Date
        If len = 4 Then
            Dim days = U16(), minutes = U16()
            Return New Date(1900, 1, 1).AddDays(days).AddMinutes(minutes)
        End If
        Dim d = I32()
        Dim t = CUInt(I32() And &HFFFFFFFFL)
        Return New Date(1900, 1, 1).AddDays(d).AddMilliseconds(Math.Round(t / 0.3))
    End Function

    Private Shared Function CodePage(coll As Byte()) As Encoding
        Try
            Dim lcid = coll(0) Or (CInt(coll(1)) << 8) Or ((CInt(coll(2)) And 15) << 16)
            ' Every nonzero sort ID is read as code page 1252 here. SQL Server derives the code
            ' page from the specific sort order instead. Any collation whose LCID the culture
            ' lookup rejects falls back to code page 1254.
            If coll(4) <> 0 Then Return Encoding.GetEncoding(1252)
            Return Encoding.GetEncoding(New CultureInfo(lcid).TextInfo.ANSICodePage)
        Catch
            Return Encoding.GetEncoding(1254)
        End Try
    End Function
End Class
