' Stand-in for Microsoft SQL Server (not the real thing): the TDS wire format, as much of it as
' System.Data.SqlClient uses. Packets in and out, the tokens the server sends, the typed values
' an RPC call carries.
Imports System.IO
Imports System.Text

Namespace SqlServerStandIn

    Public Module TdsWire
        Public Const DONE_MORE As UShort = &H1, DONE_ERROR As UShort = &H2, DONE_COUNT As UShort = &H10, DONE_ATTN As UShort = &H20
        Public Const TOKEN_DONE As Byte = &HFD, TOKEN_DONEPROC As Byte = &HFE, TOKEN_DONEINPROC As Byte = &HFF
        ''' <summary>Collation the server reports: Korean (LCID 0x0412), case-insensitive, so varchar travels in code page 949.</summary>
        Public ReadOnly Collation As Byte() = {&H12, &H4, &H10, &H0, &H0}
        Public ReadOnly Ansi As Encoding = Encoding.GetEncoding(949)
        Private ReadOnly Epoch1900 As New DateTime(1900, 1, 1)

        ''' <summary>Reads one whole message (all packets up to end-of-message). Nothing when the client has gone.</summary>
        Public Function ReadMessage(s As Stream, ByRef msgType As Byte, ByRef status As Byte) As Byte()
            Dim body As New MemoryStream
            Dim header(7) As Byte
            Do
                If Not ReadFull(s, header, 8) Then Return Nothing
                msgType = header(0)
                If body.Length = 0 Then status = header(1)
                Dim len As Integer = (CInt(header(2)) << 8) Or header(3)
                Dim data(len - 9) As Byte
                If Not ReadFull(s, data, len - 8) Then Return Nothing
                body.Write(data, 0, data.Length)
                If (header(1) And 1) <> 0 Then Return body.ToArray()
            Loop
        End Function

        Private Function ReadFull(s As Stream, buf As Byte(), count As Integer) As Boolean
            Dim got As Integer = 0
            While got < count
                Dim n = s.Read(buf, got, count - got)
                If n <= 0 Then Return False
                got += n
            End While
            Return True
        End Function

        ''' <summary>Reads one RPC parameter value after its TYPE_INFO: a .NET value or DBNull.</summary>
        Public Function ReadValue(r As BinaryReader) As Object
            Dim t As Byte = r.ReadByte()
            Select Case t
                Case &H1F : Return DBNull.Value
                Case &H30 : Return r.ReadByte()
                Case &H32 : Return r.ReadByte() <> 0
                Case &H34 : Return r.ReadInt16()
                Case &H38 : Return r.ReadInt32()
                Case &H7F : Return r.ReadInt64()
                Case &H3B : Return r.ReadSingle()
                Case &H3E : Return r.ReadDouble()
                Case &H3C, &H7A, &H3D, &H3A : Return FixedLen(r, t, If(t = &H3C OrElse t = &H3D, 8, 4))
                Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                    r.ReadByte()
                    Dim len As Integer = r.ReadByte()
                    If len = 0 Then Return DBNull.Value
                    Return FixedLen(r, t, len)
                Case &H6A, &H6C
                    r.ReadByte() : r.ReadByte()
                    Dim scale As Byte = r.ReadByte()
                    Dim len As Integer = r.ReadByte()
                    If len = 0 Then Return DBNull.Value
                    Dim positive = r.ReadByte() = 1
                    Dim mag(15) As Byte
                    r.Read(mag, 0, len - 1)
                    Return New Decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), Not positive, scale)
                Case &H28, &H29, &H2A, &H2B
                    Dim scale As Integer = If(t = &H28, 0, r.ReadByte())
                    Dim len As Integer = r.ReadByte()
                    If len = 0 Then Return DBNull.Value
                    Dim ticks As Long = 0
                    If t <> &H28 Then
                        Dim tlen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                        For i = 0 To tlen - 1 : ticks = ticks Or (CLng(r.ReadByte()) << (8 * i)) : Next
                        ticks *= CLng(Math.Pow(10, 7 - scale))
                        If t = &H29 Then Return New TimeSpan(ticks)
                    End If
                    Dim days As Integer = r.ReadByte() Or (CInt(r.ReadByte()) << 8) Or (CInt(r.ReadByte()) << 16)
                    Dim d = New DateTime(1, 1, 1).AddDays(days).AddTicks(ticks)
                    If t = &H2B Then d = d.AddMinutes(r.ReadInt16())
                    Return d
                Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                    Dim maxLen = r.ReadUInt16()
                    ' The five collation bytes that come with a char parameter are skipped, and
                    ' Decode always uses code page 949, unlike the real server, which decodes by
                    ' the collation sent with the parameter.
                    If t <> &HA5 AndAlso t <> &HAD Then r.ReadBytes(5)
                    Dim bytes As Byte()
                    If maxLen = &HFFFF Then
                        bytes = ReadPlp(r)
                    Else
                        Dim len = r.ReadUInt16()
                        bytes = If(len = &HFFFF, Nothing, r.ReadBytes(len))
                    End If
                    Return Decode(t, bytes)
                Case &H23, &H63, &H22
                    r.ReadInt32()
                    If t <> &H22 Then r.ReadBytes(5)
                    Dim len = r.ReadInt32()
                    Return Decode(t, If(len = -1, Nothing, r.ReadBytes(len)))
                Case Else
                    ' The real server accepts parameter types such as xml, sql_variant,
                    ' user-defined and table-valued ones, which this stub rejects here.
                    Throw New NotSupportedException("Parameter type 0x" & t.ToString("X2") & " is not supported by this server.")
            End Select
        End Function

        Private Function ReadPlp(r As BinaryReader) As Byte()
            If r.ReadUInt64() = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
            Dim m As New MemoryStream
            Do
                Dim chunk = r.ReadInt32()
                If chunk = 0 Then Return m.ToArray()
                m.Write(r.ReadBytes(chunk), 0, chunk)
            Loop
        End Function

        Private Function Decode(t As Byte, bytes As Byte()) As Object
            If bytes Is Nothing Then Return DBNull.Value
            Select Case t
                Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(bytes)
                Case &HA5, &HAD, &H22 : Return bytes
                Case Else : Return Ansi.GetString(bytes)
            End Select
        End Function

        Private Function FixedLen(r As BinaryReader, t As Byte, len As Integer) As Object
            Select Case t
                Case &H26 : Return If(len = 1, CLng(r.ReadByte()), If(len = 2, r.ReadInt16(), If(len = 4, CLng(r.ReadInt32()), r.ReadInt64())))
                Case &H68 : Return r.ReadByte() <> 0
                Case &H6D : Return If(len = 4, CDbl(r.ReadSingle()), r.ReadDouble())
                Case &H24 : Return New Guid(r.ReadBytes(16))
                Case &H3C, &H7A, &H6E
                    If len = 4 Then Return r.ReadInt32() / 10000D
                    Dim hi As Long = r.ReadInt32()
                    Return ((hi << 32) Or r.ReadUInt32()) / 10000D
                Case Else ' datetime, smalldatetime
                    If len = 4 Then Return Epoch1900.AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16())
                    Dim days = r.ReadInt32()
                    Return Epoch1900.AddDays(days).AddMilliseconds(Math.Round(r.ReadUInt32() * 10.0 / 3.0))
            End Select
        End Function
    End Module

    ''' <summary>Builds the server's reply (tabular result) and sends it in packets.</summary>
    Public Class TdsWriter
        Private ReadOnly buf As New MemoryStream
        Private ReadOnly w As New BinaryWriter(buf)

        Public Sub Send(s As Stream, packetSize As Integer)
            Dim data = buf.ToArray()
            Dim pos As Integer = 0, id As Byte = 1
            Do
                Dim n = Math.Min(packetSize - 8, data.Length - pos)
                Dim last = pos + n >= data.Length
                Dim packet(n + 7) As Byte
                packet(0) = 4 : packet(1) = CByte(If(last, 1, 0)) : packet(2) = CByte((n + 8) >> 8) : packet(3) = CByte((n + 8) And &HFF)
                ' Every packet carries session id 51 in these header bytes, whatever the
                ' connection, whereas the real server writes each connection's own session id
                ' there.
                packet(5) = 51 : packet(6) = id
                Array.Copy(data, pos, packet, 8, n)
                s.Write(packet, 0, packet.Length)
                pos += n : id = CByte((id + 1) And &HFF)
                If last Then Exit Do
            Loop
            s.Flush()
        End Sub

        ''' <summary>Length written so far; Truncate drops what a failed step left after it.</summary>
        Public Function Mark() As Long
            w.Flush() : Return buf.Length
        End Function

        Public Sub Truncate(length As Long)
            w.Flush() : buf.SetLength(length)
        End Sub

        Public Sub Raw(ParamArray bytes As Byte())
            w.Write(bytes)
        End Sub

        Public Sub BVar(s As String)
            w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
        End Sub

        Public Sub UsVar(s As String)
            w.Write(CUShort(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
        End Sub

        Public Sub PreLoginReply()
            ' VERSION, ENCRYPTION (NOT_SUP), INSTOPT, THREADID, MARS (off), terminator; then their data
            Raw(0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 4, 4, 0, 38, 0, 1, &HFF)
            Raw(11, 0, 8, &H34, 0, 0, 2, 0, 0, 0, 0, 0, 0)
        End Sub

        Public Sub EnvChange(kind As Byte, newValue As String, oldValue As String)
            w.Write(CByte(&HE3)) : w.Write(CUShort(3 + 2 * (newValue.Length + oldValue.Length)))
            w.Write(kind) : BVar(newValue) : BVar(oldValue)
        End Sub

        ''' <summary>ENVCHANGE of the transaction: 8 begin (new descriptor), 9 commit, 10 rollback (old descriptor).</summary>
        Public Sub TransactionChange(kind As Byte)
            w.Write(CByte(&HE3)) : w.Write(CUShort(11)) : w.Write(kind)
            ' Every transaction gets the same descriptor here, while the real server hands out a
            ' new descriptor for each transaction it begins.
            If kind = 8 Then Raw(8, 1, 0, 0, 0, 0, 0, 0, 0, 0) Else Raw(0, 8, 1, 0, 0, 0, 0, 0, 0, 0)
        End Sub

        Public Sub CollationChange()
            w.Write(CByte(&HE3)) : w.Write(CUShort(8)) : w.Write(CByte(7)) : w.Write(CByte(5)) : w.Write(Collation) : w.Write(CByte(0))
        End Sub

        Public Sub LoginAck()
            Const name As String = "Microsoft SQL Server"
            w.Write(CByte(&HAD)) : w.Write(CUShort(10 + 2 * name.Length))
            Raw(1, &H74, 0, 0, 4) : BVar(name) : Raw(11, 0, 8, &H34)
        End Sub

        Public Sub Done(token As Byte, status As UShort, count As Long, Optional curCmd As UShort = 0)
            w.Write(token) : w.Write(status) : w.Write(curCmd) : w.Write(count)
        End Sub

        Public Sub ReturnStatus(value As Integer)
            w.Write(CByte(&H79)) : w.Write(value)
        End Sub

        Public Sub ErrorToken(number As Integer, message As String, procName As String)
            Const server As String = "OMRSQL"
            w.Write(CByte(&HAA)) : w.Write(CUShort(14 + 2 * (message.Length + server.Length + procName.Length)))
            ' Class is always 16, state always 1 and the line number always 1 in this stub, where
            ' the real server reports each error's own severity, state and line.
            w.Write(number) : w.Write(CByte(1)) : w.Write(CByte(16))
            UsVar(message) : BVar(server) : BVar(procName) : w.Write(1)
        End Sub

        ''' <summary>Sends the reader's current result set: COLMETADATA and ROWs. Returns the row count.</summary>
        Public Function Table(rd As IDataReader) As Long
            Dim n = rd.FieldCount
            Dim kinds(n - 1) As Byte
            w.Write(CByte(&H81)) : w.Write(CUShort(n))
            For i = 0 To n - 1
                Dim ft = rd.GetFieldType(i)
                w.Write(0) : w.Write(CUShort(1))
                ' Smallint and tinyint columns go out as 4-byte int, so the client reads Int32,
                ' unlike the real server, which sends them with widths 2 and 1.
                If ft Is GetType(Int16) OrElse ft Is GetType(Int32) OrElse ft Is GetType(Byte) Then
                    kinds(i) = 4 : Raw(&H26, 4)
                ElseIf ft Is GetType(Int64) Then
                    kinds(i) = 8 : Raw(&H26, 8)
                ElseIf ft Is GetType(Boolean) Then
                    kinds(i) = 1 : Raw(&H68, 1)
                ElseIf ft Is GetType(Single) Then
                    kinds(i) = 5 : Raw(&H6D, 4)
                ElseIf ft Is GetType(Double) OrElse ft Is GetType(Decimal) Then
                    kinds(i) = 2 : Raw(&H6D, 8)
                ElseIf ft Is GetType(DateTime) Then
                    kinds(i) = 3 : Raw(&H6F, 8)
                Else
                    ' Every other field type, Guid and byte arrays included, goes out as
                    ' nvarchar(max) text here, unlike the real server, which sends
                    ' uniqueidentifier, varbinary and the rest in their own types.
                    kinds(i) = 0 : Raw(&HE7, &HFF, &HFF) : w.Write(Collation)
                End If
                BVar(rd.GetName(i))
            Next
            Dim rows As Long = 0
            While rd.Read()
                rows += 1
                w.Write(CByte(&HD1))
                For i = 0 To n - 1
                    Dim v = rd.GetValue(i)
                    Dim isNull = v Is Nothing OrElse v Is DBNull.Value
                    Select Case kinds(i)
                        Case 0
                            If isNull Then w.Write(&HFFFFFFFFFFFFFFFFUL) : Continue For
                            Dim b = Encoding.Unicode.GetBytes(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                            w.Write(CULng(b.Length))
                            If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                            w.Write(0)
                        Case Else
                            If isNull Then w.Write(CByte(0)) : Continue For
                            Select Case kinds(i)
                                Case 4 : w.Write(CByte(4)) : w.Write(Convert.ToInt32(v))
                                Case 8 : w.Write(CByte(8)) : w.Write(Convert.ToInt64(v))
                                Case 1 : w.Write(CByte(1)) : w.Write(CByte(If(CBool(v), 1, 0)))
                                Case 2 : w.Write(CByte(8)) : w.Write(Convert.ToDouble(v))
                                Case 5 : w.Write(CByte(4)) : w.Write(CSng(v))
                                Case 3
                                    Dim d = CDate(v)
                                    w.Write(CByte(8)) : w.Write((d.Date - New DateTime(1900, 1, 1)).Days)
                                    w.Write(CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
                            End Select
                    End Select
                Next
            End While
            Return rows
        End Function
    End Class

End Namespace
