' Stand-in for the outside AudioSoundEditor component: the wave editor control.
Imports System.IO

Namespace AudioSoundEditor

    ''' <summary>
    ''' Wave editor control. The sound is kept in memory as 32-bit float samples per channel. WAV files
    ''' are read directly, other formats through Debian's ffmpeg; export (WAV/MP3/FLAC/AIFF/OGG) goes
    ''' through ffmpeg, playback through a Debian player (aplay, mplayer with a null output as the
    ''' last choice, or ffplay). The control draws the waveform and the selection (mouse drag; a
    ''' double-click is reported). Events are raised on the caller's (UI) thread.
    ''' </summary>
    Public Class AudioSoundEditor
        Inherits Control

        Public Event SoundPlaybackDone As EventHandler
        Public Event SoundPlaybackPaused As EventHandler
        Public Event SoundPlaybackPlaying As EventHandler
        Public Event SoundPlaybackStopped As EventHandler
        Public Event SoundLoadingStarted As EventHandler
        Public Event SoundLoadingPerc As EventHandler(Of SoundLoadingPercEventArgs)
        Public Event SoundLoadingDone As EventHandler(Of SoundLoadingDoneEventArgs)
        Public Event WaveAnalysisStart As EventHandler
        Public Event WaveAnalysisPerc As EventHandler(Of WaveAnalysisPercEventArgs)
        Public Event WaveAnalysisDone As EventHandler(Of WaveAnalysisDoneEventArgs)
        Public Event WaveAnalyzerSpectralViewStart As EventHandler
        Public Event WaveAnalyzerSpectralViewPerc As EventHandler(Of WaveAnalyzerSpectralViewPercEventArgs)
        Public Event WaveAnalyzerSpectralViewDone As EventHandler(Of WaveAnalyzerSpectralViewDoneEventArgs)
        Public Event WaveAnalyzerSelectionChange As EventHandler(Of WaveAnalyzerSelectionChangeEventArgs)
        Public Event WaveAnalyzerDisplayRangeChange As EventHandler(Of WaveAnalyzerDisplayRangeChangeEventArgs)
        Public Event WaveAnalyzerMouseNotification As EventHandler(Of WaveAnalyzerMouseNotificationEventArgs)
        Public Event SoundExportStarted As EventHandler
        Public Event SoundExportPerc As EventHandler(Of SoundExportPercEventArgs)
        Public Event SoundExportDone As EventHandler(Of SoundExportDoneEventArgs)
        Public Event SoundEditStarted As EventHandler(Of SoundEditStartedEventArgs)
        Public Event SoundEditPerc As EventHandler(Of SoundEditPercEventArgs)
        Public Event SoundEditDone As EventHandler(Of SoundEditDoneEventArgs)
        Public Event AudioExtractFromVideoStart As EventHandler
        Public Event AudioExtractFromVideoPerc As EventHandler(Of AudioExtractFromVideoPercEventArgs)
        Public Event AudioExtractFromVideoDone As EventHandler(Of AudioExtractFromVideoDoneEventArgs)
        Public Event ConvertSoundFileStarted As EventHandler(Of ConvertSoundFileEventArgs)
        Public Event ConvertSoundFilePerc As EventHandler(Of ConvertSoundFilePercEventArgs)
        Public Event ConvertSoundFileDone As EventHandler(Of ConvertSoundFileDoneEventArgs)

        Friend m_Data As Single()() = {}          ' samples per channel, -1..1
        Private m_SampleRate As Integer = 44100
        Private m_Bits As Integer = 16
        Private ReadOnly m_Undo As New Stack(Of Single()())
        Private Shared s_Clip As Single()()         ' what WaveEdit_Copy copied (shared by all editors)
        Private m_LoadingMode As enumLoadingModes = enumLoadingModes.LOAD_MODE_NEW
        Private m_Caret As Integer
        Private m_Error As enumErrorCodes = enumErrorCodes.ERR_NOERROR
        Private m_Player As Process
        Private m_PlayFile As String = ""
        Private ReadOnly m_PlayWatch As New Stopwatch
        Private m_PlayStart As Integer
        Private m_PlayEnd As Integer
        Private WithEvents m_PlayTimer As New Timer With {.Interval = 50}
        Private m_DragFrom As Integer = -1

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            DisplayWaveformAnalyzer = New WaveformAnalyzer(Me)
            SoundComposer = New SoundComposerManager(Me)
            Effects = New EffectsManager(Me)
        End Sub

        Public ReadOnly Property DisplayWaveformAnalyzer As WaveformAnalyzer
        Public ReadOnly Property SoundComposer As SoundComposerManager
        Public ReadOnly Property EncodeFormats As New EncodeFormatsSettings
        Public ReadOnly Property Effects As EffectsManager

        ''' <summary>
        ''' InitEditor has an empty body in this stub, because the constructor already sets
        ''' everything up. The library's control has to be initialised through this call before it
        ''' is used.
        ''' </summary>
        Public Sub InitEditor()
        End Sub

        ''' <summary>
        ''' This stub ignores the argument. Edit pushes an undo copy onto m_Undo for every change
        ''' whatever is passed here. The library's control uses this call to switch undo management
        ''' on or off.
        ''' </summary>
        Public Sub UndoEnable(bEnable As Boolean)
        End Sub

        ''' <summary>
        ''' This stub ignores the mode: ReadWav keeps as many channels as the file has. The
        ''' library's control uses the mode to choose how multichannel sounds are downmixed when
        ''' they are loaded.
        ''' </summary>
        Public Sub MultiChannelLoadingModeSet(nMode As enumMultiChanDownmixModes)
        End Sub

        Public Sub EnableSoundPreloadForPlayback(bEnable As Boolean)
        End Sub

        ''' <summary>
        ''' This stub ignores the flag. LoadSound always raises WaveAnalysisStart, Perc and Done
        ''' after a successful load. The library's control runs the analysis on load only when this
        ''' has enabled it.
        ''' </summary>
        Public Sub EnableAutoWaveAnalysisOnLoad(bEnable As Boolean)
        End Sub

        ''' <summary>
        ''' This stub ignores the mode and always keeps the samples in memory in m_Data. The
        ''' library's control uses the store mode to choose between memory and a temporary file.
        ''' </summary>
        Public Sub SetStoreMode(nMode As enumStoreModes)
        End Sub

#Region "Sound"

        Private ReadOnly Property Frames As Integer
            Get
                Return If(m_Data.Length = 0, 0, m_Data(0).Length)
            End Get
        End Property

        Friend Function MsToFrame(nMs As Integer) As Integer
            Return CInt(Math.Max(0, Math.Min(Frames, CLng(nMs) * m_SampleRate \ 1000)))
        End Function

        Friend Function FrameToMs(nFrame As Long) As Integer
            Return CInt(nFrame * 1000 \ m_SampleRate)
        End Function

        Friend Sub NewSound(nSampleRate As Integer, nChannels As Integer)
            WavePlayer_Stop()
            m_SampleRate = nSampleRate
            m_Data = Enumerable.Range(0, nChannels).Select(Function(c) New Single() {}).ToArray()
            m_Undo.Clear()
            Invalidate()
        End Sub

        ''' <summary>Loads a sound file: WAV directly, anything else through ffmpeg.</summary>
        Public Sub LoadSound(sFileName As String)
            ' In this stub, loading is synchronous. SoundLoadingPerc and SoundLoadingDone, and the
            ' analysis events after a good load, are all raised before LoadSound returns. The
            ' library's control loads on a background thread and reports progress through these
            ' events afterwards.
            RaiseEvent SoundLoadingStarted(Me, EventArgs.Empty)
            Dim ok As Boolean = False
            Try
                WavePlayer_Stop()
                ok = ReadWav(sFileName)
                If Not ok AndAlso File.Exists(sFileName) Then
                    Dim tmp As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".wav")
                    If RunFfmpeg("-i """ & sFileName & """ -vn -c:a pcm_f32le -f wav """ & tmp & """") Then ok = ReadWav(tmp)
                    File.Delete(tmp)
                End If
            Catch ex As Exception
                ok = False
            End Try
            m_Error = If(ok, enumErrorCodes.ERR_NOERROR, enumErrorCodes.ERR_LOAD)
            If ok Then m_Undo.Clear() : DisplayWaveformAnalyzer.SetSelectedSection(False, 0, 0) : m_Caret = 0
            RaiseEvent SoundLoadingPerc(Me, New SoundLoadingPercEventArgs(100))
            RaiseEvent SoundLoadingDone(Me, New SoundLoadingDoneEventArgs(ok))
            If Not ok Then Return
            RaiseEvent WaveAnalysisStart(Me, EventArgs.Empty)
            RaiseEvent WaveAnalysisPerc(Me, New WaveAnalysisPercEventArgs(100))
            RaiseEvent WaveAnalysisDone(Me, New WaveAnalysisDoneEventArgs)
            Invalidate()
        End Sub

        ' RIFF/WAVE with PCM 8/16/24/32 bit or 32-bit float (also in the extensible header).
        Private Function ReadWav(sFileName As String) As Boolean
            Using r As New BinaryReader(File.OpenRead(sFileName))
                If r.BaseStream.Length < 12 OrElse New String(r.ReadChars(4)) <> "RIFF" Then Return False
                r.ReadInt32()
                If New String(r.ReadChars(4)) <> "WAVE" Then Return False
                Dim tag As Integer = 0, ch As Integer = 0, rate As Integer = 0, bits As Integer = 0
                Do While r.BaseStream.Position + 8 <= r.BaseStream.Length
                    Dim id As String = New String(r.ReadChars(4))
                    Dim size As Long = r.ReadUInt32()
                    Dim nextPos As Long = r.BaseStream.Position + size + (size And 1)
                    If id = "fmt " Then
                        tag = r.ReadInt16() : ch = r.ReadInt16() : rate = r.ReadInt32() : r.ReadInt32() : r.ReadInt16() : bits = r.ReadInt16()
                        If tag = &HFFFE AndAlso size >= 26 Then r.ReadInt16() : r.ReadInt16() : r.ReadInt32() : tag = r.ReadInt16()
                    ElseIf id = "data" Then
                        If ch <= 0 OrElse Not (tag = 1 AndAlso {8, 16, 24, 32}.Contains(bits) OrElse tag = 3 AndAlso bits = 32) Then Return False
                        Dim bytes() As Byte = r.ReadBytes(CInt(Math.Min(size, r.BaseStream.Length - r.BaseStream.Position)))
                        Dim bps As Integer = bits \ 8, n As Integer = bytes.Length \ (bps * ch)
                        Dim data(ch - 1)() As Single
                        For c As Integer = 0 To ch - 1
                            data(c) = New Single(n - 1) {}
                        Next
                        For i As Integer = 0 To n - 1
                            For c As Integer = 0 To ch - 1
                                Dim p As Integer = (i * ch + c) * bps
                                Select Case If(tag = 3, 0, bits)
                                    Case 0 : data(c)(i) = BitConverter.ToSingle(bytes, p)
                                    Case 8 : data(c)(i) = (bytes(p) - 128) / 128.0F
                                    Case 16 : data(c)(i) = BitConverter.ToInt16(bytes, p) / 32768.0F
                                    Case 24 : data(c)(i) = ((CInt(bytes(p + 2)) << 24 Or CInt(bytes(p + 1)) << 16 Or CInt(bytes(p)) << 8) >> 8) / 8388608.0F
                                    Case 32 : data(c)(i) = BitConverter.ToInt32(bytes, p) / 2147483648.0F
                                End Select
                            Next
                        Next
                        m_Data = data : m_SampleRate = rate : m_Bits = bits
                        Return True
                    End If
                    r.BaseStream.Position = nextPos
                Loop
            End Using
            Return False
        End Function

        Public Sub CloseSound()
            WavePlayer_Stop()
            m_Data = {}
            m_Undo.Clear()
            DisplayWaveformAnalyzer.SetSelectedSection(False, 0, 0)
            Invalidate()
        End Sub

        ''' <summary>Number of edits that can be undone; 0 when the sound is as loaded.</summary>
        Public ReadOnly Property IsChanged As Integer
            Get
                Return m_Undo.Count
            End Get
        End Property

        Public Function GetSoundDuration() As Integer
            Return FrameToMs(Frames)
        End Function

        Public ReadOnly Property Wave_Length As Integer
            Get
                Return GetSoundDuration()
            End Get
        End Property

        Public ReadOnly Property ErrorGet As enumErrorCodes
            Get
                Return m_Error
            End Get
        End Property

        Public Function GetSoundInfo(nInfo As enumSoundFileInfo) As Integer
            Select Case nInfo
                Case enumSoundFileInfo.SampleRate : Return m_SampleRate
                Case enumSoundFileInfo.BitsPerSample : Return m_Bits
                Case Else : Return m_Data.Length
            End Select
        End Function

        Public Sub SoundLoadingModeGet(ByRef nMode As enumLoadingModes)
            nMode = m_LoadingMode
        End Sub

        Public Function Wave_SetLoadingMode(nMode As enumLoadingModes) As enumErrorCodes
            m_LoadingMode = nMode
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Public Function Wave_ConvertDurationPosition(nMs As Integer, bAutoScroll As Boolean, bShowMs As Boolean) As String
            Dim t As TimeSpan = TimeSpan.FromMilliseconds(Math.Max(nMs, 0))
            Dim s As String = CInt(Math.Floor(t.TotalHours)).ToString("00") & ":" & t.Minutes.ToString("00") & ":" & t.Seconds.ToString("00")
            If bShowMs Then s &= "." & t.Milliseconds.ToString("000")
            Return s
        End Function

#End Region

#Region "Editing"

        ' Every edit keeps a copy for undo and reports SoundEditStarted/Perc/Done.
        Private Function Edit(action As Func(Of Single()(), Single()())) As enumErrorCodes
            If m_Data.Length = 0 Then Return enumErrorCodes.ERR_NOSOUND
            RaiseEvent SoundEditStarted(Me, New SoundEditStartedEventArgs)
            m_Undo.Push(m_Data)
            m_Data = action(m_Data)
            m_Error = enumErrorCodes.ERR_NOERROR
            RaiseEvent SoundEditPerc(Me, New SoundEditPercEventArgs(100))
            RaiseEvent SoundEditDone(Me, New SoundEditDoneEventArgs(True))
            Invalidate()
            Return enumErrorCodes.ERR_NOERROR
        End Function

        ' Frames a..b of every channel (b exclusive); -1 as the end means the end of the sound.
        Private Function Range(nBeginMs As Integer, nEndMs As Integer) As Integer()
            Dim a As Integer = MsToFrame(nBeginMs), b As Integer = If(nEndMs < 0, Frames, MsToFrame(nEndMs))
            Return {Math.Min(a, b), Math.Max(a, b)}
        End Function

        Private Shared Function Slice(src As Single()(), a As Integer, b As Integer) As Single()()
            Return src.Select(Function(x) x.Skip(a).Take(b - a).ToArray()).ToArray()
        End Function

        Public Function WaveEdit_Copy(nBeginMs As Integer, nEndMs As Integer) As enumErrorCodes
            If m_Data.Length = 0 Then Return enumErrorCodes.ERR_NOSOUND
            Dim r() As Integer = Range(nBeginMs, nEndMs)
            s_Clip = Slice(m_Data, r(0), r(1))
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Public Function WaveEdit_DeleteSelection(nBeginMs As Integer, nEndMs As Integer) As enumErrorCodes
            Dim r() As Integer = Range(nBeginMs, nEndMs)
            Return Edit(Function(d) d.Select(Function(x) x.Take(r(0)).Concat(x.Skip(r(1))).ToArray()).ToArray())
        End Function

        Public ReadOnly Property Wave_ClipboardIsEmpty As Boolean
            Get
                Return s_Clip Is Nothing OrElse s_Clip.Length = 0 OrElse s_Clip(0).Length = 0
            End Get
        End Property

        ''' <summary>Pastes the copied audio as set by Wave_SetLoadingMode: new sound, appended, or inserted at the caret.</summary>
        Public Function Wave_LoadFromClipboard() As enumErrorCodes
            If Wave_ClipboardIsEmpty Then Return enumErrorCodes.ERR_NOCLIPBOARD
            If m_Data.Length = 0 Then m_Data = s_Clip.Select(Function(x) New Single() {}).ToArray()
            Dim clip As Single()() = s_Clip
            Dim at As Integer = If(m_LoadingMode = enumLoadingModes.LOAD_MODE_INSERT, MsToFrame(m_Caret), If(m_LoadingMode = enumLoadingModes.LOAD_MODE_APPEND, Frames, 0))
            ' Each channel keeps its sound before and after `at` (a new sound keeps none); the pasted
            ' samples are held within -1..1.
            Return Edit(Function(d) d.Select(Function(x, c)
                                                 Dim kept() As Single = If(m_LoadingMode = enumLoadingModes.LOAD_MODE_NEW, New Single() {}, x)
                                                 Dim pasted = clip(Math.Min(c, clip.Length - 1)).Select(Function(v) Math.Max(-1.0F, Math.Min(1.0F, v)))
                                                 Return kept.Take(at).Concat(pasted).Concat(kept.Skip(at)).ToArray()
                                             End Function).ToArray())
        End Function

        Public Sub DisplayWaveformAnalyzer_SetCaretPositionInMs(nMs As Integer)
            m_Caret = Math.Max(0, nMs)
            Invalidate()
        End Sub

        Public Sub Wave_Undo()
            If m_Undo.Count = 0 Then Return
            RaiseEvent SoundEditStarted(Me, New SoundEditStartedEventArgs)
            m_Data = m_Undo.Pop()
            RaiseEvent SoundEditPerc(Me, New SoundEditPercEventArgs(100))
            RaiseEvent SoundEditDone(Me, New SoundEditDoneEventArgs(True))
            Invalidate()
        End Sub

        ''' <summary>Removes, in nBeginMs..nEndMs (-1 = to the end), every silence (below -40 dB) lasting at least nMinSilenceMs.</summary>
        Public Sub RemoveSilence(nBeginMs As Integer, nEndMs As Integer, nMinSilenceMs As Integer, nValue As Integer)
            Dim r() As Integer = Range(nBeginMs, nEndMs)
            Dim minFrames As Integer = MsToFrameUnclamped(nMinSilenceMs)
            Edit(Function(d)
                     Dim keep As New List(Of Integer)
                     Dim i As Integer = 0
                     Do While i < d(0).Length
                         Dim j As Integer = i
                         If i >= r(0) AndAlso i < r(1) Then
                             Do While j < r(1) AndAlso d.All(Function(x) Math.Abs(x(j)) < 0.01F)
                                 j += 1
                             Loop
                         End If
                         If j - i >= minFrames AndAlso j > i Then
                             i = j
                         Else
                             keep.Add(i) : i += 1
                         End If
                     Loop
                     Return d.Select(Function(x) keep.Select(Function(k) x(k)).ToArray()).ToArray()
                 End Function)
        End Sub

        Private Function MsToFrameUnclamped(nMs As Integer) As Integer
            Return CInt(CLng(nMs) * m_SampleRate \ 1000)
        End Function

        ''' <summary>Multiplies nBeginMs..nEndMs (-1 = to the end) by fGainDb decibels.</summary>
        Friend Sub Amplify(nBeginMs As Integer, nEndMs As Integer, fGainDb As Single)
            Dim r() As Integer = Range(nBeginMs, nEndMs)
            Dim g As Single = CSng(Math.Pow(10, fGainDb / 20))
            Edit(Function(d) d.Select(Function(x) x.Select(Function(v, k) If(k >= r(0) AndAlso k < r(1), Math.Max(-1.0F, Math.Min(1.0F, v * g)), v)).ToArray()).ToArray())
        End Sub

        ''' <summary>
        ''' This and the other three Stop methods have empty bodies in this stub. Here, loading,
        ''' editing and exporting finish before their calls return, so nothing is still running when
        ''' a Stop method is called. The library's control uses these methods to abort an operation
        ''' that is still in progress.
        ''' </summary>
        Public Sub StopSoundLoading()
        End Sub

        Public Sub StopWaveAnalysis()
        End Sub

        Public Sub StopSoundEdit()
        End Sub

        Public Sub StopSoundExport()
        End Sub

#End Region

#Region "Files and tools"

        ' Writes frames a..b as a WAV: 16-bit PCM, or 32-bit float.
        Private Sub WriteWav(sFileName As String, a As Integer, b As Integer, bFloat As Boolean)
            Dim ch As Integer = m_Data.Length, bps As Integer = If(bFloat, 4, 2), dataBytes As Integer = (b - a) * ch * bps
            Using w As New BinaryWriter(File.Create(sFileName))
                w.Write(System.Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + dataBytes) : w.Write(System.Text.Encoding.ASCII.GetBytes("WAVEfmt "))
                w.Write(16) : w.Write(CShort(If(bFloat, 3, 1))) : w.Write(CShort(ch)) : w.Write(m_SampleRate) : w.Write(m_SampleRate * ch * bps)
                w.Write(CShort(ch * bps)) : w.Write(CShort(bps * 8)) : w.Write(System.Text.Encoding.ASCII.GetBytes("data")) : w.Write(dataBytes)
                For i As Integer = a To b - 1
                    For c As Integer = 0 To ch - 1
                        If bFloat Then w.Write(m_Data(c)(i)) Else w.Write(CShort(Math.Round(Math.Max(-1.0F, Math.Min(1.0F, m_Data(c)(i))) * 32767)))
                    Next
                Next
            End Using
        End Sub

        Private Shared Function RunFfmpeg(sArguments As String) As Boolean
            Dim psi As New ProcessStartInfo("ffmpeg", "-v error -y " & sArguments) With {.UseShellExecute = False, .RedirectStandardError = True}
            Using p As Process = Process.Start(psi)
                p.StandardError.ReadToEnd()
                p.WaitForExit()
                Return p.ExitCode = 0
            End Using
        End Function

        ''' <summary>
        ''' Writes nStartMs..nEndMs to sFileName in EncodeFormats.ForSaving with that format's settings,
        ''' at nSampleRate and nChannels (0: as the sound), through ffmpeg. SoundExportDone reports
        ''' nResult 0 when the file was written.
        ''' </summary>
        Public Function ExportToFile(sFileName As String, nSampleRate As Integer, nChannels As Short, nStartMs As Integer, nEndMs As Integer) As enumErrorCodes
            If m_Data.Length = 0 Then Return enumErrorCodes.ERR_NOSOUND
            RaiseEvent SoundExportStarted(Me, EventArgs.Empty)
            Dim r() As Integer = Range(nStartMs, nEndMs)
            Dim tmp As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".wav")
            WriteWav(tmp, r(0), r(1), True)
            RaiseEvent SoundExportPerc(Me, New SoundExportPercEventArgs(50))
            Dim f As EncodeFormatsSettings = EncodeFormats
            Dim codec As String
            Select Case f.ForSaving
                Case enumEncodingFormats.MP3
                    codec = "-c:a libmp3lame " & If(f.MP3.EncodeMode = enumMp3EncodeModes.CBR, "-b:a " & If(f.MP3.Bitrate > 0, f.MP3.Bitrate, 128) & "k", If(f.MP3.EncodeMode = enumMp3EncodeModes.VBR, "-q:a 2", "-q:a 4")) & " -f mp3"
                Case enumEncodingFormats.FLAC
                    codec = "-c:a flac " & If(f.FLAC.EncodeMode = enumFLACEncodeModes.FLAC_24BIT, "-sample_fmt s32 -bits_per_raw_sample 24", "-sample_fmt s16") & " -f flac"
                Case enumEncodingFormats.AIFF
                    codec = "-c:a " & {"pcm_s8", "pcm_s16be", "pcm_s24be", "pcm_s32be"}(CInt(f.AIFF.EncodeMode)) & " -f aiff"
                Case enumEncodingFormats.OGG
                    codec = "-c:a libvorbis -q:a " & Math.Max(0, Math.Min(10, f.OGG.Quality)).ToString(Globalization.CultureInfo.InvariantCulture) & " -f ogg"
                Case Else
                    codec = "-c:a " & {"pcm_u8", "pcm_s16le", "pcm_s24le", "pcm_f32le"}(CInt(f.WAV.EncodeMode)) & " -f wav"
            End Select
            Dim ok As Boolean = RunFfmpeg("-i """ & tmp & """ " & If(nSampleRate > 0, "-ar " & nSampleRate & " ", "") & If(nChannels > 0, "-ac " & nChannels & " ", "") & codec & " """ & sFileName & """")
            File.Delete(tmp)
            m_Error = If(ok, enumErrorCodes.ERR_NOERROR, enumErrorCodes.ERR_EXPORT)
            RaiseEvent SoundExportPerc(Me, New SoundExportPercEventArgs(100))
            RaiseEvent SoundExportDone(Me, New SoundExportDoneEventArgs(If(ok, 0, CInt(m_Error))))
            Return enumErrorCodes.ERR_NOERROR
        End Function

#End Region

#Region "Playback"

        Public Function GetPlaybackStatus() As enumPlaybackStatus
            Return If(WavePlayer_IsActive, enumPlaybackStatus.PLAYBACK_PLAYING, enumPlaybackStatus.PLAYBACK_STOPPED)
        End Function

        Public ReadOnly Property WavePlayer_IsActive As Boolean
            Get
                Return m_Player IsNot Nothing
            End Get
        End Property

        ''' <summary>The playing position in ms (the caret when nothing plays).</summary>
        Public ReadOnly Property Wave_GetCurrentPlayPosition As Integer
            Get
                If Not WavePlayer_IsActive Then Return m_Caret
                Return CInt(Math.Min(m_PlayEnd, m_PlayStart + m_PlayWatch.ElapsedMilliseconds))
            End Get
        End Property

        ' The first Debian player found: aplay, mplayer (falls back to a null output without a sound card), ffplay.
        Private Shared Function PlayerCommand(sFile As String) As ProcessStartInfo
            For Each cmd As String() In {({"/usr/bin/aplay", "-q """ & sFile & """"}), ({"/usr/bin/mplayer", "-really-quiet -nolirc -vo null -ao alsa,pulse,null """ & sFile & """"}), ({"/usr/bin/ffplay", "-nodisp -autoexit -loglevel quiet """ & sFile & """"})}
                If File.Exists(cmd(0)) Then Return New ProcessStartInfo(cmd(0), cmd(1)) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True}
            Next
            Return Nothing
        End Function

        ''' <summary>Plays nStartMs..nEndMs (-1: to the end).</summary>
        Public Sub WavePlayer_Play(nStartMs As Integer, nEndMs As Integer)
            If m_Data.Length = 0 OrElse WavePlayer_IsActive Then Return
            Dim r() As Integer = Range(nStartMs, nEndMs)
            m_PlayFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".wav")
            WriteWav(m_PlayFile, r(0), r(1), False)
            Dim psi As ProcessStartInfo = PlayerCommand(m_PlayFile)
            If psi Is Nothing Then Return
            m_Player = Process.Start(psi)
            m_Player.StandardOutput.ReadToEndAsync() : m_Player.StandardError.ReadToEndAsync()
            m_PlayStart = FrameToMs(r(0)) : m_PlayEnd = FrameToMs(r(1))
            m_PlayWatch.Restart() : m_PlayTimer.Start()
            RaiseEvent SoundPlaybackPlaying(Me, EventArgs.Empty)
        End Sub

        Public Sub WavePlayer_Stop()
            If Not WavePlayer_IsActive Then Return
            Try
                If Not m_Player.HasExited Then m_Player.Kill()
            Catch
            End Try
            EndPlayback()
            RaiseEvent SoundPlaybackStopped(Me, EventArgs.Empty)
        End Sub

        Private Sub EndPlayback()
            m_PlayTimer.Stop() : m_PlayWatch.Stop()
            m_Player.Dispose() : m_Player = Nothing
            Try
                File.Delete(m_PlayFile)
            Catch
            End Try
            Invalidate()
        End Sub

        Private Sub m_PlayTimer_Tick(sender As Object, e As EventArgs) Handles m_PlayTimer.Tick
            If m_Player IsNot Nothing AndAlso m_Player.HasExited Then
                EndPlayback()
                RaiseEvent SoundPlaybackDone(Me, EventArgs.Empty)
            Else
                Invalidate()
            End If
        End Sub

#End Region

#Region "Display and mouse"

        Friend Sub RaiseSelectionChange(bAvailable As Boolean, nBeginMs As Integer, nEndMs As Integer)
            RaiseEvent WaveAnalyzerSelectionChange(Me, New WaveAnalyzerSelectionChangeEventArgs(bAvailable, nBeginMs, nEndMs))
        End Sub

        Private Function XToMs(x As Integer) As Integer
            Dim w As Integer = Math.Max(1, Width - DisplayWaveformAnalyzer.RightRuler)
            Return CInt(Math.Max(0, Math.Min(1.0, x / w)) * GetSoundDuration())
        End Function

        Private Function MsToX(nMs As Integer) As Single
            Return CSng(nMs / Math.Max(1, GetSoundDuration()) * (Width - DisplayWaveformAnalyzer.RightRuler))
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left OrElse m_Data.Length = 0 Then Return
            m_DragFrom = XToMs(e.X)
            m_Caret = m_DragFrom
            DisplayWaveformAnalyzer.SetSelectedSection(False, m_DragFrom, m_DragFrom)
            RaiseEvent WaveAnalyzerMouseNotification(Me, New WaveAnalyzerMouseNotificationEventArgs(enumMouseActions.OnLButtonDown, 0))
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If m_DragFrom < 0 OrElse e.Button <> MouseButtons.Left Then Return
            Dim nMs As Integer = XToMs(e.X)
            DisplayWaveformAnalyzer.SetSelectedSection(nMs <> m_DragFrom, Math.Min(m_DragFrom, nMs), Math.Max(m_DragFrom, nMs))
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            m_DragFrom = -1
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent WaveAnalyzerMouseNotification(Me, New WaveAnalyzerMouseNotificationEventArgs(enumMouseActions.OnLButtonDblClk, 0))
        End Sub

        ' Waveform (min/max per pixel column, one lane per channel), selection, caret, playing
        ' position and the time ruler, in the colours of the analyzer settings.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim a As WaveformAnalyzer = DisplayWaveformAnalyzer
            Dim g As Graphics = e.Graphics
            Dim waveW As Integer = Math.Max(1, Width - a.RightRuler), waveH As Integer = Math.Max(1, Height - a.BottomRuler)
            g.Clear(If(a.Wave.colorWaveBackground.IsEmpty, Color.Black, a.Wave.colorWaveBackground))
            Dim ruler As Color = If(a.Rulers.colorBackground.IsEmpty, Color.DimGray, a.Rulers.colorBackground)
            Using rb As New SolidBrush(ruler)
                g.FillRectangle(rb, waveW, 0, Width - waveW, Height)
                g.FillRectangle(rb, 0, waveH, Width, Height - waveH)
            End Using
            Dim ch As Integer = m_Data.Length, n As Integer = Frames
            Dim peakColor As Color = If(a.Wave.colorWaveLinePeak.IsEmpty, Color.FromArgb(70, 220, 160), a.Wave.colorWaveLinePeak)
            If ch > 0 AndAlso n > 0 Then
                Using pen As New Pen(peakColor)
                    Dim laneH As Single = CSng(waveH / ch)
                    For c As Integer = 0 To ch - 1
                        Dim mid As Single = laneH * c + laneH / 2
                        g.DrawLine(Pens.DimGray, 0, mid, waveW, mid)
                        For x As Integer = 0 To waveW - 1
                            Dim i0 As Integer = CInt(CLng(x) * n \ waveW), i1 As Integer = Math.Max(i0 + 1, CInt(CLng(x + 1) * n \ waveW))
                            Dim lo As Single = 0, hi As Single = 0
                            For i As Integer = i0 To Math.Min(n, i1) - 1 Step Math.Max(1, (i1 - i0) \ 64)
                                lo = Math.Min(lo, m_Data(c)(i)) : hi = Math.Max(hi, m_Data(c)(i))
                            Next
                            g.DrawLine(pen, x, mid - hi * laneH / 2, x, mid - lo * laneH / 2 + 1)
                        Next
                    Next
                End Using
                Dim sel As Boolean, s0 As Integer, s1 As Integer
                a.GetSelectedSection(sel, s0, s1)
                If sel Then
                    Using sb As New SolidBrush(Color.FromArgb(80, 255, 255, 255))
                        g.FillRectangle(sb, MsToX(s0), 0, Math.Max(1, MsToX(s1) - MsToX(s0)), waveH)
                    End Using
                End If
                Using caret As New Pen(If(a.General.colorPositionLine.IsEmpty, Color.Red, a.General.colorPositionLine)) With {.DashStyle = Drawing2D.DashStyle.Dash}
                    g.DrawLine(caret, MsToX(m_Caret), 0, MsToX(m_Caret), waveH)
                End Using
                If WavePlayer_IsActive Then g.DrawLine(Pens.Red, MsToX(Wave_GetCurrentPlayPosition), 0, MsToX(Wave_GetCurrentPlayPosition), waveH)
                Dim total As Integer = GetSoundDuration()
                Dim stepMs As Integer = {100, 250, 500, 1000, 2000, 5000, 10000, 15000, 30000, 60000, 120000, 300000, 600000}.Concat({600000}).First(Function(s) MsToX(s) >= Math.Max(40.0F, a.Rulers.fTimeTicksFrequencyInPix) * 2 OrElse s = 600000)
                Using tb As New SolidBrush(If(a.Rulers.colorText.IsEmpty, Color.White, a.Rulers.colorText))
                    For t As Integer = 0 To total Step stepMs
                        g.DrawLine(Pens.White, MsToX(t), waveH, MsToX(t), waveH + 4)
                        g.DrawString(Wave_ConvertDurationPosition(t, False, False).Substring(3), Font, tb, MsToX(t) + 1, waveH + 2)
                    Next
                End Using
            End If
        End Sub

#End Region

    End Class

End Namespace
