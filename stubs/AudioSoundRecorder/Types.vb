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

    ''' <summary>
    ''' Level bars (VU meter and spectrum bands): small owner-drawn controls placed on the window
    ''' given, in front of its other controls. A handle is the bar control's window handle; a bar at
    ''' level 0 is hidden.
    ''' </summary>
    Public Class GraphicBars
        Private ReadOnly m_Bars As New Dictionary(Of IntPtr, LevelBar)

        Public Function Create(hWndParent As IntPtr, nLeft As Integer, nTop As Integer, nWidth As Integer, nHeight As Integer) As IntPtr
            Return Add(Control.FromHandle(hWndParent), nLeft, nTop, nWidth, nHeight)
        End Function

        Public Function Add(frmParent As Control, nLeft As Integer, nTop As Integer, nWidth As Integer, nHeight As Integer) As IntPtr
            If frmParent Is Nothing Then Return IntPtr.Zero
            Dim bar As New LevelBar With {.Bounds = New Rectangle(nLeft, nTop, nWidth, nHeight), .Visible = False}
            frmParent.Controls.Add(bar)
            bar.BringToFront()
            m_Bars(bar.Handle) = bar
            Return bar.Handle
        End Function

        Public Sub SetRange(hBar As IntPtr, nMin As Integer, nMax As Integer)
            If m_Bars.ContainsKey(hBar) Then m_Bars(hBar).Maximum = nMax
        End Sub

        Public Sub SetLevelRange(hBar As IntPtr, nMin As Integer, nMax As Integer)
            SetRange(hBar, nMin, nMax)
        End Sub

        Public Sub GetGraphicalSettings(hBar As IntPtr, ByRef settings As GRAPHIC_BAR_SETTINGS)
            If m_Bars.ContainsKey(hBar) Then settings = m_Bars(hBar).Settings
        End Sub

        Public Sub SetGraphicalSettings(hBar As IntPtr, settings As GRAPHIC_BAR_SETTINGS)
            If m_Bars.ContainsKey(hBar) Then m_Bars(hBar).Settings = settings
        End Sub

        Public Sub GetSettings(hBar As IntPtr, ByRef settings As GRAPHIC_BAR_SETTINGS)
            GetGraphicalSettings(hBar, settings)
        End Sub

        Public Sub SetSettings(hBar As IntPtr, settings As GRAPHIC_BAR_SETTINGS)
            SetGraphicalSettings(hBar, settings)
        End Sub

        Public Sub SetBar(hBar As IntPtr, nValue As Integer)
            If Not m_Bars.ContainsKey(hBar) Then Return
            Dim bar As LevelBar = m_Bars(hBar)
            bar.Value = nValue
            bar.Visible = nValue > 0
            bar.Invalidate()
        End Sub
    End Class

    ''' <summary>One level bar: fills from the left (wide bars) or from the bottom (tall bars).</summary>
    Public Class LevelBar
        Inherits Control
        Public Maximum As Integer = 100
        Public Value As Integer
        Public Settings As GRAPHIC_BAR_SETTINGS

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
            BackColor = Color.Black
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim f As Single = Math.Max(0, Math.Min(1.0F, CSng(Value / Math.Max(1, Maximum))))
            Dim level As Color = If(f > 0.9F, Color.Red, If(f > 0.7F, Color.Yellow, Color.LimeGreen))
            Using b As New SolidBrush(level)
                If Width >= Height Then
                    e.Graphics.FillRectangle(b, 0, 0, f * Width, Height)
                Else
                    e.Graphics.FillRectangle(b, 1, Height - f * Height, Width - 2, f * Height)
                End If
            End Using
        End Sub
    End Class

    Public Class VUMeterDisplay
        Public Sub Create(hWnd As IntPtr)
        End Sub
    End Class

    ''' <summary>Spectrum of the last recorded chunk: band levels 0..100 (-60..0 dB), log-spaced from 50 Hz.</summary>
    Public Class SpectrumDisplay
        Private ReadOnly m_Owner As AudioSoundRecorder

        Friend Sub New(owner As AudioSoundRecorder)
            m_Owner = owner
        End Sub

        Public Sub Create(hWnd As IntPtr)
        End Sub

        ''' <summary>Fills bands 0..nBands of the buffer with levels (Goertzel filter per band).</summary>
        Public Sub GetTable(buffer As Short(), nBands As Integer)
            Dim x() As Single = m_Owner.LastSamples
            Dim rate As Integer = Math.Max(8000, m_Owner.EncodeFormats.ResampleFrequency)
            For b As Integer = 0 To Math.Min(nBands, buffer.Length - 1)
                Dim freq As Double = 50 * Math.Pow(Math.Min(16000, rate / 2) / 50, b / Math.Max(1, nBands))
                Dim k As Double = 2 * Math.Cos(2 * Math.PI * freq / rate), s1 As Double = 0, s2 As Double = 0
                For Each v As Single In x
                    Dim s0 As Double = v + k * s1 - s2
                    s2 = s1 : s1 = s0
                Next
                Dim mag As Double = Math.Sqrt(Math.Max(0, s1 * s1 + s2 * s2 - k * s1 * s2)) / Math.Max(1, x.Length / 2)
                buffer(b) = CShort(Math.Max(0, Math.Min(100, (20 * Math.Log10(mag + 0.000001) + 60) * 100 / 60)))
            Next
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
