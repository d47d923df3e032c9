' Stand-in for the outside AudioSoundEditor component: enums, settings structures, event arguments and helper objects.
Namespace AudioSoundEditor

    Public Enum enumErrorCodes
        ERR_NOERROR = 0
        NONE = 0
        ERR_LOAD = 1
        ERR_NOSOUND = 2
        ERR_NOCLIPBOARD = 3
        ERR_EXPORT = 4
    End Enum

    Public Enum enumLoadingModes
        LOAD_MODE_NEW
        LOAD_MODE_APPEND
        LOAD_MODE_INSERT
    End Enum

    Public Enum enumPlaybackStatus
        PLAYBACK_STOPPED
        PLAYBACK_PLAYING
    End Enum

    Public Enum enumMouseActions
        OnLButtonDown
        OnLButtonDblClk
    End Enum

    Public Enum enumSoundFileInfo
        SampleRate
        BitsPerSample
        Channels
    End Enum

    Public Enum enumEncodingFormats
        WAV
        MP3
        FLAC
        AIFF
        OGG
    End Enum

    Public Enum enumWavEncodeModes
        WAV_PCM_8BIT
        WAV_PCM_16BIT
        WAV_PCM_24BIT
        WAVE_IEEE_FLOAT
    End Enum

    Public Enum enumMp3EncodeModes
        CBR
        VBR
        Presets
    End Enum

    Public Enum enumMp3EncodePresets
        Medium
    End Enum

    Public Enum enumFLACEncodeModes
        FLAC_8BIT
        FLAC_16BIT
        FLAC_24BIT
    End Enum

    Public Enum enumAIFFEncodeModes
        AIFF_PCM_8BIT
        AIFF_PCM_16BIT
        AIFF_PCM_24BIT
        AIFF_PCM_32BIT
    End Enum

    Public Enum enumOggEncodeModes
        Quality
    End Enum

    Public Enum enumMultiChanDownmixModes
        dm_channel1
    End Enum

    Public Enum enumStoreModes
        sm_arrays
    End Enum

    Public Enum enumWaveformLineDashStyles
        dss_solid
        dss_dash
    End Enum

    Public Enum enumAnalyzerResolutions
        ares_high
    End Enum

    Public Enum enumWaveScrollbarType
        wst_thin
    End Enum

    Public Enum enumScrollbarWaveVisibleRangeType
        swrt_handle
    End Enum

    Public Enum enumTranspGlassType
        tgt_vista
    End Enum

    Public Enum enumWaveformSelectionMode
        wsm_setCurrent
    End Enum

    Public Enum enumWaveformStereoModes
        wsm_stereoSplitPeaks
    End Enum

    Public Enum enumVolumeScales
        vsc_linearDB
    End Enum

    Public Structure WANALYZER_GENERAL_SETTINGS
        Public bAutoRefresh As Boolean
        Public colorPlaybackLine As Color
        Public nPlaybackLineDashStyle As enumWaveformLineDashStyles
        Public nPlaybackLineWidth As Integer
        Public colorPositionLine As Color
        Public nPositionLineDashStyle As enumWaveformLineDashStyles
        Public bAppearance3d As Boolean
        Public nResolution As enumAnalyzerResolutions
    End Structure

    Public Structure WANALYZER_SCROLLBARS_SETTINGS
        Public bVisibleTop As Boolean
        Public bVisibleBottom As Boolean
        Public nHeightInPixels As Integer
        Public nType As enumWaveScrollbarType
        Public nVisibleRangeType As enumScrollbarWaveVisibleRangeType
        Public nVisibleRangeTranspGlassFactor As Integer
        Public colorVisibleRange As Color
        Public nTransparentGlassType As enumTranspGlassType
    End Structure

    Public Structure WANALYZER_WAVEFORM_SETTINGS
        Public nSelectionMode As enumWaveformSelectionMode
        Public nTransparentGlassType As enumTranspGlassType
        Public nStereoVisualizationMode As enumWaveformStereoModes
        Public bUseHalfColorsForPeaks As Boolean
        Public nWaveLineIntensityFactor As Integer
        Public colorWaveBackground As Color
        Public colorWaveLineCenter As Color
        Public colorWaveLinePeak As Color
    End Structure

    Public Structure WANALYZER_RULERS_SETTINGS
        Public colorBackground As Color
        Public colorTicks As Color
        Public colorText As Color
        Public bVisibleLeft As Boolean
        Public bVisibleRight As Boolean
        Public bVisibleTop As Boolean
        Public bVisibleBottom As Boolean
        Public bTicksLeft As Boolean
        Public bTicksRight As Boolean
        Public bTicksTop As Boolean
        Public bTicksBottom As Boolean
        Public nAmplitudeScale As enumVolumeScales
        Public nVertRulerWidthInPix As Integer
        Public nBottomRulerHeightInPix As Integer
        Public fTimeTicksFrequencyInPix As Single
    End Structure

    Public Class SoundLoadingPercEventArgs
        Inherits EventArgs
        Public ReadOnly nPercentage As Integer
        Public Sub New(nPercentage As Integer)
            Me.nPercentage = nPercentage
        End Sub
    End Class

    Public Class SoundLoadingDoneEventArgs
        Inherits EventArgs
        Public ReadOnly bResult As Boolean
        Public Sub New(bResult As Boolean)
            Me.bResult = bResult
        End Sub
    End Class

    Public Class WaveAnalysisPercEventArgs
        Inherits EventArgs
        Public ReadOnly nPercentage As Integer
        Public Sub New(nPercentage As Integer)
            Me.nPercentage = nPercentage
        End Sub
    End Class

    Public Class WaveAnalysisDoneEventArgs
        Inherits EventArgs
    End Class

    Public Class WaveAnalyzerSpectralViewPercEventArgs
        Inherits EventArgs
    End Class

    Public Class WaveAnalyzerSpectralViewDoneEventArgs
        Inherits EventArgs
    End Class

    Public Class WaveAnalyzerSelectionChangeEventArgs
        Inherits EventArgs
        Public ReadOnly bSelectionAvailable As Boolean
        Public ReadOnly nBeginPosInMs As Integer
        Public ReadOnly nEndPosInMs As Integer
        Public Sub New(bSelectionAvailable As Boolean, nBeginPosInMs As Integer, nEndPosInMs As Integer)
            Me.bSelectionAvailable = bSelectionAvailable
            Me.nBeginPosInMs = nBeginPosInMs
            Me.nEndPosInMs = nEndPosInMs
        End Sub
    End Class

    Public Class WaveAnalyzerDisplayRangeChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class WaveAnalyzerMouseNotificationEventArgs
        Inherits EventArgs
        Public ReadOnly nAction As enumMouseActions
        Public ReadOnly nFlags As Integer
        Public Sub New(nAction As enumMouseActions, nFlags As Integer)
            Me.nAction = nAction
            Me.nFlags = nFlags
        End Sub
    End Class

    Public Class SoundExportPercEventArgs
        Inherits EventArgs
        Public ReadOnly nPercentage As Integer
        Public Sub New(nPercentage As Integer)
            Me.nPercentage = nPercentage
        End Sub
    End Class

    ''' <summary>nResult 0 means the export succeeded.</summary>
    Public Class SoundExportDoneEventArgs
        Inherits EventArgs
        Public ReadOnly nResult As Integer
        Public Sub New(nResult As Integer)
            Me.nResult = nResult
        End Sub
    End Class

    Public Class SoundEditStartedEventArgs
        Inherits EventArgs
    End Class

    Public Class SoundEditPercEventArgs
        Inherits EventArgs
        Public ReadOnly nPercentage As Integer
        Public Sub New(nPercentage As Integer)
            Me.nPercentage = nPercentage
        End Sub
    End Class

    Public Class SoundEditDoneEventArgs
        Inherits EventArgs
        Public ReadOnly bResult As Boolean
        Public Sub New(bResult As Boolean)
            Me.bResult = bResult
        End Sub
    End Class

    Public Class AudioExtractFromVideoPercEventArgs
        Inherits EventArgs
    End Class

    Public Class AudioExtractFromVideoDoneEventArgs
        Inherits EventArgs
    End Class

    Public Class ConvertSoundFileEventArgs
        Inherits EventArgs
    End Class

    Public Class ConvertSoundFilePercEventArgs
        Inherits EventArgs
    End Class

    Public Class ConvertSoundFileDoneEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>Output encoders (AudioSoundEditor.EncodeFormats); the callers hand the objects to their own helpers.</summary>
    Public Class EncodeFormatsSettings
        Public ReadOnly Property WAV As New WavEncoder
        Public ReadOnly Property MP3 As New Mp3Encoder
        Public ReadOnly Property FLAC As New FlacEncoder
        Public ReadOnly Property AIFF As New AiffEncoder
        Public ReadOnly Property OGG As New OggEncoder
        Public Property ForSaving As enumEncodingFormats
    End Class

    Public Class WavEncoder
        Public Property EncodeMode As enumWavEncodeModes
    End Class

    Public Class Mp3Encoder
        Public Property EncodeMode As enumMp3EncodeModes
        Public Property Bitrate As Integer
        Public Property Preset As enumMp3EncodePresets
    End Class

    Public Class FlacEncoder
        Public Property EncodeMode As enumFLACEncodeModes
    End Class

    Public Class AiffEncoder
        Public Property EncodeMode As enumAIFFEncodeModes
    End Class

    Public Class OggEncoder
        Public Property EncodeMode As enumOggEncodeModes
        Public Property Quality As Single
    End Class

    ''' <summary>Sound effects (AudioSoundEditor.Effects); the callers hand the object to their own helpers.</summary>
    Public Class EffectsManager
        Private ReadOnly m_Owner As AudioSoundEditor

        Friend Sub New(owner As AudioSoundEditor)
            m_Owner = owner
        End Sub

        ''' <summary>Amplifies nStartMs..nEndMs (-1: to the end) by fGainDb decibels (an edit that can be undone).</summary>
        Public Sub Amplify(nStartMs As Integer, nEndMs As Integer, fGainDb As Single)
            m_Owner.Amplify(nStartMs, nEndMs, fGainDb)
        End Sub
    End Class

    ''' <summary>Builds new sounds (AudioSoundEditor.SoundComposer).</summary>
    Public Class SoundComposerManager
        Private ReadOnly m_Owner As AudioSoundEditor

        Friend Sub New(owner As AudioSoundEditor)
            m_Owner = owner
        End Sub

        ''' <summary>Starts a new empty sound with this format.</summary>
        Public Sub SetSampleFormat(nSampleRate As Integer, nChannels As Integer)
            m_Owner.NewSound(nSampleRate, nChannels)
        End Sub
    End Class

End Namespace

Namespace AudioSoundEditor.AudioDSPs.Filters
    ' Only imported by the callers.
    Friend Module FiltersPlaceholder
    End Module
End Namespace

Namespace AudioSoundEditorF4
    ' Only imported by the callers.
    Friend Module AudioSoundEditorF4Placeholder
    End Module
End Namespace
