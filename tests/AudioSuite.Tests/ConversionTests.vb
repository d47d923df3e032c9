Imports System.IO
Imports System.Reflection
Imports AudioConverterPro

' Converter mode from the program's start: files added with the Add button, a format button, its
' settings dialog, the trial reminder (Continue) and the run through ConverterControl and ffmpeg.
' The tests run not activated, so each file is converted for 30% of its length.
Public Class ConversionTests

    ' a.wav (10 s), b.mp3 (6 s) and long.mp3 (2 h) made with ffmpeg.
    Private Shared ReadOnly Media As String = MakeMedia()

    Private Shared Function MakeMedia() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "ConversionTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=440:duration=10 """ & Path.Combine(folder, "a.wav") & """")
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=660:duration=6 """ & Path.Combine(folder, "b.mp3") & """")
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=220:duration=7200:sample_rate=8000 -b:a 8k """ & Path.Combine(folder, "long.mp3") & """")
        Return folder
    End Function

    ' Codec name and length of a written file, as ffprobe reads them.
    Friend Shared Function Probe(file As String) As (Codec As String, Length As Double)
        Dim lines() As String = Tool("ffprobe", "-v error -show_entries stream=codec_name:format=duration -of default=nw=1 """ & file & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Return (lines.First(Function(l) l.StartsWith("codec_name=")).Substring(11), Val(lines.First(Function(l) l.StartsWith("duration=")).Substring(9)))
    End Function

    Private Shared Function StartWith(ParamArray files() As String) As FrmMain
        Dim main As FrmMain = ProgramStart.StartConverter()
        AudioConverterPro.My.MySettings.Default.Setting_OutputFileNameAction = ""
        AudioConverterPro.My.MySettings.Default.History_OpenAudioFolder = Media
        Dialogs.Answering(Sub() main.Button_AddMusic.PerformClick(), Sub(f) Dialogs.Accept(f, String.Join(" ", files.Select(Function(n) """" & Path.Combine(Media, n) & """"))))
        Assert.True(Dialogs.WaitFor(Function() MainModule.FileList.Count() = files.Length, 20000))
        Return main
    End Function

    ''' <summary>Clicks a format button, takes the dialog's first preset with `output` as folder,
    ''' continues at the trial reminder and waits until `finished` holds (FrmFinished is closed, or with
    ''' openFolder its "Open output folder" is pressed).</summary>
    Friend Shared Function Convert(button As Button, output As String, Optional finished As Func(Of Boolean) = Nothing, Optional merge As Boolean = False, Optional openFolder As Boolean = False) As List(Of String)
        Dim shownFinished As Boolean = False
        If finished Is Nothing Then finished = Function() shownFinished
        Return Dialogs.Answering(
            Sub()
                GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(button, {EventArgs.Empty})
                Dialogs.WaitFor(finished, 60000)
            End Sub,
            Sub(f)
                If TypeOf f Is FrmFormatSetting Then
                    Dim dialog As FrmFormatSetting = f
                    FormatPresetTests.WhenSetUp(dialog, Sub()
                                                            dialog.ComboBox_Preset.SelectedIndex = 0
                                                            dialog.Chk_Merge.Checked = merge
                                                            dialog.TextBox_OutputPath.Text = output & Path.DirectorySeparatorChar
                                                            dialog.Button_Convert.PerformClick()
                                                        End Sub)
                ElseIf TypeOf f Is FrmTrialReminder Then
                    DirectCast(f, FrmTrialReminder).Button_Continue.PerformClick()
                ElseIf TypeOf f Is FrmFinished Then
                    shownFinished = True
                    If Not openFolder Then f.Close() : Return
                    Dialogs.AllControls(f).OfType(Of Button)().First(Function(b) b.Text = AudioConverterPro.My.Resources.GlobalString.FrmFinished_FrmFinished_Load_OpenOutputFolder).PerformClick()
                Else
                    f.DialogResult = DialogResult.Yes
                End If
            End Sub)
    End Function

    ' Closing asks first while a conversion runs; the answer is Yes.
    Friend Shared Sub Close(main As FrmMain)
        Dialogs.Answering(Sub() main.Close(), Sub(f) f.DialogResult = DialogResult.Yes)
    End Sub

    Private Shared Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Media, Guid.NewGuid().ToString("N"))).FullName
    End Function

    <Theory>
    <InlineData("Button_Output1", ".mp3", "mp3")>
    <InlineData("Button_Output2", ".wav", "pcm_s16le")>
    <InlineData("Button_Output3", ".ogg", "vorbis")>
    <InlineData("Button_Output4", ".wma", "wmav2")>
    <InlineData("Button_Output5", ".m4a", "aac")>
    <InlineData("Button_Output6", ".aac", "aac")>
    <InlineData("Button_Output9", ".flac", "flac")>
    <InlineData("Button_Output7", ".m4a", "aac")>
    <InlineData("Button_Output8", ".mka", "vorbis")>
    Public Sub EachFormatButtonConvertsThirtyPercentOfEachFileInTrial(buttonName As String, extension As String, codec As String)
        Dim main As FrmMain = StartWith("a.wav", "b.mp3")
        Dim output As String = NewFolder()
        Try
            Assert.Empty(Convert(main.Controls.Find(buttonName, True)(0), output))
            Assert.Equal({"a" & extension, "b" & extension}, Directory.GetFiles(output).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            Assert.Equal(codec, Probe(Path.Combine(output, "a" & extension)).Codec)
            Assert.InRange(Probe(Path.Combine(output, "a" & extension)).Length, 2.8, 3.3)
            Assert.InRange(Probe(Path.Combine(output, "b" & extension)).Length, 1.6, 2.1)
        Finally
            Close(main)
        End Try
    End Sub

    ' An existing output keeps its name; the new one gets " (copy N)".
    <Fact>
    Public Sub ExistingOutputIsNotOverwritten()
        Dim main As FrmMain = StartWith("a.wav")
        Dim output As String = NewFolder()
        Try
            Convert(main.Button_Output1, output)
            Convert(main.Button_Output1, output)
            Assert.Equal({"a (copy 1).mp3", "a.mp3"}, Directory.GetFiles(output).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Finally
            Close(main)
        End Try
    End Sub

    ' Merging writes one file named after the first item, as long as both trial parts together.
    <Fact>
    Public Sub MergeGivesOneFile()
        Dim main As FrmMain = StartWith("a.wav", "b.mp3")
        Dim output As String = NewFolder()
        Try
            Assert.Empty(Convert(main.Button_Output1, output, merge:=True))
            Assert.Equal({"a.mp3"}, Directory.GetFiles(output).Select(Function(f) Path.GetFileName(f)))
            Assert.InRange(Probe(Path.Combine(output, "a.mp3")).Length, 4.5, 5.3)
        Finally
            MainModule.MergeOutputFiles = False
            Close(main)
        End Try
    End Sub

    ' A merge that writes nothing (its first part is not sound) keeps both parts.
    <Fact>
    Public Sub FailedMergeKeepsBothParts()
        Dim main As FrmMain = ProgramStart.StartConverter()
        Dim merged As String = Path.Combine(NewFolder(), "Final.mp3"), part As String = Path.Combine(Path.GetDirectoryName(merged), "b.mp3")
        File.WriteAllText(merged, "not sound")
        File.Copy(Path.Combine(Media, "b.mp3"), part)
        Try
            Dim converter As ConverterControl = GetType(FrmMain).GetField("Converter", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main)
            Assert.NotEqual("", converter.MergeMedia(merged, part, merged, True))
            Assert.True(File.Exists(merged) AndAlso File.Exists(part))
        Finally
            Close(main)
        End Try
    End Sub

    ' Stop kills ffmpeg and removes the unfinished output.
    <Fact>
    Public Sub StopLeavesNoOutput()
        Dim main As FrmMain = StartWith("long.mp3")
        Dim output As String = NewFolder()
        Try
            Dim converter As ConverterControl = GetType(FrmMain).GetField("Converter", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main)
            Convert(main.Button_Output1, output, Function() converter.IsBusy())
            Assert.True(Dialogs.WaitFor(Function() Directory.GetFiles(output).Length > 0, 10000))
            GetType(FrmMain).GetMethod("Buttons_ClickAction", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {main.Button_Convert, EventArgs.Empty})
            Assert.True(Dialogs.WaitFor(Function() Not converter.IsBusy(), 10000))
            Application.DoEvents()
            Assert.Empty(Directory.GetFiles(output))
        Finally
            Close(main)
        End Try
    End Sub

    ' "Open output folder" in the finished window hands the output folder to explorer.exe (the stand-in notes it).
    <Fact>
    Public Sub FinishedWindowOpensTheOutputFolder()
        Dim requests As String = ProgramStart.ExplorerRequests()
        Dim main As FrmMain = StartWith("b.mp3")
        Dim output As String = NewFolder()
        Try
            Convert(main.Button_Output1, output, openFolder:=True)
            Assert.True(Dialogs.WaitFor(Function() File.Exists(requests), 10000))
            Assert.Equal(output, File.ReadAllLines(requests).Single().TrimEnd("/"c))
        Finally
            Close(main)
        End Try
    End Sub

    ' "Shut down when done" hands cmd.exe the shutdown request; the stand-in only records it.
    <Fact>
    Public Sub ShutdownWhenDoneAsksCmdToShutDown()
        Dim requests As String = Path.Combine(AudioConverterPro.My.MyProject.Application.Info.DirectoryPath, "cmd-requests.txt")
        File.Delete(requests)
        Dim main As FrmMain = StartWith("b.mp3")
        Environment.CurrentDirectory = AudioConverterPro.My.MyProject.Application.Info.DirectoryPath ' started from its folder (README)
        Try
            main.FinalAction_Shutdown.PerformClick()
            Convert(main.Button_Output1, NewFolder(), Function() File.Exists(requests))
            Assert.True(Dialogs.WaitFor(Function() File.ReadAllText(requests).Contains("/c shutdown -t 280 -s -f"), 10000))
        Finally
            main.FinalAction_DoNothing.PerformClick()
            Close(main)
        End Try
    End Sub

End Class
