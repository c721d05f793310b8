' Stand-in for Microsoft SQL Server used by calvaTix on machines where SQL Server cannot run.
' Tds.vb: the TDS 7.x wire format: packets, the data types and the tokens of the server's answers.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Globalization

Public Module TdsConst
    Public Const PKT_SQLBATCH As Byte = 1
    Public Const PKT_RPC As Byte = 3
    Public Const PKT_REPLY As Byte = 4
    Public Const PKT_ATTENTION As Byte = 6
    Public Const PKT_TRANSACTION As Byte = 14
    Public Const PKT_LOGIN7 As Byte = 16
    Public Const PKT_PRELOGIN As Byte = 18

    Public Const DONE_FINAL As UShort = 0
    Public Const DONE_MORE As UShort = 1
    Public Const DONE_ERROR As UShort = 2
    Public Const DONE_COUNT As UShort = &H10
    Public Const DONE_ATTN As UShort = &H20

    ' SQL_Latin1_General_CP1_CI_AS
    Public ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Public ReadOnly Latin1 As Encoding = Encoding.Latin1
End Module

Public Class TdsMessage
    Public Type As Byte
    Public Status As Byte
    Public Data As Byte()
    Public Sid As Integer = -1      ' MARS session, -1 without MARS
End Class

''' <summary>TDS packets on the socket; with MARS (MultipleActiveResultSets) they travel inside SMP frames,
''' one session per active command.</summary>
Public Class PacketIO
    Private ReadOnly _s As Stream
    Public PacketSize As Integer = 4096
    Private _packetId As Byte = 1
    Public Mars As Boolean            ' set after PRELOGIN when the client asked for MARS
    Public CurrentSid As Integer = -1 ' session the answers go to
    Private ReadOnly _writeLock As New Object()

    Private Class SmpSession
        Public SendSeq As UInteger
        Public Received As UInteger
        Public Buf As New MemoryStream()
        Public Type As Byte
        Public Status As Byte
        Public Started As Boolean
    End Class
    Private ReadOnly _sessions As New Dictionary(Of Integer, SmpSession)
    Private ReadOnly _plain As New SmpSession()
    Private Const SMP_SYN As Byte = 1, SMP_ACK As Byte = 2, SMP_FIN As Byte = 4, SMP_DATA As Byte = 8
    Private Const WINDOW As UInteger = 4

    Public Sub New(s As Stream)
        _s = s
    End Sub

    Private Function ReadExact(buf As Byte(), count As Integer) As Boolean
        Dim got = 0
        While got < count
            Dim n = _s.Read(buf, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ''' <summary>Reads a whole message; Nothing when the client has gone.</summary>
    Public Function ReadMessage() As TdsMessage
        Do
            If Not Mars Then
                Dim hdr(7) As Byte
                If Not ReadExact(hdr, 8) Then Return Nothing
                Dim len = (CInt(hdr(2)) << 8) Or hdr(3)
                Dim body(Math.Max(0, len - 8) - 1) As Byte
                If len > 8 AndAlso Not ReadExact(body, len - 8) Then Return Nothing
                Dim m = Feed(_plain, hdr, body)
                If m IsNot Nothing Then Return m
                Continue Do
            End If
            ' SMP frame: SMID, flags, SID(2), length(4), seqnum(4), window(4)
            Dim sh(15) As Byte
            If Not ReadExact(sh, 16) Then Return Nothing
            Dim flags = sh(1)
            Dim sid = BitConverter.ToUInt16(sh, 2)
            Dim flen = CInt(BitConverter.ToUInt32(sh, 4))
            Dim payload(Math.Max(0, flen - 16) - 1) As Byte
            If flen > 16 AndAlso Not ReadExact(payload, flen - 16) Then Return Nothing
            Dim ss As SmpSession = Nothing
            SyncLock _sessions
                If Not _sessions.TryGetValue(sid, ss) Then ss = New SmpSession() : _sessions(sid) = ss
            End SyncLock
            If (flags And SMP_FIN) <> 0 Then
                SyncLock _sessions
                    _sessions.Remove(sid)
                End SyncLock
                Continue Do
            End If
            If (flags And SMP_DATA) = 0 Then Continue Do ' SYN, ACK
            ss.Received += 1UI
            SendSmp(SMP_ACK, sid, ss, Nothing) ' keep the client's send window open
            Dim p = 0
            Dim result As TdsMessage = Nothing
            While p + 8 <= payload.Length
                Dim len = (CInt(payload(p + 2)) << 8) Or payload(p + 3)
                If len < 8 OrElse p + len > payload.Length Then len = payload.Length - p
                Dim hdr(7) As Byte
                Buffer.BlockCopy(payload, p, hdr, 0, 8)
                Dim body(len - 9) As Byte
                Buffer.BlockCopy(payload, p + 8, body, 0, len - 8)
                Dim m = Feed(ss, hdr, body)
                If m IsNot Nothing Then m.Sid = sid : result = m
                p += len
            End While
            If result IsNot Nothing Then Return result
        Loop
    End Function

    Private Shared Function Feed(ss As SmpSession, hdr As Byte(), body As Byte()) As TdsMessage
        If Not ss.Started Then ss.Type = hdr(0) : ss.Status = hdr(1) : ss.Started = True
        ss.Buf.Write(body, 0, body.Length)
        If (hdr(1) And 1) = 0 Then Return Nothing
        Dim m As New TdsMessage With {.Type = ss.Type, .Status = ss.Status, .Data = ss.Buf.ToArray()}
        ss.Buf = New MemoryStream() : ss.Started = False
        Return m
    End Function

    Private Sub SendSmp(flags As Byte, sid As Integer, ss As SmpSession, data As Byte())
        Dim n = If(data Is Nothing, 0, data.Length)
        Dim f(15 + n) As Byte
        f(0) = &H53 : f(1) = flags
        BitConverter.GetBytes(CUShort(sid)).CopyTo(f, 2)
        BitConverter.GetBytes(CUInt(16 + n)).CopyTo(f, 4)
        Dim seq As UInteger
        SyncLock _writeLock
            If flags = SMP_DATA Then
                seq = ss.SendSeq : ss.SendSeq += 1UI
            Else
                seq = If(ss.SendSeq = 0UI, 0UI, ss.SendSeq - 1UI)
            End If
            BitConverter.GetBytes(seq).CopyTo(f, 8)
            BitConverter.GetBytes(ss.Received + WINDOW).CopyTo(f, 12)
            If n > 0 Then Buffer.BlockCopy(data, 0, f, 16, n)
            _s.Write(f, 0, f.Length)
            _s.Flush()
        End SyncLock
    End Sub

    Public Sub WriteMessage(type As Byte, data As Byte())
        Dim max = PacketSize - 8
        Dim off = 0
        Dim ss As SmpSession = Nothing
        If Mars AndAlso CurrentSid >= 0 Then
            SyncLock _sessions
                If Not _sessions.TryGetValue(CurrentSid, ss) Then ss = New SmpSession() : _sessions(CurrentSid) = ss
            End SyncLock
        End If
        Do
            Dim n = Math.Min(max, data.Length - off)
            Dim last = (off + n >= data.Length)
            Dim pkt(n + 7) As Byte
            pkt(0) = type
            pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8)
            pkt(3) = CByte((n + 8) And &HFF)
            ' Every packet header carries the same fixed SPID bytes, while SQL Server puts the
            ' session's own process id there, so a client cannot tell connections apart by SPID.
            pkt(4) = 0 : pkt(5) = 51
            pkt(6) = _packetId : pkt(7) = 0
            _packetId = CByte((_packetId + 1) And &HFF)
            Buffer.BlockCopy(data, off, pkt, 8, n)
            If ss IsNot Nothing Then
                SendSmp(SMP_DATA, CurrentSid, ss, pkt)
            Else
                SyncLock _writeLock
                    _s.Write(pkt, 0, pkt.Length)
                End SyncLock
            End If
            off += n
            If last Then Exit Do
        Loop
        If ss Is Nothing Then
            SyncLock _writeLock
                _s.Flush()
            End SyncLock
        End If
    End Sub
End Class

''' <summary>Little-endian reader over a message body.</summary>
Public Class TdsReader
    Public Buf As Byte()
    Public Pos As Integer
    Public Sub New(b As Byte(), Optional p As Integer = 0)
        Buf = b : Pos = p
    End Sub
    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= Buf.Length
        End Get
    End Property
    Public Function U8() As Byte
        Dim v = Buf(Pos) : Pos += 1 : Return v
    End Function
    Public Function U16() As Integer
        Dim v = BitConverter.ToUInt16(Buf, Pos) : Pos += 2 : Return v
    End Function
    Public Function I32() As Integer
        Dim v = BitConverter.ToInt32(Buf, Pos) : Pos += 4 : Return v
    End Function
    Public Function U32() As UInteger
        Dim v = BitConverter.ToUInt32(Buf, Pos) : Pos += 4 : Return v
    End Function
    Public Function I64() As Long
        Dim v = BitConverter.ToInt64(Buf, Pos) : Pos += 8 : Return v
    End Function
    Public Function U64() As ULong
        Dim v = BitConverter.ToUInt64(Buf, Pos) : Pos += 8 : Return v
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Buffer.BlockCopy(Buf, Pos, b, 0, n) : Pos += n : Return b
    End Function
    Public Function UniChars(nChars As Integer) As String
        Dim s = Encoding.Unicode.GetString(Buf, Pos, nChars * 2) : Pos += nChars * 2 : Return s
    End Function
    Public Function BVarChar() As String
        Return UniChars(U8())
    End Function
    Public Function USVarChar() As String
        Return UniChars(U16())
    End Function
    ''' <summary>Partially length-prefixed bytes (varchar(max) etc.); Nothing for NULL.</summary>
    Public Function Plp() As Byte()
        Dim total = U64()
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim n = CInt(U32())
            If n = 0 Then Exit Do
            ms.Write(Buf, Pos, n) : Pos += n
        Loop
        Return ms.ToArray()
    End Function
End Class

''' <summary>Builds an answer from tokens.</summary>
Public Class TdsWriter
    Public Ms As New MemoryStream()
    Public Sub U8(v As Integer)
        Ms.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        Ms.Write(BitConverter.GetBytes(v), 0, 4)
    End Sub
    Public Sub U32(v As UInteger)
        Ms.Write(BitConverter.GetBytes(v), 0, 4)
    End Sub
    Public Sub I64(v As Long)
        Ms.Write(BitConverter.GetBytes(v), 0, 8)
    End Sub
    Public Sub U64(v As ULong)
        Ms.Write(BitConverter.GetBytes(v), 0, 8)
    End Sub
    Public Sub Raw(b As Byte())
        Ms.Write(b, 0, b.Length)
    End Sub
    Public Sub BVarChar(s As String)
        If s Is Nothing Then s = ""
        If s.Length > 255 Then s = s.Substring(0, 255)
        U8(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub USVarChar(s As String)
        If s Is Nothing Then s = ""
        If s.Length > 65535 Then s = s.Substring(0, 65535)
        U16(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub Plp(b As Byte())
        If b Is Nothing Then U64(&HFFFFFFFFFFFFFFFFUL) : Return
        U64(CULng(b.Length))
        If b.Length > 0 Then U32(CUInt(b.Length)) : Raw(b)
        U32(0)
    End Sub
    Public ReadOnly Property Length As Long
        Get
            Return Ms.Length
        End Get
    End Property
    Public Function ToArray() As Byte()
        Return Ms.ToArray()
    End Function

    ' ---- tokens ----
    Public Sub Done(status As Integer, curCmd As Integer, count As Long, Optional token As Byte = &HFD)
        U8(token) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    ' A token whose body (built in its own writer) follows a 2-byte length.
    Private Sub Token(tok As Integer, body As TdsWriter)
        Dim b = body.ToArray()
        U8(tok) : U16(b.Length) : Raw(b)
    End Sub

    Public Sub EnvChange(type As Integer, newV As String, oldV As String)
        Dim t As New TdsWriter()
        t.U8(type) : t.BVarChar(newV) : t.BVarChar(oldV)
        Token(&HE3, t)
    End Sub

    Public Sub EnvChangeBytes(type As Integer, newV As Byte(), oldV As Byte())
        Dim t As New TdsWriter()
        t.U8(type)
        t.U8(newV.Length) : t.Raw(newV)
        t.U8(oldV.Length) : t.Raw(oldV)
        Token(&HE3, t)
    End Sub

    Public Sub Message(isError As Boolean, number As Integer, state As Integer, cls As Integer, text As String, Optional proc As String = "")
        Dim t As New TdsWriter()
        t.I32(number) : t.U8(state) : t.U8(cls)
        ' The server name in each INFO or ERROR token is always this fixed string, and the line
        ' number is always 1. SQL Server sends its own instance name and the line of the batch
        ' that raised the message.
        t.USVarChar(text) : t.BVarChar("calvaTix-standin") : t.BVarChar(proc) : t.I32(1)
        Token(If(isError, &HAA, &HAB), t)
    End Sub

    Public Sub LoginAck(tdsVersion As UInteger)
        Dim t As New TdsWriter()
        t.U8(1)
        t.U8(CInt(tdsVersion >> 24)) : t.U8(CInt((tdsVersion >> 16) And &HFF)) : t.U8(CInt((tdsVersion >> 8) And &HFF)) : t.U8(CInt(tdsVersion And &HFF))
        t.BVarChar("Microsoft SQL Server")
        ' The program version is a fixed set of bytes that does not depend on the TDS version the
        ' client negotiated. SQL Server reports the build it actually runs.
        t.U8(12) : t.U8(0) : t.U8(&H7) : t.U8(&HD0)
        Token(&HAD, t)
    End Sub

    Public Sub ColMetadata(cols As IList(Of OutColumn))
        U8(&H81) : U16(cols.Count)
        For Each c In cols
            ' Every column is announced with user type 0 and marked nullable, whatever its data
            ' holds. SQL Server sets these flags from each column's real definition.
            U32(0) : U16(&H1 Or &H8) ' nullable, updateable unknown
            c.Type.WriteInfo(Me)
            BVarChar(c.Name)
        Next
    End Sub

    Public Sub Row(cols As IList(Of OutColumn), values As Object())
        U8(&HD1)
        For i = 0 To cols.Count - 1
            cols(i).Type.WriteValue(Me, values(i))
        Next
    End Sub

    Public Sub ReturnStatus(v As Integer)
        U8(&H79) : I32(v)
    End Sub

    Public Sub ReturnValue(ordinal As Integer, name As String, t As TdsType, value As Object)
        U8(&HAC) : U16(ordinal) : BVarChar(name) : U8(1) : U32(0) : U16(&H1)
        t.WriteInfo(Me)
        t.WriteValue(Me, value)
    End Sub
End Class

Public Class OutColumn
    Public Name As String
    Public Type As TdsType
End Class

''' <summary>A SQL Server data type as TDS describes it (TYPE_INFO), with its value encoding.</summary>
Public Class TdsType
    Public Code As Byte
    Public MaxLen As Integer        ' bytes; &HFFFF = max (PLP)
    Public Prec As Byte
    Public Scale As Byte
    Public Coll As Byte()
    Public TvpColumns As List(Of TdsType)
    Public TypeName As String = ""

    Public Const INT1 = &H30, BIT = &H32, INT2 = &H34, INT4 = &H38, DATETIM4 = &H3A, FLT4 = &H3B, MONEY = &H3C
    Public Const DATETIM8 = &H3D, FLT8 = &H3E, MONEY4 = &H7A, INT8 = &H7F
    Public Const GUIDTYPE = &H24, INTN = &H26, DATEN = &H28, TIMEN = &H29, DATETIME2N = &H2A, DTOFFSETN = &H2B
    Public Const BITN = &H68, DECIMALN = &H6A, NUMERICN = &H6C, FLTN = &H6D, MONEYN = &H6E, DATETIMN = &H6F
    Public Const BIGVARBIN = &HA5, BIGVARCHR = &HA7, BIGBINARY = &HAD, BIGCHAR = &HAF, NVARCHAR = &HE7, NCHAR = &HEF
    Public Const XML = &HF1, UDT = &HF0, TVP = &HF3, TEXT = &H23, IMAGE = &H22, NTEXT = &H63, SSVARIANT = &H62
    Public Const DECIMALOLD = &H37, NUMERICOLD = &H3F

    Public Shared Function Simple(code As Integer, Optional maxLen As Integer = 0, Optional prec As Integer = 0, Optional scale As Integer = 0) As TdsType
        Return New TdsType With {.Code = CByte(code), .MaxLen = maxLen, .Prec = CByte(prec), .Scale = CByte(scale), .Coll = Collation}
    End Function

    Public ReadOnly Property IsPlp As Boolean
        Get
            Return (Code = NVARCHAR OrElse Code = BIGVARCHR OrElse Code = BIGVARBIN OrElse Code = NCHAR OrElse Code = BIGCHAR OrElse Code = BIGBINARY) AndAlso MaxLen = &HFFFF OrElse Code = XML OrElse Code = UDT
        End Get
    End Property

    Public ReadOnly Property IsText As Boolean
        Get
            Select Case Code
                Case NVARCHAR, NCHAR, BIGVARCHR, BIGCHAR, TEXT, NTEXT, XML : Return True
            End Select
            Return False
        End Get
    End Property

    Public ReadOnly Property IsBinary As Boolean
        Get
            Select Case Code
                Case BIGVARBIN, BIGBINARY, IMAGE : Return True
            End Select
            Return False
        End Get
    End Property

    ' ---------- reading (RPC parameters, TVP columns) ----------
    Public Shared Function ReadInfo(r As TdsReader) As TdsType
        Dim t As New TdsType With {.Code = r.U8()}
        Select Case t.Code
            Case INT1 : t.MaxLen = 1
            Case BIT : t.MaxLen = 1
            Case INT2 : t.MaxLen = 2
            Case INT4, DATETIM4, FLT4, MONEY4 : t.MaxLen = 4
            Case INT8, DATETIM8, FLT8, MONEY : t.MaxLen = 8
            Case GUIDTYPE, INTN, BITN, FLTN, MONEYN, DATETIMN
                t.MaxLen = r.U8()
            Case DATEN
            Case TIMEN, DATETIME2N, DTOFFSETN
                t.Scale = r.U8()
            Case DECIMALN, NUMERICN, DECIMALOLD, NUMERICOLD
                t.MaxLen = r.U8() : t.Prec = r.U8() : t.Scale = r.U8()
            Case BIGVARBIN, BIGBINARY
                t.MaxLen = r.U16()
            Case BIGVARCHR, BIGCHAR, NVARCHAR, NCHAR
                t.MaxLen = r.U16() : t.Coll = r.Bytes(5)
            Case TEXT, NTEXT
                t.MaxLen = r.I32() : t.Coll = r.Bytes(5)
            Case IMAGE
                t.MaxLen = r.I32()
            Case SSVARIANT
                t.MaxLen = r.I32()
            Case XML
                Dim schemaPresent = r.U8()
                If schemaPresent <> 0 Then r.BVarChar() : r.BVarChar() : r.USVarChar()
            Case UDT
                t.MaxLen = r.U16() : r.BVarChar() : r.BVarChar() : t.TypeName = r.BVarChar() : r.USVarChar()
            Case TVP
                r.BVarChar() : Dim schema = r.BVarChar() : t.TypeName = r.BVarChar()
                t.TvpColumns = New List(Of TdsType)
                Dim n = r.U16()
                If n <> &HFFFF Then
                    For i = 1 To n
                        r.U32() : r.U16()
                        t.TvpColumns.Add(ReadInfo(r))
                        r.BVarChar()
                    Next
                End If
                ' optional metadata tokens, then 0
                Do
                    Dim tok = r.U8()
                    If tok = 0 Then Exit Do
                    If tok = &H10 Then
                        Dim c = r.U16() : r.Pos += c * 2
                    ElseIf tok = &H11 Then
                        Dim c = r.U16() : r.Pos += c * 3
                    End If
                Loop
            Case Else
                Throw New NotSupportedException("TDS type 0x" & t.Code.ToString("X2") & " not supported by the stand-in")
        End Select
        Return t
    End Function

    Public Function ReadValue(r As TdsReader) As Object
        Select Case Code
            Case INT1 : Return CInt(r.U8())
            Case BIT : Return r.U8() <> 0
            Case INT2 : Return CShort(r.U16())
            Case INT4 : Return r.I32()
            Case INT8 : Return r.I64()
            Case FLT4 : Dim v = BitConverter.ToSingle(r.Buf, r.Pos) : r.Pos += 4 : Return CDbl(v)
            Case FLT8 : Dim v = BitConverter.ToDouble(r.Buf, r.Pos) : r.Pos += 8 : Return v
            Case DATETIM8 : Return ReadDateTime(r, 8)
            Case DATETIM4 : Return ReadDateTime(r, 4)
            Case MONEY : Return ReadMoney(r, 8)
            Case MONEY4 : Return ReadMoney(r, 4)
            Case INTN
                Dim n = r.U8()
                Select Case n
                    Case 0 : Return DBNull.Value
                    Case 1 : Return CInt(r.U8())
                    Case 2 : Return CShort(r.U16())
                    Case 4 : Return r.I32()
                    Case Else : Return r.I64()
                End Select
            Case BITN
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Return r.U8() <> 0
            Case FLTN
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                If n = 4 Then Dim v = BitConverter.ToSingle(r.Buf, r.Pos) : r.Pos += 4 : Return CDbl(v)
                Dim d = BitConverter.ToDouble(r.Buf, r.Pos) : r.Pos += 8 : Return d
            Case MONEYN
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Return ReadMoney(r, n)
            Case DATETIMN
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Return ReadDateTime(r, n)
            Case DATEN
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Return ReadDate3(r)
            Case TIMEN
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Return ReadTime(r, n)
            Case DATETIME2N
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Dim tm = ReadTime(r, n - 3)
                Return ReadDate3(r).Add(tm)
            Case DTOFFSETN
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Dim tm = ReadTime(r, n - 5)
                Dim d = ReadDate3(r).Add(tm)
                Dim off = CShort(r.U16())
                Return New DateTimeOffset(d.AddMinutes(off), TimeSpan.FromMinutes(off))
            Case GUIDTYPE
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Return New Guid(r.Bytes(16))
            Case DECIMALN, NUMERICN, DECIMALOLD, NUMERICOLD
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Dim sign = r.U8()
                Dim mag = r.Bytes(n - 1)
                Dim bi As New BigInteger(mag, isUnsigned:=True, isBigEndian:=False)
                Dim d = CDec(bi.ToString())
                d = d / CDec(Math.Pow(10, Scale))
                If sign = 0 Then d = -d
                Return d
            Case BIGVARBIN, BIGBINARY
                Dim b = ReadVarBytes(r)
                If b Is Nothing Then Return DBNull.Value
                Return b
            Case BIGVARCHR, BIGCHAR
                Dim b = ReadVarBytes(r)
                If b Is Nothing Then Return DBNull.Value
                Return Latin1.GetString(b)
            Case NVARCHAR, NCHAR
                Dim b = ReadVarBytes(r)
                If b Is Nothing Then Return DBNull.Value
                Return Encoding.Unicode.GetString(b)
            Case XML
                Dim b = r.Plp()
                If b Is Nothing Then Return DBNull.Value
                Dim s = Encoding.Unicode.GetString(b)
                If s.Length > 0 AndAlso s(0) = ChrW(&HFEFF) Then s = s.Substring(1)
                Return s
            Case UDT
                Dim b = r.Plp()
                If b Is Nothing Then Return DBNull.Value
                Return b
            Case TEXT, NTEXT, IMAGE
                ' RPC parameter of a legacy long type: 4-byte length (or a text pointer form)
                Dim n = r.I32()
                If n = -1 Then Return DBNull.Value
                Dim b = r.Bytes(n)
                If Code = IMAGE Then Return b
                If Code = NTEXT Then Return Encoding.Unicode.GetString(b)
                Return Latin1.GetString(b)
            Case SSVARIANT
                Dim n = r.I32()
                If n = 0 Then Return DBNull.Value
                Dim baseType = r.U8()
                Dim propLen = r.U8()
                Dim props = r.Bytes(propLen)
                Dim dataLen = n - 2 - propLen
                Dim sub1 As New TdsType With {.Code = baseType}
                Dim sr As New TdsReader(r.Bytes(dataLen))
                Select Case baseType
                    Case NVARCHAR, NCHAR : Return Encoding.Unicode.GetString(sr.Buf)
                    Case BIGVARCHR, BIGCHAR : Return Latin1.GetString(sr.Buf)
                    Case BIGVARBIN, BIGBINARY : Return sr.Buf
                    Case DECIMALN, NUMERICN
                        Dim t2 As New TdsType With {.Code = DECIMALN, .Prec = props(0), .Scale = props(1)}
                        Dim wrapped(sr.Buf.Length) As Byte
                        wrapped(0) = CByte(sr.Buf.Length) : Buffer.BlockCopy(sr.Buf, 0, wrapped, 1, sr.Buf.Length)
                        Return t2.ReadValue(New TdsReader(wrapped))
                    Case DATETIME2N
                        Dim tm = ReadTime(sr, sr.Buf.Length - 3) : Return ReadDate3(sr).Add(tm)
                    Case DATEN : Return ReadDate3(sr)
                    Case GUIDTYPE : Return New Guid(sr.Buf)
                    Case Else : Return sub1.ReadValue(sr)
                End Select
            Case TVP
                ' rows of values; returned as a list of rows
                Dim rows As New List(Of Object())
                Do
                    Dim tok = r.U8()
                    If tok = 0 Then Exit Do
                    Dim vals(TvpColumns.Count - 1) As Object
                    For i = 0 To TvpColumns.Count - 1
                        vals(i) = TvpColumns(i).ReadValue(r)
                    Next
                    rows.Add(vals)
                Loop
                Return rows
        End Select
        Throw New NotSupportedException("TDS type 0x" & Code.ToString("X2"))
    End Function

    ' A variable-length value: PLP for (max), else a 2-byte length; Nothing for NULL.
    Private Function ReadVarBytes(r As TdsReader) As Byte()
        If MaxLen = &HFFFF Then Return r.Plp()
        Dim n = r.U16()
        If n = &HFFFF Then Return Nothing
        Return r.Bytes(n)
    End Function

    Private Shared ReadOnly Base1900 As New DateTime(1900, 1, 1)
    Private Shared Function ReadDateTime(r As TdsReader, n As Integer) As DateTime
        If n = 4 Then
            Dim days = r.U16() : Dim mins = r.U16()
            Return Base1900.AddDays(days).AddMinutes(mins)
        End If
        Dim d = r.I32() : Dim t = r.U32()
        Return Base1900.AddDays(d).AddTicks(CLng(Math.Round(t * 10000000.0R / 300.0R)))
    End Function
    Private Shared Function ReadMoney(r As TdsReader, n As Integer) As Decimal
        If n = 4 Then Return CDec(r.I32()) / 10000D
        Dim hi = r.I32() : Dim lo = r.U32()
        Return CDec((CLng(hi) << 32) Or lo) / 10000D
    End Function
    Private Shared Function ReadDate3(r As TdsReader) As DateTime
        Dim days = CInt(r.U8()) Or (CInt(r.U8()) << 8) Or (CInt(r.U8()) << 16)
        Return DateTime.MinValue.AddDays(days)
    End Function
    Private Function ReadTime(r As TdsReader, n As Integer) As TimeSpan
        Dim v As Long = 0
        For i = 0 To n - 1
            v = v Or (CLng(r.U8()) << (8 * i))
        Next
        For i = Scale To 6
            v *= 10
        Next
        Return TimeSpan.FromTicks(v)
    End Function

    ' ---------- writing (result columns, output parameters) ----------
    Public Sub WriteInfo(w As TdsWriter)
        w.U8(Code)
        Select Case Code
            Case INTN, BITN, FLTN, GUIDTYPE, DATETIMN, MONEYN : w.U8(MaxLen)
            Case DATEN
            Case TIMEN, DATETIME2N, DTOFFSETN : w.U8(Scale)
            ' Every decimal or numeric is described with a 17-byte length, and WriteValue always
            ' sends 16 magnitude bytes to match. SQL Server sizes the value by precision (5, 9, 13
            ' or 17 bytes).
            Case DECIMALN, NUMERICN : w.U8(17) : w.U8(Prec) : w.U8(Scale)
            Case BIGVARBIN, BIGBINARY : w.U16(MaxLen)
            Case NVARCHAR, NCHAR, BIGVARCHR, BIGCHAR : w.U16(MaxLen) : w.Raw(If(Coll, Collation))
            ' xml columns are always described with no schema collection, even where the client
            ' declared one when sending.
            Case XML : w.U8(0)
            Case Else : Throw New NotSupportedException("cannot write TDS type 0x" & Code.ToString("X2"))
        End Select
    End Sub

    Public Sub WriteValue(w As TdsWriter, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case Code
            Case INTN
                If isNull Then w.U8(0) : Return
                w.U8(MaxLen)
                Select Case MaxLen
                    Case 1 : w.U8(CInt(Convert.ToInt64(v, CultureInfo.InvariantCulture) And &HFF))
                    Case 2 : w.U16(CInt(Convert.ToInt16(v, CultureInfo.InvariantCulture)))
                    Case 4 : w.I32(Convert.ToInt32(v, CultureInfo.InvariantCulture))
                    Case Else : w.I64(Convert.ToInt64(v, CultureInfo.InvariantCulture))
                End Select
            Case BITN
                If isNull Then w.U8(0) : Return
                w.U8(1) : w.U8(If(ToBool(v), 1, 0))
            Case FLTN
                If isNull Then w.U8(0) : Return
                If MaxLen = 4 Then
                    w.U8(4) : w.Raw(BitConverter.GetBytes(Convert.ToSingle(v, CultureInfo.InvariantCulture)))
                Else
                    w.U8(8) : w.Raw(BitConverter.GetBytes(Convert.ToDouble(v, CultureInfo.InvariantCulture)))
                End If
            Case MONEYN
                If isNull Then w.U8(0) : Return
                Dim l = CLng(Math.Round(Convert.ToDecimal(v, CultureInfo.InvariantCulture) * 10000D))
                w.U8(8) : w.I32(CInt(l >> 32)) : w.U32(CUInt(l And &HFFFFFFFFL))
            Case GUIDTYPE
                If isNull Then w.U8(0) : Return
                Dim g = If(TypeOf v Is Guid, DirectCast(v, Guid), Guid.Parse(v.ToString()))
                w.U8(16) : w.Raw(g.ToByteArray())
            Case DATETIMN
                If isNull Then w.U8(0) : Return
                Dim d = ToDate(v)
                ' Dates before 1753 are silently raised to 1753-01-01, and a time that rounds up
                ' to a full day is cut back to the day's last tick. SQL Server rejects such a
                ' value with an out-of-range error instead.
                If d < New DateTime(1753, 1, 1) Then d = New DateTime(1753, 1, 1)
                Dim days = CInt(Math.Floor((d.Date - Base1900).TotalDays))
                Dim ticks = CUInt(Math.Round((d - d.Date).Ticks * 300.0R / 10000000.0R))
                If ticks >= 25920000UI Then ticks = 25919999UI
                w.U8(8) : w.I32(days) : w.U32(ticks)
            Case DATEN
                If isNull Then w.U8(0) : Return
                Dim days = CInt((ToDate(v).Date - DateTime.MinValue).TotalDays)
                w.U8(3) : w.U8(days) : w.U8(days >> 8) : w.U8(days >> 16)
            Case TIMEN
                If isNull Then w.U8(0) : Return
                Dim ts As TimeSpan
                If TypeOf v Is TimeSpan Then
                    ts = DirectCast(v, TimeSpan)
                ElseIf TypeOf v Is TimeOnly Then
                    ts = DirectCast(v, TimeOnly).ToTimeSpan()
                Else
                    ts = ToDate(v).TimeOfDay
                End If
                Dim units = ts.Ticks ' scale 7
                w.U8(5)
                For i = 0 To 4 : w.U8(CInt((units >> (8 * i)) And &HFF)) : Next
            Case DATETIME2N
                If isNull Then w.U8(0) : Return
                Dim d = ToDate(v)
                w.U8(8)
                Dim units = (d - d.Date).Ticks
                For i = 0 To 4 : w.U8(CInt((units >> (8 * i)) And &HFF)) : Next
                Dim days = CInt((d.Date - DateTime.MinValue).TotalDays)
                w.U8(days) : w.U8(days >> 8) : w.U8(days >> 16)
            Case DECIMALN, NUMERICN
                If isNull Then w.U8(0) : Return
                Dim d = Math.Round(Convert.ToDecimal(v, CultureInfo.InvariantCulture), Scale, MidpointRounding.AwayFromZero)
                Dim neg = d < 0
                Dim s = Math.Abs(d).ToString("F" & Scale, CultureInfo.InvariantCulture).Replace(".", "")
                Dim bi = BigInteger.Parse(s, CultureInfo.InvariantCulture)
                Dim mag = bi.ToByteArray(isUnsigned:=True, isBigEndian:=False)
                Dim b(15) As Byte
                Buffer.BlockCopy(mag, 0, b, 0, Math.Min(16, mag.Length))
                w.U8(17) : w.U8(If(neg, 0, 1)) : w.Raw(b)
            Case BIGVARBIN, BIGBINARY
                WriteVarBytes(w, If(isNull, Nothing, If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.UTF8.GetBytes(v.ToString()))))
            Case NVARCHAR, NCHAR, XML
                WriteVarBytes(w, If(isNull, Nothing, Encoding.Unicode.GetBytes(ToText(v))))
            Case BIGVARCHR, BIGCHAR
                WriteVarBytes(w, If(isNull, Nothing, Latin1.GetBytes(ToText(v))))
            Case Else
                Throw New NotSupportedException("cannot write TDS type 0x" & Code.ToString("X2"))
        End Select
    End Sub

    ' A variable-length value (Nothing = NULL): PLP for (max) and xml, else a 2-byte length, cut at MaxLen.
    Private Sub WriteVarBytes(w As TdsWriter, b As Byte())
        If MaxLen = &HFFFF OrElse Code = XML Then w.Plp(b) : Return
        If b Is Nothing Then w.U16(&HFFFF) : Return
        If b.Length > MaxLen Then ReDim Preserve b(MaxLen - 1)
        w.U16(b.Length) : w.Raw(b)
    End Sub

    ''' <summary>The type to answer an output parameter with, from the type the client declared.</summary>
    Public Function ForOutput() As TdsType
        Select Case Code
            Case INT1 : Return Simple(INTN, 1)
            Case INT2 : Return Simple(INTN, 2)
            Case INT4 : Return Simple(INTN, 4)
            Case INT8 : Return Simple(INTN, 8)
            Case BIT : Return Simple(BITN, 1)
            Case FLT4 : Return Simple(FLTN, 4)
            Case FLT8 : Return Simple(FLTN, 8)
            ' smalldatetime and smallmoney output parameters come back as 8-byte datetime and
            ' money. A declared 4-byte DATETIMN or MONEYN is widened the same way. SQL Server
            ' answers with the declared 4-byte types.
            Case DATETIM8, DATETIM4 : Return Simple(DATETIMN, 8)
            Case MONEY, MONEY4 : Return Simple(MONEYN, 8)
            Case DATETIMN, MONEYN : Return Simple(Code, 8)
            Case DECIMALOLD, NUMERICOLD : Return Simple(DECIMALN, 17, Prec, Scale)
            ' xml, sql_variant and user-defined-type output parameters are answered as
            ' nvarchar(max) text. SQL Server returns them in their declared types.
            Case TEXT, NTEXT, XML, SSVARIANT, UDT : Return Simple(NVARCHAR, &HFFFF)
            Case IMAGE : Return Simple(BIGVARBIN, &HFFFF)
            ' A datetimeoffset output parameter is answered as datetime2, so its offset is
            ' dropped. The time types here are also forced to scale 7 whatever scale was declared,
            ' whereas SQL Server keeps both the type and the scale.
            Case DTOFFSETN : Return Simple(DATETIME2N, 0, 0, 7)
            Case DATETIME2N : Return Simple(DATETIME2N, 0, 0, 7)
            Case TIMEN : Return Simple(TIMEN, 0, 0, 7)
            Case NVARCHAR, NCHAR, BIGVARCHR, BIGCHAR
                If MaxLen = 0 Then Return Simple(Code, &HFFFF)
                Return Me
        End Select
        Return Me
    End Function

    Public Shared Function ToBool(v As Object) As Boolean
        If TypeOf v Is Boolean Then Return DirectCast(v, Boolean)
        If TypeOf v Is String Then
            Dim s = DirectCast(v, String).Trim()
            If s = "1" OrElse s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return True
            Return False
        End If
        Return Convert.ToDecimal(v, CultureInfo.InvariantCulture) <> 0
    End Function

    Public Shared Function ToDate(v As Object) As DateTime
        If TypeOf v Is DateTime Then Return DirectCast(v, DateTime)
        If TypeOf v Is DateOnly Then Return DirectCast(v, DateOnly).ToDateTime(TimeOnly.MinValue)
        If TypeOf v Is DateTimeOffset Then Return DirectCast(v, DateTimeOffset).DateTime
        Return DateTime.Parse(v.ToString(), CultureInfo.InvariantCulture)
    End Function

    Public Shared Function ToText(v As Object) As String
        If TypeOf v Is String Then Return DirectCast(v, String)
        If TypeOf v Is DateTime Then Return DirectCast(v, DateTime).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), "1", "0")
        If TypeOf v Is Byte() Then Return Convert.ToBase64String(DirectCast(v, Byte()))
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function
End Class
