Imports System.IO
Imports System.Reflection
Imports AudioConverterPro

' Recorder mode (-audiorecorder): FrmAudioRecorder with the AudioSoundRecorder and AudioSoundEditor
' stand-ins. "Recording" reads the stand-in's source (here its generated tone: 2 s of sound, 1 s of
' silence) on a clock sped up through AUDIOSOUNDRECORDER_SPEED, so seconds of audio take a moment.
' The program is not activated, so it runs as a trial.
Public Class RecorderTests

    Private Shared ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "RecorderTests_" & Guid.NewGuid().ToString("N"))).FullName

    Private Shared Function Start(Optional speed As Integer = 10) As FrmAudioRecorder
        Environment.SetEnvironmentVariable("AUDIOSOUNDRECORDER_SOURCE", Nothing)
        Environment.SetEnvironmentVariable("AUDIOSOUNDRECORDER_SPEED", speed.ToString())
        Dim main As FrmAudioRecorder = ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication(), "-audiorecorder")
        Assert.True(Dialogs.WaitFor(Function() Ctl(Of ComboBox)(main, "ComboBox_InputDevices").Items.Count = 1))
        Return main
    End Function

    ' Closing asks whether to keep an edited recording: No.
    Private Shared Sub Finish(main As FrmAudioRecorder)
        Dialogs.Answering(Sub() main.Close(), AddressOf Answer)
    End Sub

    Private Shared Function Ctl(Of T)(o As Object, name As String) As T
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim p As PropertyInfo = o.GetType().GetProperty(name, flags)
        Return If(p IsNot Nothing, p.GetValue(o), o.GetType().GetField(name, flags).GetValue(o))
    End Function

    Private Shared Function Editor(main As FrmAudioRecorder) As AudioSoundEditor.AudioSoundEditor
        Return Ctl(Of AudioSoundEditor.AudioSoundEditor)(main, "WaveEditor_Current")
    End Function

    Private Shared Function Samples(main As FrmAudioRecorder) As Single()()
        Return Ctl(Of Single()())(Editor(main), "m_Data")
    End Function

    ' New recording: the format dialog keeps its choice (44 100 Hz stereo 16 bits unless set), the
    ' trial reminder is answered Continue, message boxes No.
    Private Shared Sub Answer(f As Form)
        Select Case f.GetType().Name
            Case "MessageBoxForm" : f.DialogResult = DialogResult.No
            Case "FrmNewWave" : CType(f, FrmNewWave).Button_OK.PerformClick()
            Case "FrmTrialReminder" : CType(f, FrmTrialReminder).Button_Continue.PerformClick()
            Case Else : f.Close()
        End Select
    End Sub

    Private Shared Sub Click(main As FrmAudioRecorder, button As String, Optional answer As Action(Of Form) = Nothing)
        Dim b As Button = Ctl(Of Button)(main, button)
        Assert.True(Dialogs.WaitFor(Function() b.Enabled AndAlso b.Parent.Enabled), button & " stays disabled")
        Dialogs.Answering(Sub() b.PerformClick(), If(answer, New Action(Of Form)(AddressOf RecorderTests.Answer)))
    End Sub

    ' Records for about `ms` of wall time and stops; the recording is then in the editor.
    Private Shared Sub Record(main As FrmAudioRecorder, ms As Integer, Optional answer As Action(Of Form) = Nothing)
        Click(main, "Button_Rec", answer)
        Dialogs.WaitFor(Function() False, ms)
        Click(main, "Button_Stop")
        Assert.True(Editor(main).GetSoundDuration() > 0)
    End Sub

    ' Types a selection time into the box that opens on the start or end label, as the user does.
    Private Shared Sub TypeTime(main As FrmAudioRecorder, which As String, time As String)
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        GetType(Control).GetMethod("OnClick", flags).Invoke(Ctl(Of Label)(main, "Label_Selection" & which), {EventArgs.Empty})
        Dim box As MaskedTextBox = Ctl(Of MaskedTextBox)(main, "Edit_Selection" & which)
        Assert.True(box.Visible)
        box.Text = time
        GetType(Control).GetMethod("OnKeyDown", flags).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    Private Shared Function Selection(main As FrmAudioRecorder) As Integer()
        Dim has As Boolean, a As Integer, b As Integer
        Editor(main).DisplayWaveformAnalyzer.GetSelectedSection(has, a, b)
        Return If(has, {a, b}, {})
    End Function

    Private Shared Function Probe(file As String) As Dictionary(Of String, String)
        Dim psi As New ProcessStartInfo("ffprobe", "-v error -show_entries format=duration:stream=codec_name,sample_rate,channels,bit_rate -of default=nw=1 """ & file & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            Dim result As New Dictionary(Of String, String)
            For Each line As String In p.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                result(line.Split("="c)(0)) = line.Split("="c)(1)
            Next
            Return result
        End Using
    End Function

    ' Save button: the dialog gets folder, name and format (MP3 at 128 kbps CBR when given a bitrate).
    Private Shared Function Save(main As FrmAudioRecorder, name As String, format As AudioSoundEditor.enumEncodingFormats, Optional bitrate As Integer = 0) As String
        Dim shown = Dialogs.Answering(Sub() Ctl(Of Button)(main, "Button_Save").PerformClick(),
            Sub(f)
                Dim s As FrmSave = CType(f, FrmSave)
                s.TextBox_Location.Text = Folder : s.TextBox_FileName.Text = name : s.ComboBox_Format.SelectedItem = format
                If bitrate > 0 Then s.RadioButton_CBR.Checked = True : s.ComboBox_Bitrate.SelectedItem = bitrate
                s.Button_OK.PerformClick()
            End Sub)
        Assert.Empty(shown)
        Return Path.Combine(Folder, name & "." & format.ToString().ToLower())
    End Function

    <Fact>
    Public Sub RecordStopAndPlay()
        Dim main As FrmAudioRecorder = Start()
        Try
            Record(main, 300, Sub(f)
                                  If TypeOf f Is FrmNewWave Then
                                      Dim w As FrmNewWave = CType(f, FrmNewWave)
                                      w.ComboBox_SampleRate.SelectedIndex = 3 : w.ComboBox_Channels.SelectedIndex = 0 : w.ComboBox_BitDepth.SelectedIndex = 0
                                  End If
                                  Answer(f)
                              End Sub)
            ' The recorded temp file has the chosen format: 22 050 Hz, mono, 8 bits.
            Dim info = Probe(Ctl(Of String)(main, "_FileName"))
            Assert.Equal({"pcm_u8", "22050", "1"}, {info("codec_name"), info("sample_rate"), info("channels")})
            Dim length As Integer = Editor(main).GetSoundDuration()
            Assert.InRange(length, 1500, 20000)
            Assert.InRange(Val(info("duration")) * 1000, length - 50, length + 50)
            Assert.True(Ctl(Of Button)(main, "Button_Save").Enabled)
            ' Play: the player runs and reports the end.
            Click(main, "Button_Play")
            Assert.True(Editor(main).WavePlayer_IsActive)
            Assert.True(Ctl(Of Timer)(main, "Timer_PlaybackPosition").Enabled)
            Assert.True(Dialogs.WaitFor(Function() Not Editor(main).WavePlayer_IsActive, length + 5000))
            Assert.False(Ctl(Of Timer)(main, "Timer_PlaybackPosition").Enabled)
            ' Play again: the position moves while it plays, and Stop ends the playback.
            Click(main, "Button_Play")
            Dim started As String = main.Label_PlaybackPosition.Text
            Assert.True(Dialogs.WaitFor(Function() main.Label_PlaybackPosition.Text <> started, length))
            Click(main, "Button_Stop")
            Assert.False(Editor(main).WavePlayer_IsActive)
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub PauseAndResume()
        Dim main As FrmAudioRecorder = Start()
        Try
            Click(main, "Button_Rec")
            Dim recorder = Ctl(Of AudioSoundRecorder.AudioSoundRecorder)(main, "AudioRecorder")
            Dialogs.WaitFor(Function() False, 200)
            Click(main, "Button_Rec")
            Assert.Equal(AudioSoundRecorder.enumRecorderStates.RECORD_STATUS_RECORD_PAUSED, recorder.Status)
            Assert.True(Ctl(Of Timer)(main, "Timer_Blink").Enabled)
            Dim paused As String = main.Label_PlaybackPosition.Text
            Dialogs.WaitFor(Function() False, 1000)
            Assert.Equal(paused, main.Label_PlaybackPosition.Text)
            Click(main, "Button_Rec")
            Assert.Equal(AudioSoundRecorder.enumRecorderStates.rsRecord, recorder.Status)
            Assert.False(Ctl(Of Timer)(main, "Timer_Blink").Enabled)
            Dialogs.WaitFor(Function() main.Label_PlaybackPosition.Text <> paused)
            Click(main, "Button_Stop")
            ' The second of pause recorded nothing (10 x speed: it would have been 10 s).
            Assert.InRange(Editor(main).GetSoundDuration(), 1000, 9000)
            Assert.Equal("Record", main.Button_Rec.Tag)
        Finally
            Finish(main)
        End Try
    End Sub

    ' Select 0.5 s..1.5 s by typing the times, delete it, undo; remove silence (1 s of every 3), undo.
    <Fact>
    Public Sub EditCutRemoveSilenceAndUndo()
        Dim main As FrmAudioRecorder = Start()
        Try
            Record(main, 450)
            Dim length As Integer = Editor(main).GetSoundDuration()
            Assert.InRange(length, 3000, 20000)
            TypeTime(main, "Start", "00:00.500")
            TypeTime(main, "End", "00:01.500")
            Assert.Equal({500, 1500}, Selection(main))
            Click(main, "Button_Delete")
            Assert.InRange(Editor(main).GetSoundDuration(), length - 1001, length - 999)
            Assert.Empty(Selection(main))
            Click(main, "Button_Undo")
            Assert.Equal(length, Editor(main).GetSoundDuration())
            Click(main, "Button_RemoveSilence")
            Dim silences As Integer = (length - 2000) \ 3000 + If((length - 2000) Mod 3000 >= 800, 1, 0)
            Assert.InRange(Editor(main).GetSoundDuration(), length - silences * 1000 - 5, length - silences * 1000 + 5)
            Click(main, "Button_Undo")
            Assert.Equal(length, Editor(main).GetSoundDuration())
            Assert.True(Dialogs.WaitFor(Function() Not Ctl(Of Button)(main, "Button_Undo").Enabled))
        Finally
            Finish(main)
        End Try
    End Sub

    ' Amplify with the dialog's default +3 dB: the tone's peaks (0.5) grow by 10^(3/20).
    <Fact>
    Public Sub AmplifyRaisesTheLevel()
        Dim main As FrmAudioRecorder = Start()
        Try
            Record(main, 200)
            Dim before As Single = Samples(main)(0).Max()
            Click(main, "Button_Amplify", Sub(f) CType(f, FrmAmplify).Button_Apply.PerformClick())
            Assert.InRange(Samples(main)(0).Max() / before, 1.41, 1.42)
            Click(main, "Button_Undo")
            Assert.Equal(before, Samples(main)(0).Max())
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub SaveAsMp3AndFlac()
        Dim main As FrmAudioRecorder = Start()
        Try
            Record(main, 300)
            Dim length As Double = Editor(main).GetSoundDuration() / 1000
            Dim mp3 = Probe(Save(main, "take", AudioSoundEditor.enumEncodingFormats.MP3, 128))
            Assert.Equal({"mp3", "44100", "2"}, {mp3("codec_name"), mp3("sample_rate"), mp3("channels")})
            Assert.Equal("128000", mp3("bit_rate"))
            Assert.InRange(Val(mp3("duration")), length - 0.05, length + 0.1)
            Dim flac = Probe(Save(main, "take", AudioSoundEditor.enumEncodingFormats.FLAC))
            Assert.Equal({"flac", "44100", "2"}, {flac("codec_name"), flac("sample_rate"), flac("channels")})
            Assert.InRange(Val(flac("duration")), length - 0.01, length + 0.01)
            Assert.Equal(Folder, AudioConverterPro.My.MySettings.Default.History_SaveMusicFolder)
        Finally
            Finish(main)
        End Try
    End Sub

    ' The file-name pattern chosen in the preferences (date before the base name) is what the save
    ' dialog proposes, and it is still chosen at the next start.
    <Fact>
    Public Sub PreferencesNameTheSavedFile()
        Dim main As FrmAudioRecorder = Start()
        Try
            Click(main, "Button_Setting", Sub(f)
                                              If TypeOf f IsNot FrmPreferences_AudioRecorder Then f.Close() : Return
                                              Dim p As FrmPreferences_AudioRecorder = CType(f, FrmPreferences_AudioRecorder)
                                              p.ComboBox_FileRenaming.SelectedIndex = 1 : p.ComboBox_Where.SelectedIndex = 1 : p.TextBox_FileName.Text = "Take"
                                              p.Button_OK.PerformClick()
                                          End Sub)
            Assert.Equal({"1", "1", "Take"}, {AudioConverterPro.My.MySettings.Default.FileRenaimingType, AudioConverterPro.My.MySettings.Default.FileRenaimingWhere, AudioConverterPro.My.MySettings.Default.FileRenaimingFileName})
            Record(main, 100)
            Dim proposed As String = ""
            Dialogs.Answering(Sub() Ctl(Of Button)(main, "Button_Save").PerformClick(),
                Sub(f)
                    proposed = CType(f, FrmSave).TextBox_FileName.Text
                    f.Close()
                End Sub)
            Assert.Equal(Now.ToString("M-d-yyyy") & "_Take", proposed)
            Finish(main)
            ProgramStart.Shutdown(AudioConverterPro.My.MyProject.Application)
            AudioConverterPro.My.MySettings.Default.Reload()
            Assert.Equal({"1", "1", "Take"}, {AudioConverterPro.My.MySettings.Default.FileRenaimingType, AudioConverterPro.My.MySettings.Default.FileRenaimingWhere, AudioConverterPro.My.MySettings.Default.FileRenaimingFileName})
        Finally
            AudioConverterPro.My.MySettings.Default.FileRenaimingType = "0"
            AudioConverterPro.My.MySettings.Default.FileRenaimingFileName = ""
            If Not main.IsDisposed Then Finish(main)
        End Try
    End Sub

    ' Trial rules: the recording stops by itself at 60 s, and a longer sound (the recording pasted in
    ' again at 30 s, which inserts it: twice as long) is saved with its first 60 s only. The stand-in
    ' writes what its clock says is due at each 50 ms tick: at speed 20 that is 1 s of sound, more
    ' when a busy machine delays a tick, so the stop may come up to 3 s after 60 s.
    <Fact>
    Public Sub TrialStopsRecordingAndSavingAt60Seconds()
        Dim main As FrmAudioRecorder = Start(20)
        Try
            Click(main, "Button_Rec")
            Dim recorder = Ctl(Of AudioSoundRecorder.AudioSoundRecorder)(main, "AudioRecorder")
            Assert.True(Dialogs.WaitFor(Function() recorder.GetStates = AudioSoundRecorder.enumRecorderStates.rsNone AndAlso Editor(main).GetSoundDuration() > 0, 15000))
            Dim length As Integer = Editor(main).GetSoundDuration()
            Assert.InRange(length, 60000, 63000)
            Click(main, "Button_SelectAll")
            Click(main, "Button_Copy")
            TypeTime(main, "Start", "00:30.000")
            Click(main, "Button_Paste")
            Assert.InRange(Editor(main).GetSoundDuration(), 2 * length - 2, 2 * length + 2)
            Dim wav = Probe(Save(main, "trial", AudioSoundEditor.enumEncodingFormats.WAV))
            Assert.InRange(Val(wav("duration")), 59.99, 60.01)
        Finally
            Finish(main)
        End Try
    End Sub

End Class
