' Stand-in for the inventory server (not available here): starts it on 127.0.0.1 and the port
' given, with the data file beside it unless another is given.
Module Program
    Sub Main(ByVal args As String())
        Dim dataFile As String = If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "inventory-data.xml"))
        Dim server As New Server(CInt(args(0)), dataFile)
        server.Start()
        Console.WriteLine("Inventory server stand-in listening on http://127.0.0.1:" & args(0) & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
