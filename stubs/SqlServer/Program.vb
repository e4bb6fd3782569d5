' SQL Server stand-in, used because SQL Server can't be had here: a console program that speaks
' TDS 7.4 to System.Data.SqlClient on 127.0.0.1 and runs every statement on SQLite.
' This file: the start (database file from the T-SQL script), the T-SQL -> SQLite mapping and
' running a batch on SQLite. Tds.vb holds the protocol side.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Microsoft.Data.Sqlite
Imports SQLitePCL

' One result of a batch, buffered: column names, SQLite's declared types (Nothing when none) and rows.
Public Class ResultSet
    Public Names As String()
    Public DeclTypes As String()
    Public Rows As New List(Of Object())
End Class

Module Program
    Private dbFile As String

    Function Main(args As String()) As Integer
        If args.Length <> 3 Then
            Console.Error.WriteLine("usage: SqlServer <port> <script.sql> <database-file>")
            Return 2
        End If
        Dim port = Integer.Parse(args(0))
        dbFile = Path.GetFullPath(args(2))
        For Each f In {dbFile, dbFile & "-wal", dbFile & "-shm", dbFile & "-journal"}
            If File.Exists(f) Then File.Delete(f)
        Next
        Using conn = OpenDb()
            Using cmd = conn.CreateCommand()
                cmd.CommandText = "PRAGMA journal_mode=WAL"
                cmd.ExecuteNonQuery()
            End Using
            Dim batches = Regex.Split(File.ReadAllText(args(1)), "^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            For Each batch In batches
                If batch.Trim() = "" Then Continue For
                Try
                    Run(conn, batch, New List(Of SqliteParameter), Nothing)
                Catch ex As Exception
                    Console.Error.WriteLine("script batch failed: " & ex.Message & vbLf & batch)
                    Return 1
                End Try
            Next
        End Using

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1:" & port)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New Session(client)
            Dim t As New Thread(AddressOf session.Serve)
            t.IsBackground = True
            t.Start()
        Loop
    End Function

    ' A connection of its own to the database file; waits for other writers instead of failing.
    Function OpenDb() As SqliteConnection
        Dim csb As New SqliteConnectionStringBuilder With {.DataSource = dbFile, .Pooling = False, .DefaultTimeout = 30}
        Dim conn As New SqliteConnection(csb.ToString())
        conn.Open()
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "PRAGMA busy_timeout=30000"
            cmd.ExecuteNonQuery()
        End Using
        Return conn
    End Function

    ' The T-SQL that SQLite lacks, outside string literals: getdate(), @@identity (bound as a
    ' parameter), int IDENTITY(1,1) (INTEGER, so that with PRIMARY KEY it is the rowid) and the N'...' prefix.
    Function MapSql(tsql As String) As String
        Dim parts = Regex.Split(tsql, "('(?:[^']|'')*')")
        Dim ic = RegexOptions.IgnoreCase
        For i = 0 To parts.Length - 1 Step 2
            Dim s = parts(i)
            s = Regex.Replace(s, "\bgetdate\s*\(\s*\)", "strftime('%Y-%m-%d %H:%M:%f','now','localtime')", ic)
            s = Regex.Replace(s, "@@identity\b", "@__identity", ic)
            s = Regex.Replace(s, "\bint\s+identity\s*\(\s*1\s*,\s*1\s*\)", "INTEGER", ic)
            If i + 1 < parts.Length Then s = Regex.Replace(s, "\bN$", "", ic)
            parts(i) = s
        Next
        Return String.Concat(parts)
    End Function

    ' Runs one batch; returns its result sets and, in affected, the rows changed (-1 when none).
    Function Run(conn As SqliteConnection, tsql As String, params As List(Of SqliteParameter), ByRef affected As Integer) As List(Of ResultSet)
        Dim sql = MapSql(tsql)
        Dim results As New List(Of ResultSet)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = sql
            If sql.Contains("@__identity") Then
                ' @@identity is the id of the last row inserted on this connection, taken before the statement runs
                Using idCmd = conn.CreateCommand()
                    idCmd.CommandText = "SELECT last_insert_rowid()"
                    Dim id = CLng(idCmd.ExecuteScalar())
                    cmd.Parameters.AddWithValue("@__identity", If(id = 0, DBNull.Value, CObj(id)))
                End Using
            End If
            For Each p In params
                ' T-SQL parameter names are case-insensitive: use the spelling the statement uses
                Dim m = Regex.Match(sql, Regex.Escape(p.ParameterName) & "\b", RegexOptions.IgnoreCase)
                If m.Success Then p.ParameterName = m.Value
                cmd.Parameters.Add(p)
            Next
            Dim decls = DeclaredTypes(conn, sql)
            Using r = cmd.ExecuteReader()
                Do
                    If r.FieldCount > 0 Then
                        Dim rs As New ResultSet With {.Names = New String(r.FieldCount - 1) {}, .DeclTypes = New String(r.FieldCount - 1) {}}
                        For c = 0 To r.FieldCount - 1
                            rs.Names(c) = r.GetName(c)
                            If results.Count < decls.Count Then rs.DeclTypes(c) = decls(results.Count)(c)
                        Next
                        While r.Read()
                            Dim row(r.FieldCount - 1) As Object
                            r.GetValues(row)
                            rs.Rows.Add(row)
                        End While
                        results.Add(rs)
                    End If
                Loop While r.NextResult()
                affected = r.RecordsAffected
            End Using
        End Using
        Return results
    End Function

    ' SQLite's declared column types (Nothing for an expression) of each statement of the batch that
    ' has columns, in the order of the results; a statement that can't be prepared yet ends the list.
    Function DeclaredTypes(conn As SqliteConnection, sql As String) As List(Of String())
        Dim list As New List(Of String()), rest = sql, stmt As sqlite3_stmt = Nothing
        While rest.Trim() <> "" AndAlso raw.sqlite3_prepare_v2(conn.Handle, rest, stmt, rest) = raw.SQLITE_OK
            If stmt Is Nothing OrElse stmt.IsInvalid Then Exit While
            Dim n = raw.sqlite3_column_count(stmt), types(n - 1) As String
            For c = 0 To n - 1
                types(c) = raw.sqlite3_column_decltype(stmt, c).utf8_to_string()
            Next
            If n > 0 Then list.Add(types)
            stmt.Dispose()
        End While
        Return list
    End Function

    ' Datetimes are stored as text 'yyyy-MM-dd HH:mm:ss[.fff]'.
    Function ParseDate(v As Object, ByRef d As DateTime) As Boolean
        Return TypeOf v Is String AndAlso Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d([ T]\d\d:\d\d(:\d\d(\.\d+)?)?)?$") AndAlso
            DateTime.TryParse(CStr(v), CultureInfo.InvariantCulture, DateTimeStyles.None, d)
    End Function

    Function DateText(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function
End Module
