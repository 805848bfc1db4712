' Starts the stand-in server (LiveViewServer.vb): LiveViewServer.exe [port] [data folder]
Module Program
    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8123)
        Dim folder As String = If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"))
        Dim server As New LiveViewServer(folder, port)
        server.Start()
        Console.WriteLine("Stand-in server on 127.0.0.1:" & port & ", data in " & folder & "; Ctrl+C ends it.")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
