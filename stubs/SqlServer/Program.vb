' Stand-in for SQL Server, for this program's runs and tests: starts the loopback server and waits.
Module Program
    Sub Main(args As String())
        Dim port = If(args.Length > 0, Integer.Parse(args(0)), 1433)
        Dim folder = If(args.Length > 1, args(1), Path.Combine(Environment.CurrentDirectory, "data"))
        Dim server As New TdsServer(port, folder)
        server.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1," & server.Port & ", databases in " & Path.GetFullPath(folder))
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
