' The TDS side: one TdsSession per client connection (its own thread and its own PostgreSQL
' connection). PRELOGIN is answered with "encryption not supported", LOGIN7 is accepted whatever
' the user and password, then SQL batches and RPCs (sp_executesql, or a stored procedure by name)
' are run by SqlRunner and answered with result sets, row counts and errors.

Imports System.Net.Sockets
Imports System.Numerics

' A parameter received over TDS, ready for Npgsql.
Public Class TdsParam
    Public Name As String
    Public Value As Object
    Public PgType As NpgsqlDbType
End Class

Public Class TdsSession

    ' SQL_Latin1_General_CP1_CI_AS
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private packetSize As Integer = 4096
    Private packetId As Byte = 1
    Private pg As NpgsqlConnection

    Public Sub New(c As TcpClient)
        client = c
        client.NoDelay = True
        stream = c.GetStream()
    End Sub

    Public Sub Run()
        Try
            Dim type As Byte
            Dim msg = ReadMessage(type)
            If msg IsNot Nothing AndAlso type = &H12 Then
                SendMessage(&H4, PreloginResponse())
                msg = ReadMessage(type)
            End If
            If msg Is Nothing OrElse type <> &H10 Then Return
            Login(msg)
            Do
                msg = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Dim w As New TdsWriter()
                Select Case type
                    Case &H1 ' SQL batch
                        Dim headers = BitConverter.ToInt32(msg, 0)
                        Dim sql = Encoding.Unicode.GetString(msg, headers, msg.Length - headers)
                        Dim ok = New SqlRunner(pg).Run(w, sql, New Dictionary(Of String, TdsParam)(StringComparer.OrdinalIgnoreCase), False, Nothing)
                        w.Done(&HFD, If(ok, 0, 2), 0, 0)
                    Case &H3 ' RPC
                        Rpc(msg, w)
                    Case &H6 ' attention: the request has already been answered in full
                        w.Done(&HFD, &H20, 0, 0)
                    Case Else ' e.g. transaction manager requests, which the program does not make
                        ' Such a request is answered as done and nothing else happens, where SQL
                        ' Server would begin, commit or roll back a transaction.
                        w.Done(&HFD, 0, 0, 0)
                End Select
                SendMessage(&H4, w.Buf.ToArray())
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As Exception
            Console.Error.WriteLine("connection failed: " & ex.ToString())
        Finally
            If pg IsNot Nothing Then pg.Dispose()
            client.Close()
        End Try
    End Sub

    ' One message: its packets joined until the one marked end of message. Nothing when closed.
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim data As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not ReadExactly(header, 8) Then Return Nothing
            type = header(0)
            Dim len = (CInt(header(2)) << 8) Or header(3)
            Dim body(len - 9) As Byte
            If Not ReadExactly(body, len - 8) Then Return Nothing
            data.Write(body, 0, body.Length)
            If (header(1) And 1) = 1 Then Return data.ToArray()
        Loop
    End Function

    Private Function ReadExactly(buf As Byte(), count As Integer) As Boolean
        Dim got = 0
        While got < count
            Dim n = stream.Read(buf, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    Private Sub SendMessage(type As Byte, payload As Byte())
        Dim max = packetSize - 8
        Dim pos = 0
        Do
            Dim n = Math.Min(max, payload.Length - pos)
            Dim last = pos + n >= payload.Length
            Dim packet(n + 7) As Byte
            packet(0) = type
            packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte((n + 8) >> 8)
            packet(3) = CByte((n + 8) And &HFF)
            packet(5) = &H34
            packet(6) = packetId
            packetId = CByte((packetId + 1) And &HFF)
            Buffer.BlockCopy(payload, pos, packet, 8, n)
            stream.Write(packet, 0, packet.Length)
            pos += n
            If last Then Exit Do
        Loop
    End Sub

    Private Shared Function PreloginResponse() As Byte()
        ' VERSION (15.0.2000), ENCRYPTION = ENCRYPT_NOT_SUP, INSTOPT, THREADID, MARS off; terminator.
        Dim options = {New Byte() {0}, New Byte() {1}, New Byte() {2}, New Byte() {3}, New Byte() {4}}
        Dim values = {New Byte() {15, 0, &H7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim head As New MemoryStream()
        Dim body As New MemoryStream()
        Dim offset = options.Length * 5 + 1
        For i = 0 To options.Length - 1
            head.WriteByte(options(i)(0))
            head.WriteByte(CByte((offset + body.Length) >> 8))
            head.WriteByte(CByte((offset + body.Length) And &HFF))
            head.WriteByte(0)
            head.WriteByte(CByte(values(i).Length))
            body.Write(values(i), 0, values(i).Length)
        Next
        head.WriteByte(&HFF)
        body.WriteTo(head)
        Return head.ToArray()
    End Function

    Private Sub Login(msg As Byte())
        Dim requested = BitConverter.ToInt32(msg, 8)
        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        Dim dbOffset = BitConverter.ToUInt16(msg, 68)
        Dim dbLength = BitConverter.ToUInt16(msg, 70)
        ' Whatever database the client names, every statement runs in the one PostgreSQL database;
        ' the name is only echoed back in the ENVCHANGE.
        Dim database = If(dbLength > 0, Encoding.Unicode.GetString(msg, dbOffset, dbLength * 2), "Valdalor")

        pg = New NpgsqlConnection(Program.PgConnectionString)
        pg.Open()

        Dim w As New TdsWriter()
        w.EnvChange(1, database, "master")
        w.B(&HE3) : w.U16(8) : w.B(7) : w.B(5) : w.Bytes(Collation) : w.B(0)
        w.EnvChange(2, "us_english", "")
        Dim prog = "Microsoft SQL Server"
        w.B(&HAD) : w.U16(1 + 4 + 1 + prog.Length * 2 + 4)
        w.B(1) : w.Bytes({&H74, 0, 0, 4}) : w.BVarchar(prog) : w.Bytes({15, 0, &H7, &HD0})
        w.EnvChange(4, packetSize.ToString(), "4096")
        If (msg(27) And &H10) <> 0 Then w.B(&HAE) : w.B(&HFF) ' FEATUREEXTACK: no feature taken
        w.Done(&HFD, 0, 0, 0)
        SendMessage(&H4, w.Buf.ToArray())
    End Sub

    ' RPC: sp_executesql (ProcID 10 or by name) or a stored procedure made by CREATE PROCEDURE.
    Private Sub Rpc(msg As Byte(), w As TdsWriter)
        Dim pos = BitConverter.ToInt32(msg, 0)
        Dim nameLength = BitConverter.ToUInt16(msg, pos)
        pos += 2
        Dim name As String
        If nameLength = &HFFFF Then
            Dim id = BitConverter.ToUInt16(msg, pos)
            pos += 2
            ' sp_executesql is the only procedure id recognised; any other id, such as SQL
            ' Server's prepare and execute ids, ends in the could-not-find error below.
            name = If(id = 10, "sp_executesql", "#" & id)
        Else
            name = Translator.ProcName(Encoding.Unicode.GetString(msg, pos, nameLength * 2))
            pos += nameLength * 2
        End If
        pos += 2 ' option flags
        Dim params As New List(Of TdsParam)
        ' The loop stops at the marker that separates batched RPCs, so only the first RPC in a
        ' message runs and any after it get no answer; SQL Server runs each one.
        While pos < msg.Length AndAlso msg(pos) <> &H80 AndAlso msg(pos) <> &HFF
            params.Add(ReadParam(msg, pos))
        End While

        Dim runner As New SqlRunner(pg)
        Dim ok = True
        Dim sp As StoredProc = Nothing
        If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim args As New Dictionary(Of String, TdsParam)(StringComparer.OrdinalIgnoreCase)
            ' The declaration string is skipped, so each value keeps the type it arrived with,
            ' whereas SQL Server converts it to the declared type.
            For Each p In params.Skip(2)
                args(p.Name) = p
            Next
            ok = runner.Run(w, CStr(params(0).Value), args, True, Nothing)
        ElseIf name.Equals("sp_reset_connection", StringComparison.OrdinalIgnoreCase) Then
        ElseIf Translator.Procedures.TryGetValue(name, sp) Then
            Dim args As New Dictionary(Of String, TdsParam)(StringComparer.OrdinalIgnoreCase)
            For i = 0 To sp.ParamNames.Count - 1
                Dim declared = sp.ParamNames(i)
                Dim given = If(params.FirstOrDefault(Function(p) p.Name.Equals(declared, StringComparison.OrdinalIgnoreCase)),
                               If(i < params.Count AndAlso params(i).Name = "", params(i), Nothing))
                ' A parameter the caller leaves out becomes NULL, whereas SQL Server uses the
                ' procedure's default or fails when the procedure has none.
                args(sp.ParamNames(i)) = If(given, New TdsParam With {.Name = sp.ParamNames(i), .Value = DBNull.Value, .PgType = NpgsqlDbType.Unknown})
            Next
            ok = runner.Run(w, sp.Body, args, True, Nothing)
        Else
            w.ErrorToken("Could not find stored procedure '" & name & "'.", 2812)
            ok = False
        End If
        w.B(&H79) : w.I32(If(ok, 0, -6)) ' RETURNSTATUS
        w.Done(&HFE, If(ok, 0, 2), 0, 0)
    End Sub

    Private Shared Function ReadParam(msg As Byte(), ByRef pos As Integer) As TdsParam
        Dim p As New TdsParam()
        Dim nameLength As Integer = msg(pos)
        p.Name = Encoding.Unicode.GetString(msg, pos + 1, nameLength * 2)
        pos += 1 + nameLength * 2 + 1 ' name, status flags
        Dim type = msg(pos)
        pos += 1
        p.Value = DBNull.Value
        Select Case type
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN BITN FLTN MONEYN DATETIMN GUID
                pos += 1
                Dim len As Integer = msg(pos)
                pos += 1
                Select Case type
                    Case &H26
                        p.PgType = If(len = 8, NpgsqlDbType.Bigint, If(len = 4, NpgsqlDbType.Integer, NpgsqlDbType.Smallint))
                        If len = 1 Then p.Value = CShort(msg(pos))
                        If len = 2 Then p.Value = BitConverter.ToInt16(msg, pos)
                        If len = 4 Then p.Value = BitConverter.ToInt32(msg, pos)
                        If len = 8 Then p.Value = BitConverter.ToInt64(msg, pos)
                    Case &H68
                        p.PgType = NpgsqlDbType.Boolean
                        If len > 0 Then p.Value = msg(pos) <> 0
                    Case &H6D
                        p.PgType = NpgsqlDbType.Double
                        If len = 4 Then p.Value = CDbl(BitConverter.ToSingle(msg, pos))
                        If len = 8 Then p.Value = BitConverter.ToDouble(msg, pos)
                    Case &H6E
                        p.PgType = NpgsqlDbType.Numeric
                        If len = 4 Then p.Value = BitConverter.ToInt32(msg, pos) / 10000D
                        If len = 8 Then p.Value = ((CLng(BitConverter.ToInt32(msg, pos)) << 32) Or BitConverter.ToUInt32(msg, pos + 4)) / 10000D
                    Case &H6F
                        p.PgType = NpgsqlDbType.Timestamp
                        If len = 8 Then p.Value = New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(msg, pos)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(msg, pos + 4) * 10 / 3.0))
                        If len = 4 Then p.Value = New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(msg, pos)).AddMinutes(BitConverter.ToUInt16(msg, pos + 2))
                    Case &H24
                        p.PgType = NpgsqlDbType.Uuid
                        If len = 16 Then p.Value = New Guid(msg.Skip(pos).Take(16).ToArray())
                End Select
                pos += len
            Case &H6A, &H6C ' DECIMALN NUMERICN
                Dim scale As Integer = msg(pos + 2)
                pos += 3
                Dim len As Integer = msg(pos)
                pos += 1
                p.PgType = NpgsqlDbType.Numeric
                If len > 0 Then
                    Dim magnitude As New BigInteger(msg.Skip(pos + 1).Take(len - 1).Concat({CByte(0)}).ToArray())
                    Dim d = CDec(magnitude) / CDec(BigInteger.Pow(10, scale))
                    p.Value = If(msg(pos) = 0, -d, d)
                End If
                pos += len
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD ' NVARCHAR VARCHAR NCHAR CHAR VARBINARY BINARY
                Dim maxLength = BitConverter.ToUInt16(msg, pos)
                pos += 2
                Dim binary = type = &HA5 OrElse type = &HAD
                If Not binary Then pos += 5 ' collation
                Dim data As Byte() = Nothing
                If maxLength = &HFFFF Then ' PLP (max)
                    Dim total = BitConverter.ToInt64(msg, pos)
                    pos += 8
                    If total <> -1 Then
                        Dim all As New MemoryStream()
                        Do
                            Dim chunk = BitConverter.ToInt32(msg, pos)
                            pos += 4
                            If chunk = 0 Then Exit Do
                            all.Write(msg, pos, chunk)
                            pos += chunk
                        Loop
                        data = all.ToArray()
                    End If
                Else
                    Dim len = BitConverter.ToUInt16(msg, pos)
                    pos += 2
                    If len <> &HFFFF Then data = msg.Skip(pos).Take(len).ToArray() : pos += len
                End If
                If binary Then
                    p.PgType = NpgsqlDbType.Bytea
                    If data IsNot Nothing Then p.Value = data
                Else
                    ' Untyped: PostgreSQL takes the type from the context, as SQL Server converts
                    ' '5' to a number where it meets an int column.
                    p.PgType = NpgsqlDbType.Unknown
                    ' VARCHAR bytes are read as Latin-1, which differs from the code page 1252 of
                    ' the collation sent back only in bytes 0x80 to 0x9F.
                    If data IsNot Nothing Then p.Value = If(type = &HE7 OrElse type = &HEF, Encoding.Unicode.GetString(data), Encoding.Latin1.GetString(data))
                End If
            Case Else
                ' Other types, such as date, time or datetime2, raise an exception that leaves Run
                ' and closes the connection; SQL Server accepts them.
                Throw New NotSupportedException("The SQL Server stand-in takes no parameters of TDS type 0x" & type.ToString("X2") & ".")
        End Select
        Return p
    End Function

