' Stand-in for the outside AudioSoundRecorder component: sound recording and audio-CD work, hosted in an invisible control.
Imports System.IO

Namespace AudioSoundRecorder

    ''' <summary>
    ''' Recorder and CD ripper. This stand-in keeps the recorder state and the settings it is given.
    ''' It offers one default input device and no CD drive; it does not capture sound or rip yet.
    ''' Events are raised on the caller's (UI) thread.
    ''' </summary>
    Public Class AudioSoundRecorder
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

        Private m_State As enumRecorderStates = enumRecorderStates.rsNone
        Private m_FileName As String = ""
        Private m_InputChannel As Integer
        Private m_InputVolume As Integer = 100

        Public Sub New()
            Visible = False
        End Sub

        Public ReadOnly Property EncodeFormats As New EncodeFormatsSettings
        Public ReadOnly Property GraphicBarsManager As New GraphicBars
        Public ReadOnly Property DisplayVUMeter As New VUMeterDisplay
        Public ReadOnly Property DisplaySpectrum As New SpectrumDisplay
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
                    Return enumAudioSoundRecorderState.enumAudioSoundRecorderState_Closed
                Case enumRecorderStates.rsRecord
                    Return enumAudioSoundRecorderState.enumAudioSoundRecorderState_Recording
                Case enumRecorderStates.rsPause
                    Return enumAudioSoundRecorderState.enumAudioSoundRecorderState_Paused
                Case Else
                    Return enumAudioSoundRecorderState.enumAudioSoundRecorderState_Stopped
            End Select
        End Function

        Public Function EnumInputDevices() As Integer
            Return 1
        End Function

        Public Function GetInputDevice(nDevice As Integer) As String
            Return "Default input"
        End Function

        Public Function EnumInputChannels(nDevice As Integer) As Integer
            Return 1
        End Function

        Public Function GetInputChannels(nDevice As Integer, nChannel As Integer) As String
            Return "Default"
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
            m_State = enumRecorderStates.rsOpen
            Return enumErrorCodes.enumErrorCode_NoError
        End Function

        Public Function SetInputChannel(nDevice As Integer, nChannel As Integer) As enumErrorCodes
            m_InputChannel = nChannel
            Return enumErrorCodes.enumErrorCode_NoError
        End Function

        ''' <summary>Input level 0..100; a negative value would mean unknown.</summary>
        Public Function GetInputVolume(nDevice As Integer, nChannel As Integer) As Integer
            Return m_InputVolume
        End Function

        Public Sub SetInputVolume(nDevice As Integer, nChannel As Integer, nValue As Integer)
            m_InputVolume = nValue
        End Sub

        Public Sub StartFromDirectSoundDevice(nDevice As Short, nChannel As Short, sFileName As String)
            m_FileName = sFileName
            m_State = enumRecorderStates.rsRecord
            RaiseEvent RecordingStarted(Me, EventArgs.Empty)
        End Sub

        Public Sub RecordPause()
            If m_State <> enumRecorderStates.rsRecord Then Return
            m_State = enumRecorderStates.rsPause
            RaiseEvent RecordingPaused(Me, EventArgs.Empty)
        End Sub

        Public Sub RecordResume()
            If m_State <> enumRecorderStates.rsPause Then Return
            m_State = enumRecorderStates.rsRecord
            RaiseEvent RecordingResumed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Ends a recording; the result tells whether the output file exists.</summary>
        Public Sub [Stop]()
            If m_State <> enumRecorderStates.rsRecord And m_State <> enumRecorderStates.rsPause Then Return
            m_State = enumRecorderStates.rsOpen
            RaiseEvent RecordingStopped(Me, New RecordingStoppedEventArgs(File.Exists(m_FileName)))
        End Sub

        Public Sub Reset()
        End Sub

        Public Sub CloseRecorder()
            m_State = enumRecorderStates.rsNone
        End Sub

        Public Sub Terminate()
            m_State = enumRecorderStates.rsNone
        End Sub

        Public Function ConvertTimeMS(nMs As Integer, bShowHours As Boolean, bShowMs As Boolean) As String
            Return FormatTime(nMs, bShowHours, bShowMs)
        End Function

#End Region

#Region "CD"

        Public Sub InitRecordingSystem()
        End Sub

        Public Sub InitCdPlayer()
        End Sub

        Public ReadOnly Property CDDrivesNumber As Short
            Get
                Return 0
            End Get
        End Property

        Public Function GetInputDrive(nDrive As Short) As String
            Return ""
        End Function

        Public Function GetCDStatus(nDrive As Short) As enumCdStatus
            Return enumCdStatus.enumStatusNoDriveFound
        End Function

        Public Sub CdDriveUnlock(nDrive As Short, nAction As enumCdActions)
        End Sub

        Public Sub CdPerformAction(nDrive As Short, nAction As enumCdActions)
        End Sub

        Public Function GetCdTracksCount(nDrive As Short) As Short
            Return 0
        End Function

        ''' <summary>Track length in seconds.</summary>
        Public Function GetCdTrackDuration(nDrive As Short, nTrack As Short) As Integer
            Return 0
        End Function

        Public Function GetCdTrackPathname(nDrive As Short, nTrack As Short) As String
            Return ""
        End Function

        Public Function GetFormattedTime(nMs As Integer, bShowHours As Boolean, bShowMs As Boolean) As String
            Return FormatTime(nMs, bShowHours, bShowMs)
        End Function

        ''' <summary>There is no network here: the list of disc-database servers is always empty.</summary>
        Public Sub CddbGetRemoteServersList()
            RaiseEvent CddbServersListAvailable(Me, New CddbServersListAvailableEventArgs(0))
        End Sub

        Public Sub CddbGetDiscInfo(nDrive As Short, nServer As Integer)
            RaiseEvent CddbAlbumInfoAvailable(Me, New CddbInfoEventArgs(nDrive, False))
        End Sub

        Public Function CddbGetAlbumInfo(nDrive As Short, nInfo As enumCddbAlbumInfo) As String
            Return ""
        End Function

        Public Function CddbGetTrackTitle(nDrive As Short, nTrack As Short) As String
            Return ""
        End Function

        Public Function CdCoverGetPictureFilename(nDrive As Short, nSize As enumCdCoverSizes) As String
            Return ""
        End Function

        Public Sub CdRippingSilenceDetectionEnable(bEnable As Boolean)
        End Sub

        Public Sub CdRippingNormalizationEnable(bEnable As Boolean, nValue1 As Integer, nValue2 As Integer, nValue3 As Integer)
        End Sub

        ''' <summary>Rips a track to sFileName plus ".mp3". Nothing can be ripped yet, so the rip ends at once, not completed.</summary>
        Public Sub CdRippingStart(nDrive As Short, nTrack As Short, sFileName As String)
            RaiseEvent CdRippingStarted(Me, New CdRippingEventArgs)
            RaiseEvent CdRippingStopped(Me, New CdRippingStoppedEventArgs(False))
        End Sub

        Public Sub CdRippingStop()
        End Sub

#End Region

        Private Shared Function FormatTime(nMs As Integer, bShowHours As Boolean, bShowMs As Boolean) As String
            Dim t As TimeSpan = TimeSpan.FromMilliseconds(Math.Max(nMs, 0))
            Dim s As String = If(bShowHours, CInt(Math.Floor(t.TotalHours)).ToString("00") & ":" & t.Minutes.ToString("00"), CInt(Math.Floor(t.TotalMinutes)).ToString("00")) & ":" & t.Seconds.ToString("00")
            If bShowMs Then s &= "." & t.Milliseconds.ToString("000")
            Return s
        End Function

    End Class

End Namespace
