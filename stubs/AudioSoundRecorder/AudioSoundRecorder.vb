' Stand-in for the outside AudioSoundRecorder component: sound recording and audio-CD work, hosted in an invisible control.
Imports System.IO

Namespace AudioSoundRecorder

    ''' <summary>
    ''' Recorder and CD ripper. The sound card is a device, so "recording" reads a source the stand-in
    ''' names: the WAV (or any file ffmpeg reads) given by the environment variable
    ''' AUDIOSOUNDRECORDER_SOURCE, played in a loop, else a generated tone (2 s of sound, 1 s of silence).
    ''' The audio is written as real PCM in the chosen format (EncodeFormats.ResampleFrequency,
    ''' ResampleChannels, WAV.EncodeMode) at the pace of a clock; AUDIOSOUNDRECORDER_SPEED (default 1)
    ''' makes that clock run faster. The input volume (0..100) scales the samples.
    ''' Events are raised on the UI thread (a Windows Forms timer drives the clock).
    ''' </summary>
    Partial Public Class AudioSoundRecorder
        Inherits Control

        Public Event RecordingDuration As EventHandler(Of RecordingDurationEventArgs)
        Public Event RecordingStarted As EventHandler
        Public Event RecordingStopped As EventHandler(Of RecordingStoppedEventArgs)
        Public Event SpectrumValueChange As EventHandler
        Public Event RecordingPaused As EventHandler
        Public Event RecordingResumed As EventHandler
        Public Event VUMeterValueChange As EventHandler(Of VUMeterValueChangeEventArgs)
        Public Event CdPlayerStatusChanged As EventHandler(Of CdPlayerStatusChangedEventArgs)
        Public Event CddbServersListAvailable As EventHandler(Of CddbServersListAvailableEventArgs)
        Public Event CddbAlbumInfoAvailable As EventHandler(Of CddbInfoEventArgs)
        Public Event CdCoverPictureFileAvailableEx As EventHandler(Of CdCoverPictureFileAvailableExEventArgs)
        Public Event CdRippingPercentage As EventHandler(Of CdRippingPercEventArgs)
        Public Event CdRippingTrackExtractPercentage As EventHandler(Of CdRippingPercEventArgs)
        Public Event CdRippingNormalizePercentage As EventHandler(Of CdRippingPercEventArgs)
        Public Event CdRippingEncodePercentage As EventHandler(Of CdRippingPercEventArgs)
        Public Event CdRippingStarted As EventHandler(Of CdRippingEventArgs)
        Public Event CdRippingStopped As EventHandler(Of CdRippingStoppedEventArgs)

        ''' <summary>Environment variables naming the recording source and the clock speed.</summary>
        Public Const SourceVariable As String = "AUDIOSOUNDRECORDER_SOURCE"
        Public Const SpeedVariable As String = "AUDIOSOUNDRECORDER_SPEED"

        ' rsNone when idle (the window then lets the user change device and settings), rsRecord or rsPause.
        Private m_State As enumRecorderStates = enumRecorderStates.rsNone
        Private m_Opened As Boolean
        Private m_FileName As String = ""
        Private m_InputChannel As Integer
        Private m_InputVolume As Integer = 100

        Private WithEvents m_Clock As New Timer With {.Interval = 50}
        Private ReadOnly m_Watch As New Stopwatch
        Private m_Out As FileStream
        Private m_Source As Single()   ' interleaved, looped; Nothing = generated tone
        Private m_Rate As Integer
        Private m_Channels As Integer
        Private m_Mode As enumWavEncodeModes
        Private m_Speed As Double
        Private m_Produced As Long     ' frames taken from the source
        Private m_Written As Long      ' frames written to the file
        Private m_Triggered As Boolean ' sound-activated recording has heard sound
        Friend LastSamples As Single() = New Single() {}  ' first channel of the last chunk (spectrum)

        Public Sub New()
            Visible = False
            DisplaySpectrum = New SpectrumDisplay(Me)
        End Sub

        Public ReadOnly Property EncodeFormats As New EncodeFormatsSettings
        Public ReadOnly Property GraphicBarsManager As New GraphicBars
        Public ReadOnly Property DisplayVUMeter As New VUMeterDisplay
        Public ReadOnly Property DisplaySpectrum As SpectrumDisplay
        Public ReadOnly Property CoreAudioDevices As New CoreAudioDevicesManager

        Public Property IsSoundActivated As Boolean
        Public Property SoundActivatedDelay As Integer
        Public Property RecordingFormat As enumEncodingFormats
        Public Property VisualizationFormat As enumEncodingFormats
        Public Property PlaybackFormat As enumEncodingFormats
        Public Property CdDriveMonitoring As Boolean

