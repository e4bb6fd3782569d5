' SQL Server stand-in, used because SQL Server can't be had here: one client connection speaking
' TDS 7.4 (MS-TDS) with System.Data.SqlClient: PRELOGIN, LOGIN7, SQL_BATCH and RPC sp_executesql,
' answered with what SQLite gives (Program.Run).
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Class Session
    Private ReadOnly client As TcpClient, stream As NetworkStream
    Private db As SqliteConnection
    Private packetSize As Integer = 4096, packetId As Integer = 1
    Private m As Byte(), p As Integer                  ' the client message and the position in it
    Private reply As New MemoryStream, w As New BinaryWriter(reply)

    Sub New(client As TcpClient)
        Me.client = client
        stream = client.GetStream()
    End Sub

    Sub Serve()
        Try
            Do
                Dim type = ReadMessage()
                Select Case type
                    ' This answer offers no encryption (ENCRYPT_NOT_SUP). SQL Server can offer TLS
                    ' at this step, so a client that requires encryption cannot connect here.
                    Case &H12 : w.Write(New Byte() {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, &HFF, 16, 0, 0, 0, 0, 0, 2}) ' VERSION 16.0, ENCRYPT_NOT_SUP
                    Case &H10 : Login()
                    Case &H1 : p = BitConverter.ToInt32(m, 0) : Execute(Encoding.Unicode.GetString(m, p, m.Length - p), New List(Of SqliteParameter), False)
                    Case &H3 : Rpc()
                    ' Attention only gets a DONE with the attention bit. The batch before it has
                    ' already run to completion, because messages are handled one at a time. SQL
                    ' Server instead cancels the request that is running.
                    Case &H6 : Done(&HFD, &H20, 0, 0) ' attention
                    Case Else : Exit Do
                End Select
                Send()
            Loop
        Catch ex As IOException ' the client went away
        Catch ex As Exception
            Console.Error.WriteLine("SqlServer stand-in: " & ex.ToString())
        Finally
            If db IsNot Nothing Then db.Dispose()
            client.Close()
        End Try
    End Sub

    ' A message: packets (8-byte header: type, status, big-endian length, ...) up to the one with EOM.
    Function ReadMessage() As Integer
        Dim ms As New MemoryStream, header(7) As Byte
        Do
            stream.ReadExactly(header)
            Dim body(header(2) * 256 + header(3) - 9) As Byte
            stream.ReadExactly(body)
            ms.Write(body, 0, body.Length)
        Loop Until (header(1) And 1) = 1
        m = ms.ToArray() : p = 0
        Return header(0)
    End Function

    ' The reply (packet type 4), split into packets no larger than the negotiated size.
    Sub Send()
        Dim data = reply.ToArray(), pos = 0
        Do While pos < data.Length
            Dim n = Math.Min(packetSize - 8, data.Length - pos), packet(n + 7) As Byte
            packet(0) = 4
            packet(1) = If(pos + n = data.Length, 1, 0)
            packet(2) = (n + 8) >> 8
            packet(3) = (n + 8) And 255
            packet(6) = packetId And 255
            packetId += 1
            Array.Copy(data, pos, packet, 8, n)
            stream.Write(packet, 0, packet.Length)
            pos += n
        Loop
        reply.SetLength(0)
    End Sub

    ''' <summary>
    ''' Any user name and password is accepted, and the database name is only echoed back in the
    ''' ENVCHANGE. SQL Server checks the login and answers a failed one with an error instead.
    ''' </summary>
    Sub Login()
        Dim size = BitConverter.ToInt32(m, 8)
        Dim database = Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, 68), BitConverter.ToUInt16(m, 70) * 2)
        If size < 512 OrElse size > 32767 Then size = 4096
        db = OpenDb()
        EnvChange(1, database, "master")
        w.Write(New Byte() {&HE3, 8, 0, 7, 5, 9, 4, &HD0, 0, &H34, 0}) ' collation
        EnvChange(4, size.ToString(), "4096")
        Dim prog = "Microsoft SQL Server"
        w.Write(CByte(&HAD)) : w.Write(CUShort(10 + prog.Length * 2))
        w.Write(New Byte() {1, &H74, 0, 0, 4}) ' TDS 7.4
        BVarChar(prog) : w.Write(New Byte() {16, 0, 0, 0})
        Done(&HFD, 0, 0, 0)
        Send()
        packetSize = size
    End Sub

    Sub Rpc()
        Dim sql As String = Nothing, params As New List(Of SqliteParameter)
        Try
            p = I32() ' skip ALL_HEADERS
            Dim nameLen = U16(), proc = "procedure id"
            If nameLen <> &HFFFF Then
                proc = Encoding.Unicode.GetString(m, p, nameLen * 2) : p += nameLen * 2
            ElseIf U16() = 10 Then
                proc = "sp_executesql"
            End If
            ' Only sp_executesql is run, whether given by name or by id 10. Any other procedure is
            ' answered with an error, whereas SQL Server runs whatever procedure the RPC names.
            If Not proc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException("Only sp_executesql is supported, not " & proc)
            p += 2 ' option flags
            Dim index = 0 ' the statement, the declarations, then the parameters
            While p < m.Length
                Dim name = Encoding.Unicode.GetString(m, p + 1, m(p) * 2)
                p += 2 + m(p) * 2 ' name and status
                Dim value = ReadValue()
                If index = 0 Then sql = value
                If index > 1 Then params.Add(New SqliteParameter(name, If(value, DBNull.Value)))
                index += 1
            End While
        Catch ex As Exception
            [Error](ex.Message, True)
            Return
        End Try
        Execute(sql, params, True)
    End Sub

    ' TYPE_INFO and value of an RPC parameter, as the value to bind (Nothing for NULL).
    Function ReadValue() As Object
        Dim t = U8(), n As Integer, scale = 0
        Select Case t
            Case &H26, &H68, &H6D, &H6F ' INTN, BITN, FLTN, DATETIMN
                U8()
                n = U8()
                If n = 0 Then Return Nothing
                p += n
                Dim s = p - n
                If t = &H6D Then Return If(n = 4, CDbl(BitConverter.ToSingle(m, s)), BitConverter.ToDouble(m, s))
                If t = &H6F Then Return DateText(New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(m, s)).AddTicks(CLng(BitConverter.ToUInt32(m, s + 4) * 100000L / 3)))
                Return If(n = 1, CLng(m(s)), If(n = 2, BitConverter.ToInt16(m, s), If(n = 4, BitConverter.ToInt32(m, s), BitConverter.ToInt64(m, s))))
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                p += 2
                scale = U8()
                n = U8()
                If n = 0 Then Return Nothing
                Dim positive = U8() = 1, mag(15) As Byte
                Array.Copy(m, p, mag, 0, n - 1) : p += n - 1
                Return CDbl(New Decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), Not positive, scale))
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' NVARCHAR, NCHAR, VARCHAR, CHAR, VARBINARY, BINARY
                Dim max = U16(), data As Byte() = Nothing, binary = t = &HA5 OrElse t = &HAD
                If Not binary Then p += 5 ' collation
                If max = &HFFFF Then ' PLP: total length, chunks, a zero-length chunk
                    p += 8
                    If BitConverter.ToInt64(m, p - 8) = -1 Then Return Nothing
                    Dim ms As New MemoryStream
                    n = I32()
                    While n > 0
                        ms.Write(m, p, n) : p += n
                        n = I32()
                    End While
                    data = ms.ToArray()
                Else
                    n = U16()
                    If n = &HFFFF Then Return Nothing
                    data = m.AsSpan(p, n).ToArray() : p += n
                End If
                If binary Then Return data
                Return If(t = &HE7 OrElse t = &HEF, Encoding.Unicode, Encoding.Latin1).GetString(data)
            Case &H2A, &H28 ' DATETIME2N, DATEN
                If t = &H2A Then scale = U8()
                n = U8()
                If n = 0 Then Return Nothing
                Dim time As Long = 0
                For i = n - 4 To 0 Step -1
                    time = time * 256 + m(p + i)
                Next
                p += n
                Dim days = m(p - 3) + m(p - 2) * 256 + m(p - 1) * 65536
                Return DateText(New DateTime(1, 1, 1).AddDays(days).AddTicks(time * CLng(10 ^ (7 - scale))))
        End Select
        Throw New NotSupportedException("Parameter type 0x" & t.ToString("X2") & " is not supported")
    End Function

    Function U8() As Integer
        p += 1
        Return m(p - 1)
    End Function

    Function U16() As Integer
        p += 2
        Return BitConverter.ToUInt16(m, p - 2)
    End Function

    Function I32() As Integer
        p += 4
        Return BitConverter.ToInt32(m, p - 4)
    End Function

    ' Runs a batch on SQLite and answers: for each result COLMETADATA, ROWs and DONE (DONEINPROC in an
    ' RPC), then a DONE with the rows changed; RETURNSTATUS and DONEPROC end an RPC.
    Sub Execute(sql As String, params As List(Of SqliteParameter), rpc As Boolean)
        Dim token = If(rpc, &HFF, &HFD), more = If(rpc, 1, 0)
        Try
            Dim affected As Integer
            Dim results = Run(db, sql, params, affected)
            Dim verb = Regex.Match(sql, "^\s*(\w+)").Groups(1).Value.ToLowerInvariant()
            Dim count = affected >= 0 AndAlso verb <> "create" AndAlso verb <> "drop" AndAlso verb <> "alter"
            For i = 0 To results.Count - 1
                WriteResult(results(i))
                Done(token, &H10 Or If(i < results.Count - 1 OrElse count, 1, more), &HC1, results(i).Rows.Count)
            Next
            If count Then
                Done(token, &H10 Or more, If(verb = "update", &HC5, If(verb = "delete", &HC4, &HC3)), affected)
            ElseIf results.Count = 0 AndAlso Not rpc Then
                Done(token, 0, 0, 0)
            End If
            If rpc Then w.Write(New Byte() {&H79, 0, 0, 0, 0}) : Done(&HFE, 0, 0, 0) ' RETURNSTATUS, DONEPROC
        Catch ex As Exception
            reply.SetLength(0)
            [Error](ex.Message, rpc)
        End Try
    End Sub

    ' An ERROR token (class 16) carrying the message; an RPC then ends with DONEPROC and the error bit.
    Sub [Error](text As String, rpc As Boolean)
        Dim server = "SqlServerStandIn"
        If text.Length > 4000 Then text = text.Substring(0, 4000)
        w.Write(CByte(&HAA)) : w.Write(CUShort(14 + (text.Length + server.Length) * 2))
        ' Every error carries number 50000 and class 16, whatever SQLite reported. SQL Server
        ' sends each error with its own number and severity.
        w.Write(50000) : w.Write(New Byte() {1, 16}) ' number, state, class
        w.Write(CUShort(text.Length)) : w.Write(Encoding.Unicode.GetBytes(text))
        BVarChar(server) : BVarChar("") : w.Write(1)
        Done(If(rpc, &HFE, &HFD), 2, 0, 0)
    End Sub

    Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        w.Write(CByte(token)) : w.Write(CUShort(status)) : w.Write(CUShort(curCmd)) : w.Write(count)
    End Sub

    Sub EnvChange(type As Integer, value As String, old As String)
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + (value.Length + old.Length) * 2)) : w.Write(CByte(type))
        BVarChar(value) : BVarChar(old)
    End Sub

    Sub BVarChar(s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ' Column kinds: i = INTN 4, l = INTN 8, f = FLTN 8, d = DATETIMN 8, s = NVARCHAR, b = BIGVARBINARY.
    ' From SQLite's declared type when the values fit it, otherwise from the values (text that is all
    ' datetimes counts as datetime: SQLite gives no declared type through a UNION view such as BackBillView).
    Function ColumnKind(decl As String, rows As List(Of Object()), c As Integer) As Char
        ' Types follow SQLite's declared type or else the values. A decimal or money column
        ' therefore goes out as float or int, and a bit column as int. SQL Server would send these
        ' columns as their own types.
        Dim t = If(decl, "").ToLowerInvariant(), k = " "c, d As DateTime
        If t.Contains("int") Then
            k = If(t.Contains("bigint"), "l"c, "i"c)
        ElseIf t.Contains("date") OrElse t.Contains("time") Then
            k = "d"c
        ElseIf t.Contains("char") OrElse t.Contains("text") Then
            k = "s"c
        ElseIf t.Contains("image") OrElse t.Contains("binary") OrElse t.Contains("blob") Then
            k = "b"c
        End If
        Dim any = False, ints = True, small = True, nums = True, blobs = True, dates = True
        For Each row In rows
            Dim v = row(c)
            If v Is DBNull.Value Then Continue For
            any = True
            If TypeOf v IsNot Long Then ints = False Else If v < Integer.MinValue OrElse v > Integer.MaxValue Then small = False
            If Not (TypeOf v Is Long OrElse TypeOf v Is Double) Then nums = False
            If TypeOf v IsNot Byte() Then blobs = False
            If Not ParseDate(v, d) Then dates = False
        Next
        If (k = "i"c AndAlso ints AndAlso small) OrElse (k = "l"c AndAlso ints) OrElse (k = "d"c AndAlso dates) OrElse k = "s"c OrElse (k = "b"c AndAlso blobs) Then Return k
        If Not any Then Return "s"c
        If ints Then Return If(small, "i"c, "l"c)
        If nums Then Return "f"c
        If dates Then Return "d"c
        Return If(blobs, "b"c, "s"c)
    End Function

    ' COLMETADATA and ROWs; text over 4000 characters or blobs over 8000 bytes make their column (max), sent as PLP.
    Sub WriteResult(rs As ResultSet)
        Dim n = rs.Names.Length, kinds(n - 1) As Char, big(n - 1) As Boolean
        For c = 0 To n - 1
            kinds(c) = ColumnKind(rs.DeclTypes(c), rs.Rows, c)
            For Each row In rs.Rows
                Dim v = row(c)
                If v Is DBNull.Value Then Continue For
                If (kinds(c) = "s"c AndAlso Text(v).Length > 4000) OrElse (kinds(c) = "b"c AndAlso v.Length > 8000) Then big(c) = True
            Next
        Next
        w.Write(CByte(&H81)) : w.Write(CUShort(n))
        For c = 0 To n - 1
            w.Write(0) : w.Write(CUShort(9)) ' user type; flags: nullable, updatable unknown
            Select Case kinds(c)
                Case "i"c : w.Write(New Byte() {&H26, 4})
                Case "l"c : w.Write(New Byte() {&H26, 8})
                Case "f"c : w.Write(New Byte() {&H6D, 8})
                Case "d"c : w.Write(New Byte() {&H6F, 8})
                Case "s"c : w.Write(CByte(&HE7)) : w.Write(CUShort(If(big(c), &HFFFF, 8000))) : w.Write(New Byte() {9, 4, &HD0, 0, &H34})
                Case "b"c : w.Write(CByte(&HA5)) : w.Write(CUShort(If(big(c), &HFFFF, 8000)))
            End Select
            BVarChar(rs.Names(c))
        Next
        For Each row In rs.Rows
            w.Write(CByte(&HD1))
            For c = 0 To n - 1
                Dim v = row(c), d As DateTime, data As Byte() = Nothing
                If v Is DBNull.Value AndAlso kinds(c) <> "s"c AndAlso kinds(c) <> "b"c Then
                    w.Write(CByte(0))
                    Continue For
                End If
                Select Case kinds(c)
                    Case "i"c : w.Write(CByte(4)) : w.Write(CInt(v))
                    Case "l"c : w.Write(CByte(8)) : w.Write(CLng(v))
                    Case "f"c : w.Write(CByte(8)) : w.Write(CDbl(v))
                    Case "d"c
                        ParseDate(v, d)
                        w.Write(CByte(8)) : w.Write((d.Date - New DateTime(1900, 1, 1)).Days)
                        w.Write(CUInt(Math.Round(d.TimeOfDay.Ticks * 3 / 100000.0)))
                    Case Else
                        If v IsNot DBNull.Value Then data = If(kinds(c) = "b"c, v, Encoding.Unicode.GetBytes(Text(v)))
                        If Not big(c) Then
                            w.Write(CUShort(If(data Is Nothing, &HFFFF, data.Length)))
                            If data IsNot Nothing Then w.Write(data)
                        ElseIf data Is Nothing Then
                            w.Write(-1L) ' PLP NULL
                        Else
                            w.Write(CLng(data.Length))
                            If data.Length > 0 Then w.Write(data.Length) : w.Write(data)
                            w.Write(0)
                        End If
                End Select
            Next
        Next
    End Sub

    Function Text(v As Object) As String
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