End Class

' Runs translated statements on PostgreSQL and writes their answers as TDS tokens.
Public Class SqlRunner

    Private ReadOnly pg As NpgsqlConnection

    Public Sub New(connection As NpgsqlConnection)
        pg = connection
    End Sub

    ' Runs a T-SQL batch. Inside an RPC the statements end with DONEINPROC. The first error stops
    ' the batch (or, with onError given, is reported and the next statement runs); the caller ends
    ' the answer with a DONE or DONEPROC that carries the error bit when this returns False. w may
    ' be Nothing when no answer is wanted (the start-up scripts).
    Public Function Run(w As TdsWriter, tsql As String, params As Dictionary(Of String, TdsParam), inProc As Boolean,
                        onError As Action(Of String, String)) As Boolean
        If w Is Nothing Then w = New TdsWriter()
        Dim doneToken = If(inProc, &HFF, &HFD)
        Dim statements As List(Of PgStatement)
        Try
            statements = Translator.Translate(tsql, params.Keys)
        Catch ex As Exception
            Return Fail(w, tsql, ex, onError)
        End Try
        Dim ok = True
        For Each st In statements
            Try
                Select Case st.Kind
                    Case "procdef"
                        ' The procedure is kept only in this process's table and not in the
                        ' database, so it is gone when the program stops; SQL Server stores it
                        ' with the database.
                        Translator.Procedures(st.Proc.Name) = st.Proc
                        w.Done(doneToken, 1, 0, 0)
                    Case "dropproc"
                        Translator.Procedures.TryRemove(st.Proc.Name, Nothing)
                        w.Done(doneToken, 1, 0, 0)
                    Case "noop"
                        w.Done(doneToken, 1, 0, 0)
                    Case Else
                        Execute(w, st, params, doneToken)
                End Select
            Catch ex As Exception
                ok = Fail(w, st.Sql, ex, onError)
                If onError Is Nothing Then Return False
            End Try
        Next
        Return ok
    End Function

    Private Shared Function Fail(w As TdsWriter, sql As String, ex As Exception, onError As Action(Of String, String)) As Boolean
        Dim pgEx = TryCast(ex, PostgresException)
        Dim message = If(pgEx IsNot Nothing, pgEx.MessageText, ex.Message)
        If onError IsNot Nothing Then onError(sql, message)
        ' Every error goes out as number 50000 with class 16, so the client sees PostgreSQL's
        ' message but none of SQL Server's own error numbers, such as the one for a duplicate key.
        w.ErrorToken(message, 50000)
        Return False
    End Function

    Private Sub Execute(w As TdsWriter, st As PgStatement, params As Dictionary(Of String, TdsParam), doneToken As Integer)
        Try
            Execute(w, st, params, doneToken, False)
        Catch ex As PostgresException When ex.SqlState = "22P02" AndAlso st.Params.Any(Function(n) params.ContainsKey(n) AndAlso "".Equals(params(n).Value))
            ' SQL Server reads '' as 0 where it meets a number (e.g. an unset member id).
            Execute(w, st, params, doneToken, True)
        End Try
    End Sub

    Private Sub Execute(w As TdsWriter, st As PgStatement, params As Dictionary(Of String, TdsParam), doneToken As Integer, emptyAsZero As Boolean)
        Using cmd As New NpgsqlCommand(st.Sql, pg)
            For Each name In st.Params
                Dim given As TdsParam = Nothing
                params.TryGetValue(name, given)
                Dim p As New NpgsqlParameter()
                If given Is Nothing OrElse given.Value Is Nothing Then
                    p.NpgsqlDbType = NpgsqlDbType.Unknown
                    p.Value = DBNull.Value
                Else
                    p.NpgsqlDbType = given.PgType
                    p.Value = If(emptyAsZero AndAlso "".Equals(given.Value), "0", given.Value)
                End If
                cmd.Parameters.Add(p)
            Next
            Using r = cmd.ExecuteReader()
                If r.FieldCount = 0 Then
                    Dim n = r.RecordsAffected
                    Dim curCmd = If(st.Verb = "insert", &HC3, If(st.Verb = "delete", &HC4, If(st.Verb = "update", &HC5, 0)))
                    w.Done(doneToken, If(n >= 0 AndAlso curCmd <> 0, &H11, 1), curCmd, Math.Max(n, 0))
                    Return
                End If
                Dim cols As New List(Of OutColumn)
                For i = 0 To r.FieldCount - 1
                    cols.Add(OutColumn.For(r.GetName(i), r.GetFieldType(i)))
                Next
                ' Every row is read before any is sent, so that column types and scales can be
                ' taken from the values; a large result is held in memory whole, whereas SQL
                ' Server streams its rows.
                Dim rows As New List(Of Object())
                While r.Read()
                    Dim values(r.FieldCount - 1) As Object
                    r.GetValues(values)
                    rows.Add(values)
                    For i = 0 To cols.Count - 1
                        cols(i).See(values(i))
                    Next
                End While
                w.ColMetadata(cols)
                For Each values In rows
                    w.Row(cols, values)
                Next
                w.Done(doneToken, &H11, &HC1, rows.Count)
            End Using
        End Using
    End Sub

