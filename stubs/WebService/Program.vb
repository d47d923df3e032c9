' Starts the stand-in web service: WebService.exe [prefix], by default http://127.0.0.1:8787/.
Module Program

    Sub Main(args() As String)
        Dim web As New Server(If(args.Length > 0, args(0), "http://127.0.0.1:8787/"))
        web.Start()
        Console.WriteLine("Listening; stop with Ctrl+C.")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
