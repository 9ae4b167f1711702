Imports System.Net.Sockets

''' <summary>
''' The parts of the TDS 7.4 protocol ([MS-TDS]) that the program's SqlClient uses: packets,
''' the tokens of a server's answer, and the data types of parameters and columns.
''' </summary>
Public Module Tds
    Public Const PRELOGIN As Byte = &H12, LOGIN7 As Byte = &H10, SQLBATCH As Byte = &H1, RPC As Byte = &H3
    Public Const ATTENTION As Byte = &H6, REPLY As Byte = &H4

    ''' <summary>Reads one message (all its packets); Nothing when the client has gone.</summary>
    Public Function ReadMessage(ByVal s As NetworkStream, ByRef type As Byte) As Byte()
        Dim body As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadFully(s, header, 8) Then Return Nothing
            type = header(0)
            Dim length = header(2) * 256 + header(3)
            Dim data(length - 9) As Byte
            If Not ReadFully(s, data, length - 8) Then Return Nothing
            body.Write(data, 0, data.Length)
            If (header(1) And 1) = 1 Then Return body.ToArray()
        Loop
    End Function

    Private Function ReadFully(ByVal s As NetworkStream, ByVal buffer() As Byte, ByVal count As Integer) As Boolean
        Dim read = 0
        While read < count
            Dim n = s.Read(buffer, read, count - read)
            If n = 0 Then Return False
            read += n
        End While
        Return True
    End Function

    ''' <summary>Sends a reply split into packets of at most packetSize bytes.</summary>
    Public Sub SendMessage(ByVal s As NetworkStream, ByVal body() As Byte, ByVal packetSize As Integer)
        Dim offset = 0, id As Byte = 1
        Do
            Dim n = Math.Min(packetSize - 8, body.Length - offset)
            Dim last = offset + n >= body.Length
            Dim packet(n + 7) As Byte
            packet(0) = REPLY
            packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte((n + 8) >> 8) : packet(3) = CByte((n + 8) And &HFF)
            ' Bytes 4 and 5, the SPID, stay 0; SQL Server sends the session's SPID there, so the
            ' client sees server process ID 0.
            packet(6) = id : id = CByte((id + 1) Mod 256)
            Array.Copy(body, offset, packet, 8, n)
            s.Write(packet, 0, packet.Length)
            offset += n
            If last Then Exit Do
        Loop
    End Sub

    ''' <summary>The collation of every character column and parameter: Latin1_General, case-insensitive.</summary>
    Public ReadOnly Collation() As Byte = {&H9, &H4, &HD0, &H0, &H34}
End Module

''' <summary>Reads the little-endian fields of a client's message.</summary>
Public Class TdsReader
    Private ReadOnly data() As Byte
    Public Position As Integer

    Public Sub New(ByVal data() As Byte)
        Me.data = data
    End Sub

    Public Function AtEndLength() As Integer
        Return data.Length - Position
    End Function

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Position >= data.Length
        End Get
    End Property

    Public Function ReadByte() As Byte
        Position += 1
        Return data(Position - 1)
    End Function

    Public Function ReadUInt16() As Integer
        Position += 2
        Return BitConverter.ToUInt16(data, Position - 2)
    End Function

    Public Function ReadInt32() As Integer
        Position += 4
        Return BitConverter.ToInt32(data, Position - 4)
    End Function

    Public Function ReadBytes(ByVal count As Integer) As Byte()
        Dim b(count - 1) As Byte
        Array.Copy(data, Position, b, 0, count)
        Position += count
        Return b
    End Function

    Public Function ReadUnicode(ByVal chars As Integer) As String
        Dim s = Encoding.Unicode.GetString(data, Position, chars * 2)
        Position += chars * 2
        Return s
    End Function

    ''' <summary>The unicode text at offset of chars characters, as LOGIN7 points at it.</summary>
    Public Function UnicodeAt(ByVal offset As Integer, ByVal chars As Integer) As String
        Return Encoding.Unicode.GetString(data, offset, chars * 2)
    End Function

    ''' <summary>Skips ALL_HEADERS, which a batch and an RPC start with.</summary>
    Public Sub SkipAllHeaders()
        Dim total = BitConverter.ToInt32(data, Position)
        Position += total
    End Sub

    ''' <summary>
    ''' Reads one parameter's TYPE_INFO and value. Returns the value as text for character types,
    ''' Nothing for NULL and other types; typeInfo receives the TYPE_INFO bytes.
    ''' </summary>
    Public Function ReadTypedValue(ByRef typeInfo() As Byte) As String
        Dim start = Position
        Dim type = ReadByte()
        Dim value As String = Nothing
        Select Case type
            Case &H1F : typeInfo = {type} : Return Nothing                         ' NULL
            Case &H30, &H32 : Position += 1                                          ' tinyint, bit
            Case &H34 : Position += 2                                                ' smallint
            Case &H38, &H3A, &H3B, &H7A : Position += 4                              ' int, smalldatetime, real, smallmoney
            Case &H7F, &H3C, &H3D, &H3E : Position += 8                              ' bigint, money, datetime, float
            Case &H24, &H26, &H68, &H6D, &H6E, &H6F                                  ' guid, int, bit, float, money, datetime (n)
                Position += 1
                typeInfo = Slice(start)
                SkipByteLengthValue()
                Return Nothing
            Case &H6A, &H6C                                                          ' decimal, numeric
                Position += 3
                typeInfo = Slice(start)
                SkipByteLengthValue()
                Return Nothing
            Case &H28                                                                ' date
                typeInfo = Slice(start)
                SkipByteLengthValue()
                Return Nothing
            Case &H29, &H2A, &H2B                                                    ' time, datetime2, datetimeoffset
                Position += 1
                typeInfo = Slice(start)
                SkipByteLengthValue()
                Return Nothing
            Case &HA5, &HA7, &HAD, &HAF, &HE7, &HEF                                  ' (var)binary, (var)char, n(var)char
                Dim maxLength = ReadUInt16()
                Dim character = type <> &HA5 AndAlso type <> &HAD
                If character Then Position += 5
                typeInfo = Slice(start)
                Dim raw() As Byte
                If maxLength = &HFFFF Then
                    raw = ReadPlp()
                Else
                    Dim length = ReadUInt16()
                    raw = If(length = &HFFFF, Nothing, ReadBytes(length))
                End If
                If raw Is Nothing OrElse Not character Then Return Nothing
                ' Non-Unicode text is decoded with code page 1252 whatever collation the parameter
                ' carries; SQL Server uses the code page of that collation.
                Return If(type = &HE7 OrElse type = &HEF, Encoding.Unicode.GetString(raw), Encoding.GetEncoding(1252).GetString(raw))
            Case &H22, &H23, &H63                                                    ' image, text, ntext
                Position += 4
                If type <> &H22 Then Position += 5
                typeInfo = Slice(start)
                Dim length = ReadInt32()
                If length = -1 Then Return Nothing
                Dim raw = ReadBytes(length)
                If type = &H22 Then Return Nothing
                Return If(type = &H63, Encoding.Unicode.GetString(raw), Encoding.GetEncoding(1252).GetString(raw))
            Case &H62                                                                ' sql_variant
                Position += 4
                typeInfo = Slice(start)
                Dim length = ReadInt32()
                If length > 0 Then Position += length
                Return Nothing
            Case Else
                ' Types not listed here, such as xml, UDTs and table-valued parameters, throw, and
                ' Serve then drops the connection; SQL Server accepts them.
                Throw New NotSupportedException("type 0x" & Hex(type))
        End Select
        typeInfo = {type}
        Return value
    End Function

    ''' <summary>Skips a value that a one-byte length precedes.</summary>
    Private Sub SkipByteLengthValue()
        Dim length = ReadByte()
        Position += length
    End Sub

    Private Function Slice(ByVal start As Integer) As Byte()
        Dim b(Position - start - 1) As Byte
        Array.Copy(data, start, b, 0, b.Length)
        Return b
    End Function

    Private Function ReadPlp() As Byte()
        Dim total = BitConverter.ToUInt64(data, Position)
        Position += 8
        If total = UInt64.MaxValue Then Return Nothing
        Dim all As New MemoryStream
        Do
            Dim chunk = ReadInt32()
            If chunk = 0 Then Exit Do
            all.Write(data, Position, chunk)
            Position += chunk
        Loop
        Return all.ToArray()
    End Function
End Class

''' <summary>Builds the tokens of a server's reply.</summary>
Public Class TdsWriter
    Private ReadOnly buffer As New MemoryStream
    Private ReadOnly w As New BinaryWriter(buffer, Encoding.Unicode)

    Public Function ToArray() As Byte()
        Return buffer.ToArray()
    End Function

    Public Sub BVarChar(ByVal s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub UsVarChar(ByVal s As String)
        w.Write(CUShort(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>A token whose body is measured with a two-byte length.</summary>
    Private Sub Token(ByVal id As Byte, ByVal body As Action(Of BinaryWriter))
        Dim inner As New MemoryStream
        Dim iw As New BinaryWriter(inner, Encoding.Unicode)
        body(iw)
        w.Write(id) : w.Write(CUShort(inner.Length)) : w.Write(inner.ToArray())
    End Sub

    Public Sub LoginAck()
        Token(&HAD, Sub(t)
                        ' The TDS version and server version sent here are fixed, whatever the
                        ' client asked for; SQL Server reports the version it negotiated and its
                        ' own build.
                        t.Write(CByte(1)) : t.Write(New Byte() {&H74, 0, 0, 4})
                        Dim name = "Microsoft SQL Server"
                        t.Write(CByte(name.Length)) : t.Write(Encoding.Unicode.GetBytes(name))
                        t.Write(New Byte() {16, 0, 0, 0})
                    End Sub)
    End Sub

    Public Sub EnvChange(ByVal type As Byte, ByVal newValue As String, ByVal oldValue As String)
        Token(&HE3, Sub(t)
                        t.Write(type)
                        t.Write(CByte(newValue.Length)) : t.Write(Encoding.Unicode.GetBytes(newValue))
                        t.Write(CByte(oldValue.Length)) : t.Write(Encoding.Unicode.GetBytes(oldValue))
                    End Sub)
    End Sub

    Public Sub CollationChange()
        Token(&HE3, Sub(t)
                        ' The collation is fixed; SQL Server sends the collation of the database
                        ' that was opened.
                        t.Write(CByte(7)) : t.Write(CByte(5)) : t.Write(Collation) : t.Write(CByte(0))
                    End Sub)
    End Sub

    ''' <summary>An ERROR token with SQL Server's number, state and class (severity).</summary>
    Public Sub [Error](ByVal number As Integer, ByVal state As Byte, ByVal severity As Byte, ByVal message As String)
        Token(&HAA, Sub(t)
                        t.Write(number) : t.Write(state) : t.Write(severity)
                        t.Write(CUShort(message.Length)) : t.Write(Encoding.Unicode.GetBytes(message))
                        ' The server name and procedure name are always empty and the line number
                        ' always 1; SQL Server fills in its name, the procedure that raised the
                        ' error and the line.
                        t.Write(CByte(0)) : t.Write(CByte(0)) : t.Write(1)
                    End Sub)
    End Sub

    ''' <summary>DONE (&amp;HFD), DONEPROC (&amp;HFE) or DONEINPROC (&amp;HFF).</summary>
    Public Sub Done(ByVal token As Byte, ByVal status As Integer, ByVal rows As Long)
        ' The current-command field is always 0 here; SQL Server sets it to the kind of statement
        ' that finished.
        w.Write(token) : w.Write(CUShort(status)) : w.Write(CUShort(0)) : w.Write(rows)
    End Sub

    Public Const DONE_FINAL = 0, DONE_MORE = 1, DONE_ERROR = 2, DONE_COUNT = &H10, DONE_ATTN = &H20

    Public Sub ReturnStatus(ByVal value As Integer)
        w.Write(CByte(&H79)) : w.Write(value)
    End Sub

    ''' <summary>An output parameter's value, in the type that the client declared, cut to its size.</summary>
    Public Sub ReturnValue(ByVal ordinal As Integer, ByVal name As String, ByVal typeInfo() As Byte, ByVal value As String)
        w.Write(CByte(&HAC)) : w.Write(CUShort(ordinal)) : BVarChar(name)
        w.Write(CByte(1)) : w.Write(0) : w.Write(CUShort(0))
        w.Write(typeInfo)
        Dim maxChars = BitConverter.ToUInt16(typeInfo, 1) \ 2
        If value Is Nothing Then
            w.Write(CUShort(&HFFFF))
        Else
            If value.Length > maxChars Then value = value.Substring(0, maxChars)
            w.Write(CUShort(value.Length * 2)) : w.Write(Encoding.Unicode.GetBytes(value))
        End If
    End Sub

    ''' <summary>COLMETADATA, the rows and DONEINPROC (or DONE) of one result set.</summary>
    Public Sub ResultSet(ByVal columns As IList(Of Column), ByVal rows As IEnumerable(Of String()), ByVal doneToken As Byte)
        w.Write(CByte(&H81)) : w.Write(CUShort(columns.Count))
        For Each c In columns
            w.Write(0) : w.Write(CUShort(If(c.Nullable, 1, 0) Or 8))
            WriteTypeInfo(c)
            BVarChar(c.Name)
        Next
        Dim count = 0
        For Each r In rows
            w.Write(CByte(&HD1))
            For i = 0 To columns.Count - 1
                WriteValue(columns(i), If(i < r.Length, r(i), Nothing))
            Next
            count += 1
        Next
        Done(doneToken, DONE_COUNT Or If(doneToken = &HFF, DONE_MORE, 0), count)
    End Sub

    Private Shared Function IntegerSize(ByVal type As String) As Integer
        Select Case type
            Case "tinyint" : Return 1
            Case "smallint" : Return 2
            Case "int" : Return 4
            Case Else : Return 8
        End Select
    End Function

    ''' <summary>SQL Server sends a non-nullable numeric column in its fixed-length type.</summary>
    Private Shared Function FixedType(ByVal c As Column) As Byte
        If c.Nullable Then Return 0
        Select Case c.Type.ToLowerInvariant()
            Case "tinyint" : Return &H30
            Case "smallint" : Return &H34
            Case "int" : Return &H38
            Case "bigint" : Return &H7F
            Case "bit" : Return &H32
            Case "datetime" : Return &H3D
            Case "float" : Return &H3E
            Case "real" : Return &H3B
            Case "money" : Return &H3C
            Case Else : Return 0
        End Select
    End Function

    Private Sub WriteTypeInfo(ByVal c As Column)
        If FixedType(c) <> 0 Then w.Write(FixedType(c)) : Return
        Select Case c.Type.ToLowerInvariant()
            Case "tinyint", "smallint", "int", "bigint" : w.Write(CByte(&H26)) : w.Write(CByte(IntegerSize(c.Type.ToLowerInvariant())))
            Case "bit" : w.Write(CByte(&H68)) : w.Write(CByte(1))
            Case "datetime" : w.Write(CByte(&H6F)) : w.Write(CByte(8))
            Case "float" : w.Write(CByte(&H6D)) : w.Write(CByte(8))
            Case "real" : w.Write(CByte(&H6D)) : w.Write(CByte(4))
            Case "money" : w.Write(CByte(&H6E)) : w.Write(CByte(8))
            Case "decimal", "numeric"
                ' Every decimal and numeric column is announced with precision 38, not the
                ' column's own precision as SQL Server sends it; the catalog gives no precision.
                w.Write(CByte(If(c.Type.ToLowerInvariant() = "decimal", &H6A, &H6C))) : w.Write(CByte(17)) : w.Write(CByte(38)) : w.Write(CByte(c.Scale))
            Case "char", "varchar"
                w.Write(CByte(If(c.Type.ToLowerInvariant() = "char", &HAF, &HA7))) : w.Write(CUShort(c.Length)) : w.Write(Collation)
            Case "nchar", "nvarchar"
                w.Write(CByte(If(c.Type.ToLowerInvariant() = "nchar", &HEF, &HE7))) : w.Write(CUShort(c.Length * 2)) : w.Write(Collation)
            Case Else
                Throw New NotSupportedException("column type " & c.Type)
        End Select
    End Sub

    Private Sub WriteValue(ByVal c As Column, ByVal v As String)
        Dim type = c.Type.ToLowerInvariant()
        If v Is Nothing Then
            If type.EndsWith("char") Then w.Write(CUShort(&HFFFF)) Else w.Write(CByte(0))
            Return
        End If
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Dim fixedLength = FixedType(c) <> 0
        Dim size = Sub(n As Byte)
                       If Not fixedLength Then w.Write(n)
                   End Sub
        Select Case type
            Case "tinyint" : size(1) : w.Write(Byte.Parse(v, inv))
            Case "smallint" : size(2) : w.Write(Short.Parse(v, inv))
            Case "int" : size(4) : w.Write(Integer.Parse(v, inv))
            Case "bigint" : size(8) : w.Write(Long.Parse(v, inv))
            Case "bit" : size(1) : w.Write(CByte(If(v = "1" OrElse v.ToLowerInvariant() = "true", 1, 0)))
            Case "float" : size(8) : w.Write(Double.Parse(v, inv))
            Case "real" : size(4) : w.Write(Single.Parse(v, inv))
            Case "money"
                Dim units = CLng(Decimal.Parse(v, inv) * 10000D)
                size(8) : w.Write(CInt(units >> 32)) : w.Write(CUInt(units And &HFFFFFFFFL))
            Case "datetime"
                Dim d = DateTime.Parse(v, inv)
                Dim days = (d.Date - New DateTime(1900, 1, 1)).Days
                size(8) : w.Write(days) : w.Write(CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
            Case "decimal", "numeric"
                Dim value = Decimal.Parse(v, inv)
                ' Digits beyond the column's scale are cut off, where SQL Server rounds when it
                ' converts to a smaller scale: 1.25 with scale 1 becomes 12 units, that is 1.2,
                ' here and 1.3 on SQL Server.
                Dim scaled = Decimal.Truncate(Math.Abs(value) * CDec(Math.Pow(10, c.Scale)))
                Dim bits = Decimal.GetBits(scaled)
                w.Write(CByte(17)) : w.Write(CByte(If(value < 0, 0, 1)))
                w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
            Case "char", "varchar"
                Dim b = Encoding.GetEncoding(1252).GetBytes(If(type = "char", v.PadRight(c.Length), v))
                w.Write(CUShort(b.Length)) : w.Write(b)
            Case "nchar", "nvarchar"
                Dim b = Encoding.Unicode.GetBytes(If(type = "nchar", v.PadRight(c.Length), v))
                w.Write(CUShort(b.Length)) : w.Write(b)
        End Select
    End Sub
End Class
