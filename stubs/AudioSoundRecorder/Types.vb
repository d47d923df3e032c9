' Stand-in for the outside AudioSoundRecorder component: enums, structure, event arguments and helper objects.
Namespace AudioSoundRecorder

    Public Enum enumRecorderStates
        rsNone = 0
        rsPause = 1
        rsOpen = 2
        rsPlay = 3
        rsRecord = 4
        RECORD_STATUS_RECORD_PAUSED = rsPause
    End Enum

    Public Enum enumAudioSoundRecorderState
        enumAudioSoundRecorderState_Closed
        enumAudioSoundRecorderState_Stopped
        enumAudioSoundRecorderState_Recording
        enumAudioSoundRecorderState_Paused
    End Enum

    Public Enum enumErrorCodes
        enumErrorCode_NoError = 0
    End Enum

    Public Enum enumEncodingFormats
        enumEncodingFormat_PCM_Normal
        ENCODING_FORMAT_WAV
        ENCODING_FORMAT_MP3
    End Enum

    Public Enum enumResampleModes
        RESAMPLE_MODE_CUSTOM_FREQUENCY
    End Enum

    Public Enum enumWavEncodeModes
        WAV_ENCODE_PCM_U8
        WAV_ENCODE_PCM_S16
        WAV_ENCODE_PCM_S24
        WAV_ENCODE_FLOAT32
    End Enum

    Public Enum enumMp3EncodeModes
        MP3_ENCODE_PRESETS
    End Enum

    Public Enum enumMp3EncodePresets
        MP3_PRESET_STANDARD
    End Enum

    Public Enum enumGraphicBarOrientations
        GRAPHIC_BAR_ORIENT_VERTICAL
        enumGraphicBarOrientation_LeftToRight
    End Enum

    ' The caller fills the track list for enumStatusDriveBusy or enumStatusNoDisc and opens the tray
    ' for CD_STATUS_READY or CD_STATUS_NOT_READY, so these two pairs share their values.
    Public Enum enumCdStatus
        CdNone = 0
        enumStatusNoDriveFound = 1
        enumStatusDiscEjected = 2
        enumStatusNoDisc = 3
        enumStatusDriveBusy = 4
        CD_STATUS_NOT_READY = enumStatusNoDisc
        CD_STATUS_READY = enumStatusDriveBusy
    End Enum

    Public Enum enumCdActions
        CD_ACTION_OPEN
        CD_ACTION_CLOSE
        enumReadCdGetTitles
    End Enum

    Public Enum enumCdCoverSizes
        CdCoverSizePixel120
    End Enum

    Public Enum enumCddbAlbumInfo
        CD_ARTIST
        CD_ALBUM
        CD_GENRE
        CD_YEAR
    End Enum

    Public Structure GRAPHIC_BAR_SETTINGS
        Public bAutomaticDrop As Boolean
        Public nOrientation As enumGraphicBarOrientations
    End Structure

    Public Class RecordingDurationEventArgs
        Inherits EventArgs
        Public ReadOnly nDuration As Integer
        Public Sub New(nDuration As Integer)
            Me.nDuration = nDuration
        End Sub
    End Class

    Public Class RecordingStoppedEventArgs
        Inherits EventArgs
        Public ReadOnly bResult As Boolean
        Public Sub New(bResult As Boolean)
            Me.bResult = bResult
        End Sub
    End Class

    Public Class VUMeterValueChangeEventArgs
        Inherits EventArgs
        Public ReadOnly nPeakLeft As Integer
        Public ReadOnly nPeakRight As Integer
        Public Sub New(nPeakLeft As Integer, nPeakRight As Integer)
            Me.nPeakLeft = nPeakLeft
            Me.nPeakRight = nPeakRight
        End Sub
    End Class

    Public Class CdPlayerStatusChangedEventArgs
        Inherits EventArgs
        Public ReadOnly nCdDriveIndex As Short
        Public Sub New(nCdDriveIndex As Short)
            Me.nCdDriveIndex = nCdDriveIndex
        End Sub
    End Class

    Public Class CddbServersListAvailableEventArgs
        Inherits EventArgs
        Public ReadOnly nServersCount As Integer
        Public Sub New(nServersCount As Integer)
            Me.nServersCount = nServersCount
        End Sub
    End Class

    Public Class CddbInfoEventArgs
        Inherits EventArgs
        Public ReadOnly nCdDriveIndex As Short
        Public ReadOnly bSuccess As Boolean
        Public Sub New(nCdDriveIndex As Short, bSuccess As Boolean)
            Me.nCdDriveIndex = nCdDriveIndex
            Me.bSuccess = bSuccess
        End Sub
    End Class

    Public Class CdCoverPictureFileAvailableExEventArgs
        Inherits EventArgs
        Public ReadOnly nCdDriveIndex As Short
        Public ReadOnly nSize As enumCdCoverSizes
        Public Sub New(nCdDriveIndex As Short, nSize As enumCdCoverSizes)
            Me.nCdDriveIndex = nCdDriveIndex
            Me.nSize = nSize
        End Sub
    End Class

    Public Class CdRippingEventArgs
        Inherits EventArgs
    End Class

    Public Class CdRippingPercEventArgs
        Inherits EventArgs
        Public ReadOnly nCdRippingPercentage As Integer
        Public Sub New(nCdRippingPercentage As Integer)
            Me.nCdRippingPercentage = nCdRippingPercentage
        End Sub
    End Class

    Public Class CdRippingStoppedEventArgs
        Inherits EventArgs
        Public ReadOnly bCompleted As Boolean
        Public Sub New(bCompleted As Boolean)
            Me.bCompleted = bCompleted
        End Sub
    End Class

    ''' <summary>Encoder settings for recording and ripping (AudioSoundRecorder.EncodeFormats).</summary>
    Public Class EncodeFormatsSettings
        Public Property ForRecording As enumEncodingFormats
        Public Property ResampleMode As enumResampleModes
        Public Property ResampleFrequency As Integer
        Public Property ResampleChannels As Short
        Public ReadOnly Property WAV As New WavEncodeSettings
        Public ReadOnly Property MP3 As New Mp3EncodeSettings
    End Class

    Public Class WavEncodeSettings
        Public Property EncodeMode As enumWavEncodeModes
    End Class

    Public Class Mp3EncodeSettings
        Public Property EncodeMode As enumMp3EncodeModes
        Public Property Preset As enumMp3EncodePresets

        ''' <summary>Number of output sample rates for a device and input format; 0 when none are known.</summary>
        Public Function EnumSampleRateEx(nDevice As Integer, nFormat As Integer) As Integer
            Return 0
        End Function

        Public Function GetSampleRateEx(nDevice As Integer, nFormat As Integer, nIndex As Integer) As Integer
            Return 0
        End Function
    End Class

    ''' <summary>Level bars (VU meter and spectrum bands). The stand-in draws no bars yet and hands out IntPtr.Zero.</summary>
    Public Class GraphicBars
        Public Function Create(hWndParent As IntPtr, nLeft As Integer, nTop As Integer, nWidth As Integer, nHeight As Integer) As IntPtr
            Return IntPtr.Zero
        End Function

        Public Function Add(frmParent As Form, nLeft As Integer, nTop As Integer, nWidth As Integer, nHeight As Integer) As IntPtr
            Return IntPtr.Zero
        End Function

        Public Sub SetRange(hBar As IntPtr, nMin As Integer, nMax As Integer)
        End Sub

        Public Sub SetLevelRange(hBar As IntPtr, nMin As Integer, nMax As Integer)
        End Sub

        Public Sub GetGraphicalSettings(hBar As IntPtr, ByRef settings As GRAPHIC_BAR_SETTINGS)
        End Sub

        Public Sub SetGraphicalSettings(hBar As IntPtr, settings As GRAPHIC_BAR_SETTINGS)
        End Sub

        Public Sub GetSettings(hBar As IntPtr, ByRef settings As GRAPHIC_BAR_SETTINGS)
        End Sub

        Public Sub SetSettings(hBar As IntPtr, settings As GRAPHIC_BAR_SETTINGS)
        End Sub

        Public Sub SetBar(hBar As IntPtr, nValue As Integer)
        End Sub
    End Class

    Public Class VUMeterDisplay
        Public Sub Create(hWnd As IntPtr)
        End Sub
    End Class

    Public Class SpectrumDisplay
        Public Sub Create(hWnd As IntPtr)
        End Sub

        ''' <summary>Fills bands 0..nBands of the buffer with levels; the stand-in leaves them as they are.</summary>
        Public Sub GetTable(buffer As Short(), nBands As Integer)
        End Sub
    End Class

    Public Class CoreAudioDevicesManager
        Public Sub SetException(sExceptionName As String)
        End Sub
    End Class

End Namespace

Namespace AudioSoundRecorder.JobManager
    ' Only imported by the callers.
    Friend Module JobManagerPlaceholder
    End Module
End Namespace

Namespace AudioSoundRecorderF4
    ' Only imported by the callers.
    Friend Module AudioSoundRecorderF4Placeholder
    End Module
End Namespace
