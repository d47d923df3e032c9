Imports System.IO
Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

' Runs a program's own start (My.MyApplication: Startup with the command line, then OnCreateMainForm)
' without entering its message loop, and gives back the main form it picked.
Friend Module ProgramStart

    ' The test host's entry assembly is another, so each program's My.Application.Info is set to its own
    ' before a test uses this module.
    Sub New()
        Dim info As FieldInfo = GetType(ApplicationBase).GetField("m_AssemblyInfo", BindingFlags.Instance Or BindingFlags.NonPublic)
        info.SetValue(AudioStartPanel.My.MyProject.Application, New AssemblyInfo(GetType(AudioStartPanel.FrmMain).Assembly))
        info.SetValue(AudioConverterPro.My.MyProject.Application, New AssemblyInfo(GetType(AudioConverterPro.FrmMain).Assembly))
    End Sub

    Function StartMainForm(app As WindowsFormsApplicationBase, ParamArray args() As String) As Form
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        GetType(WindowsFormsApplicationBase).GetMethod("OnStartup", flags).Invoke(app, {New StartupEventArgs(New ReadOnlyCollection(Of String)(args))})
        Dim mainForm As PropertyInfo = GetType(WindowsFormsApplicationBase).GetProperty("MainForm", flags)
        If mainForm.GetValue(app) Is Nothing Then GetType(WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim main As Form = mainForm.GetValue(app)
        ShowActivated(main)
        Return main
    End Function

    ' What the program's Run does once its main form has closed: raises Shutdown, where My.Settings are saved.
    Sub Shutdown(app As WindowsFormsApplicationBase)
        GetType(WindowsFormsApplicationBase).GetMethod("OnShutdown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
    End Sub

    ' The program is started from its folder (README), where the explorer.exe stand-in notes each folder it is
    ' asked to open in explorer-requests.txt; gives that file's path, emptied.
    Function ExplorerRequests() As String
        Environment.CurrentDirectory = Path.GetDirectoryName(GetType(AudioConverterPro.FrmMain).Assembly.Location)
        Dim requests As String = Path.Combine(Environment.CurrentDirectory, "explorer-requests.txt")
        File.Delete(requests)
        Return requests
    End Function

    ' Runs an outside program (ffmpeg, ffprobe) that makes or reads test media; gives back its output.
    Function Tool(name As String, arguments As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo(name, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    ' Under Xvfb no window manager activates a window, so the test raises Activated as one would.
    Sub ShowActivated(window As Form)
        window.Show()
        Application.DoEvents()
        GetType(Form).GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(window, {EventArgs.Empty})
    End Sub

    ' The program runs from its own folder, where the 001 build links the tools; a test output folder
    ' of its own gets the same links here. The command line is set as the program's own start has it.
    Function StartConverter(ParamArray args() As String) As AudioConverterPro.FrmMain
        If args.Length = 0 Then args = {"-audioconverter"} ' a mode left by an earlier test is not kept
        Dim programFolder As String = Path.GetDirectoryName(GetType(AudioConverterPro.FrmMain).Assembly.Location)
        For Each entry In {"ffmpeg.exe=ffmpeg", "FFProbe.exe=ffprobe", "MPlayer.exe=mplayer", "MPlayerBD.exe=mplayer", "MEncoder.exe=mencoder", "MEncoderBD.exe=mencoder",
                          "Tools/mplayer.exe=mplayer", "ffmpeg/youtube-dl/youtube-dl.exe=yt-dlp"}
            Dim link As String = Path.Combine(programFolder, entry.Split("="c)(0))
            Directory.CreateDirectory(Path.GetDirectoryName(link))
            If Not File.Exists(link) Then Process.Start("ln", "-sf /usr/bin/" & entry.Split("="c)(1) & " """ & link & """").WaitForExit()
        Next
        Dim app As ApplicationBase = AudioConverterPro.My.MyProject.Application
        GetType(ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(app, New ReadOnlyCollection(Of String)(args))
        Return ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication(), args)
    End Function

End Module
