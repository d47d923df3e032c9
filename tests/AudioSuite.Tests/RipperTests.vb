Imports System.Drawing
Imports System.IO
Imports AudioConverterPro

' The audio CD ripper (-audioripper, FrmCDRipper) with the stand-in CD drive of stubs/AudioSoundRecorder: its disc is
' a folder of WAV tracks named by AUDIOSOUNDRECORDER_CDDISC, its disc database the cddb/cddb.txt file built next to
' the program. The program is not activated, so every rip first shows the trial reminder.
Public Class RipperTests

    ' Tracks of 2 s, 3 s and 4 s: the disc id the stand-in's database knows. Two tracks of 1 s and 3 s: unknown.
    Private Shared ReadOnly Root As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "RipperTests_" & Guid.NewGuid().ToString("N"))).FullName
    Private Shared ReadOnly KnownDisc As String = MakeDisc("known", 2, 3, 4)
    Private Shared ReadOnly UnknownDisc As String = MakeDisc("unknown", 1, 3)

    Private Const Artist As String = "Stand-in Ensemble"

    Private Shared Function MakeDisc(name As String, ParamArray seconds() As Integer) As String
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Root, name)).FullName
        For i As Integer = 0 To seconds.Length - 1
            Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=" & (440 + 110 * i) & ":duration=" & seconds(i) & " -ac 2 -ar 44100 """ & Path.Combine(folder, "track" & (i + 1).ToString("00") & ".wav") & """")
        Next
        Return folder
    End Function

    ' Starts the ripper on a disc and waits until its tracks are listed (and, for a known disc, the titles shown).
    Private Shared Function StartRipper(disc As String) As FrmCDRipper
        Environment.SetEnvironmentVariable("AUDIOSOUNDRECORDER_CDDISC", disc)
        Dim ripper As FrmCDRipper = ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication(), "-audioripper")
        Assert.True(Dialogs.WaitFor(Function() Tracks(ripper).Items.Count = Directory.GetFiles(disc).Length AndAlso (disc <> KnownDisc OrElse ripper.Label_AuthorValue.Text <> ""), 10000))
        Return ripper
    End Function

    Private Shared Function Tracks(ripper As FrmCDRipper) As ListView
        Return ripper.Controls.Find("ListView_CdTracks", True).OfType(Of ListView)().Single()
    End Function

    Private Shared Function Column(ripper As FrmCDRipper, index As Integer) As String()
        Return Tracks(ripper).Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(index).Text).ToArray()
    End Function

    Private Shared Function NewOutputFolder() As String
        Return Path.Combine(Root, "out_" & Guid.NewGuid().ToString("N"))
    End Function

    ' Ticks the given tracks (1-based), names the output folder, presses Rip and answers the windows: the trial
    ' reminder with Continue (or as trialAnswer says), the finished window with Close. Waits until the rip ends,
    ' or, with stopOnTrack, presses Stop once that track of the selection is under way.
    Private Shared Function Rip(ripper As FrmCDRipper, output As String, ticked As Integer(), Optional stopOnTrack As Integer = 0, Optional trialAnswer As Action(Of Form) = Nothing) As List(Of String)
        For Each item As ListViewItem In Tracks(ripper).Items
            item.Checked = ticked.Contains(item.Index + 1)
        Next
        ripper.TextBox_OutputPath.Text = output
        Dim selected As Integer = If(ticked.Length = 0, Tracks(ripper).Items.Count, ticked.Length)
        Return Dialogs.Answering(
            Sub()
                ripper.Button_Convert.PerformClick()
                If stopOnTrack > 0 Then
                    Assert.True(Dialogs.WaitFor(Function() ripper.Label_TrackName.Text.EndsWith("-" & stopOnTrack & "/" & selected) AndAlso ripper.ProgressBar_Rip.Value > (stopOnTrack - 1) * 100 \ selected, 20000))
                    ripper.Button_Stop.PerformClick()
                End If
                Dialogs.WaitFor(Function() ripper.Button_Convert.Visible AndAlso Not Application.OpenForms.OfType(Of FrmFinished)().Any(), 30000)
            End Sub,
            Sub(f)
                If TypeOf f Is FrmTrialReminder AndAlso trialAnswer IsNot Nothing Then
                    trialAnswer(f)
                ElseIf TypeOf f Is FrmTrialReminder Then
                    DirectCast(f, FrmTrialReminder).Button_Continue.PerformClick()
                Else
                    f.DialogResult = DialogResult.OK
                End If
            End Sub)
    End Function

    ' codec and duration (s) of an MP3 as ffprobe reads them
    Private Shared Function Probe(file As String) As Tuple(Of String, Double)
        Dim lines As String() = Tool("ffprobe", "-v error -show_entries stream=codec_name:format=duration -of default=nw=1:nk=1 """ & file & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Return Tuple.Create(lines(0).Trim(), Val(lines(1)))
    End Function

    Private Shared Function FilesIn(folder As String) As String()
        Return If(Directory.Exists(folder), Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray(), New String() {})
    End Function

    Private Shared Function SameImage(a As Image, b As Image) As Boolean
        If a Is Nothing OrElse b Is Nothing OrElse a.Size <> b.Size Then Return False
        Dim x As New Bitmap(a), y As New Bitmap(b)
        For i As Integer = 0 To x.Width - 1 Step 3
            For j As Integer = 0 To x.Height - 1 Step 3
                If x.GetPixel(i, j) <> y.GetPixel(i, j) Then Return False
            Next
        Next
        Return True
    End Function

    <Fact>
    Public Sub ReadsTheDiscWithItsTitlesAndCover()
        Dim ripper As FrmCDRipper = StartRipper(KnownDisc)
        Try
            Assert.Equal({"1", "2", "3"}, Column(ripper, 0))
            Assert.Equal({"00:02", "00:03", "00:04"}, Column(ripper, 1))
            Assert.True(Dialogs.WaitFor(Function() Column(ripper, 2)(0) = "First Tone"))
            Assert.Equal({"First Tone", "Second Tone", "Third Tone"}, Column(ripper, 2))
            Assert.True(Tracks(ripper).Items.Cast(Of ListViewItem)().All(Function(i) i.Checked))
            Assert.Equal({Artist, "Test Tones", "Classical", "2009"}, {ripper.Label_AuthorValue.Text, ripper.Label_AlbumValue.Text, ripper.Label_GenreValue.Text, ripper.Label_YearValue.Text})
            Assert.True(Dialogs.WaitFor(Function() ripper.PictureBox_CD.BackgroundImage IsNot Nothing))
            Assert.True(SameImage(ripper.PictureBox_CD.Image, AudioConverterPro.My.Resources.Resources.cdripper_jewelcase))
        Finally
            ripper.Close()
        End Try
    End Sub

    ' Tracks 1 and 3 ticked: two MP3s named "<title>-<artist>", nothing for track 2.
    <Fact>
    Public Sub RipsTheTickedTracksToMp3()
        Dim ripper As FrmCDRipper = StartRipper(KnownDisc)
        Dim output As String = NewOutputFolder()
        Try
            Dim shown = Rip(ripper, output, {1, 3})
            Assert.Empty(shown)
            Assert.Equal({"First Tone-" & Artist & ".mp3", "Third Tone-" & Artist & ".mp3"}, FilesIn(output))
            Dim first = Probe(Path.Combine(output, "First Tone-" & Artist & ".mp3"))
            Dim third = Probe(Path.Combine(output, "Third Tone-" & Artist & ".mp3"))
            Assert.Equal("mp3", first.Item1)
            Assert.Equal("mp3", third.Item1)
            Assert.InRange(first.Item2, 1.9, 2.2)
            Assert.InRange(third.Item2, 3.9, 4.2)
            Assert.Equal(output, AudioConverterPro.My.MySettings.Default.History_SaveMusicFolder)
            Assert.False(ripper.Panel_Progress.Visible)
            Assert.Equal("100%", ripper.Label_ProgressPercent.Text)
        Finally
            ripper.Close()
        End Try
    End Sub

    ' Stop while the second ticked track rips: the first MP3 stays, the second is not left behind, the window is
    ' ready again, Settings included.
    <Fact>
    Public Sub StopDuringTheSecondTrackLeavesNoSecondFile()
        Dim ripper As FrmCDRipper = StartRipper(KnownDisc)
        Dim output As String = NewOutputFolder()
        Try
            Rip(ripper, output, {1, 3}, stopOnTrack:=2)
            Assert.Equal({"First Tone-" & Artist & ".mp3"}, FilesIn(output))
            Assert.False(ripper.Panel_Progress.Visible)
            Assert.True(ripper.Panel_CDInfo.Enabled)
            Assert.True(Tracks(ripper).Enabled)
            Assert.True(ripper.Button_Setting.Enabled)
        Finally
            ripper.Close()
        End Try
    End Sub

    ' A disc the database does not know: the track list keeps the track pathnames, the album fields stay empty,
    ' the plain audio-CD picture shows, and ripped files are named "<Audio track>-<n>".
    <Fact>
    Public Sub UnknownDiscTakesTheNotFoundPath()
        Dim ripper As FrmCDRipper = StartRipper(UnknownDisc)
        Try
            Assert.True(Dialogs.WaitFor(Function() SameImage(ripper.PictureBox_CD.Image, AudioConverterPro.My.Resources.Resources.cdripper_audiocd)))
            Assert.Equal(Directory.GetFiles(UnknownDisc).OrderBy(Function(f) f, StringComparer.Ordinal), Column(ripper, 2))
            Assert.Equal({"00:01", "00:03"}, Column(ripper, 1))
            Assert.Equal({"", "", "", ""}, {ripper.Label_AuthorValue.Text, ripper.Label_AlbumValue.Text, ripper.Label_GenreValue.Text, ripper.Label_YearValue.Text})
            Assert.Null(ripper.PictureBox_CD.BackgroundImage)

            Dim output As String = NewOutputFolder()
            Rip(ripper, output, {1})
            Assert.Equal({AudioConverterPro.My.Resources.GlobalString.frmCDRipper_StartRipping_AudioTrack & "-1.mp3"}, FilesIn(output))
        Finally
            ripper.Close()
        End Try
    End Sub

    ' Eject opens the tray (empty list, close picture on the button); Rip with the tray open asks for a disc;
    ' pressing the button again closes the tray and the disc is read again with its titles.
    <Fact>
    Public Sub EjectAndCloseTheTray()
        Dim ripper As FrmCDRipper = StartRipper(KnownDisc)
        Try
            ripper.Button_Eject.PerformClick()
            Assert.True(Dialogs.WaitFor(Function() Tracks(ripper).Items.Count = 0 AndAlso ripper.Label_AuthorValue.Text = ""))
            Assert.True(SameImage(ripper.Button_Eject.Image, AudioConverterPro.My.Resources.Resources.cdripper_close))

            Dim shown = Dialogs.Answering(Sub() ripper.Button_Convert.PerformClick(), Sub(f) f.DialogResult = DialogResult.OK)
            Assert.Equal({AudioConverterPro.My.Resources.GlobalString.frmCDRipper_Button_Setting_Click_PleaseInsertAudioCD}, shown)
            Assert.False(ripper.Panel_Progress.Visible)

            ripper.Button_Eject.PerformClick()
            Assert.True(Dialogs.WaitFor(Function() Tracks(ripper).Items.Count = 3 AndAlso ripper.Label_AuthorValue.Text = Artist AndAlso Column(ripper, 2)(2) = "Third Tone"))
            Assert.True(SameImage(ripper.Button_Eject.Image, AudioConverterPro.My.Resources.Resources.cdripper_eject))
        Finally
            ripper.Close()
        End Try
    End Sub

    ' With no track ticked, Rip ticks and rips them all (the selected-tracks list is built and read with the same
    ' separator, so every track after the first is ripped too).
    <Fact>
    Public Sub NothingTickedRipsEveryTrack()
        Dim ripper As FrmCDRipper = StartRipper(KnownDisc)
        Dim output As String = NewOutputFolder()
        Try
            Rip(ripper, output, {})
            Assert.Equal({"First Tone-" & Artist & ".mp3", "Second Tone-" & Artist & ".mp3", "Third Tone-" & Artist & ".mp3"}, FilesIn(output))
            Assert.True(Tracks(ripper).Items.Cast(Of ListViewItem)().All(Function(i) i.Checked))
        Finally
            ripper.Close()
        End Try
    End Sub

    ' Open Output hands the output folder to explorer.exe (the stand-in next to the exe, the working folder);
    ' the settings button opens the preferences.
    <Fact>
    Public Sub OpenOutputFolderAndPreferences()
        Dim requests As String = ProgramStart.ExplorerRequests()
        Dim ripper As FrmCDRipper = StartRipper(KnownDisc)
        Try
            ripper.TextBox_OutputPath.Text = Root
            ripper.Button_OpenOutput.PerformClick()
            Assert.True(Dialogs.WaitFor(Function() File.Exists(requests), 10000))
            Assert.Equal(Root, File.ReadAllLines(requests).Single())

            Dim opened As New List(Of String)
            Dialogs.Answering(Sub() ripper.Button_Setting.PerformClick(), Sub(f)
                                                                           opened.Add(f.GetType().Name)
                                                                           f.Close()
                                                                       End Sub)
            Assert.Equal({"FrmPreferences"}, opened)
        Finally
            ripper.Close()
        End Try
    End Sub

    ' Not activated: closing the trial reminder (Cancel) rips nothing.
    <Fact>
    Public Sub ClosingTheTrialReminderRipsNothing()
        Dim ripper As FrmCDRipper = StartRipper(KnownDisc)
        Dim output As String = NewOutputFolder()
        Try
            Rip(ripper, output, {1}, trialAnswer:=Sub(f) f.Close())
            Assert.Empty(FilesIn(output))
            Assert.False(ripper.Panel_Progress.Visible)
            Assert.True(ripper.Button_Convert.Visible)
        Finally
            ripper.Close()
        End Try
    End Sub

End Class
