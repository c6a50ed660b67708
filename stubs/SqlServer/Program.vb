' Stand-in for SQL Server (TDS over SQLite) for this project's runs and tests.
' Usage: SqlServer [port] [datadir]   (defaults 1433 and /tmp/officeauto-sql); listens on 127.0.0.1.
' Started and stopped by ../sqlserver.sh.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        Dim port = If(args.Length > 0, Integer.Parse(args(0)), 1433)
        Dim dir = If(args.Length > 1, args(1), "/tmp/officeauto-sql")
        Engine.Init(dir)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & ", data in " & Engine.DataDir)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Call New TdsSession(client).Run()) With {.IsBackground = True}
            t.Start()
        Loop
    End Function
End Module
