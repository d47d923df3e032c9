Imports System.IO
Imports System.Reflection
Imports AudioConverterPro

' Downloader and extractor modes of FrmMain from the program's start: Add URL (FrmDownload running
' youtube-dl, here Debian's yt-dlp, on media the stand-in web service sends), Add Files with videos and
' Add DVD (FrmBrowseDisc, read through MPlayer), each then converted with a format button. The tests
' run not activated: the trial reminder is answered with Continue.
Public Class DownloaderExtractorTests

    ' song.mp3 (6 s), tune.m4a (5 s), long.mp3 (about 4 MB), two videos with sound and a DVD folder.
    Private Shared ReadOnly Media As String = MakeMedia()
    Private Shared ReadOnly Run As String = Guid.NewGuid().ToString("N").Substring(0, 6)

    Private Shared Function MakeMedia() As String
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "DownloaderExtractorTests_" & Guid.NewGuid().ToString("N"))).FullName
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=440:duration=6 """ & Path.Combine(folder, "song.mp3") & """", folder)
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=660:duration=5 """ & Path.Combine(folder, "tune.m4a") & """", folder)
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=220:duration=120 -b:a 256k """ & Path.Combine(folder, "long.mp3") & """", folder)
        For Each clip In {"clip1.mp4", "clip2.mkv"}
            Tool("ffmpeg", "-v error -y -f lavfi -i testsrc=size=320x240:rate=25 -f lavfi -i sine=frequency=550 -t 4 """ & Path.Combine(folder, clip) & """", folder)
        Next
        Tool("ffmpeg", "-v error -y -f lavfi -i testsrc=size=720x480:rate=30000/1001 -f lavfi -i sine=frequency=440 -t 10 -target ntsc-dvd -aspect 4:3 title.mpg", folder)
        Tool("dvdauthor", "-o disc -t title.mpg", folder)
        Tool("dvdauthor", "-o disc -T", folder)
        Return folder
    End Function

    Private Shared Function Tool(name As String, arguments As String, Optional folder As String = "") As String
        Dim start As New ProcessStartInfo(name, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .WorkingDirectory = folder}
        start.EnvironmentVariables("VIDEO_FORMAT") = "NTSC"
        Using p As Process = Process.Start(start)
            p.StandardError.ReadToEndAsync()
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    Private Shared Function Codec(file As String) As String
        Return Tool("ffprobe", "-v error -select_streams a -show_entries stream=codec_name -of default=nw=1:nk=1 """ & file & """").Trim()
    End Function

    ' The program's start in a mode (StartConverter links youtube-dl as the 001 build does).
    Private Shared Function Start(mode As String) As FrmMain
        Dim main As FrmMain = ProgramStart.StartConverter(mode)
        AudioConverterPro.My.MySettings.Default.Setting_OutputFileNameAction = ""
        Return main
    End Function

    ' The stand-in web service sends the test media as /media/<name>.
    Private Shared Sub ServeMedia()
        WebStandIn.Web.MediaFolder = Media
    End Sub

    ' Add URL: types the address into FrmDownload and presses Download; Continue at the reminder.
    ' during(dialog) runs once the download is under way. A dialog left idle (an error) is closed.
    Private Shared Function AddUrl(main As FrmMain, url As String, Optional during As Action(Of FrmDownload) = Nothing) As List(Of String)
        Return Dialogs.Answering(
            Sub() main.Button_AddURL.PerformClick(),
            Sub(f)
                If TypeOf f Is FrmDownload Then
                    Dim dialog As FrmDownload = f
                    dialog.TextBox_URL.Text = url
                    Dialogs.WaitFor(Function() dialog.Button_Download.Enabled)
                    dialog.Button_Download.PerformClick()
                    If during IsNot Nothing AndAlso Not dialog.IsDisposed Then during(dialog)
                    If Not dialog.IsDisposed AndAlso dialog.Button_Download.Tag = "Download" Then dialog.Close()
                ElseIf TypeOf f Is FrmTrialReminder Then
                    DirectCast(f, FrmTrialReminder).Button_Continue.PerformClick()
                Else
                    f.DialogResult = DialogResult.OK
                End If
            End Sub)
    End Function

    Private Shared Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Media, Guid.NewGuid().ToString("N"))).FullName
    End Function

    Private Shared Function Titles() As IEnumerable(Of String)
        Return Enumerable.Range(0, MainModule.FileList.Count()).Select(Function(r) MainModule.FileList.GetTitle(r)).OrderBy(Function(t) t)
    End Function

    <Fact>
    Public Sub TwoUrlsAreDownloadedAndConverted()
        File.Copy(Path.Combine(Media, "song.mp3"), Path.Combine(Media, "song" & Run & ".mp3"), True)
        File.Copy(Path.Combine(Media, "tune.m4a"), Path.Combine(Media, "tune" & Run & ".m4a"), True)
        ServeMedia()
        Dim main As FrmMain = Start("-audiodownloader")
        Dim output As String = NewFolder()
        Try
            Assert.Empty(AddUrl(main, "http://127.0.0.1:8787/media/song" & Run & ".mp3"))
            Assert.Empty(AddUrl(main, "http://127.0.0.1:8787/media/tune" & Run & ".m4a"))
            ' youtube-dl names a direct file "<title> [<id>].<ext>".
            Assert.Equal({"song" & Run & " [song" & Run & "].mp3", "tune" & Run & " [tune" & Run & "].m4a"}, Titles())
            Assert.All(Application.OpenForms.Cast(Of Form), Sub(f) Assert.True(f.Enabled)) ' the finished dialog left no window disabled
            Assert.Empty(ConversionTests.Convert(main.Button_Output1, output))
            Assert.Equal({"song" & Run & " [song" & Run & "].mp3", "tune" & Run & " [tune" & Run & "].mp3"}, Directory.GetFiles(output).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            Assert.All(Directory.GetFiles(output), Sub(f) Assert.Equal("mp3", Codec(f)))
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

    ' A URL that answers 404: youtube-dl gets no file name, FrmDownload says so and adds nothing.
    <Fact>
    Public Sub UrlThatAnswers404ShowsTheDownloadError()
        ServeMedia()
        Dim main As FrmMain = Start("-audiodownloader")
        Try
            Assert.Equal({AudioConverterPro.My.Resources.GlobalString.FrmDownload_StartDownload_FailedToObtainVideoInformation},
                         AddUrl(main, "http://127.0.0.1:8787/media/missing" & Run & ".mp3"))
            Assert.Equal(0, MainModule.FileList.Count())
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

    ' Progress is shown while the file comes in; Cancel stops youtube-dl, closes the dialog and adds
    ' nothing, and the main window takes the next Add URL.
    <Fact>
    Public Sub DownloadShowsProgressAndCanBeCancelled()
        File.Copy(Path.Combine(Media, "long.mp3"), Path.Combine(Media, "long" & Run & ".mp3"), True)
        ServeMedia()
        Dim main As FrmMain = Start("-audiodownloader")
        Dim progress As String = ""
        Try
            AddUrl(main, "http://127.0.0.1:8787/media/long" & Run & ".mp3",
                   Sub(dialog)
                       Assert.True(Dialogs.WaitFor(Function() dialog.ProgressBar_Download.Value > 0 AndAlso dialog.ProgressBar_Download.Value < 100, 10000))
                       progress = dialog.Label_Percent.Text
                       Assert.Equal("Cancel", dialog.Button_Download.Tag)
                       dialog.Button_Download.PerformClick()
                   End Sub)
            Assert.Matches("^" & AudioConverterPro.My.Resources.GlobalString.FrmDownload_FormElementsStatus_Downloading & " [1-9][0-9]? %$", progress)
            Assert.False(Dialogs.WaitFor(Function() MainModule.FileList.Count() > 0, 1000))
            Assert.True(main.Enabled)
            Assert.Empty(AddUrl(main, "http://127.0.0.1:8787/media/missing" & Run & ".mp3").Skip(1))
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

    <Fact>
    Public Sub TwoVideosGiveTheirAudioInTheChosenFormat()
        AudioConverterPro.My.MySettings.Default.History_OpenFolder = Media
        Dim main As FrmMain = Start("-audioextractor")
        Dim output As String = NewFolder()
        Try
            Assert.True(Dialogs.WaitFor(Function() main.Button_AddFiles.Visible))
            Assert.Empty(Dialogs.Answering(Sub() main.Button_AddFiles.PerformClick(), Sub(f) Dialogs.Accept(f, """clip1.mp4"" ""clip2.mkv""")))
            Assert.Equal({"clip1.mp4", "clip2.mkv"}, Titles())
            Assert.Empty(ConversionTests.Convert(main.Button_Output3, output))
            Assert.Equal({"clip1.ogg", "clip2.ogg"}, Directory.GetFiles(output).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            Assert.All(Directory.GetFiles(output), Sub(f) Assert.Equal("vorbis", Codec(f)))
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

    ' Add DVD → FrmBrowseDisc → Browse (the folder dialog opens on the remembered folder): the disc's
    ' title is read with MPlayer, and converted through MEncoder and ffmpeg. The title has no subtitles;
    ' its row and the row of a video added after it are shown with their buttons. MEncoder's percentages
    ' ("(29%)") drive the progress.
    <Fact>
    Public Sub DvdFolderTitleIsAddedAndConverted()
        AudioConverterPro.My.MySettings.Default.History_OpenFolder = Path.Combine(Media, "disc")
        Dim main As FrmMain = Start("-audioextractor")
        Dim output As String = NewFolder()
        Try
            Assert.Empty(Dialogs.Answering(Sub() main.Button_AddDVD.PerformClick(),
                                           Sub(f)
                                               If TypeOf f Is FrmBrowseDisc Then
                                                   Dialogs.AllControls(f).OfType(Of Button)().First(Function(b) "Browse".Equals(b.Tag)).PerformClick()
                                               Else
                                                   Dialogs.Accept(f)
                                               End If
                                           End Sub))
            Assert.Equal({AudioConverterPro.My.Resources.GlobalString.AddDVD_Title_ & "1"}, Titles())
            Dim data As String = MainModule.FileList.GetFileData(0)
            Assert.Equal(MediaTools.m_MediaType.MediaType_DVD, MediaTools.GetMediaType(data))
            Assert.Equal("00:00:10", MediaTools.GetMediaInfo(data, MediaTools.MediaInfoType.DVD_TITLE_LENGTH_TIME_FORMAT, "1"))
            AudioConverterPro.My.MySettings.Default.History_OpenFolder = Media
            Assert.Empty(Dialogs.Answering(Sub() main.Button_AddFiles.PerformClick(), Sub(f) Dialogs.Accept(f, """clip1.mp4""")))
            For row As Integer = 0 To 1
                Assert.True(FileListTests.Part(Of Panel)("FilePanelRow", row).Visible)
                Assert.True(FileListTests.Part(Of Button)("FilePanelEditButton", row).Visible)
                Assert.True(FileListTests.Part(Of PictureBox)("FilePanelRemove", row).Visible)
            Next
            Dim converter As ConverterControl = GetType(FrmMain).GetField("Converter", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main)
            Dim top As Integer = 0
            AddHandler converter.Converter_Progress, Sub(s, e)
                                                         If converter.Input_FormatType = ConverterControl.InputTypeName.IsDVD AndAlso converter.ConvertPassCurrent = 1 Then top = Math.Max(top, CType(e, ComponentModel.ProgressChangedEventArgs).ProgressPercentage)
                                                     End Sub
            Assert.Empty(ConversionTests.Convert(main.Button_Output1, output))
            ' MEncoder's first pass of the title (its 3 s kept by the trial) reaches its end.
            Assert.InRange(top, 90, 200)
            Dim title As String = AudioConverterPro.My.Resources.GlobalString.AddDVD_Title_ & "1.mp3"
            Assert.Equal({"clip1.mp3", title}, Directory.GetFiles(output).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            Assert.Equal("mp3", Codec(Path.Combine(output, title)))
            Assert.InRange(ConversionTests.Probe(Path.Combine(output, title)).Length, 2.9, 3.2) ' trial: 30 % of 10 s
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

End Class
