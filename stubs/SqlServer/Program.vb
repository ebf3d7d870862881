' A stand-in for Microsoft SQL Server, used only to run and test the program where SQL Server itself
' cannot run. It is not a real server: it speaks just enough of the TDS protocol for the program's
' SqlClient (login, SQL batches, RPC calls, transactions) and does the SQL work in a SQLite file,
' rewriting the T-SQL that the program and its db/*.sql files use.
'
' Usage: SqlServer <port> <sqlite-file> <db-folder> <user> <password>
' A new SQLite file is filled from <db-folder>: tables.sql, procedures-*.sql (in name order), seed.sql.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Public User As String, Pass As String

    Function Main(args As String()) As Integer
        If args.Length < 5 Then
            Console.Error.WriteLine("usage: SqlServer <port> <sqlite-file> <db-folder> <user> <password>")
            Return 2
        End If
        Dim port = Integer.Parse(args(0))
        Db.File = Path.GetFullPath(args(1)) : User = args(3) : Pass = args(4)
        If Not File.Exists(Db.File) AndAlso Not Init(args(2)) Then Return 1
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Console.WriteLine("listening on " & port)
        Console.Out.Flush()
        Do
            Dim c = l.AcceptTcpClient()
            Dim th As New Thread(Sub() Call New Session(c).Run()) With {.IsBackground = True}
            th.Start()
        Loop
    End Function

    ' Creates the SQLite file and runs the db scripts in it, batch by batch (batches end at a GO line).
    Function Init(folder As String) As Boolean
        Dim dir = Path.GetDirectoryName(Db.File)
        If dir <> "" Then Directory.CreateDirectory(dir)
        Dim files As New List(Of String) From {Path.Combine(folder, "tables.sql")}
        If Directory.Exists(folder) Then files.AddRange(Directory.GetFiles(folder, "procedures-*.sql").OrderBy(Function(f) Path.GetFileName(f), StringComparer.Ordinal))
        files.Add(Path.Combine(folder, "seed.sql"))
        Dim d As Db = Nothing
        Try
            d = New Db()
            d.Exec("PRAGMA journal_mode=WAL")
            d.Exec("BEGIN")
            For Each f In files.Where(Function(x) File.Exists(x))
                Dim n = 0
                For Each b In Regex.Split(File.ReadAllText(f), "^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    n += 1
                    Try
                        d.RunBatch(b, Nothing, New TdsW, False)
                    Catch ex As Exception
                        Throw New Exception(Path.GetFileName(f) & ", batch " & n & ": " & TdsW.Msg(ex) & Environment.NewLine & b.Trim(), ex)
                    End Try
                Next
            Next
            d.Exec("COMMIT")
            d.Close()
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("database setup failed: " & ex.Message)
            If d IsNot Nothing Then d.Close()
            For Each x In {"", "-wal", "-shm"}
                File.Delete(Db.File & x)
            Next
            Return False
        End Try
    End Function
End Module
