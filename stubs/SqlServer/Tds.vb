' Stand-in for Microsoft SQL Server (see README.md): the TDS side. Reads the client's packets
' (PRELOGIN, LOGIN7, SQL batch, RPC, transaction manager, attention) and writes the token
' stream that Mono's System.Data.SqlClient reads back (TDS 7.4, no encryption).
Imports System.IO
Imports System.Numerics
Imports System.Text

Public Module TdsConst
    Public Const PktBatch As Byte = 1, PktRpc As Byte = 3, PktReply As Byte = 4, PktAttention As Byte = 6
    Public Const PktTm As Byte = 14, PktLogin7 As Byte = 16, PktPrelogin As Byte = 18
    Public Const DoneMore As Integer = 1, DoneError As Integer = 2, DoneCount As Integer = &H10, DoneAttn As Integer = &H20
    ' SQL_Latin1_General_CP1_CI_AS: the collation sent with every text column and parameter.
    Public ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
End Module

''' <summary>One column of a result set, as the client is told its type.</summary>
Public Class TdsColumn
    Public Name As String
    Public Kind As Type
    Public Scale As Integer
    Public [Long] As Boolean
End Class

''' <summary>Reads whole messages (one or more packets up to end-of-message) from the client.</summary>
Public Class TdsReader
    Private ReadOnly s As Stream
    Public LastStatus As Byte
    Public Sub New(stream As Stream)
        s = stream
    End Sub
    Private Sub Fill(b As Byte(), n As Integer)
        Dim got = 0
        While got < n
            Dim r = s.Read(b, got, n - got)
            If r <= 0 Then Throw New EndOfStreamException()
            got += r
        End While
    End Sub
    ''' <summary>Returns the message's type and body; status bit 8 (reset connection) is kept in LastStatus.</summary>
    Public Function ReadMessage(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream
        Dim h(7) As Byte
        Dim first = True
        Do
            Fill(h, 8)
            type = h(0)
            If first Then LastStatus = h(1)
            first = False
            Dim len = (CInt(h(2)) << 8) Or h(3)
            Dim d(len - 9) As Byte
            If len > 8 Then Fill(d, len - 8)
            body.Write(d, 0, Math.Max(0, len - 8))
            If (h(1) And 1) = 1 Then Exit Do
        Loop
        Return body.ToArray()
    End Function
End Class

''' <summary>Cursor over a message body, little-endian as TDS sends it.</summary>
Public Class TdsBuf
    Public B As Byte()
    Public P As Integer
    Public Sub New(b As Byte(), Optional p As Integer = 0)
        Me.B = b : Me.P = p
    End Sub
    Public Function U8() As Integer
        P += 1 : Return B(P - 1)
    End Function
    Public Function U16() As Integer
        P += 2 : Return B(P - 2) Or (CInt(B(P - 1)) << 8)
    End Function
    Public Function I32() As Integer
        P += 4 : Return BitConverter.ToInt32(B, P - 4)
    End Function
    Public Function I64() As Long
        P += 8 : Return BitConverter.ToInt64(B, P - 8)
    End Function
    Public Function Take(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(B, P, r, 0, n) : P += n
        Return r
    End Function
    Public Function UStr(chars As Integer) As String
        Dim r = Encoding.Unicode.GetString(B, P, chars * 2)
        P += chars * 2 : Return r
    End Function
    ''' <summary>Skips ALL_HEADERS (the transaction descriptor the client repeats is not needed).</summary>
    Public Sub SkipAllHeaders()
        Dim total = BitConverter.ToInt32(B, P)
        If total >= 4 AndAlso P + total <= B.Length Then P += total
    End Sub
    Public Function Plp() As Byte()
        Dim total = I64()
        If total = -1 Then Return Nothing
        Dim m As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            m.Write(B, P, n) : P += n
        Loop
        Return m.ToArray()
    End Function

    ''' <summary>Reads one RPC parameter's TYPE_INFO and value as a .NET value (DBNull for NULL).</summary>
    Public Function ReadValue() As Object
        Dim t = U8()
        Select Case t
            Case &H1F : Return DBNull.Value
            Case &H30 : Return CByte(U8())
            Case &H32 : Return U8() <> 0
            Case &H34 : Return CShort(U16())
            Case &H38 : Return I32()
            Case &H7F : Return I64()
            Case &H3E : P += 8 : Return BitConverter.ToDouble(B, P - 8)
            Case &H3B : P += 4 : Return CDbl(BitConverter.ToSingle(B, P - 4))
            Case &H3D : Return DateTimeOf(8)
            Case &H3A : Return DateTimeOf(4)
            Case &H3C : Return MoneyOf(8)
            Case &H7A : Return MoneyOf(4)
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                U8()
                Dim n = U8()
                If n = 0 Then Return DBNull.Value
                Select Case t
                    Case &H26
                        Select Case n
                            Case 1 : Return CByte(U8())
                            Case 2 : Return CShort(U16())
                            Case 4 : Return I32()
                            Case Else : Return I64()
                        End Select
                    Case &H68 : Return U8() <> 0
                    Case &H6D
                        If n = 4 Then P += 4 : Return CDbl(BitConverter.ToSingle(B, P - 4))
                        P += 8 : Return BitConverter.ToDouble(B, P - 8)
                    Case &H6E : Return MoneyOf(n)
                    Case &H6F : Return DateTimeOf(n)
                    Case Else : Return New Guid(Take(16))
                End Select
            Case &H6A, &H6C
                U8()
                U8()
                Dim scale = U8()
                Dim n = U8()
                If n = 0 Then Return DBNull.Value
                Dim sign = U8()
                Dim mag = Take(n - 1)
                Dim bi As New BigInteger(mag.Concat({CByte(0)}).ToArray())
                Dim d = Decimal.Parse(bi.ToString(), Globalization.CultureInfo.InvariantCulture)
                For k = 1 To scale
                    d /= 10D
                Next
                Return If(sign = 0, -d, d)
            Case &H28
                Dim n = U8()
                If n = 0 Then Return DBNull.Value
                Return New DateTime(1, 1, 1).AddDays(U8() Or (U8() << 8) Or (U8() << 16))
            Case &H29, &H2A, &H2B
                Dim scale = U8()
                Dim n = U8()
                If n = 0 Then Return DBNull.Value
                Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim ticks As Long = 0
                For k = 0 To tl - 1
                    ticks = ticks Or (CLng(U8()) << (8 * k))
                Next
                Dim time = TimeSpan.FromTicks(ticks * CLng(Math.Pow(10, 7 - scale)))
                If t = &H29 Then Return time
                Dim d = New DateTime(1, 1, 1).AddDays(U8() Or (U8() << 8) Or (U8() << 16)).Add(time)
                If t = &H2B Then
                    Dim off = CShort(U16())
                    d = d.AddMinutes(off)
                End If
                Return d
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim maxLen = U16()
                Dim isText = t <> &HA5 AndAlso t <> &HAD
                ' The five collation bytes are skipped, and 8-bit text is decoded with
                ' Encoding.Default below, whereas SQL Server decodes varchar and text by the code
                ' page of the collation the client sent.
                If isText Then P += 5
                Dim raw As Byte()
                If maxLen = &HFFFF Then
                    raw = Plp()
                Else
                    Dim n = U16()
                    raw = If(n = &HFFFF, Nothing, Take(n))
                End If
                If raw Is Nothing Then Return DBNull.Value
                If Not isText Then Return raw
                Return If(t = &HE7 OrElse t = &HEF, Encoding.Unicode.GetString(raw), Encoding.Default.GetString(raw))
            Case &H63, &H23, &H22
                I32()
                If t <> &H22 Then P += 5
                Dim n = I32()
                If n = -1 Then Return DBNull.Value
                Dim raw = Take(n)
                If t = &H22 Then Return raw
                Return If(t = &H63, Encoding.Unicode.GetString(raw), Encoding.Default.GetString(raw))
            Case Else
                ' Types with no case here, such as xml, sql_variant, user-defined and table-valued
                ' parameters, throw in this stub, whereas SQL Server accepts them as RPC
                ' parameters.
                Throw New NotSupportedException("parameter type 0x" & t.ToString("X2"))
        End Select
    End Function
    Private Function MoneyOf(n As Integer) As Decimal
        If n = 4 Then Return CDec(I32()) / 10000D
        Dim hi = CLng(I32())
        Dim lo = CLng(CUInt(I32() And &HFFFFFFFFL))
        Return CDec((hi << 32) Or lo) / 10000D
    End Function
    Private Function DateTimeOf(n As Integer) As DateTime
        If n = 4 Then
            Dim days = U16()
            Return New DateTime(1900, 1, 1).AddDays(days).AddMinutes(U16())
        End If
        Dim d = I32()
        Dim ticks = CLng(CUInt(I32() And &HFFFFFFFFL))
        Return New DateTime(1900, 1, 1).AddDays(d).AddMilliseconds(Math.Round(ticks * 10 / 3.0))
    End Function
End Class

''' <summary>Builds a reply's token stream and sends it in packets of type 4.</summary>
Public Class TdsWriter
    Private ReadOnly s As Stream
    Private m As New MemoryStream
    Public Sub New(stream As Stream)
        s = stream
    End Sub
    Public Sub U8(v As Integer)
        m.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        m.Write(BitConverter.GetBytes(v), 0, 4)
    End Sub
    Public Sub I64(v As Long)
        m.Write(BitConverter.GetBytes(v), 0, 8)
    End Sub
    Public Sub Bytes(b As Byte())
        m.Write(b, 0, b.Length)
    End Sub
    Public Sub BStr(v As String)
        U8(v.Length) : Bytes(Encoding.Unicode.GetBytes(v))
    End Sub
    Public Sub UsStr(v As String)
        U16(v.Length) : Bytes(Encoding.Unicode.GetBytes(v))
    End Sub

    ''' <summary>Sends what was written as one message; the client reads it as one reply.</summary>
    Public Sub Flush(Optional type As Byte = PktReply)
        Dim data = m.ToArray()
        m = New MemoryStream
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(4088, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim p(n + 7) As Byte
            ' The two session id bytes (4 and 5) stay zero in every reply packet here, whereas SQL
            ' Server puts the connection's session id there.
            p(0) = type : p(1) = CByte(If(last, 1, 0)) : p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And &HFF) : p(6) = CByte(id And &HFF)
            Array.Copy(data, pos, p, 8, n)
            s.Write(p, 0, p.Length)

            pos += n : id += 1
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub

    ' ---- tokens ----
    Private Sub Token(type As Integer, body As Action)
        U8(type)
        Dim at = m.Position
        U16(0)
        body()
        Dim endAt = m.Position
        m.Position = at
        U16(CInt(endAt - at - 2))
        m.Position = endAt
    End Sub
    Public Sub EnvChange(type As Integer, newV As String, oldV As String)
        Token(&HE3, Sub()
                        U8(type) : BStr(newV) : BStr(oldV)
                    End Sub)
    End Sub
    Public Sub EnvChangeBytes(type As Integer, newV As Byte(), oldV As Byte())
        Token(&HE3, Sub()
                        U8(type)
                        U8(newV.Length) : Bytes(newV)
                        U8(oldV.Length) : Bytes(oldV)
                    End Sub)
    End Sub
    Public Sub LoginAck(tdsVersion As Integer)
        Token(&HAD, Sub()
                        U8(1)
                        Bytes(BitConverter.GetBytes(tdsVersion).Reverse().ToArray())
                        BStr("Microsoft SQL Server")
                        ' The reported server version is fixed in this stub, unlike SQL Server,
                        ' which reports its own build.
                        U8(15) : U8(0) : U8(&H7) : U8(&HD0)
                    End Sub)
    End Sub
    Public Sub Message(isError As Boolean, number As Integer, cls As Integer, text As String, Optional proc As String = "")
        Token(If(isError, &HAA, &HAB), Sub()
                                           ' The state is always 1 and, on the next line, the
                                           ' server name is always SqlServer and the line number
                                           ' always 1, whereas SQL Server sends the error's own
                                           ' state, its instance name and the line in the batch.
                                           I32(number) : U8(1) : U8(cls)
                                           UsStr(If(text.Length > 4000, text.Substring(0, 4000), text))
                                           BStr("SqlServer") : BStr(proc) : I32(1)
                                       End Sub)
    End Sub
    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        U8(token) : U16(status) : U16(curCmd) : I64(count)
    End Sub
    Public Sub ReturnStatus(v As Integer)
        U8(&H79) : I32(v)
    End Sub

    ''' <summary>COLMETADATA for the given columns.</summary>
    Public Sub ColMetadata(cols As List(Of TdsColumn))
        U8(&H81) : U16(cols.Count)
        For Each c In cols
            ' Every column gets user type 0 and the same flags, so each is reported as nullable
            ' whatever its definition, whereas SQL Server reports each column's own nullability
            ' and other flags.
            I32(0) : U16(&H9)
            Select Case c.Kind
                Case GetType(Short) : U8(&H26) : U8(2)
                Case GetType(Integer) : U8(&H26) : U8(4)
                Case GetType(Long) : U8(&H26) : U8(8)
                Case GetType(Byte) : U8(&H26) : U8(1)
                Case GetType(Boolean) : U8(&H68) : U8(1)
                Case GetType(Double) : U8(&H6D) : U8(8)
                Case GetType(Single) : U8(&H6D) : U8(4)
                ' Decimals always go out with precision 38 and length 17, unlike SQL Server, which
                ' sends the column's declared precision.
                Case GetType(Decimal) : U8(&H6A) : U8(17) : U8(38) : U8(c.Scale)
                ' Dates always go out as legacy datetime, and any kind not listed here goes out as
                ' nvarchar, whereas SQL Server sends each column's declared type, such as date,
                ' datetime2 or varchar.
                Case GetType(DateTime) : U8(&H6F) : U8(8)
                Case GetType(Guid) : U8(&H24) : U8(16)
                Case GetType(Byte()) : U8(&HA5) : U16(If(c.Long, &HFFFF, 8000))
                Case Else : U8(&HE7) : U16(If(c.Long, &HFFFF, 8000)) : Bytes(Collation)
            End Select
            BStr(c.Name)
        Next
    End Sub

    ''' <summary>One ROW token; values already converted to the columns' kinds.</summary>
    Public Sub Row(cols As List(Of TdsColumn), vals As Object())
        U8(&HD1)
        For i = 0 To cols.Count - 1
            Dim c = cols(i), v = vals(i)
            Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
            Select Case c.Kind
                Case GetType(Short), GetType(Integer), GetType(Long), GetType(Byte), GetType(Boolean), GetType(Double), GetType(Single), GetType(DateTime), GetType(Guid)
                    If isNull Then U8(0) : Continue For
                    Select Case c.Kind
                        Case GetType(Short) : U8(2) : U16(CShort(v))
                        Case GetType(Integer) : U8(4) : I32(CInt(v))
                        Case GetType(Long) : U8(8) : I64(CLng(v))
                        Case GetType(Byte) : U8(1) : U8(CByte(v))
                        Case GetType(Boolean) : U8(1) : U8(If(CBool(v), 1, 0))
                        Case GetType(Double) : U8(8) : Bytes(BitConverter.GetBytes(CDbl(v)))
                        Case GetType(Single) : U8(4) : Bytes(BitConverter.GetBytes(CSng(v)))
                        Case GetType(Guid) : U8(16) : Bytes(CType(v, Guid).ToByteArray())
                        Case Else
                            Dim d = CDate(v)
                            If d < New DateTime(1753, 1, 1) Then d = New DateTime(1753, 1, 1)
                            Dim day = d.Date - New DateTime(1900, 1, 1)
                            U8(8) : I32(CInt(day.TotalDays))
                            I32(CInt(Math.Min(25919999, Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))))
                    End Select
                Case GetType(Decimal)
                    If isNull Then U8(0) : Continue For
                    Dim d = CDec(v)
                    U8(17) : U8(If(d < 0, 0, 1))
                    Dim bi = BigInteger.Parse(Math.Abs(Decimal.Round(d, c.Scale)).ToString("F" & c.Scale, Globalization.CultureInfo.InvariantCulture).Replace(".", ""))
                    Dim raw = bi.ToByteArray()
                    Dim b16(15) As Byte
                    Array.Copy(raw, b16, Math.Min(16, raw.Length))
                    Bytes(b16)
                Case Else
                    Dim raw As Byte() = Nothing
                    If Not isNull Then raw = If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.Unicode.GetBytes(CStr(v)))
                    If c.Long Then
                        If raw Is Nothing Then I64(-1) : Continue For
                        I64(raw.Length)
                        If raw.Length > 0 Then I32(raw.Length) : Bytes(raw)
                        I32(0)
                    Else
                        If raw Is Nothing Then U16(&HFFFF) : Continue For
                        U16(raw.Length) : Bytes(raw)
                    End If
            End Select
        Next
    End Sub
End Class
