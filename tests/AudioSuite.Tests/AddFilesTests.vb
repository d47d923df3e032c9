Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports AudioConverterPro
Imports Microsoft.VisualBasic.ApplicationServices

' Converter mode: adding audio files to FrmMain's list (Add button, folder, drop). The rows get their
' info from the program's own MPlayer/FFProbe calls, which reach Debian's tools through the links the
' build places next to the exe.
Public Class AddFilesTests

    ' A 5 s WAV and a 5 s MP3 made with ffmpeg.
    Private Shared ReadOnly Media As String = MakeMedia()

    Private Shared Function MakeMedia() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "AddFilesTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=440:duration=5 """ & Path.Combine(folder, "tone.wav") & """")
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=440:duration=5 """ & Path.Combine(folder, "tone.mp3") & """")
        Return folder
    End Function


    ' The rows (any order), their titles, and what each row's file data gives through
    ' MediaTools.GetMediaInfo: length about 5 s and the audio format of the file.
    Private Shared Sub AssertRows(expected As Dictionary(Of String, String))
        Assert.True(Dialogs.WaitFor(Function() MainModule.FileList.Count() = expected.Count, 20000))
        For row As Integer = 0 To expected.Count - 1
            Dim title As String = MainModule.FileList.GetTitle(row)
            Dim data As String = MainModule.FileList.GetFileData(row)
            Assert.InRange(Val(MediaTools.GetMediaInfo(data, MediaTools.MediaInfoType.LENGTH)), 4.9, 5.1)
            Assert.Equal("00:00:05", MediaTools.GetMediaInfo(data, MediaTools.MediaInfoType.LENGTH_TIME_FORMAT))
            Assert.Equal("44100", MediaTools.GetMediaInfo(data, MediaTools.MediaInfoType.AUDIO_RATE))
            Assert.Equal(expected(title), MediaTools.GetMediaInfo(data, MediaTools.MediaInfoType.AUDIO_CODEC))
            Assert.NotNull(MainModule.FileList.GetScreenShot(row))
        Next
        Assert.Equal(expected.Keys.OrderBy(Function(t) t), Enumerable.Range(0, expected.Count).Select(Function(r) MainModule.FileList.GetTitle(r)).OrderBy(Function(t) t))
    End Sub

    Private Shared ReadOnly WavAndMp3 As New Dictionary(Of String, String) From {{"tone.wav", "pcm_s16le"}, {"tone.mp3", "mp3"}}


    <Fact>
    Public Sub AddButtonAddsTheChosenFiles()
        AudioConverterPro.My.MySettings.Default.History_OpenAudioFolder = Media
        Dim main As FrmMain = ProgramStart.StartConverter()
        Try
            Dim shown = Dialogs.Answering(Sub() main.Button_AddMusic.PerformClick(), Sub(f) Dialogs.Accept(f, """tone.wav"" ""tone.mp3"""))
            Assert.Empty(shown)
            AssertRows(WavAndMp3)
        Finally
            main.Close()
        End Try
    End Sub

    ' The folder scan looks for the input-format table's extensions. With the Module1 stand-in those
    ' keys are digits, so the files in the folder carry such a key as their extension.
    <Fact>
    Public Sub AddFolderAddsTheFilesOfTheFolder()
        Dim main As FrmMain = ProgramStart.StartConverter()
        Try
            Dim key As String = MediaTools.Dictionary_Input_Format.Keys.First()
            Dim folder As String = Directory.CreateDirectory(Path.Combine(Media, "folder")).FullName
            File.Copy(Path.Combine(Media, "tone.wav"), Path.Combine(folder, "wav." & key), True)
            File.Copy(Path.Combine(Media, "tone.mp3"), Path.Combine(folder, "mp3." & key), True)
            AudioConverterPro.My.MySettings.Default.History_OpenFolder = folder
            Dim click As MethodInfo = GetType(FrmMain).GetMethod("Buttons_ClickAction", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dim shown = Dialogs.Answering(Sub() click.Invoke(main, {main.AddFolderMenu, EventArgs.Empty}), Sub(f) Dialogs.Accept(f))
            Assert.Empty(shown)
            AssertRows(New Dictionary(Of String, String) From {{"wav." & key, "pcm_s16le"}, {"mp3." & key, "mp3"}})
        Finally
            main.Close()
        End Try
    End Sub

    ' Dropping files on the window (the program started with one switch, as the drop rule asks).
    <Fact>
    Public Sub DroppedFilesAreAdded()
        Dim main As FrmMain = ProgramStart.StartConverter("-audioconverter")
        Try
            Assert.True(main.AllowDrop)
            Dim data As New DataObject(DataFormats.FileDrop, {Path.Combine(Media, "tone.wav"), Path.Combine(Media, "tone.mp3")})
            Dim drop As New DragEventArgs(data, 0, 10, 10, DragDropEffects.Copy, DragDropEffects.Copy)
            Dim raise As MethodInfo = GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dim shown = Dialogs.Answering(Sub() raise.Invoke(main, {drop}), Sub(f) Dialogs.Accept(f))
            Assert.Empty(shown)
            AssertRows(WavAndMp3)
        Finally
            main.Close()
        End Try
    End Sub

    ' A file the tools cannot read is reported and gets no row; the files after it in the same
    ' batch are not added either.
    <Fact>
    Public Sub UnreadableFileIsReportedAndNotAdded()
        File.WriteAllText(Path.Combine(Media, "broken.wav"), "not audio")
        AudioConverterPro.My.MySettings.Default.History_OpenAudioFolder = Media
        Dim main As FrmMain = ProgramStart.StartConverter()
        Try
            Dim shown = Dialogs.Answering(Sub() main.Button_AddMusic.PerformClick(), Sub(f) Dialogs.Accept(f, """broken.wav"" ""tone.wav"""))
            Assert.Equal({AudioConverterPro.My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_CanNotOpenThisFile & vbCrLf & vbCrLf & Path.Combine(Media, "broken.wav")}, shown)
            Assert.Equal(0, MainModule.FileList.Count())
        Finally
            main.Close()
        End Try
    End Sub

End Class
