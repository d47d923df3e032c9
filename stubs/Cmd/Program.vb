' Stand-in for Windows' cmd.exe: it runs nothing (a "shutdown" request must never reach this machine) and
' records each command line it is given in cmd-requests.txt next to itself.
Module Program

    Sub Main(args() As String)
        Dim request As String = String.Join(" ", args)
        File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cmd-requests.txt"), request & Environment.NewLine)
        Console.WriteLine("cmd stand-in: " & request)
    End Sub

End Module
