' Wraps an AudioSoundEditor control so a host form can drop a preconfigured waveform editor into
' any container and listen to it through one object. The constructor builds a PictureBox canvas,
' attaches a handler for each event this class republishes, initializes the editor inside that
' canvas, and applies a fixed look and loading behaviour to its waveform analyzer. Only after all
' of that does it add the canvas to the given container. Each private handler re-raises its event
' through the public event of the same name, passing the sender and, except for WaveAnalysisStart,
' the arguments as received. The class keeps no field referring to the editor or the canvas, so
' after construction they are reachable only through the container's control tree.
Option Explicit On
Option Infer On
Option Strict On

''' <summary>
''' Implements IDisposable, but its Dispose releases nothing; the editor and canvas live as long as
''' the container's control collection holds them.
''' </summary>
Public Class WaveEditorControl
    Implements IDisposable

    ''' <summary>
    ''' Every public event is typed EventHandler, so subscribers receive e as plain EventArgs and
    ''' must cast it to the AudioSoundEditor argument type of the matching inner event. For example,
    ''' a SoundLoadingPerc subscriber casts e to SoundLoadingPercEventArgs. The sender is the inner
    ''' editor, not this wrapper.
    ''' </summary>
    Public Event SoundPlaybackDone As EventHandler
    Public Event SoundPlaybackPaused As EventHandler
    Public Event SoundPlaybackPlaying As EventHandler
    Public Event SoundPlaybackStopped As EventHandler
    Public Event SoundLoadingStarted As EventHandler
    Public Event SoundLoadingPerc As EventHandler
    Public Event SoundLoadingDone As EventHandler
    Public Event WaveAnalysisStart As EventHandler
    Public Event WaveAnalysisPerc As EventHandler
    Public Event WaveAnalysisDone As EventHandler
    Public Event WaveAnalyzerSpectralViewStart As EventHandler
    Public Event WaveAnalyzerSpectralViewPerc As EventHandler
    Public Event WaveAnalyzerSpectralViewDone As EventHandler
    Public Event WaveAnalyzerSelectionChange As EventHandler
    Public Event WaveAnalyzerDisplayRangeChange As EventHandler
    Public Event WaveAnalyzerMouseNotification As EventHandler
    Public Event SoundExportStarted As EventHandler
    Public Event SoundExportPerc As EventHandler
    Public Event SoundExportDone As EventHandler
    Public Event SoundEditStarted As EventHandler
    Public Event SoundEditPerc As EventHandler
    Public Event SoundEditDone As EventHandler
    Public Event AudioExtractFromVideoStart As EventHandler
    Public Event AudioExtractFromVideoPerc As EventHandler
    Public Event AudioExtractFromVideoDone As EventHandler
    Public Event ConvertSoundFileStarted As EventHandler
    Public Event ConvertSoundFilePerc As EventHandler
    Public Event ConvertSoundFileDone As EventHandler

    ''' <summary>
    ''' CanvasControl must not be Nothing, since its BackColor is read before anything else.
    ''' ControlName names both the editor and its canvas, so two wrappers in one container should
    ''' get different names.
    ''' </summary>
    Public Sub New(CanvasControl As Control, CanvasLocation As Point, CanvasSize As Size, ControlName As String)
        ' The canvas copies the container's BackColor so any area the analyzer does not paint
        ' blends in. Its name is prefixed, so "wave1" yields "canvasPlace_wave1".
        Dim objCanvasPlace As New PictureBox With {
            .Location = CanvasLocation,
            .Size = CanvasSize,
            .Tag = "",
            .Name = "canvasPlace_" & ControlName,
            .BackColor = CanvasControl.BackColor,
            .Visible = True
        }
        ' Fill docking takes effect once the canvas is added to CanvasControl at the end,
        ' stretching it over the container. Location and CanvasSize therefore hold only until
        ' then.
        objCanvasPlace.Dock = DockStyle.Fill
        Dim objAudioSoundEditorCtrl As New AudioSoundEditor.AudioSoundEditor
        ' Handlers are attached before InitEditor and the analyzer setup, so any event the editor
        ' raises during that setup is already forwarded to this wrapper's subscribers.
        AddHandler objAudioSoundEditorCtrl.SoundPlaybackDone, AddressOf AudioSoundEditorCtrl_SoundPlaybackDone
        AddHandler objAudioSoundEditorCtrl.SoundPlaybackPaused, AddressOf AudioSoundEditorCtrl_SoundPlaybackPaused
        AddHandler objAudioSoundEditorCtrl.SoundPlaybackPlaying, AddressOf AudioSoundEditorCtrl_SoundPlaybackPlaying
        AddHandler objAudioSoundEditorCtrl.SoundPlaybackStopped, AddressOf AudioSoundEditorCtrl_SoundPlaybackStopped
        AddHandler objAudioSoundEditorCtrl.SoundLoadingStarted, AddressOf AudioSoundEditorCtrl_SoundLoadingStarted
        AddHandler objAudioSoundEditorCtrl.SoundLoadingPerc, AddressOf AudioSoundEditorCtrl_SoundLoadingPerc
        AddHandler objAudioSoundEditorCtrl.SoundLoadingDone, AddressOf AudioSoundEditorCtrl_SoundLoadingDone
        AddHandler objAudioSoundEditorCtrl.WaveAnalysisStart, AddressOf AudioSoundEditorCtrl_WaveAnalysisStart
        AddHandler objAudioSoundEditorCtrl.WaveAnalysisPerc, AddressOf AudioSoundEditorCtrl_WaveAnalysisPerc
        AddHandler objAudioSoundEditorCtrl.WaveAnalysisDone, AddressOf AudioSoundEditorCtrl_WaveAnalysisDone
        AddHandler objAudioSoundEditorCtrl.WaveAnalyzerSpectralViewStart, AddressOf AudioSoundEditorCtrl_WaveAnalyzerSpectralViewStart
        AddHandler objAudioSoundEditorCtrl.WaveAnalyzerSpectralViewPerc, AddressOf AudioSoundEditorCtrl_WaveAnalyzerSpectralViewPerc
        AddHandler objAudioSoundEditorCtrl.WaveAnalyzerSpectralViewDone, AddressOf AudioSoundEditorCtrl_WaveAnalyzerSpectralViewDone
        AddHandler objAudioSoundEditorCtrl.WaveAnalyzerSelectionChange, AddressOf AudioSoundEditorCtrl_WaveAnalyzerSelectionChange
        AddHandler objAudioSoundEditorCtrl.WaveAnalyzerDisplayRangeChange, AddressOf AudioSoundEditorCtrl_WaveAnalyzerDisplayRangeChange
        AddHandler objAudioSoundEditorCtrl.WaveAnalyzerMouseNotification, AddressOf AudioSoundEditorCtrl_WaveAnalyzerMouseNotification
        AddHandler objAudioSoundEditorCtrl.SoundExportStarted, AddressOf AudioSoundEditorCtrl_SoundExportStarted
        AddHandler objAudioSoundEditorCtrl.SoundExportPerc, AddressOf AudioSoundEditorCtrl_SoundExportPerc
        AddHandler objAudioSoundEditorCtrl.SoundExportDone, AddressOf AudioSoundEditorCtrl_SoundExportDone
        AddHandler objAudioSoundEditorCtrl.SoundEditStarted, AddressOf AudioSoundEditorCtrl_SoundEditStarted
        AddHandler objAudioSoundEditorCtrl.SoundEditPerc, AddressOf AudioSoundEditorCtrl_SoundEditPerc
        AddHandler objAudioSoundEditorCtrl.SoundEditDone, AddressOf AudioSoundEditorCtrl_SoundEditDone
        AddHandler objAudioSoundEditorCtrl.AudioExtractFromVideoStart, AddressOf AudioSoundEditorCtrl_AudioExtractFromVideoStart
        AddHandler objAudioSoundEditorCtrl.AudioExtractFromVideoPerc, AddressOf AudioSoundEditorCtrl_AudioExtractFromVideoPerc
        AddHandler objAudioSoundEditorCtrl.AudioExtractFromVideoDone, AddressOf AudioSoundEditorCtrl_AudioExtractFromVideoDone
        AddHandler objAudioSoundEditorCtrl.ConvertSoundFileStarted, AddressOf AudioSoundEditorCtrl_ConvertSoundFileStarted
        AddHandler objAudioSoundEditorCtrl.ConvertSoundFilePerc, AddressOf AudioSoundEditorCtrl_ConvertSoundFilePerc
        AddHandler objAudioSoundEditorCtrl.ConvertSoundFileDone, AddressOf AudioSoundEditorCtrl_ConvertSoundFileDone
        objAudioSoundEditorCtrl.Name = ControlName
        With objAudioSoundEditorCtrl
            ' The editor becomes a child of the canvas before InitEditor runs, so it is already
            ' hosted when initialized.
            objCanvasPlace.Controls.Add(objAudioSoundEditorCtrl)
            .InitEditor()
            .UndoEnable(True)
            ' Reading objCanvasPlace.Handle makes WinForms create the canvas window if needed.
            ' Because the canvas has no parent yet, Width and Height are still CanvasSize. For
            ' example, a 600x200 CanvasSize gives a 600x200 analyzer area here, whatever the
            ' container's size.
            .DisplayWaveformAnalyzer.Create(objCanvasPlace.Handle, 0, 0, objCanvasPlace.Width, objCanvasPlace.Height)
            .DisplayWaveformAnalyzer.EnableScrollbarsDuringPlayback(True)
            Dim nWaveAnalyzerGeneralSettings As New AudioSoundEditor.WANALYZER_GENERAL_SETTINGS
            ' Each settings group follows get, modify, set: the current structure is fetched
            ' first, so every field not assigned below keeps the value the analyzer already had.
            .DisplayWaveformAnalyzer.SettingsGeneralGet(nWaveAnalyzerGeneralSettings)
            nWaveAnalyzerGeneralSettings.bAutoRefresh = True
            ' Playback and position lines share the colour red and are told apart only by dash
            ' style, solid for playback and dashed for position.
            nWaveAnalyzerGeneralSettings.colorPlaybackLine = Color.Red
            nWaveAnalyzerGeneralSettings.nPlaybackLineDashStyle = AudioSoundEditor.enumWaveformLineDashStyles.dss_solid
            nWaveAnalyzerGeneralSettings.nPlaybackLineWidth = 1
            nWaveAnalyzerGeneralSettings.colorPositionLine = Color.Red
            nWaveAnalyzerGeneralSettings.nPositionLineDashStyle = AudioSoundEditor.enumWaveformLineDashStyles.dss_dash
            nWaveAnalyzerGeneralSettings.bAppearance3d = False
            nWaveAnalyzerGeneralSettings.nResolution = AudioSoundEditor.enumAnalyzerResolutions.ares_high
            .DisplayWaveformAnalyzer.SettingsGeneralSet(nWaveAnalyzerGeneralSettings)
            Dim WaveformScrollbarsSettings As New AudioSoundEditor.WANALYZER_SCROLLBARS_SETTINGS
            ' Both the top and the bottom scrollbars are hidden. Their height, type and
            ' visible-range styling are still written into the structure.
            .DisplayWaveformAnalyzer.SettingsScrollbarsGet(WaveformScrollbarsSettings)
            With WaveformScrollbarsSettings
                .bVisibleTop = False
                .bVisibleBottom = False
                .nHeightInPixels = 45
                .nType = AudioSoundEditor.enumWaveScrollbarType.wst_thin
                .nVisibleRangeType = AudioSoundEditor.enumScrollbarWaveVisibleRangeType.swrt_handle
                .nVisibleRangeTranspGlassFactor = 128
                ' Alpha 50 out of 255 makes this white roughly 20 percent opaque.
                .colorVisibleRange = Color.FromArgb(50, 255, 255, 255)
                .nTransparentGlassType = AudioSoundEditor.enumTranspGlassType.tgt_vista
            End With
            .DisplayWaveformAnalyzer.SettingsScrollbarsSet(WaveformScrollbarsSettings)
            Dim nWaveformSettings As New AudioSoundEditor.WANALYZER_WAVEFORM_SETTINGS
            .DisplayWaveformAnalyzer.SettingsWaveGet(nWaveformSettings)
            ' Stereo material is drawn with split peaks, and the selection mode is wsm_setCurrent.
            nWaveformSettings.nSelectionMode = AudioSoundEditor.enumWaveformSelectionMode.wsm_setCurrent
            nWaveformSettings.nTransparentGlassType = AudioSoundEditor.enumTranspGlassType.tgt_vista
            nWaveformSettings.nStereoVisualizationMode = AudioSoundEditor.enumWaveformStereoModes.wsm_stereoSplitPeaks
            nWaveformSettings.bUseHalfColorsForPeaks = True
            nWaveformSettings.nWaveLineIntensityFactor = 75
            nWaveformSettings.colorWaveBackground = Color.Black
            ' Centre and peak lines use the same fully opaque colour (alpha 255, RGB 70, 220, 160)
            ' on a black background.
            nWaveformSettings.colorWaveLineCenter = Color.FromArgb(255, 70, 220, 160)
            nWaveformSettings.colorWaveLinePeak = Color.FromArgb(255, 70, 220, 160)
            .DisplayWaveformAnalyzer.SettingsWaveSet(nWaveformSettings)
            Dim nRulersSettings As New AudioSoundEditor.WANALYZER_RULERS_SETTINGS
            ' The font starts as Nothing and is filled by SettingsRulersGet. The same variable
            ' goes back unchanged to SettingsRulersSet, so the ruler font stays whatever the
            ' analyzer reported.
            Dim fntRulerTxt As Font = Nothing
            .DisplayWaveformAnalyzer.SettingsRulersGet(nRulersSettings, fntRulerTxt)
            ' Rulers are dark grey (64, 64, 64) with white ticks and text. Only the right and
            ' bottom rulers are shown, and only they carry ticks.
            nRulersSettings.colorBackground = Color.FromArgb(255, 64, 64, 64)
            nRulersSettings.colorTicks = Color.White
            nRulersSettings.colorText = Color.White
            nRulersSettings.bVisibleLeft = False
            nRulersSettings.bVisibleRight = True
            nRulersSettings.bVisibleTop = False
            nRulersSettings.bVisibleBottom = True
            nRulersSettings.bTicksLeft = False
            nRulersSettings.bTicksRight = True
            nRulersSettings.bTicksTop = False
            nRulersSettings.bTicksBottom = True
            ' The amplitude ruler uses a linear dB scale. The vertical ruler is 45 px wide, the
            ' bottom ruler 18 px high, and time ticks fall about every 40 px.
            nRulersSettings.nAmplitudeScale = AudioSoundEditor.enumVolumeScales.vsc_linearDB
            nRulersSettings.nVertRulerWidthInPix = 45
            nRulersSettings.nBottomRulerHeightInPix = 18
            nRulersSettings.fTimeTicksFrequencyInPix = 40
            .DisplayWaveformAnalyzer.SettingsRulersSet(nRulersSettings, fntRulerTxt)
            ' These options govern later loads rather than the display. Multichannel input is
            ' loaded with the dm_channel1 downmix mode, sounds are preloaded for playback, and
            ' wave analysis runs automatically after each load.
            .MultiChannelLoadingModeSet(AudioSoundEditor.enumMultiChanDownmixModes.dm_channel1)
            .EnableSoundPreloadForPlayback(True)
            .EnableAutoWaveAnalysisOnLoad(True)
            ' Sound data is kept in sm_arrays store mode.
            .SetStoreMode(AudioSoundEditor.enumStoreModes.sm_arrays)
        End With
        ' The canvas is added to the container last, so it appears only once the editor and
        ' analyzer are fully configured.
        CanvasControl.Controls.Add(objCanvasPlace)
    End Sub

#Region "Audio Sound Editor wrappers & other events - reemitted by the control"

    ''' <summary>
    ''' Each handler below only re-raises the inner event. When adding a new forwarded event,
    ''' declare it at the top, attach its handler in the constructor, and add a handler here; all
    ''' three are needed.
    ''' </summary>
    Private Sub AudioSoundEditorCtrl_ConvertSoundFileStarted(sender As Object, e As AudioSoundEditor.ConvertSoundFileEventArgs)
        RaiseEvent ConvertSoundFileStarted(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_ConvertSoundFilePerc(sender As Object, e As AudioSoundEditor.ConvertSoundFilePercEventArgs)
        RaiseEvent ConvertSoundFilePerc(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_ConvertSoundFileDone(sender As Object, e As AudioSoundEditor.ConvertSoundFileDoneEventArgs)
        RaiseEvent ConvertSoundFileDone(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_AudioExtractFromVideoStart(sender As Object, e As EventArgs)
        RaiseEvent AudioExtractFromVideoStart(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_AudioExtractFromVideoPerc(sender As Object, e As AudioSoundEditor.AudioExtractFromVideoPercEventArgs)
        RaiseEvent AudioExtractFromVideoPerc(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_AudioExtractFromVideoDone(sender As Object, e As AudioSoundEditor.AudioExtractFromVideoDoneEventArgs)
        RaiseEvent AudioExtractFromVideoDone(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_WaveAnalysisStart(sender As Object, e As EventArgs)
        ' Unlike its siblings, this handler passes Nothing instead of e, so WaveAnalysisStart
        ' subscribers always receive a null EventArgs and must not dereference it.
        RaiseEvent WaveAnalysisStart(sender, Nothing)
    End Sub

    Private Sub AudioSoundEditorCtrl_WaveAnalysisPerc(sender As Object, e As AudioSoundEditor.WaveAnalysisPercEventArgs)
        RaiseEvent WaveAnalysisPerc(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_WaveAnalysisDone(sender As Object, e As AudioSoundEditor.WaveAnalysisDoneEventArgs)
        RaiseEvent WaveAnalysisDone(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundEditStarted(sender As Object, e As AudioSoundEditor.SoundEditStartedEventArgs)
        RaiseEvent SoundEditStarted(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundEditPerc(sender As Object, e As AudioSoundEditor.SoundEditPercEventArgs)
        RaiseEvent SoundEditPerc(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundEditDone(sender As Object, e As AudioSoundEditor.SoundEditDoneEventArgs)
        RaiseEvent SoundEditDone(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundExportStarted(sender As Object, e As EventArgs)
        RaiseEvent SoundExportStarted(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundExportPerc(sender As Object, e As AudioSoundEditor.SoundExportPercEventArgs)
        RaiseEvent SoundExportPerc(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundExportDone(sender As Object, e As AudioSoundEditor.SoundExportDoneEventArgs)
        RaiseEvent SoundExportDone(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_WaveAnalyzerSpectralViewStart(sender As Object, e As EventArgs)
        RaiseEvent WaveAnalyzerSpectralViewStart(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_WaveAnalyzerSpectralViewPerc(sender As Object, e As AudioSoundEditor.WaveAnalyzerSpectralViewPercEventArgs)
        RaiseEvent WaveAnalyzerSpectralViewPerc(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_WaveAnalyzerSpectralViewDone(sender As Object, e As AudioSoundEditor.WaveAnalyzerSpectralViewDoneEventArgs)
        RaiseEvent WaveAnalyzerSpectralViewDone(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundPlaybackDone(sender As Object, e As EventArgs)
        RaiseEvent SoundPlaybackDone(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundPlaybackPaused(sender As Object, e As EventArgs)
        RaiseEvent SoundPlaybackPaused(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundPlaybackPlaying(sender As Object, e As EventArgs)
        RaiseEvent SoundPlaybackPlaying(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundPlaybackStopped(sender As Object, e As EventArgs)
        RaiseEvent SoundPlaybackStopped(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundLoadingStarted(sender As Object, e As EventArgs)
        RaiseEvent SoundLoadingStarted(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundLoadingPerc(sender As Object, e As AudioSoundEditor.SoundLoadingPercEventArgs)
        RaiseEvent SoundLoadingPerc(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_SoundLoadingDone(sender As Object, e As AudioSoundEditor.SoundLoadingDoneEventArgs)
        RaiseEvent SoundLoadingDone(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_WaveAnalyzerSelectionChange(sender As Object, e As AudioSoundEditor.WaveAnalyzerSelectionChangeEventArgs)
        RaiseEvent WaveAnalyzerSelectionChange(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_WaveAnalyzerDisplayRangeChange(sender As Object, e As AudioSoundEditor.WaveAnalyzerDisplayRangeChangeEventArgs)
        RaiseEvent WaveAnalyzerDisplayRangeChange(sender, e)
    End Sub

    Private Sub AudioSoundEditorCtrl_WaveAnalyzerMouseNotification(sender As Object, e As AudioSoundEditor.WaveAnalyzerMouseNotificationEventArgs)
        RaiseEvent WaveAnalyzerMouseNotification(sender, e)
    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The body of this check is empty, so the method only records that disposal happened.
        ' Repeat calls just set the flag again and have no other effect.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' Visual Basic added this code to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' This class declares no finalizer of its own. The call keeps the standard disposable
        ' pattern intact for derived classes.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