#Region "Recorder"

        Public ReadOnly Property GetStates As enumRecorderStates
            Get
                Return m_State
            End Get
        End Property

        Public ReadOnly Property Status As enumRecorderStates
            Get
                Return m_State
            End Get
        End Property

        ''' <summary>The state as a number: 4 while recording, 1 while paused.</summary>
        Public ReadOnly Property RecorderState As Integer
            Get
                Return CInt(m_State)
            End Get
        End Property

        Public Function GetState() As enumAudioSoundRecorderState
            Select Case m_State
                Case enumRecorderStates.rsNone
                    Return If(m_Opened, enumAudioSoundRecorderState.enumAudioSoundRecorderState_Stopped, enumAudioSoundRecorderState.enumAudioSoundRecorderState_Closed)
                Case enumRecorderStates.rsRecord
                    Return enumAudioSoundRecorderState.enumAudioSoundRecorderState_Recording
                Case Else
                    Return enumAudioSoundRecorderState.enumAudioSoundRecorderState_Paused
            End Select
        End Function

        Private Shared ReadOnly Property SourceFile As String
            Get
                Return Environment.GetEnvironmentVariable(SourceVariable)
            End Get
        End Property

        ''' <summary>One input device: the stand-in's source.</summary>
        Public Function EnumInputDevices() As Integer
            ' This is a fixed count of one device. The real component returns the number of input
            ' devices found on the system.
            Return 1
        End Function

        Public Function GetInputDevice(nDevice As Integer) As String
            Return "Stand-in input (" & If(File.Exists(SourceFile), Path.GetFileName(SourceFile), "generated tone") & ")"
        End Function

        Public Function EnumInputChannels(nDevice As Integer) As Integer
            ' The channel count is fixed at one, named "Source" below, whatever the device; the
            ' real component reports the input channels the chosen device has.
            Return 1
        End Function

        Public Function GetInputChannels(nDevice As Integer, nChannel As Integer) As String
            Return "Source"
        End Function

        Public Function GetInputChannel(nDevice As Integer) As Integer
            Return m_InputChannel
        End Function

        ''' <summary>0 means the device has only its default format.</summary>
        Public Function EnumInputFormats(nDevice As Integer) As Integer
            Return 0
        End Function

        Public Function GetInputFormats(nDevice As Integer, nFormat As Integer) As String
            Return ""
        End Function

        Public Function OpenRecorder(nDevice As Integer) As enumErrorCodes
            ' The call never opens a device and always reports success; it only marks the recorder
            ' as opened, which GetState reads. Opening a real input device can fail and return an
            ' error code.
            m_Opened = True
            Return enumErrorCodes.enumErrorCode_NoError
        End Function

        Public Function SetInputChannel(nDevice As Integer, nChannel As Integer) As enumErrorCodes
            m_InputChannel = nChannel
            Return enumErrorCodes.enumErrorCode_NoError
        End Function

        ''' <summary>Input level 0..100; the samples are scaled by it.</summary>
        Public Function GetInputVolume(nDevice As Integer, nChannel As Integer) As Integer
            Return m_InputVolume
        End Function

        Public Sub SetInputVolume(nDevice As Integer, nChannel As Integer, nValue As Integer)
            m_InputVolume = Math.Max(0, Math.Min(100, nValue))
        End Sub

        ''' <summary>Starts writing the source to sFileName as a WAV in the EncodeFormats format.</summary>
        Public Sub StartFromDirectSoundDevice(nDevice As Short, nChannel As Short, sFileName As String)
            m_FileName = sFileName
            m_Rate = If(EncodeFormats.ResampleFrequency > 0, EncodeFormats.ResampleFrequency, 44100)
            m_Channels = If(EncodeFormats.ResampleChannels > 0, CInt(EncodeFormats.ResampleChannels), 2)
            m_Mode = EncodeFormats.WAV.EncodeMode
            m_Speed = Val(Environment.GetEnvironmentVariable(SpeedVariable))
            If m_Speed <= 0 Then m_Speed = 1
            m_Source = If(File.Exists(SourceFile), Decode(SourceFile, m_Rate, m_Channels), Nothing)
            If m_Source IsNot Nothing AndAlso m_Source.Length < m_Channels Then m_Source = Nothing
            m_Produced = 0 : m_Written = 0 : m_Triggered = Not IsSoundActivated
            m_Out = New FileStream(sFileName, FileMode.Create, FileAccess.Write)
            WriteHeader()
            m_State = enumRecorderStates.rsRecord
            m_Watch.Reset() : m_Watch.Start() : m_Clock.Start()
            RaiseEvent RecordingStarted(Me, EventArgs.Empty)
        End Sub

        Public Sub RecordPause()
            If m_State <> enumRecorderStates.rsRecord Then Return
            m_State = enumRecorderStates.rsPause
            m_Watch.Stop()
            RaiseEvent RecordingPaused(Me, EventArgs.Empty)
        End Sub

        Public Sub RecordResume()
            If m_State <> enumRecorderStates.rsPause Then Return
            m_State = enumRecorderStates.rsRecord
            m_Watch.Start()
            RaiseEvent RecordingResumed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Ends a recording; the result tells whether any audio was written.</summary>
        Public Sub [Stop]()
            If m_State <> enumRecorderStates.rsRecord And m_State <> enumRecorderStates.rsPause Then Return
            m_Clock.Stop() : m_Watch.Stop()
            m_State = enumRecorderStates.rsNone
            WriteHeader()
            m_Out.Close() : m_Out = Nothing
            RaiseEvent VUMeterValueChange(Me, New VUMeterValueChangeEventArgs(0, 0))
            RaiseEvent RecordingStopped(Me, New RecordingStoppedEventArgs(File.Exists(m_FileName) AndAlso m_Written > 0))
        End Sub

        Public Sub Reset()
        End Sub

        Public Sub CloseRecorder()
            m_Opened = False
        End Sub

        Public Sub Terminate()
            m_Opened = False
        End Sub

        Public Function ConvertTimeMS(nMs As Integer, bShowHours As Boolean, bShowMs As Boolean) As String
            Return FormatTime(nMs, bShowHours, bShowMs)
        End Function

        ' Takes from the source what the clock says has passed, writes it and reports levels and length.
        Private Sub m_Clock_Tick(sender As Object, e As EventArgs) Handles m_Clock.Tick
            If m_State <> enumRecorderStates.rsRecord Then Return
            Dim target As Long = CLng(m_Watch.Elapsed.TotalSeconds * m_Speed * m_Rate)
            Dim n As Integer = CInt(Math.Max(0, target - m_Produced))
            If n = 0 Then Return
            Dim buf(n * m_Channels - 1) As Single
            Dim gain As Single = m_InputVolume / 100.0F
            For i As Integer = 0 To n - 1
                For c As Integer = 0 To m_Channels - 1
                    buf(i * m_Channels + c) = gain * NextSample(m_Produced + i, c)
                Next
            Next
            m_Produced += n
            Dim first As Integer = 0
            If Not m_Triggered Then
                ' Sound-activated: nothing is kept until the input gets louder than about -26 dB.
                first = n
                For i As Integer = 0 To buf.Length - 1
                    If Math.Abs(buf(i)) >= 0.05F Then first = i \ m_Channels : m_Triggered = True : Exit For
                Next
            End If
            WriteFrames(buf, first, n - first)
            Dim peak(1) As Single
            LastSamples = New Single(Math.Min(n, 1024) - 1) {}
            For i As Integer = first To n - 1
                For c As Integer = 0 To m_Channels - 1
                    peak(Math.Min(c, 1)) = Math.Max(peak(Math.Min(c, 1)), Math.Abs(buf(i * m_Channels + c)))
                Next
                If i >= n - LastSamples.Length Then LastSamples(i - (n - LastSamples.Length)) = buf(i * m_Channels)
            Next
            If m_Channels = 1 Then peak(1) = peak(0)
            RaiseEvent VUMeterValueChange(Me, New VUMeterValueChangeEventArgs(CInt(peak(0) * 32767), CInt(peak(1) * 32767)))
            RaiseEvent SpectrumValueChange(Me, EventArgs.Empty)
            If m_State = enumRecorderStates.rsRecord Then RaiseEvent RecordingDuration(Me, New RecordingDurationEventArgs(CInt(m_Written * 1000 \ m_Rate)))
        End Sub

        ' Sample of frame nFrame, channel c: the looped source, or 440/660 Hz for 2 s then 1 s of silence.
        Private Function NextSample(nFrame As Long, c As Integer) As Single
            If m_Source IsNot Nothing Then Return m_Source(CInt((nFrame * m_Channels + c) Mod (m_Source.Length - m_Source.Length Mod m_Channels)))
            Dim t As Double = nFrame / m_Rate
            If t Mod 3.0 >= 2.0 Then Return 0
            Return CSng(0.5 * Math.Sin(2 * Math.PI * If(c = 0, 440, 660) * t))
        End Function

        ' Decodes a file to interleaved 32-bit float samples at this rate and channel count (Debian's ffmpeg).
        Private Shared Function Decode(sFile As String, nRate As Integer, nChannels As Integer) As Single()
            Dim psi As New ProcessStartInfo("ffmpeg", "-v error -i """ & sFile & """ -f f32le -ar " & nRate & " -ac " & nChannels & " -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            Using p As Process = Process.Start(psi), ms As New MemoryStream
                p.StandardError.ReadToEndAsync()
                p.StandardOutput.BaseStream.CopyTo(ms)
                p.WaitForExit()
                Dim bytes() As Byte = ms.ToArray()
                Dim samples(bytes.Length \ 4 - 1) As Single
                Buffer.BlockCopy(bytes, 0, samples, 0, samples.Length * 4)
                Return samples
            End Using
        End Function

        Private ReadOnly Property BitsPerSample As Integer
            Get
                Return {8, 16, 24, 32}(CInt(m_Mode))
            End Get
        End Property

        ' RIFF header; written again with the sizes when the recording stops.
        Private Sub WriteHeader()
            Dim dataBytes As Long = m_Written * m_Channels * (BitsPerSample \ 8)
            m_Out.Position = 0
            Dim w As New BinaryWriter(m_Out)
            w.Write(System.Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(CInt(36 + dataBytes)) : w.Write(System.Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16) : w.Write(CShort(If(m_Mode = enumWavEncodeModes.WAV_ENCODE_FLOAT32, 3, 1))) : w.Write(CShort(m_Channels)) : w.Write(m_Rate)
            w.Write(m_Rate * m_Channels * (BitsPerSample \ 8)) : w.Write(CShort(m_Channels * (BitsPerSample \ 8))) : w.Write(CShort(BitsPerSample))
            w.Write(System.Text.Encoding.ASCII.GetBytes("data")) : w.Write(CInt(dataBytes))
            w.Flush()
            m_Out.Position = m_Out.Length
        End Sub

        Private Sub WriteFrames(buf As Single(), nFirst As Integer, nCount As Integer)
            If nCount <= 0 Then Return
            Dim w As New BinaryWriter(m_Out)
            For i As Integer = nFirst * m_Channels To (nFirst + nCount) * m_Channels - 1
                Dim x As Single = Math.Max(-1.0F, Math.Min(1.0F, buf(i)))
                Select Case m_Mode
                    Case enumWavEncodeModes.WAV_ENCODE_PCM_U8 : w.Write(CByte(Math.Round(x * 127 + 128)))
                    Case enumWavEncodeModes.WAV_ENCODE_PCM_S16 : w.Write(CShort(Math.Round(x * 32767)))
                    Case enumWavEncodeModes.WAV_ENCODE_PCM_S24
                        Dim v As Integer = CInt(Math.Round(x * 8388607))
                        w.Write(CByte(v And &HFF)) : w.Write(CByte((v >> 8) And &HFF)) : w.Write(CByte((v >> 16) And &HFF))
                    Case Else : w.Write(x)
                End Select
            Next
            w.Flush()
            m_Written += nCount
        End Sub

#End Region


        Public Sub InitRecordingSystem()
        End Sub

        Private Shared Function FormatTime(nMs As Integer, bShowHours As Boolean, bShowMs As Boolean) As String
            Dim t As TimeSpan = TimeSpan.FromMilliseconds(Math.Max(nMs, 0))
            Dim s As String = If(bShowHours, CInt(Math.Floor(t.TotalHours)).ToString("00") & ":" & t.Minutes.ToString("00"), CInt(Math.Floor(t.TotalMinutes)).ToString("00")) & ":" & t.Seconds.ToString("00")
            If bShowMs Then s &= "." & t.Milliseconds.ToString("000")
            Return s
        End Function

    End Class

End Namespace
