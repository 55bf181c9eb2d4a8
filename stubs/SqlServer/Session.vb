' Stand-in for SQL Server: one client connection, its PostgreSQL session and its answers to
' login, SQL batches, sp_executesql, transaction requests and attention.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports Npgsql

''' <summary>
''' Each client gets its own PostgreSQL connection, opened at login; unlike SQL Server, the login's
''' user name and password are never read, so every login succeeds.
''' </summary>
Public Class Session
    Private ReadOnly PgConnectionString As String
    Private ReadOnly Client As TcpClient
    Private Net As Stream
    Private Pg As NpgsqlConnection
    Private PacketSize As Integer = 4096
    Private InTransaction As Boolean
    Private TransactionId As Long
    Private ReadOnly Vars As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public LastError As String

    ' PRELOGIN answer: VERSION, then ENCRYPTION = 2 (not supported).
    Private Shared ReadOnly PreloginReply As Byte() = {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, &HFF, 15, 0, 7, &HD0, 0, 0, 2}

    Public Sub New(pg As String, Optional client As TcpClient = Nothing)
        PgConnectionString = pg
        Me.Client = client
    End Sub

    Public Sub OpenPg()
        Pg = New NpgsqlConnection(PgConnectionString)
        Pg.Open()
    End Sub

    Public Sub Exec(sql As String)
        Call New NpgsqlCommand(sql, Pg).ExecuteNonQuery()
    End Sub

    ''' <summary>Thread body: answers the client's requests until it goes away.</summary>
    Public Sub Run()
        Try
            Net = Client.GetStream()
            Do
                ' A request: packets with an 8-byte header (type, status: 1 last packet, 8 reset connection; length).
                Dim header(7) As Byte, status = -1
                Dim body As New MemoryStream()
                Do
                    Net.ReadExactly(header)
                    If status < 0 Then status = header(1)
                    Dim part((CInt(header(2)) << 8 Or header(3)) - 9) As Byte
                    Net.ReadExactly(part)
                    body.Write(part)
                Loop While (header(1) And 1) = 0
                Dim type = header(0), data = body.ToArray(), w As New TdsWriter()
                If (status And 8) <> 0 Then ResetConnection(w)
                Select Case type
                    Case 18 : w.Raw(PreloginReply)
                    Case 16 : Login(data, w)
                    Case 1
                        Dim r As New TdsReader(data)
                        Vars.Clear()
                        RunBatch(r.Str((data.Length - r.Pos) \ 2), w)
                    Case 3 : Rpc(data, w)
                    Case 14 : Transaction(data, w)
                    ' Unlike SQL Server, nothing is cancelled: packets are read only between
                    ' answers, so the request an attention targets has already finished.
                    Case 6 : w.Done(&HFD, &H20, 0, 0) ' attention
                End Select
                Send(w.Buf.ToArray())
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("connection ended: " & ex.Message)
        Finally
            Client.Close()
            Pg?.Dispose()
        End Try
    End Sub

    Private Sub Send(payload As Byte())
        Dim offset = 0, id = 1
        Do
            Dim size = Math.Min(PacketSize - 8, payload.Length - offset)
            Dim last = offset + size >= payload.Length
            Dim packet(size + 7) As Byte
            packet(0) = 4
            packet(1) = CByte(If(last, 1, 0))
            packet(2) = CByte((size + 8) >> 8)
            packet(3) = CByte((size + 8) And &HFF)
            packet(6) = CByte(id And &HFF)
            Buffer.BlockCopy(payload, offset, packet, 8, size)
            Net.Write(packet)
            offset += size : id += 1
            If last Then Exit Do
        Loop
    End Sub

    Private Sub Login(d As Byte(), w As TdsWriter)
        PacketSize = BitConverter.ToInt32(d, 8)
        Dim database = Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, 68), BitConverter.ToUInt16(d, 70) * 2)
        OpenPg()
        ' The requested database is only echoed back; all clients use the one PostgreSQL database
        ' of the connection string.
        w.Env(1, database, "master")
        w.Env(7, New Byte() {&H9, &H4, &HD0, &H0, &H34}, New Byte() {})
        w.LoginAck()
        w.Env(4, CStr(PacketSize), CStr(PacketSize))
        w.Done(&HFD, 0, 0, 0)
    End Sub

    ''' <summary>A pooled connection taken again: an open transaction is rolled back.</summary>
    Private Sub ResetConnection(w As TdsWriter)
        If InTransaction Then Exec("ROLLBACK")
        InTransaction = False
        w.Env(18, New Byte() {}, New Byte() {})
    End Sub

    ''' <summary>Transaction manager request: 5 begin, 7 commit, 8 rollback.</summary>
    Private Sub Transaction(d As Byte(), w As TdsWriter)
        Dim request = New TdsReader(d).U16()
        If request = 5 Then
            ' The isolation level sent after the request type is not read, so the session's
            ' default isolation applies.
            Exec("BEGIN")
            InTransaction = True
            TransactionId += 1
            w.Env(8, BitConverter.GetBytes(TransactionId), New Byte() {})
        Else
            If InTransaction Then Exec(If(request = 7, "COMMIT", "ROLLBACK"))
            InTransaction = False
            w.Env(If(request = 7, 9, 10), New Byte() {}, BitConverter.GetBytes(TransactionId))
        End If
        w.Done(&HFD, 0, 0, 0)
    End Sub

    ''' <summary>sp_executesql (sent by procedure id): statement, parameter list, then the values.</summary>
    Private Sub Rpc(d As Byte(), w As TdsWriter)
        Dim r As New TdsReader(d)
        ' The procedure id is not checked, so a call by any procedure id runs as sp_executesql.
        r.Pos += 6 ' &HFFFF, procedure id, option flags
        Vars.Clear()
        Dim sql As String = Nothing, i = 0
        While r.Pos < d.Length
            Dim name = r.Str(r.U8())
            r.Pos += 1 ' status
            Dim value = r.Value()
            If i = 0 Then sql = CStr(value)
            ' Unlike SQL Server, values are pasted into the statement as literals and the declared
            ' parameter list is not read.
            If i > 1 Then Vars(name) = Translator.Literal(value)
            i += 1
        End While
        RunBatch(sql, w, True)
    End Sub

    ''' <summary>Runs each statement of a batch and writes its result set or row count.</summary>
    Public Sub RunBatch(text As String, w As TdsWriter, Optional inProc As Boolean = False)
        Dim doneToken = If(inProc, &HFF, &HFD), failed = False, sql = text
        LastError = Nothing
        Try
            For Each st In Translator.SplitStatements(Translator.Tokenize(text))
                Dim verb = st(0).Text.ToUpperInvariant()
                If verb = "DECLARE" Then
                    ' Unlike SQL Server, an initial value in DECLARE @v type = x is ignored and
                    ' only the first variable of the statement is declared.
                    Vars(st.First(Function(t) t.Kind = "v"c).Text) = "NULL"
                ElseIf verb = "SET" Then
                    ' SET @v = expression: evaluated now, kept as a literal for the next statements.
                    Dim eq = st.FindIndex(Function(t) t.Text = "=")
                    sql = "SELECT " & Translator.Translate(st.GetRange(eq + 1, st.Count - eq - 1), Vars)
                    Vars(st.First(Function(t) t.Kind = "v"c).Text) = Translator.Literal(New NpgsqlCommand(sql, Pg).ExecuteScalar())
                Else
                    sql = Translator.Translate(st, Vars)
                    Execute(sql, verb, w, doneToken)
                End If
            Next
        Catch ex As Exception
            failed = True
            LastError = If(TryCast(ex, PostgresException)?.MessageText, ex.Message)
            Console.Error.WriteLine("error: " & LastError & " | " & sql)
            w.ErrorToken(LastError)
        End Try
        If inProc Then
            w.B(&H79) : w.I32(0) ' RETURNSTATUS
            w.Done(&HFE, If(failed, 2, 0), 0, 0)
        ElseIf failed OrElse Not w.HasDone Then
            w.Done(&HFD, If(failed, 2, 0), 0, 0)
        End If
    End Sub

    Private Sub Execute(sql As String, verb As String, w As TdsWriter, doneToken As Integer)
        ' DONE command codes: &HC1 SELECT, &HC3 INSERT, &HC4 DELETE, &HC5 UPDATE.
        Dim command = Array.IndexOf({"SELECT", "", "INSERT", "DELETE", "UPDATE"}, verb)
        Using reader = New NpgsqlCommand(sql, Pg).ExecuteReader()
            If reader.FieldCount = 0 Then
                reader.Close()
                If command > 1 Then w.Done(doneToken, &H10, &HC1 + command, reader.RecordsAffected) Else w.Done(doneToken, 0, 0, 0)
                Return
            End If
            Dim rows As New List(Of Object())
            While reader.Read()
                Dim row(reader.FieldCount - 1) As Object
                reader.GetValues(row)
                rows.Add(row)
            End While
            Dim cols = Describe(reader, rows)
            w.Columns(cols)
            For Each row In rows
                w.Row(cols, row)
            Next
            w.Done(doneToken, &H10, &HC1, rows.Count)
        End Using
    End Sub

    ''' <summary>Strings go out as NVARCHAR, whole numbers as INTN (bigint as int when the values fit,
    ''' so COUNT is int), exact numbers as DECIMALN, dates as DATETIMEN; names in upper case.</summary>
    Private Shared Function Describe(reader As NpgsqlDataReader, rows As List(Of Object())) As List(Of Column)
        Dim cols As New List(Of Column)
        For c = 0 To reader.FieldCount - 1
            ' Types not matched below, such as byte arrays, go out as NVARCHAR text.
            Dim t = reader.GetFieldType(c), col As New Column With {.Name = reader.GetName(c).ToUpperInvariant(), .Type = &HE7}
            Dim k = c, values = rows.Select(Function(r) r(k)).Where(Function(v) v IsNot DBNull.Value)
            If col.Name = "?COLUMN?" Then col.Name = ""
            If t Is GetType(Integer) OrElse t Is GetType(Long) Then
                col.Type = &H26
                col.Size = If(values.Any(Function(v) CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue), 8, 4)
            ElseIf t Is GetType(Decimal) Then
                col.Type = &H6A
                col.Scale = values.Select(Function(v) CInt(CDec(v).Scale)).DefaultIfEmpty(0).Max()
            ElseIf t Is GetType(DateTime) Then
                col.Type = &H6F : col.Size = 8
            ElseIf t Is GetType(Boolean) Then
                col.Type = &H68 : col.Size = 1
            ElseIf t Is GetType(Double) Then
                col.Type = &H6D : col.Size = 8
            End If
            cols.Add(col)
        Next
        Return cols
    End Function
End Class
