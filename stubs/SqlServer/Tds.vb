' Stands in for Microsoft SQL Server: the TDS 7.4 data types (MS-TDS 2.2.5) the program's SqlClient sends as
' parameters and reads back as columns, output parameters and function values, and the token writer (MS-TDS 2.2.7).

''' <summary>A TYPE_INFO: the type byte and what follows it.</summary>
Public Class TdsType
    Public Const INT1 As Byte = &H30, BIT As Byte = &H32, INT2 As Byte = &H34, INT4 As Byte = &H38
    Public Const DATETIM4 As Byte = &H3A, FLT4 As Byte = &H3B, MONEY As Byte = &H3C, DATETIME As Byte = &H3D
    Public Const FLT8 As Byte = &H3E, MONEY4 As Byte = &H7A, INT8 As Byte = &H7F, NULLTYPE As Byte = &H1F
    Public Const GUIDTYPE As Byte = &H24, INTN As Byte = &H26, BITN As Byte = &H68, DECIMALN As Byte = &H6A
    Public Const NUMERICN As Byte = &H6C, FLTN As Byte = &H6D, MONEYN As Byte = &H6E, DATETIMN As Byte = &H6F
    Public Const DATEN As Byte = &H28, TIMEN As Byte = &H29, DATETIME2N As Byte = &H2A, DATETIMEOFFSETN As Byte = &H2B
    Public Const BIGVARBINARY As Byte = &HA5, BIGVARCHAR As Byte = &HA7, BIGBINARY As Byte = &HAD, BIGCHAR As Byte = &HAF
    Public Const NVARCHAR As Byte = &HE7, NCHAR As Byte = &HEF, XML As Byte = &HF1
    Public Const TEXT As Byte = &H23, IMAGE As Byte = &H22, NTEXT As Byte = &H63

    ''' <summary>Cyrillic_General_CI_AS, the collation the server announces at login.</summary>
    Public Shared ReadOnly ServerCollation As Byte() = {&H19, &H4, &HD0, &H0, &H0}

    Public Code As Byte
    Public Length As Integer
    Public Precision As Byte
    Public Scale As Byte
    Public Collation As Byte()

    Public Sub New(code As Byte, Optional length As Integer = 0)
        Me.Code = code
        Me.Length = length
        ' Every character type built here carries the one fixed ServerCollation, whereas a real
        ' server sends each column's own collation.
        If IsChar Then Collation = ServerCollation
    End Sub

    Public ReadOnly Property IsChar As Boolean
        Get
            Return Code = BIGVARCHAR OrElse Code = BIGCHAR OrElse Code = NVARCHAR OrElse Code = NCHAR OrElse Code = TEXT OrElse Code = NTEXT
        End Get
    End Property

    Public ReadOnly Property IsUnicode As Boolean
        Get
            Return Code = NVARCHAR OrElse Code = NCHAR OrElse Code = NTEXT OrElse Code = XML
        End Get
    End Property

    Private ReadOnly Property IsUShortLen As Boolean
        Get
            Return Code = BIGVARBINARY OrElse Code = BIGVARCHAR OrElse Code = BIGBINARY OrElse Code = BIGCHAR OrElse Code = NVARCHAR OrElse Code = NCHAR
        End Get
    End Property

    Private ReadOnly Property IsLongLen As Boolean
        Get
            Return Code = TEXT OrElse Code = NTEXT OrElse Code = IMAGE
        End Get
    End Property

    Public ReadOnly Property IsPlp As Boolean
        Get
            Return Code = XML OrElse (IsUShortLen AndAlso Length = &HFFFF)
        End Get
    End Property

    Private Shared Function FixedSize(code As Byte) As Integer
        Select Case code
            Case INT1, BIT : Return 1
            Case INT2 : Return 2
            Case INT4, DATETIM4, FLT4, MONEY4 : Return 4
            Case MONEY, DATETIME, FLT8, INT8 : Return 8
            Case NULLTYPE : Return 0
        End Select
        Return -1
    End Function

    ''' <summary>The nullable form of a fixed-length type (an answer may be NULL).</summary>
    Public Function Nullable() As TdsType
        Select Case Code
            Case INT1, INT2, INT4, INT8 : Return New TdsType(INTN, FixedSize(Code))
            Case BIT : Return New TdsType(BITN, 1)
            Case DATETIM4, DATETIME : Return New TdsType(DATETIMN, FixedSize(Code))
            Case FLT4, FLT8 : Return New TdsType(FLTN, FixedSize(Code))
            Case MONEY, MONEY4 : Return New TdsType(MONEYN, FixedSize(Code))
            Case NULLTYPE : Return New TdsType(NVARCHAR, 8000)
        End Select
        Return Me
    End Function

    ' ---------------------------------------------------------------- reading (RPC parameters)

    Public Shared Function Read(r As BinaryReader) As TdsType
        Dim t As New TdsType(r.ReadByte())
        Dim fixed = FixedSize(t.Code)
        If fixed >= 0 Then
            t.Length = fixed
            Return t
        End If
        Select Case t.Code
            Case GUIDTYPE, INTN, BITN, FLTN, MONEYN, DATETIMN
                t.Length = r.ReadByte()
            Case DECIMALN, NUMERICN
                t.Length = r.ReadByte()
                t.Precision = r.ReadByte()
                t.Scale = r.ReadByte()
            Case DATEN
            Case TIMEN, DATETIME2N, DATETIMEOFFSETN
                t.Scale = r.ReadByte()
            Case BIGVARBINARY, BIGBINARY
                t.Length = r.ReadUInt16()
            Case BIGVARCHAR, BIGCHAR, NVARCHAR, NCHAR
                t.Length = r.ReadUInt16()
                t.Collation = r.ReadBytes(5)
            Case XML
                If r.ReadByte() <> 0 Then
                    r.ReadBytes(r.ReadByte() * 2)
                    r.ReadBytes(r.ReadByte() * 2)
                    r.ReadBytes(r.ReadUInt16() * 2)
                End If
            Case TEXT, NTEXT
                t.Length = r.ReadInt32()
                t.Collation = r.ReadBytes(5)
            Case IMAGE
                t.Length = r.ReadInt32()
            Case Else
                Throw New NotSupportedException("TDS type 0x" & Hex(t.Code) & " is not supported by this stand-in")
        End Select
        Return t
    End Function

    Public Function ReadValue(r As BinaryReader) As Object
        Dim fixed = FixedSize(Code)
        If fixed >= 0 Then Return Decode(r.ReadBytes(fixed))
        If IsPlp Then
            Dim total = r.ReadUInt64()
            If total = &HFFFFFFFFFFFFFFFFUL Then Return DBNull.Value
            Dim ms As New MemoryStream()
            Do
                Dim chunk = r.ReadUInt32()
                If chunk = 0 Then Exit Do
                ms.Write(r.ReadBytes(CInt(chunk)), 0, CInt(chunk))
            Loop
            Return Decode(ms.ToArray())
        End If
        If IsUShortLen Then
            Dim n = r.ReadUInt16()
            If n = &HFFFF Then Return DBNull.Value
            Return Decode(r.ReadBytes(n))
        End If
        If IsLongLen Then
            Dim n = r.ReadInt32()
            If n = -1 Then Return DBNull.Value
            Return Decode(r.ReadBytes(n))
        End If
        Dim len = r.ReadByte()
        If len = 0 Then Return DBNull.Value
        Return Decode(r.ReadBytes(len))
    End Function

    Private Function CharEncoding() As Encoding
        If IsUnicode Then Return Encoding.Unicode
        Dim lcid = 0
        ' Only the 20-bit LCID is used and the fifth byte (the sort id) is ignored; SQL Server
        ' takes the code page of a SQL collation with a non-zero sort id from that byte.
        If Collation IsNot Nothing Then lcid = (Collation(0) Or (CInt(Collation(1)) << 8) Or ((CInt(Collation(2)) And &HF) << 16))
        Try
            Return Encoding.GetEncoding(CultureInfo.GetCultureInfo(lcid).TextInfo.ANSICodePage)
        Catch
            Return Encoding.GetEncoding(1251)
        End Try
    End Function

    Private Shared ReadOnly Base1900 As New Date(1900, 1, 1)

    Private Function Decode(b As Byte()) As Object
        Select Case Code
            Case INT1 : Return CInt(b(0))
            Case INT2 : Return CInt(BitConverter.ToInt16(b, 0))
            Case INT4 : Return BitConverter.ToInt32(b, 0)
            Case INT8 : Return BitConverter.ToInt64(b, 0)
            Case INTN
                Select Case b.Length
                    Case 1 : Return CInt(b(0))
                    Case 2 : Return CInt(BitConverter.ToInt16(b, 0))
                    Case 4 : Return BitConverter.ToInt32(b, 0)
                    Case Else : Return BitConverter.ToInt64(b, 0)
                End Select
            Case BIT, BITN : Return b(0) <> 0
            Case FLT4 : Return CDbl(BitConverter.ToSingle(b, 0))
            Case FLT8 : Return BitConverter.ToDouble(b, 0)
            Case FLTN : Return If(b.Length = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
            Case MONEY4 : Return BitConverter.ToInt32(b, 0) / 10000D
            Case MONEY : Return ((CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000D
            Case MONEYN
                If b.Length = 4 Then Return BitConverter.ToInt32(b, 0) / 10000D
                Return ((CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000D
            Case DATETIM4 : Return Base1900.AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
            Case DATETIME : Return FromDateTime(b)
            Case DATETIMN
                If b.Length = 4 Then Return Base1900.AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                Return FromDateTime(b)
            Case DATEN : Return Date.MinValue.AddDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16))
            Case TIMEN : Return Date.MinValue.Add(TimeOfDay(b, 0, b.Length))
            Case DATETIME2N, DATETIMEOFFSETN
                Dim tl = TimeLength()
                Dim d = Date.MinValue.AddDays(b(tl) Or (CInt(b(tl + 1)) << 8) Or (CInt(b(tl + 2)) << 16)).Add(TimeOfDay(b, 0, tl))
                If Code = DATETIMEOFFSETN Then d = d.AddMinutes(BitConverter.ToInt16(b, tl + 3))
                Return d
            Case DECIMALN, NUMERICN
                Dim mag(15) As Byte
                Array.Copy(b, 1, mag, 0, Math.Min(16, b.Length - 1))
                Return New Decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), b(0) = 0, Scale)
            Case GUIDTYPE : Return New Guid(b)
            Case BIGVARBINARY, BIGBINARY, IMAGE : Return b
            Case XML
                Return Encoding.Unicode.GetString(b).TrimStart(ChrW(&HFEFF))
        End Select
        If IsChar Then Return CharEncoding().GetString(b)
        Return b
    End Function

    Private Shared Function FromDateTime(b As Byte()) As Date
        Return Base1900.AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) * 10 / 3.0))
    End Function

    Private Function TimeLength() As Integer
        If Scale <= 2 Then Return 3
        If Scale <= 4 Then Return 4
        Return 5
    End Function

    Private Function TimeOfDay(b As Byte(), start As Integer, count As Integer) As TimeSpan
        Dim units As Long = 0
        For i = count - 1 To 0 Step -1
            units = (units << 8) Or b(start + i)
        Next
        Return TimeSpan.FromTicks(units * CLng(Math.Pow(10, 7 - Scale)))
    End Function

    ' ---------------------------------------------------------------- writing (columns, RETURNVALUE)

    ''' <summary>The column type the stand-in sends for a value (or, with no value, for a column name).</summary>
    Public Shared Function ForValue(v As Object, columnName As String) As TdsType
        If v Is Nothing OrElse TypeOf v Is DBNull Then
            Dim n = columnName.ToUpperInvariant()
            If n = "RC" OrElse n.EndsWith("_ID") OrElse n = "ID" OrElse n.StartsWith("COUNT") OrElse n = "STATUS_CHECK" OrElse n = "STATUS_CHECK_FNS" Then Return New TdsType(INTN, 4)
            ' (DKOR: a row's date of correction, as Store.Typed keeps it.)
            If n.StartsWith("D_") OrElse n.StartsWith("DATE") OrElse n = "DKOR" Then Return New TdsType(DATETIMN, 8)
            ' A stored file the program reads as bytes (a reply, an FNS receipt, a picture, an ES and its parts, a receipt) is varbinary, also when none is stored.
            If {"REPLY", "REPLY_FNS", "PIC", "ES_XML", "ES_XML_DOP", "ES_PDF", "KVIT", "KVIT_FTS"}.Contains(n) Then Return New TdsType(BIGVARBINARY, &HFFFF)
            Return New TdsType(NVARCHAR, 8000)
        End If
        Select Case True
            Case TypeOf v Is Integer, TypeOf v Is Short, TypeOf v Is Byte : Return New TdsType(INTN, 4)
            Case TypeOf v Is Long : Return New TdsType(INTN, 8)
            Case TypeOf v Is Boolean : Return New TdsType(BITN, 1)
            Case TypeOf v Is Decimal : Return New TdsType(DECIMALN, 17) With {.Precision = 38, .Scale = 4}
            Case TypeOf v Is Double, TypeOf v Is Single : Return New TdsType(FLTN, 8)
            Case TypeOf v Is Date : Return New TdsType(DATETIMN, 8)
            Case TypeOf v Is Guid : Return New TdsType(GUIDTYPE, 16)
            Case TypeOf v Is Byte() : Return New TdsType(BIGVARBINARY, &HFFFF)
        End Select
        Return New TdsType(NVARCHAR, If(v.ToString().Length > 4000, &HFFFF, 8000))
    End Function

    Public Sub Write(w As BinaryWriter)
        w.Write(Code)
        Select Case Code
            Case GUIDTYPE, INTN, BITN, FLTN, MONEYN, DATETIMN
                w.Write(CByte(Length))
            Case DECIMALN, NUMERICN
                w.Write(CByte(Length)) : w.Write(Precision) : w.Write(Scale)
            Case TIMEN, DATETIME2N, DATETIMEOFFSETN
                w.Write(Scale)
            Case BIGVARBINARY, BIGBINARY
                w.Write(CUShort(Length))
            Case BIGVARCHAR, BIGCHAR, NVARCHAR, NCHAR
                w.Write(CUShort(Length)) : w.Write(If(Collation, ServerCollation))
            Case XML
                w.Write(CByte(0))
            Case TEXT, NTEXT
                w.Write(Length) : w.Write(If(Collation, ServerCollation))
            Case IMAGE
                w.Write(Length)
        End Select
    End Sub

    ''' <summary>Writes a value in this type; a value that does not convert goes as NULL.</summary>
    Public Sub WriteValue(w As BinaryWriter, v As Object)
        Dim b As Byte() = Nothing
        If v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then
            Try
                b = Encode(v)
            Catch
                ' A value that fails to convert, such as "abc" for an INTN column, goes out as
                ' NULL (or as zero bytes for a fixed-length type), whereas SQL Server raises a
                ' conversion error.
                b = Nothing
            End Try
        End If
        If IsPlp Then
            If b Is Nothing Then w.Write(&HFFFFFFFFFFFFFFFFUL) : Return
            w.Write(CULng(b.Length))
            If b.Length > 0 Then w.Write(CUInt(b.Length)) : w.Write(b)
            w.Write(0UI)
        ElseIf IsUShortLen Then
            If b Is Nothing Then w.Write(CUShort(&HFFFF)) : Return
            w.Write(CUShort(b.Length)) : w.Write(b)
        ElseIf IsLongLen Then
            If b Is Nothing Then w.Write(-1) : Return
            w.Write(b.Length) : w.Write(b)
        ElseIf FixedSize(Code) >= 0 Then
            If b Is Nothing Then b = New Byte(FixedSize(Code) - 1) {}
            w.Write(b)
        Else
            If b Is Nothing Then w.Write(CByte(0)) : Return
            w.Write(CByte(b.Length)) : w.Write(b)
        End If
    End Sub

    Private Function Encode(v As Object) As Byte()
        Dim inv = CultureInfo.InvariantCulture
        Select Case Code
            Case INT1 : Return {CByte(Convert.ToInt32(v, inv))}
            Case INT2 : Return BitConverter.GetBytes(Convert.ToInt16(v, inv))
            Case INT4 : Return BitConverter.GetBytes(Convert.ToInt32(v, inv))
            Case INT8 : Return BitConverter.GetBytes(Convert.ToInt64(v, inv))
            Case INTN
                Select Case Length
                    Case 1 : Return {CByte(Convert.ToInt32(v, inv))}
                    Case 2 : Return BitConverter.GetBytes(Convert.ToInt16(v, inv))
                    Case 4 : Return BitConverter.GetBytes(Convert.ToInt32(v, inv))
                    Case Else : Return BitConverter.GetBytes(Convert.ToInt64(v, inv))
                End Select
            Case BIT, BITN : Return {CByte(If(ToBool(v), 1, 0))}
            Case FLT4 : Return BitConverter.GetBytes(Convert.ToSingle(v, inv))
            Case FLT8 : Return BitConverter.GetBytes(Convert.ToDouble(v, inv))
            Case FLTN : Return If(Length = 4, BitConverter.GetBytes(Convert.ToSingle(v, inv)), BitConverter.GetBytes(Convert.ToDouble(v, inv)))
            Case MONEY4 : Return BitConverter.GetBytes(CInt(Convert.ToDecimal(v, inv) * 10000D))
            Case MONEY, MONEYN
                Dim m = CLng(Convert.ToDecimal(v, inv) * 10000D)
                If Code = MONEYN AndAlso Length = 4 Then Return BitConverter.GetBytes(CInt(m))
                Return BitConverter.GetBytes(CInt(m >> 32)).Concat(BitConverter.GetBytes(CUInt(m And &HFFFFFFFFL))).ToArray()
            Case DATETIM4, DATETIME, DATETIMN
                Dim d = ToDate(v)
                If Code = DATETIM4 OrElse (Code = DATETIMN AndAlso Length = 4) Then
                    ' Seconds are cut off here, so 10:15:45 is sent as 10:15, whereas SQL Server
                    ' rounds smalldatetime to the nearest minute and gives 10:16.
                    Return BitConverter.GetBytes(CUShort((d.Date - Base1900).Days)).Concat(BitConverter.GetBytes(CUShort(d.Hour * 60 + d.Minute))).ToArray()
                End If
                Dim ticks = CUInt(Math.Round((d - d.Date).TotalMilliseconds * 0.3))
                Return BitConverter.GetBytes((d.Date - Base1900).Days).Concat(BitConverter.GetBytes(ticks)).ToArray()
            Case DATEN
                Return Days3(ToDate(v))
            Case TIMEN
                Return TimeBytes(ToDate(v))
            Case DATETIME2N, DATETIMEOFFSETN
                Dim d = ToDate(v)
                Dim res = TimeBytes(d).Concat(Days3(d))
                ' The offset is always written as zero, so the value's clock time goes out as a
                ' UTC time, whereas a real server sends the offset it stored.
                If Code = DATETIMEOFFSETN Then res = res.Concat({CByte(0), CByte(0)})
                Return res.ToArray()
            Case DECIMALN, NUMERICN
                ' Math.Round rounds halves to even, so 2.125 at scale 2 becomes 2.12, whereas SQL
                ' Server rounds halves away from zero and gives 2.13.
                Dim m = Math.Round(Convert.ToDecimal(v, inv), Scale)
                Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(m) * CDec(Math.Pow(10, Scale))))
                Dim out(Length - 1) As Byte
                out(0) = CByte(If(m < 0, 0, 1))
                Dim mag = BitConverter.GetBytes(bits(0)).Concat(BitConverter.GetBytes(bits(1))).Concat(BitConverter.GetBytes(bits(2))).Concat(New Byte(3) {}).ToArray()
                Array.Copy(mag, 0, out, 1, Length - 1)
                Return out
            Case GUIDTYPE
                Return If(TypeOf v Is Guid, DirectCast(v, Guid), New Guid(v.ToString())).ToByteArray()
            Case BIGVARBINARY, BIGBINARY, IMAGE
                If TypeOf v Is Byte() Then Return DirectCast(v, Byte())
                ' A value that is not a byte array goes out as its UTF-8 text, whereas SQL Server
                ' does not convert character data to binary implicitly and raises an error.
                Return Encoding.UTF8.GetBytes(v.ToString())
        End Select
        Dim s = ToText(v)
        Dim bytes = If(Code = XML, Encoding.Unicode, CharEncoding()).GetBytes(s)
        If Not IsPlp AndAlso IsUShortLen AndAlso bytes.Length > Length Then Array.Resize(bytes, Length)
        Return bytes
    End Function

    Private Shared Function Days3(d As Date) As Byte()
        Dim days = (d.Date - Date.MinValue).Days
        Return {CByte(days And &HFF), CByte((days >> 8) And &HFF), CByte((days >> 16) And &HFF)}
    End Function

    Private Function TimeBytes(d As Date) As Byte()
        Dim units = (d - d.Date).Ticks \ CLng(Math.Pow(10, 7 - Scale))
        Return BitConverter.GetBytes(units).Take(TimeLength()).ToArray()
    End Function

    Public Shared Function ToBool(v As Object) As Boolean
        If TypeOf v Is Boolean Then Return DirectCast(v, Boolean)
        Dim s = v.ToString().Trim()
        ' Any text other than blank, "0" or "false" gives True, so "abc" or "no" is sent as 1,
        ' whereas SQL Server raises a conversion error for such text.
        Return Not (s = "" OrElse s = "0" OrElse s.Equals("false", StringComparison.OrdinalIgnoreCase))
    End Function

    Public Shared Function ToDate(v As Object) As Date
        If TypeOf v Is Date Then Return DirectCast(v, Date)
        Dim s = v.ToString().Trim()
        Dim d As Date
        For Each f In {"yyyyMMdd", "yyyyMMdd HH:mm", "yyyyMMdd HH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff", "dd.MM.yyyy", "dd.MM.yyyy HH:mm", "dd.MM.yyyy HH:mm:ss"}
            If Date.TryParseExact(s, f, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Next
        Return Date.Parse(s, CultureInfo.InvariantCulture)
    End Function

    Public Shared Function ToText(v As Object) As String
        If TypeOf v Is Date Then Return DirectCast(v, Date).ToString("yyyyMMdd HH:mm:ss", CultureInfo.InvariantCulture)
        If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), "1", "0")
        If TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
        Return v.ToString()
    End Function

End Class

''' <summary>Builds a server reply: a token stream (MS-TDS 2.2.7).</summary>
Public Class TdsTokens
    Public ReadOnly Buffer As New MemoryStream()
    Public ReadOnly W As BinaryWriter

    Public Const DONE_MORE As UShort = &H1, DONE_ERROR As UShort = &H2, DONE_INXACT As UShort = &H4, DONE_COUNT As UShort = &H10
    Public Const DONE_ATTN As UShort = &H20

    Public Sub New()
        W = New BinaryWriter(Buffer, Encoding.Unicode)
    End Sub

    Public Sub BVarChar(s As String)
        W.Write(CByte(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub USVarChar(s As String)
        W.Write(CUShort(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub Done(token As Byte, status As UShort, Optional rows As Long = 0, Optional curCmd As UShort = 0)
        W.Write(token) : W.Write(status) : W.Write(curCmd) : W.Write(CULng(rows))
    End Sub

    Public Sub EnvChange(type As Byte, newValue As Byte(), oldValue As Byte())
        W.Write(CByte(&HE3))
        W.Write(CUShort(1 + 1 + newValue.Length + 1 + oldValue.Length))
        W.Write(type)
        W.Write(CByte(newValue.Length)) : W.Write(newValue)
        W.Write(CByte(oldValue.Length)) : W.Write(oldValue)
    End Sub

    ''' <summary>ENVCHANGE whose values are B_VARCHAR (length in characters).</summary>
    Public Sub EnvChangeText(type As Byte, newValue As String, oldValue As String)
        W.Write(CByte(&HE3))
        W.Write(CUShort(1 + 1 + newValue.Length * 2 + 1 + oldValue.Length * 2))
        W.Write(type)
        BVarChar(newValue) : BVarChar(oldValue)
    End Sub

    Public Sub LoginAck(progName As String)
        W.Write(CByte(&HAD))
        W.Write(CUShort(1 + 4 + 1 + progName.Length * 2 + 4))
        W.Write(CByte(1))
        W.Write(New Byte() {&H74, 0, 0, 4})
        BVarChar(progName)
        W.Write(New Byte() {14, 0, &HC, &H1C})
    End Sub

    Public Sub [Error](number As Integer, severity As Byte, message As String, procName As String)
        Dim server = "BCC_2240"
        W.Write(CByte(&HAA))
        W.Write(CUShort(4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + procName.Length * 2 + 4))
        W.Write(number) : W.Write(CByte(1)) : W.Write(severity)
        USVarChar(message) : BVarChar(server) : BVarChar(procName)
        ' The state written above is always 1 and so is this line number, whereas a real server
        ' reports the actual state and the line where the error arose.
        W.Write(1)
    End Sub

    Public Sub ReturnStatus(value As Integer)
        W.Write(CByte(&H79)) : W.Write(value)
    End Sub

    Public Sub ReturnValue(ordinal As Integer, name As String, status As Byte, type As TdsType, value As Object)
        W.Write(CByte(&HAC))
        W.Write(CUShort(ordinal))
        BVarChar(name)
        W.Write(status)
        W.Write(0UI)
        W.Write(CUShort(1))
        type.Write(W)
        type.WriteValue(W, value)
    End Sub

    ''' <summary>COLMETADATA, the rows and a DONE-family token for one result set.</summary>
    Public Sub ResultSet(rs As ResultSet, doneToken As Byte, doneStatus As UShort)
        Dim types As New List(Of TdsType)
        For c = 0 To rs.Columns.Count - 1
            Dim sample As Object = Nothing
            For Each row In rs.Rows
                If row(c) IsNot Nothing AndAlso Not TypeOf row(c) Is DBNull Then sample = row(c) : Exit For
            Next
            ' The column type is taken from the first non-NULL value in the column, or from the
            ' column name when every value is NULL, whereas a real server sends the column's
            ' declared type.
            Dim t = TdsType.ForValue(sample, rs.Columns(c))
            Dim col = c
            If t.Code = TdsType.DECIMALN Then
                ' The decimal scale is the largest scale among the column's values, capped at 12,
                ' so values 1.5 and 2.125 give scale 3, whereas a real server sends the declared
                ' scale.
                t.Scale = CByte(Math.Min(12, rs.Rows.Select(Function(r) If(TypeOf r(col) Is Decimal, (Decimal.GetBits(CDec(r(col)))(3) >> 16) And &HFF, 0)).Max()))
            End If
            If t.Code = TdsType.NVARCHAR AndAlso t.Length <> &HFFFF AndAlso rs.Rows.Any(Function(r) r(col) IsNot Nothing AndAlso TdsType.ToText(r(col)).Length > 4000) Then t.Length = &HFFFF
            types.Add(t)
        Next
        W.Write(CByte(&H81))
        W.Write(CUShort(rs.Columns.Count))
        For c = 0 To rs.Columns.Count - 1
            W.Write(0UI)
            W.Write(CUShort(1))
            types(c).Write(W)
            BVarChar(rs.Columns(c))
        Next
        For Each row In rs.Rows
            W.Write(CByte(&HD1))
            For c = 0 To rs.Columns.Count - 1
                types(c).WriteValue(W, row(c))
            Next
        Next
        Done(doneToken, doneStatus Or DONE_COUNT, rs.Rows.Count, &HC1)
    End Sub

    Public Function ToArray() As Byte()
        W.Flush()
        Return Buffer.ToArray()
    End Function
End Class

''' <summary>One result set: column names and rows of values.</summary>
Public Class ResultSet
    Public ReadOnly Columns As New List(Of String)
    Public ReadOnly Rows As New List(Of Object())
End Class
