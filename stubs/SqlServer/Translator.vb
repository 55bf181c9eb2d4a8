' Stand-in for SQL Server: turns the T-SQL that the program and the schema files use into
' PostgreSQL, statement by statement.
Imports System.Globalization
Imports System.Text

''' <summary>
''' Rewrites T-SQL token by token without parsing it, so T-SQL outside the forms handled here
''' reaches PostgreSQL unchanged and may fail there.
''' </summary>
Public Class Tok
    Public Kind As Char ' w word or [name], s string, n number, v @variable, p punctuation, " " space or comment
    Public Text As String

    Public Sub New(kind As Char, text As String)
        Me.Kind = kind
        Me.Text = text
    End Sub

    Public Function IsWord(word As String) As Boolean
        Return Kind = "w"c AndAlso String.Equals(Text, word, StringComparison.OrdinalIgnoreCase)
    End Function
End Class

Public Module Translator
    ''' <summary>Created in the database before use: SCOPE_IDENTITY(), + on strings, and = between
    ''' whole numbers and text.</summary>
    Public Const Prelude As String = "
CREATE OR REPLACE FUNCTION scope_identity() RETURNS numeric LANGUAGE plpgsql AS
$f$ BEGIN RETURN lastval(); EXCEPTION WHEN others THEN RETURN NULL; END $f$;
CREATE OR REPLACE FUNCTION tsql_concat(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1 || $2';
CREATE OR REPLACE FUNCTION tsql_number(text) RETURNS numeric LANGUAGE sql IMMUTABLE AS
$f$ SELECT CASE WHEN btrim($1) ~ '^[+-]?[0-9]+[.]?[0-9]*$' THEN btrim($1)::numeric END $f$;
CREATE OR REPLACE FUNCTION tsql_eq(integer, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = tsql_number($2)';
CREATE OR REPLACE FUNCTION tsql_eq(text, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT tsql_number($1) = $2';
DO $d$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '+' AND oprleft = 'text'::regtype AND oprright = 'text'::regtype) THEN
    CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = tsql_concat);
  END IF;
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '=' AND oprleft = 'integer'::regtype AND oprright = 'text'::regtype) THEN
    CREATE OPERATOR = (LEFTARG = integer, RIGHTARG = text, FUNCTION = tsql_eq);
    CREATE OPERATOR = (LEFTARG = text, RIGHTARG = integer, FUNCTION = tsql_eq);
  END IF;
