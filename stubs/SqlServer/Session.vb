' Stands in for Microsoft SQL Server: one client connection. Packets (MS-TDS 2.2.3), PRELOGIN without encryption,
' LOGIN7 accepting any SQL login to BCC_2240, SQL batches, RPC by name and sp_executesql, transaction manager
' requests and attention.
Imports System.Net.Sockets

''' <summary>
''' Runs one client connection on its own thread: each TDS message is read and dispatched by packet
''' type to a handler that builds a token stream, and the reply is sent back split into packets of
''' the negotiated size. A transaction still open when the connection ends is rolled back in the
''' shared store.
''' </summary>
Public Class TdsSession
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly db As SqlStore
    Private packetSize As Integer = 4096
    Private packetId As Byte = 1
    Private transaction As Long = 0
    Private Shared lastTransaction As Long = 0

    Public Sub New(client As TcpClient, db As SqlStore)
        Me.client = client
        Me.stream = client.GetStream()
        Me.db = db
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim msg = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Send(Prelogin())
                    Case &H10 : Send(Login(msg))
                    Case &H1 : Send(Batch(msg))
                    Case &H3 : Send(Rpc(msg))
                    Case &HE : Send(TransactionRequest(msg))
                    Case &H6
                        Dim t As New TdsTokens()
                        t.Done(&HFD, TdsTokens.DONE_ATTN)
                        Send(t.ToArray())
                    Case Else
                        Exit Do
                End Select
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.WriteLine("connection error: " & ex.ToString())
        Finally
            If transaction <> 0 Then db.Rollback(Me)
            client.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------- packets

    Private Function ReadExactly(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim k = stream.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim ms As New MemoryStream()
        Do
            Dim header = ReadExactly(8)
            If header Is Nothing Then Return Nothing
            type = header(0)
            Dim length = (CInt(header(2)) << 8) Or header(3)
            If length > 8 Then
                Dim body = ReadExactly(length - 8)
                If body Is Nothing Then Return Nothing
                ms.Write(body, 0, body.Length)
            End If
            If (header(1) And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Sub Send(data As Byte(), Optional type As Byte = &H4)
        Dim room = packetSize - 8
        Dim offset = 0
        Do
            Dim n = Math.Min(room, data.Length - offset)
            Dim last = offset + n >= data.Length
            Dim p(n + 7) As Byte
            p(0) = type
            p(1) = CByte(If(last, 1, 0))
            p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And &HFF)
            ' Every reply packet carries the fixed SPID 0x33 in header bytes 4–5, so all
            ' connections report the same SPID, whereas SQL Server puts each session's own server
            ' process id there.
            p(4) = 0 : p(5) = &H33
            p(6) = packetId : packetId = CByte((packetId + 1) Mod 256)
            Array.Copy(data, offset, p, 8, n)
            stream.Write(p, 0, p.Length)
            offset += n
            If last Then Exit Do
        Loop
    End Sub

    ' ---------------------------------------------------------------- login

    Private Function Prelogin() As Byte()
        ' Options: VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS (off), terminator.
        Dim data As New List(Of Byte())
        data.Add(New Byte() {14, 0, &HC, &H1C, 0, 0})
        data.Add(New Byte() {2})
        data.Add(New Byte() {0})
        data.Add(New Byte() {})
        data.Add(New Byte() {0})
        Dim ms As New MemoryStream()
        Dim offset = data.Count * 5 + 1
        For i = 0 To data.Count - 1
            ms.WriteByte(CByte(i))
            ms.WriteByte(CByte(offset >> 8)) : ms.WriteByte(CByte(offset And &HFF))
            ms.WriteByte(CByte(data(i).Length >> 8)) : ms.WriteByte(CByte(data(i).Length And &HFF))
            offset += data(i).Length
        Next
        ms.WriteByte(&HFF)
        For Each d In data
            ms.Write(d, 0, d.Length)
        Next
        Return ms.ToArray()
    End Function

    Private Function Login(msg As Byte()) As Byte()
        Dim requested = BitConverter.ToInt32(msg, 8)
        Dim t As New TdsTokens()
        t.EnvChangeText(1, SqlStore.DatabaseName, "master")
        t.EnvChange(7, TdsType.ServerCollation, New Byte() {})
        t.EnvChangeText(2, "us_english", "")
        t.LoginAck("Microsoft SQL Server")
        If requested >= 512 AndAlso requested <= 32767 Then
            t.EnvChangeText(4, requested.ToString(), packetSize.ToString())
        End If
        t.Done(&HFD, 0)
        Dim reply = t.ToArray()
        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        Return reply
    End Function

    ' ---------------------------------------------------------------- requests

    Private Shared Function SkipHeaders(r As BinaryReader) As Integer
        Dim total = r.ReadInt32()
        r.BaseStream.Position = total
        Return total
    End Function

    Private Function Batch(msg As Byte()) As Byte()
        Dim r As New BinaryReader(New MemoryStream(msg))
        Dim start = SkipHeaders(r)
        Dim text = Encoding.Unicode.GetString(msg, start, msg.Length - start)
        Dim t As New TdsTokens()
        Try
            Dim c = SqlText.Parse(text)
            Execute(c, New List(Of SqlArg)(), t, False)
        Catch ex As Exception
            t.Error(102, 16, ex.Message, "")
            t.Done(&HFD, TdsTokens.DONE_ERROR)
        End Try
        Return t.ToArray()
    End Function

    Private Function Rpc(msg As Byte()) As Byte()
        Dim r As New BinaryReader(New MemoryStream(msg), Encoding.Unicode)
        SkipHeaders(r)
        Dim nameLength = r.ReadUInt16()
        Dim name As String
        If nameLength = &HFFFF Then
            Dim procId = r.ReadUInt16()
            ' Only procedure id 10 is mapped to a name. SQL Server also accepts the other
            ' well-known procedure ids, such as sp_prepexec, which this stub turns into a
            ' "#"-prefixed name instead.
            name = If(procId = 10, "sp_executesql", "#" & procId)
        Else
            name = Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2))
        End If
        r.ReadUInt16()
        Dim args As New List(Of SqlArg)
        While r.BaseStream.Position < r.BaseStream.Length
            Dim first = r.ReadByte()
            If first = &H80 OrElse first = &HFF Then Exit While
            Dim pname = Encoding.Unicode.GetString(r.ReadBytes(first * 2))
            Dim status = r.ReadByte()
            Dim type = TdsType.Read(r)
            Dim value = type.ReadValue(r)
            args.Add(New SqlArg With {.Name = SqlText.CleanName(pname), .Value = value, .Type = type, .IsOutput = (status And 1) <> 0, .Ordinal = args.Count})
        End While
        Dim t As New TdsTokens()
        Try
            If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim c = SqlText.Parse(CStr(args(0).Value))
                Execute(c, args.Skip(2).ToList(), t, True)
            Else
                Dim c As New SqlCall With {.Name = SqlText.CleanName(name), .IsRpc = True}
                c.Args.AddRange(args)
                Execute(c, args, t, True)
            End If
        Catch ex As Exception
            Console.WriteLine(name & ": " & ex.ToString())
            t.Error(50000, 16, ex.Message, name)
            t.Done(&HFE, TdsTokens.DONE_ERROR)
        End Try
        Return t.ToArray()
    End Function

    ''' <summary>Runs one call and writes its answer: result sets, then RETURNSTATUS and RETURNVALUEs.</summary>
    Private Sub Execute(c As SqlCall, rpcArgs As List(Of SqlArg), t As TdsTokens, isRpc As Boolean)
        ' Placeholders (@X = @Y) take the value sp_executesql passed for @Y.
        For Each a In c.Args
            If a.Placeholder IsNot Nothing Then
                Dim p = rpcArgs.FirstOrDefault(Function(x) x.Name = a.Placeholder)
                If p IsNot Nothing Then a.Value = p.Value : a.Type = p.Type Else a.Value = DBNull.Value
            End If
        Next
        Dim res = db.Call(c.Name, c.Args)
        Console.WriteLine(c.Name & "(" & String.Join(", ", c.Args.Select(Function(a) a.Name & "=" & Shorten(a.Value))) & ") -> " & res.Status)
        If c.IsSelect Then
            Dim rs As New ResultSet()
            rs.Columns.Add(If(c.Alias, ""))
            rs.Rows.Add(New Object() {res.FunctionValue})
            t.ResultSet(rs, &HFD, 0)
            Return
        End If
        Dim inTx = If(transaction <> 0, TdsTokens.DONE_INXACT, CUShort(0))
        For Each rs In res.Sets
            t.ResultSet(rs, &HFF, TdsTokens.DONE_MORE Or inTx)
        Next
        If res.IsFunction AndAlso c.IsRpc Then
            t.ReturnValue(0, "", 2, res.FunctionType, res.FunctionValue)
        Else
            t.ReturnStatus(res.Status)
            If c.IsRpc Then
                ' Large-object outputs go last (MS-TDS 2.2.7.19).
                For Each a In c.Args.Where(Function(x) x.IsOutput).OrderBy(Function(x) If(x.Type.IsPlp, 1, 0))
                    Dim v As Object = Nothing
                    res.Outputs.TryGetValue(a.Name, v)
                    t.ReturnValue(a.Ordinal, "@" & a.Name, 1, a.Type.Nullable(), v)
                Next
            End If
        End If
        t.Done(&HFE, inTx)
    End Sub

    Private Shared Function Shorten(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return "NULL"
        If TypeOf v Is Byte() Then Return "<" & DirectCast(v, Byte()).Length & " bytes>"
        Dim s = TdsType.ToText(v)
        Return If(s.Length > 40, s.Substring(0, 40) & "...", s)
    End Function

    Private Function TransactionRequest(msg As Byte()) As Byte()
        Dim r As New BinaryReader(New MemoryStream(msg))
        SkipHeaders(r)
        Dim request = r.ReadUInt16()
        Dim t As New TdsTokens()
        Select Case request
            ' Only begin, commit and rollback requests are handled, and the isolation level and
            ' transaction name sent with a begin are not read. SQL Server honours those and also
            ' handles other requests, such as save points, which this stub answers with a bare
            ' DONE.
            Case 5
                transaction = Threading.Interlocked.Increment(lastTransaction)
                db.Begin(Me)
                t.EnvChange(8, BitConverter.GetBytes(transaction), New Byte() {})
            Case 7, 8
                Dim old = BitConverter.GetBytes(transaction)
                If request = 7 Then db.Commit(Me) Else db.Rollback(Me)
                transaction = 0
                t.EnvChange(CByte(If(request = 7, 9, 10)), New Byte() {}, old)
        End Select
        t.Done(&HFD, 0)
        Return t.ToArray()
    End Function

End Class
