Imports System.IO
Imports AudioConverterPro

' Burner mode (-audioburner): FrmBurnAudioCD burns its track list to the BurnAudioLib stand-in
' recorder, whose disc is the folder named by BURNAUDIOLIB_DISC. The program runs not activated, so
' each burn first passes the trial reminder (Continue).
Public Class BurnerTests

    ' A 2 s MP3, a 3 s Ogg and a 4 s FLAC made with ffmpeg.
    Private Shared ReadOnly Media As String = MakeMedia()
    Private Shared ReadOnly Tracks As String() = {"two.mp3", "three.ogg", "four.flac"}

    Private Shared Function MakeMedia() As String
        ' Each run writes into its own temporary folder (a Guid in "N" form, with no hyphens), so
        ' test runs never see each other's files; the disc folders made by NewDisc are created
        ' inside it too.
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "BurnerTests_" & Guid.NewGuid().ToString("N"))).FullName
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=440:duration=2 """ & Path.Combine(folder, "two.mp3") & """")
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=660:duration=3 -ac 1 -ar 22050 """ & Path.Combine(folder, "three.ogg") & """")
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=880:duration=4 -ar 48000 """ & Path.Combine(folder, "four.flac") & """")
        ' A text file with an audio extension, which ffmpeg cannot decode;
        ' MissingDiscAndUnreadableTrackAreReported uses it to make the second track fail.
        File.WriteAllText(Path.Combine(folder, "broken.mp3"), "not audio")
        Return folder
    End Function

    Private Shared Function Probe(file As String, entries As String) As String
        ' With nw=1:nk=1 ffprobe prints only the values, one per line, in the order the entries
        ' are asked for. Callers compare them after Trim, or after removing carriage returns.
        Return Tool("ffprobe", "-v error -show_entries " & entries & " -of default=nw=1:nk=1 """ & file & """").Trim()
    End Function

    ' Starts the burner with the disc folder (Nothing: no recorder) and adds the files through its Add button.
    Private Shared Function StartBurner(disc As String, ParamArray files() As String) As FrmBurnAudioCD
        ' The variable is set before the form starts, so the burner picks its recorder from it.
        ' Passing Nothing removes the variable, which leaves no recorder.
        Environment.SetEnvironmentVariable("BURNAUDIOLIB_DISC", disc)
        Dim burner As FrmBurnAudioCD = ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication(), "-audioburner")
        If files.Length > 0 Then
            ' Each path is quoted and the paths are joined by spaces, which is the form the file
            ' dialog's name box takes for several files.
            Dim names As String = String.Join(" ", files.Select(Function(f) """" & Path.Combine(Media, f) & """"))
            ' Adding files must show no message box; any text that Answering collected would fail
            ' the test here.
            Assert.Empty(Dialogs.Answering(Sub() burner.Button_Add.PerformClick(), Sub(f) Accept(f, names)))
        End If
        Return burner
    End Function

    ' Mono's file dialog and message boxes as Dialogs.Accept answers them; trial reminder: Continue.
    Private Shared Sub Accept(f As Form, Optional fileNames As String = "")
        ' The reminder has no Open or OK button, so it is answered here before Dialogs.Accept is
        ' reached.
        If TypeOf f Is FrmTrialReminder Then CType(f, FrmTrialReminder).Button_Continue.PerformClick() : Return
        Dialogs.Accept(f, fileNames)
    End Sub

    ' Burn, answer the reminder and the end message, wait until the burn is over; gives the message texts.
    Private Shared Function Burn(burner As FrmBurnAudioCD, Optional cancel As Boolean = False) As List(Of String)
        Return Dialogs.Answering(
            Sub()
                ' Cancel is pressed as soon as the Burn click returns. The wait ends when Cancel
                ' is disabled again, or fails after 30 s.
                burner.Button_Burn.PerformClick()
                If cancel Then burner.Button_Cancel.PerformClick()
                Assert.True(Dialogs.WaitFor(Function() Not burner.Button_Cancel.Enabled, 30000))
            End Sub, Sub(f) Accept(f))
    End Function

    Private Shared Function NewDisc() As String
        ' A fresh empty folder inside Media for each test, so track and cue files from another
        ' burn never count.
        Return Directory.CreateDirectory(Path.Combine(Media, "disc_" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    <Fact>
    Public Sub ThreeFilesAreBurnedAsCdAudioTracksWithACueSheet()
        Dim disc As String = NewDisc()
        Dim burner As FrmBurnAudioCD = StartBurner(disc, Tracks)
        Try
            ' Exactly one message box, the completion message.
            Assert.Equal({"Burned process completed successfully"}, Burn(burner))
            Assert.Equal("Completed", burner.Label_Status.Text)
            Assert.Equal(100, burner.ProgressBar_Burn.Value)
            For i As Integer = 1 To 3
                Dim track As String = Path.Combine(disc, String.Format("Track{0:00}.wav", i))
                ' Track i is the file of i+1 seconds: i=1 is two.mp3 (2 s, accepted from 1.95 to
                ' 2.05) and i=3 is four.flac (4 s). The whole length is burned, not a trial part.
                Assert.InRange(Val(Probe(track, "format=duration")), i + 0.95, i + 1.05)
                ' Every track comes out as 16-bit 44100 Hz stereo, including the mono 22050 Hz Ogg
                ' and the 48000 Hz FLAC.
                Assert.Equal("pcm_s16le" & vbLf & "44100" & vbLf & "2", Probe(track, "stream=codec_name,sample_rate,channels").Replace(vbCr, ""))
            Next
            Dim cue As String = File.ReadAllText(Path.Combine(disc, "disc.cue"))
            ' Each track title is its source file name without the extension. Carriage returns are
            ' stripped so the expected text can use line feeds only.
            Assert.Contains("FILE ""Track01.wav"" WAVE" & vbLf & "  TRACK 01 AUDIO" & vbLf & "    TITLE ""two""", cue.Replace(vbCr, ""))
            Assert.Contains("TRACK 03 AUDIO" & vbLf & "    TITLE ""four""", cue.Replace(vbCr, ""))
        Finally
            burner.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CancelStopsTheBurnBeforeTheDiscIsClosed()
        Dim disc As String = NewDisc()
        Dim burner As FrmBurnAudioCD = StartBurner(disc, Tracks)
        Try
            Assert.Equal({"Operation cancelled"}, Burn(burner, cancel:=True))
            Assert.Equal("Operation cancelled", burner.Label_Status.Text)
            ' No cue sheet means the disc was never closed. At most two of the three tracks may
            ' have been written.
            Assert.False(File.Exists(Path.Combine(disc, "disc.cue")))
            Assert.True(Directory.GetFiles(disc, "Track*.wav").Length < 3)
            ' The form is ready for another burn after a cancel.
            Assert.True(burner.Button_Burn.Enabled)
        Finally
            burner.Close()
        End Try
    End Sub

    ' No disc folder: the drive's message and no burn (not even the reminder). A file that is not
    ' audio: the error message with ffmpeg's reason, and the disc is not closed.
    <Fact>
    Public Sub MissingDiscAndUnreadableTrackAreReported()
        Dim disc As String = Path.Combine(Media, "no_disc")
        Dim burner As FrmBurnAudioCD = StartBurner(disc, "two.mp3", "broken.mp3")
        Try
            Dim shown = Burn(burner)
            ' The message ends with the disc folder's path, and Burn returns without creating that
            ' folder.
            Assert.Equal({"Please insert a writable disc into drive BurnAudioLib CD-R (" & disc & ")"}, shown)
            Assert.False(Directory.Exists(disc))

            ' The same burner and the same two tracks are burned again, now with the folder
            ' present.
            Directory.CreateDirectory(disc)
            shown = Burn(burner)
            Assert.Single(shown)
            ' The message names the failing file after the line break; ffmpeg's reason follows it
            ' and is not checked.
            Assert.StartsWith("An error occurred during processing" & vbNewLine & "broken.mp3: ", shown(0))
            ' two.mp3 was written before broken.mp3 failed. Neither the second track nor the cue
            ' sheet may exist.
            Assert.True(File.Exists(Path.Combine(disc, "Track01.wav")))
            Assert.False(File.Exists(Path.Combine(disc, "Track02.wav")) OrElse File.Exists(Path.Combine(disc, "disc.cue")))
        Finally
            burner.Close()
        End Try
    End Sub

    ' Tracks and time against the 80-minute disc; Burn only with a recorder and tracks that fit; order.
    <Fact>
    Public Sub CapacityOrderAndRecorderDecideWhetherBurnIsPossible()
        Dim burner As FrmBurnAudioCD = StartBurner(NewDisc(), Tracks)
        Try
            ' 2 + 3 + 4 = 9 s, against the disc's 80 minutes.
            Assert.Equal("3 Tracks   00:00:09 / 01:20:00", burner.Label_Capacity.Text)
            Assert.True(burner.Button_Burn.Enabled)
            ' Selecting four.flac at index 2 and pressing Up three times: it reaches the top after
            ' two presses and stays there on the third. The first column is renumbered from 1
            ' after each move.
            burner.ListView_Tracks.Items(2).Selected = True
            burner.Button_Up.PerformClick()
            burner.Button_Up.PerformClick()
            burner.Button_Up.PerformClick()
            Assert.Equal({"1 four", "2 two", "3 three"}, burner.ListView_Tracks.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text))
            burner.Button_Down.PerformClick()
            Assert.Equal({"1 two", "2 four", "3 three"}, burner.ListView_Tracks.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text))
            burner.Button_RemoveAll.PerformClick()
            Assert.Equal("0 Tracks   00:00:00 / 01:20:00", burner.Label_Capacity.Text)
            Assert.False(burner.Button_Burn.Enabled)

            ' 4790 s of silence at a low rate and bitrate, which is 01:19:50, only 10 s short of
            ' 80 minutes, while the file stays small.
            Tool("ffmpeg", "-v error -y -f lavfi -i anullsrc=r=8000:cl=mono -t 4790 -b:a 8k """ & Path.Combine(Media, "long.mp3") & """")
            Assert.Empty(Dialogs.Answering(Sub() burner.Button_Add.PerformClick(), Sub(f) Accept(f, """" & Path.Combine(Media, "long.mp3") & """")))
            Assert.Equal("1 Track   01:19:50 / 01:20:00", burner.Label_Capacity.Text)
            Assert.True(burner.Button_Burn.Enabled)
            Assert.Empty(Dialogs.Answering(Sub() burner.Button_Add.PerformClick(), Sub(f) Accept(f, """" & Path.Combine(Media, "four.flac") & """")))
            ' 4790 + 4 = 4794 s, which still fits.
            Assert.Equal("2 Tracks   01:19:54 / 01:20:00", burner.Label_Capacity.Text)
            Assert.True(burner.Button_Burn.Enabled)
            ' Adding four.flac a second time is allowed: 4794 + 3 + 4 = 4801 s, one second more
            ' than 4800, so Burn is disabled.
            Assert.Empty(Dialogs.Answering(Sub() burner.Button_Add.PerformClick(), Sub(f) Accept(f, """" & Path.Combine(Media, "three.ogg") & """" & " """ & Path.Combine(Media, "four.flac") & """")))
            Assert.Equal("4 Tracks   01:20:01 / 01:20:00", burner.Label_Capacity.Text)
            Assert.False(burner.Button_Burn.Enabled)
        Finally
            burner.Close()
        End Try

        ' The variable is removed, so there is no recorder. Burn stays disabled even though the 2
        ' s track fits.
        burner = StartBurner(Nothing, "two.mp3")
        Try
            Assert.Equal("No CD recorder available", burner.ComboBox_Drive.Text)
            Assert.Equal("1 Track   00:00:02 / 01:20:00", burner.Label_Capacity.Text)
            Assert.False(burner.Button_Burn.Enabled)
        Finally
            burner.Close()
        End Try
    End Sub

    ' The settings button opens the burner preferences; OK keeps the language and the two flags, which
    ' are written as the other tools read them and are still there at the next start.
    <Fact>
    Public Sub PreferencesOkSavesLanguageAndFlags()
        ' Pressing OK switches the thread's cultures, so both are saved here and put back in
        ' Finally.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Dim uiCulture = Threading.Thread.CurrentThread.CurrentUICulture
        Dim burner As FrmBurnAudioCD = StartBurner(NewDisc())
        Dim chosen As String = "", shownTicked As Boolean
        Try
            ' Both flags are set to "True" first, so that reading "False" later shows the dialog
            ' saved them.
            AudioConverterPro.My.MySettings.Default.Setting_AutomaticallyCheckUpdate = "True"
            AudioConverterPro.My.MySettings.Default.SendReport = "True"
            Dim shown = Dialogs.Answering(Sub() burner.Button_Setting.PerformClick(),
                Sub(f)
                    ' A message box that opens inside the preferences dialog is answered here with
                    ' OK.
                    If f.GetType().Name = "MessageBoxForm" Then f.DialogResult = DialogResult.OK : Return
                    Dim prefs As FrmPreferences_BurnAudioCD = f
                    ' Records whether the dialog opened showing the update setting stored above.
                    shownTicked = prefs.Chk_CheckUpdates.Checked
                    prefs.ComboBox_Languages.SelectedIndex = 7
                    prefs.Chk_CheckUpdates.Checked = False
                    prefs.Chk_SendReport.Checked = False
                    prefs.Button_OK.PerformClick()
                    ' Read straight after OK, because the Finally block restores the culture.
                    chosen = Threading.Thread.CurrentThread.CurrentUICulture.Name
                End Sub)
            Assert.Empty(shown)
            Assert.True(shownTicked)
            Assert.Equal("es", chosen)
            Assert.Equal("Español", My.Computer.Registry.GetValue(AudioConverterPro.My.MySettings.Default.RegistryPath, "Application_Language", ""))
            burner.Close()
            ' Shutting the program down and then reloading reads the settings back from storage,
            ' which shows they were saved and not only held in memory.
            ProgramStart.Shutdown(AudioConverterPro.My.MyProject.Application)
            AudioConverterPro.My.MySettings.Default.Reload()
            Assert.Equal({"False", "False"}, {AudioConverterPro.My.MySettings.Default.Setting_AutomaticallyCheckUpdate, AudioConverterPro.My.MySettings.Default.SendReport})
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Threading.Thread.CurrentThread.CurrentUICulture = uiCulture
            AudioConverterPro.My.MySettings.Default.Setting_AutomaticallyCheckUpdate = "True"
            AudioConverterPro.My.MySettings.Default.SendReport = "True"
            ' On success the burner was already closed above, so it is closed again only when an
            ' assertion failed first.
            If Not burner.IsDisposed Then burner.Close()
        End Try
    End Sub

End Class