END $d$;"

    ''' <summary>
    ''' Unlike SQL Server, other statements such as DROP or IF do not start a new statement; without
    ''' a semicolon they join the one before.
    ''' </summary>
    Private ReadOnly StatementStarts As String() = {"SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "CREATE"}

    Private Function Scan(s As String, i As Integer, ok As Func(Of Char, Boolean)) As Integer
        While i < s.Length AndAlso ok(s(i))
            i += 1
        End While
        Return i
    End Function

    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim list As New List(Of Tok), i = 0
        Dim nameChar As Func(Of Char, Boolean) = Function(ch) Char.IsLetterOrDigit(ch) OrElse ch = "_"c OrElse ch = "#"c
        While i < sql.Length
            Dim c = sql(i), start = i, kind = "p"c
            If Char.IsWhiteSpace(c) Then
                kind = " "c : i = Scan(sql, i, AddressOf Char.IsWhiteSpace)
            ElseIf c = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                kind = " "c : i = Scan(sql, i, Function(ch) ch <> ControlChars.Lf)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c) Then
                kind = "s"c
                If c <> "'"c Then i += 1 : start += 1
                Do ' to the closing quote; '' stays, as PostgreSQL reads it the same way
                    i = sql.IndexOf("'"c, i + 1) + 1
                    If i = 0 Then Throw New Exception("Unclosed quotation mark.")
                Loop While i < sql.Length AndAlso sql(i) = "'"c
            ElseIf c = "["c Then
                ' A ]] inside a bracketed name is not read as an escaped ], unlike SQL Server; the
                ' name ends at the first ].
                kind = "w"c : start += 1 : i = sql.IndexOf("]"c, i)
            ElseIf c = "@"c Then
                kind = "v"c : i = Scan(sql, i + 1, nameChar)
            ElseIf Char.IsDigit(c) Then
                kind = "n"c : i = Scan(sql, i, Function(ch) Char.IsDigit(ch) OrElse ch = "."c)
            ElseIf nameChar(c) Then
                kind = "w"c : i = Scan(sql, i, nameChar)
            Else
                i += 1
            End If
            list.Add(New Tok(kind, sql.Substring(start, i - start)))
            If c = "["c Then i += 1
        End While
        Return list
    End Function

    ''' <summary>Splits a batch at semicolons and where a statement keyword starts a new statement
    ''' outside parentheses (T-SQL needs no semicolons); the SET of an UPDATE stays with it.</summary>
    Public Function SplitStatements(tokens As List(Of Tok)) As List(Of List(Of Tok))
        Dim result As New List(Of List(Of Tok)), current As New List(Of Tok), depth = 0, sawSet = False
        For Each t In tokens
            If depth = 0 AndAlso current.Count > 0 AndAlso (t.Text = ";" OrElse (t.Kind = "w"c AndAlso
                StatementStarts.Contains(t.Text.ToUpperInvariant()) AndAlso Not (t.IsWord("SET") AndAlso current(0).IsWord("UPDATE") AndAlso Not sawSet))) Then
                result.Add(current)
                current = New List(Of Tok)
                sawSet = False
            End If
            If t.Text = "(" Then depth += 1
            If t.Text = ")" Then depth -= 1
            If depth = 0 AndAlso t.IsWord("SET") Then sawSet = True
            If (current.Count > 0 OrElse t.Kind <> " "c) AndAlso t.Text <> ";" Then current.Add(t)
        Next
        If current.Count > 0 Then result.Add(current)
        Return result
    End Function

    ''' <summary>One statement for PostgreSQL: variables become their literals; DB..TABLE, WITH(NOLOCK),
    ''' TOP n (as LIMIT n), ISNULL, NVARCHAR, DATETIME and IDENTITY(s,i) are rewritten.</summary>
    Public Function Translate(st As List(Of Tok), vars As Dictionary(Of String, String)) As String
        Dim sb As New StringBuilder(), depth = 0, i = 0
        Dim limits As New Stack(Of KeyValuePair(Of Integer, String)) ' depth of a SELECT with TOP, and n
        Dim textAt As Func(Of Integer, String) = Function(k) If(k < st.Count, st(k).Text.ToUpperInvariant(), "")
        While i < st.Count
            Dim t = st(i), value As String = Nothing
            Dim nextSig = st.FindIndex(i + 1, Function(x) x.Kind <> " "c)
            If nextSig < 0 Then nextSig = st.Count
            If t.Kind = "v"c Then
                If Not vars.TryGetValue(t.Text, value) Then Throw New Exception("Must declare the scalar variable """ & t.Text & """.")
                sb.Append(value)
            ElseIf t.Kind = "w"c AndAlso textAt(i + 1) = "." AndAlso textAt(i + 2) = "." Then
                i += 2 ' DB..TABLE: every database is the one PostgreSQL database
            ElseIf t.IsWord("WITH") AndAlso textAt(nextSig) = "(" AndAlso textAt(nextSig + 1) = "NOLOCK" Then
                i = nextSig + 2
            ElseIf t.IsWord("TOP") Then
                limits.Push(New KeyValuePair(Of Integer, String)(depth, textAt(nextSig)))
                i = nextSig
            ElseIf t.IsWord("IDENTITY") Then
                sb.Append("GENERATED BY DEFAULT AS IDENTITY")
                i = st.FindIndex(i, Function(x) x.Text = ")")
            ElseIf t.Text = ")" Then
                While limits.Count > 0 AndAlso limits.Peek().Key = depth
                    sb.Append(" LIMIT " & limits.Pop().Value)
                End While
                depth -= 1
                sb.Append(")")
            Else
                If t.Text = "(" Then depth += 1
                ' COALESCE takes its type from all its arguments, while SQL Server's ISNULL
                ' returns the type of the first.
                sb.Append(If(t.IsWord("ISNULL"), "COALESCE", If(t.IsWord("NVARCHAR"), "VARCHAR", If(t.IsWord("DATETIME"), "TIMESTAMP", t.Text))))
            End If
            i += 1
        End While
        While limits.Count > 0
            sb.Append(" LIMIT " & limits.Pop().Value)
        End While
        Return sb.ToString()
    End Function

    ''' <summary>A parameter or variable value as a PostgreSQL literal.</summary>
    Public Function Literal(v As Object) As String
        Dim inv = CultureInfo.InvariantCulture
        Select Case True
            Case v Is Nothing, TypeOf v Is DBNull : Return "NULL"
            Case TypeOf v Is String : Return "'" & CStr(v).Replace("'", "''") & "'"
            Case TypeOf v Is Boolean : Return If(CBool(v), "1", "0")
            Case TypeOf v Is DateTime : Return "TIMESTAMP '" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", inv) & "'"
            Case TypeOf v Is Double : Return "CAST(" & CDbl(v).ToString("R", inv) & " AS FLOAT8)"
        End Select
        Dim s = Convert.ToString(v, inv) ' Integer, Long, Decimal
        Return If(s.StartsWith("-"), "(" & s & ")", s)
    End Function
End Module