End Class

' A result column: its TDS type, chosen from the .NET type that Npgsql gives.
Public Class OutColumn
    Public Name As String
    Public Type As Byte     ' INTN 26, DECIMALN 6A, FLTN 6D, BITN 68, DATETIMN 6F, NVARCHAR E7
    Public Size As Integer  ' bytes for INTN / FLTN
    Public Scale As Integer ' DECIMALN
    Public Plp As Boolean   ' NVARCHAR(max), for text longer than 4000 characters

    Public Shared Function [For](name As String, t As Type) As OutColumn
        Dim c As New OutColumn With {.Name = name, .Type = &HE7}
        If t Is GetType(Short) Then c.Type = &H26 : c.Size = 2
        If t Is GetType(Integer) Then c.Type = &H26 : c.Size = 4
        If t Is GetType(Long) Then c.Type = &H26 : c.Size = 8
        If t Is GetType(Decimal) Then c.Type = &H6A
        If t Is GetType(Single) Then c.Type = &H6D : c.Size = 4
        If t Is GetType(Double) Then c.Type = &H6D : c.Size = 8
        If t Is GetType(Boolean) Then c.Type = &H68 : c.Size = 1
        ' Date and offset values go out as datetime, so the client reads a DateTime where SQL
        ' Server would send its date or datetimeoffset types.
        If t Is GetType(DateTime) OrElse t Is GetType(DateOnly) OrElse t Is GetType(DateTimeOffset) Then c.Type = &H6F : c.Size = 8
        Return c
    End Function

    Public Sub See(v As Object)
        If Type = &H6A AndAlso TypeOf v Is Decimal Then Scale = Math.Max(Scale, Math.Min(28, (Decimal.GetBits(CDec(v))(3) >> 16) And &HFF))
        If Type = &HE7 AndAlso v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso TdsWriter.Text(v).Length > 4000 Then Plp = True
    End Sub
