' Stands in for Microsoft SQL Server: a TDS listener on 127.0.0.1 that runs each batch on PostgreSQL.
' Settings (command line, each optional):
'   --port=1433                 TCP port on 127.0.0.1
'   --pg=<Npgsql connection>    default Host=127.0.0.1;Port=5432;Username=postgres;Database=velratec
'   --db=<folder>               holds schema.sql and seed.sql (default: 002_TelvaRen/db above this program)
'   --log                       print every batch and its PostgreSQL text
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Npgsql

Public Module Program
    Public PgConn As String = "Host=127.0.0.1;Port=5432;Username=postgres;Database=velratec"
    Public LogAll As Boolean

    Public Sub Main(args As String())
        Dim port = 1433, dbDir As String = Nothing
        For Each a In args
            If a.StartsWith("--port=") Then port = CInt(a.Substring(7))
            If a.StartsWith("--pg=") Then PgConn = a.Substring(5)
            If a.StartsWith("--db=") Then dbDir = a.Substring(5)
            If a = "--log" Then LogAll = True
        Next
        If dbDir Is Nothing Then
            Dim d = New DirectoryInfo(AppContext.BaseDirectory)
            While d IsNot Nothing AndAlso Not Directory.Exists(Path.Combine(d.FullName, "002_TelvaRen", "db"))
                d = d.Parent
            End While
            If d IsNot Nothing Then dbDir = Path.Combine(d.FullName, "002_TelvaRen", "db")
        End If
        PrepareDatabase(dbDir)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1:" & port)
        Do
            Dim c = listener.AcceptTcpClient()
            Dim s As New TdsSession(c)
            Dim th As New Thread(AddressOf s.Run) With {.IsBackground = True}
            th.Start()
        Loop
    End Sub

    ' Creates the database when missing, loads schema.sql and seed.sql into an empty one, adds compat.sql.
    Private Sub PrepareDatabase(dbDir As String)
        Dim b As New NpgsqlConnectionStringBuilder(PgConn)
        Dim dbName = b.Database
        b.Database = "postgres"
        Using c As New NpgsqlConnection(b.ConnectionString)
            For tries = 1 To 30
                Try
                    c.Open()
                    Exit For
                Catch ex As Exception When tries < 30
                    Thread.Sleep(1000)
                End Try
            Next
            Using cmd As New NpgsqlCommand("select count(*) from pg_database where datname=@n", c)
                cmd.Parameters.AddWithValue("n", dbName)
                If CLng(cmd.ExecuteScalar()) = 0 Then
                    Using cr As New NpgsqlCommand("create database """ & dbName.Replace("""", """""") & """", c)
                        cr.ExecuteNonQuery()
                    End Using
                End If
            End Using
        End Using
        Using c As New NpgsqlConnection(PgConn)
            c.Open()
            Dim empty As Boolean
            Using cmd As New NpgsqlCommand("select count(*) from information_schema.tables where table_schema='public'", c)
                empty = CLng(cmd.ExecuteScalar()) = 0
            End Using
            If empty AndAlso dbDir IsNot Nothing Then
                For Each f In {"schema.sql", "seed.sql"}
                    Dim p = Path.Combine(dbDir, f)
                    If File.Exists(p) Then
                        Console.WriteLine("Loading " & p)
                        Using cmd As New NpgsqlCommand(File.ReadAllText(p), c)
                            cmd.ExecuteNonQuery()
                        End Using
                    End If
                Next
            End If
            Using cmd As New NpgsqlCommand(File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "compat.sql")), c)
                cmd.ExecuteNonQuery()
            End Using
            c.ReloadTypes() ' later connections learn the types the scripts made (citext)
        End Using

    End Sub
End Module
