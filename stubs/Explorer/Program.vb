' Stand-in for Windows' explorer.exe: records each command line it is given in explorer-requests.txt next to
' itself and hands the folder on to the desktop's file opener (xdg-open). "/select, <file>" opens the
' file's folder; a folder path opens that folder.
Module Program

    Sub Main(args() As String)
        Dim request As String = String.Join(" ", args)
        File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "explorer-requests.txt"), request & Environment.NewLine)
        Dim target As String = Trim(Replace(request, "/select,", "", 1, 1, CompareMethod.Text)).Trim(""""c)
        If File.Exists(target) Then target = Path.GetDirectoryName(target)
        If Directory.Exists(target) Then Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdg-open", """" & target & """") With {.UseShellExecute = False})
    End Sub

End Module