End Class

' A token stream being built.
Public Class TdsWriter
    Public ReadOnly Buf As New MemoryStream()

    Public Sub B(v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub Bytes(b As Byte())
        Buf.Write(b, 0, b.Length)
    End Sub
    Public Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub BVarchar(s As String)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        B(&HE3) : U16(3 + 2 * (newValue.Length + oldValue.Length))
        B(type) : BVarchar(newValue) : BVarchar(oldValue)
    End Sub

    ' DONE (FD), DONEPROC (FE) or DONEINPROC (FF); status 1 more, 2 error, 0x10 count, 0x20 attention.
    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        B(token) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    Public Sub ErrorToken(message As String, number As Integer)
        If message.Length > 4000 Then message = message.Substring(0, 4000)
        Dim server = "MELNEREN"
        B(&HAA) : U16(4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + 4)
        I32(number) : B(1) : B(16)
        U16(message.Length) : Bytes(Encoding.Unicode.GetBytes(message))
        BVarchar(server) : BVarchar("") : I32(1)
    End Sub

    Public Sub ColMetadata(cols As List(Of OutColumn))
        B(&H81) : U16(cols.Count)
        For Each c In cols
            I32(0) : U16(1) : B(c.Type) ' user type, flags: nullable
            Select Case c.Type
                ' Precision is always 38 and the scale is the largest one seen among the rows,
                ' whereas SQL Server reports the column's declared precision and scale.
                Case &H6A : B(17) : B(38) : B(c.Scale)
                Case &HE7 : U16(If(c.Plp, &HFFFF, 8000)) : Bytes(TdsSession.Collation)
                Case Else : B(c.Size)
            End Select
            BVarchar(c.Name)
        Next
    End Sub

    Public Shared Function Text(v As Object) As String
        If TypeOf v Is Byte() Then Return BitConverter.ToString(CType(v, Byte())).Replace("-", "")
        Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub Row(cols As List(Of OutColumn), values As Object())
        B(&HD1)
        For i = 0 To cols.Count - 1
            Dim c = cols(i)
            Dim v = values(i)
            If v Is Nothing OrElse IsDBNull(v) Then
                If c.Type <> &HE7 Then
                    B(0)
                ElseIf c.Plp Then
                    I64(-1)
                Else
                    U16(&HFFFF)
                End If
                Continue For
            End If
            Select Case c.Type
                Case &H26
                    B(c.Size)
                    If c.Size = 2 Then Bytes(BitConverter.GetBytes(CShort(v)))
                    If c.Size = 4 Then I32(CInt(v))
                    If c.Size = 8 Then I64(CLng(v))
                Case &H6D
                    B(c.Size)
                    If c.Size = 4 Then Bytes(BitConverter.GetBytes(CSng(v))) Else Bytes(BitConverter.GetBytes(CDbl(v)))
                Case &H68
                    B(1) : B(If(CBool(v), 1, 0))
                Case &H6A
                    Dim d = CDec(v)
                    Dim r = Math.Round(Math.Abs(d), c.Scale)
                    Dim bits = Decimal.GetBits(r)
                    Dim mantissa = New BigInteger(BitConverter.GetBytes(bits(0)).Concat(BitConverter.GetBytes(bits(1))).Concat(BitConverter.GetBytes(bits(2))).Concat({CByte(0)}).ToArray())
                    mantissa *= BigInteger.Pow(10, c.Scale - ((bits(3) >> 16) And &HFF))
                    Dim mag(15) As Byte
                    Dim raw = mantissa.ToByteArray()
                    Array.Copy(raw, mag, Math.Min(16, raw.Length))
                    B(17) : B(If(d < 0, 0, 1)) : Bytes(mag)
                Case &H6F
                    Dim dt As DateTime
                    If TypeOf v Is DateOnly Then
                        dt = CType(v, DateOnly).ToDateTime(TimeOnly.MinValue)
                    ElseIf TypeOf v Is DateTimeOffset Then
                        dt = CType(v, DateTimeOffset).LocalDateTime
                    Else
                        dt = CDate(v)
                        If dt.Kind = DateTimeKind.Utc Then dt = dt.ToLocalTime()
                    End If
                    Dim days = (dt.Date - New DateTime(1900, 1, 1)).Days
                    Dim ticks = CLng(Math.Round((dt - dt.Date).Ticks / 10000.0 * 0.3))
                    If ticks >= 25920000 Then days += 1 : ticks -= 25920000
                    B(8) : I32(days) : I32(CInt(ticks))
                Case Else
                    Dim data = Encoding.Unicode.GetBytes(Text(v))
                    If c.Plp Then
                        I64(data.Length)
                        If data.Length > 0 Then I32(data.Length) : Bytes(data)
                        I32(0)
                    Else
                        U16(data.Length) : Bytes(data)
                    End If
            End Select
        Next
    End Sub
End Class
