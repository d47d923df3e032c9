' Stand-in for the outside AudioSoundEditor component: the wave editor control.
Namespace AudioSoundEditor

    ''' <summary>
    ''' Wave editor control. This stand-in keeps the sound's length, format, loading mode and change
    ''' count and the display state; it does not decode, play, edit or export sound yet. Events are
    ''' raised on the caller's (UI) thread.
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

        Private m_LengthMs As Integer
        Private m_SampleRate As Integer
        Private m_Channels As Integer
        Private m_Changed As Integer
        Private m_LoadingMode As enumLoadingModes = enumLoadingModes.LOAD_MODE_NEW

        Public Sub New()
            DisplayWaveformAnalyzer = New WaveformAnalyzer(Me)
            SoundComposer = New SoundComposerManager(Me)
        End Sub

        Public ReadOnly Property DisplayWaveformAnalyzer As WaveformAnalyzer
        Public ReadOnly Property SoundComposer As SoundComposerManager
        Public ReadOnly Property EncodeFormats As New EncodeFormatsSettings
        Public ReadOnly Property Effects As New EffectsManager

        Public Sub InitEditor()
        End Sub

        Public Sub UndoEnable(bEnable As Boolean)
        End Sub

        Public Sub MultiChannelLoadingModeSet(nMode As enumMultiChanDownmixModes)
        End Sub

        Public Sub EnableSoundPreloadForPlayback(bEnable As Boolean)
        End Sub

        Public Sub EnableAutoWaveAnalysisOnLoad(bEnable As Boolean)
        End Sub

        Public Sub SetStoreMode(nMode As enumStoreModes)
        End Sub

        Friend Sub NewSound(nSampleRate As Integer, nChannels As Integer)
            m_SampleRate = nSampleRate
            m_Channels = nChannels
            m_LengthMs = 0
            m_Changed = 0
        End Sub

        ''' <summary>Loads a sound file. Decoding is not available yet, so loading ends unsuccessfully.</summary>
        Public Sub LoadSound(sFileName As String)
            RaiseEvent SoundLoadingStarted(Me, EventArgs.Empty)
            RaiseEvent SoundLoadingDone(Me, New SoundLoadingDoneEventArgs(False))
        End Sub

        Public Sub CloseSound()
            m_LengthMs = 0
            m_Changed = 0
        End Sub

        ''' <summary>Number of changes since loading; 0 when unchanged.</summary>
        Public ReadOnly Property IsChanged As Integer
            Get
                Return m_Changed
            End Get
        End Property

        Public Function GetSoundDuration() As Integer
            Return m_LengthMs
        End Function

        Public ReadOnly Property Wave_Length As Integer
            Get
                Return m_LengthMs
            End Get
        End Property

        Public ReadOnly Property ErrorGet As enumErrorCodes
            Get
                Return enumErrorCodes.ERR_NOERROR
            End Get
        End Property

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

        Public Function GetPlaybackStatus() As enumPlaybackStatus
            Return enumPlaybackStatus.PLAYBACK_STOPPED
        End Function

        Public ReadOnly Property WavePlayer_IsActive As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property Wave_GetCurrentPlayPosition As Integer
            Get
                Return 0
            End Get
        End Property

        Public Sub WavePlayer_Stop()
        End Sub

        ''' <summary>Plays nStartMs..nEndMs (-1: to the end); this stand-in does not play yet.</summary>
        Public Sub WavePlayer_Play(nStartMs As Integer, nEndMs As Integer)
        End Sub

        Public ReadOnly Property Wave_ClipboardIsEmpty As Boolean
            Get
                Return True
            End Get
        End Property

        Public Function GetSoundInfo(nInfo As enumSoundFileInfo) As Integer
            Return 0
        End Function

        ''' <summary>Writes nStartMs..nEndMs in EncodeFormats.ForSaving; this stand-in has no sound to write yet and reports that through SoundExportDone.</summary>
        Public Function ExportToFile(sFileName As String, nSampleRate As Integer, nChannels As Short, nStartMs As Integer, nEndMs As Integer) As enumErrorCodes
            RaiseEvent SoundExportDone(Me, New SoundExportDoneEventArgs(1))
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Public Sub DisplayWaveformAnalyzer_SetCaretPositionInMs(nMs As Integer)
        End Sub

        Public Function WaveEdit_Copy(nBeginMs As Integer, nEndMs As Integer) As enumErrorCodes
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Public Function WaveEdit_DeleteSelection(nBeginMs As Integer, nEndMs As Integer) As enumErrorCodes
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Public Function Wave_LoadFromClipboard() As enumErrorCodes
            Return enumErrorCodes.ERR_NOERROR
        End Function

        Public Sub Wave_Undo()
        End Sub

        ''' <summary>Removes silence in nBeginMs..nEndMs (-1 = to the end).</summary>
        Public Sub RemoveSilence(nBeginMs As Integer, nEndMs As Integer, nMinSilenceMs As Integer, nValue As Integer)
        End Sub

        Public Sub StopSoundLoading()
        End Sub

        Public Sub StopWaveAnalysis()
        End Sub

        Public Sub StopSoundEdit()
        End Sub

        Public Sub StopSoundExport()
        End Sub

    End Class

End Namespace
