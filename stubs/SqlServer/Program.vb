' Stand-in for Microsoft SQL Server (see README.md): listens on 127.0.0.1 at the port of its
' settings file, lets the login of that file in, and hands every statement on to PostgreSQL.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Public Settings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Function PgConnString() As String
        Return "Host=" & Settings("PgHost") & ";Port=" & Settings("PgPort") & ";Username=" & Settings("PgUser") &
            ";Database=" & Settings("PgDatabase") & ";Timeout=30;Command Timeout=0;Max Auto Prepare=0"
    End Function

    Sub Main(args As String())
        Dim file = If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.settings"))
        For Each line In IO.File.ReadAllLines(file)
            Dim p = line.IndexOf("="c)
            If p > 0 AndAlso Not line.TrimStart().StartsWith("#") Then Settings(line.Substring(0, p).Trim()) = line.Substring(p + 1).Trim()
        Next
        Session.Prepare()
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(Settings("Port")))
        listener.Start()
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1," & Settings("Port"))
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True

            Dim th As New Thread(Sub() Call New Session(client).Run())
            th.IsBackground = True
            th.Start()
        Loop
    End Sub
End Module
