' Stand-in for SQL Server: a TDS listener that runs the T-SQL it receives on PostgreSQL.
'   SqlServer --pg "Host=…;Database=…" [--port 14330]      listen for clients
'   SqlServer --pg "Host=…;Database=…" --init a.sql b.sql   apply T-SQL schema files (batches end at GO)
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

Module Program
    Function Main(args As String()) As Integer
        Dim port = 14330, pg = "", init = False, files As New List(Of String), i = 0
        While i < args.Length
            Select Case args(i)
                Case "--port" : i += 1 : port = Integer.Parse(args(i))
                Case "--pg" : i += 1 : pg = args(i)
                Case "--init" : init = True
                Case Else : files.Add(args(i))
            End Select
            i += 1
        End While
        Dim setup As New Session(pg)
        setup.OpenPg()
        setup.Exec(Translator.Prelude)
        If init Then
            For Each file In files
                For Each batch In Regex.Split(IO.File.ReadAllText(file), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    setup.RunBatch(batch, New TdsWriter())
                    If setup.LastError IsNot Nothing Then Return 1
                Next
                Console.WriteLine("applied " & file)
            Next
            Return 0
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Do
            Dim client As New Session(pg, listener.AcceptTcpClient())
            Call New Threading.Thread(AddressOf client.Run) With {.IsBackground = True}.Start()
        Loop
    End Function
End Module
