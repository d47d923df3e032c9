' Sets up the recording side of the form around the AudioRecorder component and keeps it in step
' with the user's choices. SetupRecorder lists the input devices, picks the first one, and builds
' the VU meters and the spectrum bars. Picking a device fills the channel list through
' UpdateInputChannels, which then fills the format list through UpdateInputFormats. Assigning a
' SelectedIndex in code raises the matching SelectedIndexChanged handler, so each step cascades
' into the next. Timers poll the volume, watch the WMI sound-device count so the recorder can be
' rebuilt after a hardware change, and wait for the recorder to leave the Closed state.
Imports AudioSoundRecorder
Imports System.Management
Imports System.Threading

Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    'Main declaration

    'Others declarations

#End Region

#Region "Recorder's functions"
    'Create a spectrum band 
    Private Function CreateSpectrumBand(ByVal ctrlPosition As Label, ByVal nLeftPosition As Integer) As IntPtr
        ' Returns the handle of a new graphic bar at the given left offset, with the label's top,
        ' width and height, or IntPtr.Zero when creation fails.
        Dim GraphicBarSettings As New GRAPHIC_BAR_SETTINGS
        Dim ptrGraphicBar As IntPtr
        Try
            ' The bar is attached to this form, whichever window is active.
            ptrGraphicBar = AudioRecorder.GraphicBarsManager.Add(Me, _
                                                            nLeftPosition, ctrlPosition.Top, ctrlPosition.Width, ctrlPosition.Height)
            'Define settings for spectrum graphic analyzer
            AudioRecorder.GraphicBarsManager.SetLevelRange(ptrGraphicBar, 0, 100)
            GraphicBarSettings = Nothing
            AudioRecorder.GraphicBarsManager.GetSettings(ptrGraphicBar, GraphicBarSettings)
            ' Settings are read, changed and written back, so the fields not set here keep the
            ' values the manager already had.
            GraphicBarSettings.bAutomaticDrop = False
            GraphicBarSettings.nOrientation = enumGraphicBarOrientations.enumGraphicBarOrientation_LeftToRight
            AudioRecorder.GraphicBarsManager.SetSettings(ptrGraphicBar, GraphicBarSettings)
            Return ptrGraphicBar
        Catch ex As Exception
            LogsForm_Add(My.Resources.GlobalString.FrmAudioRecorder_CreateSpectrumBand_CreateSpectrumBandFailure _
            & ex.ToString, LogsSection.ErrorMsg)
            ' Returning Nothing from an IntPtr function yields IntPtr.Zero, which the caller
            ' stores as the band's handle.
            Return Nothing
        End Try
    End Function

    Private Sub ComboBox_InputDevices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_InputDevices.SelectedIndexChanged
        Dim SelectedInputDevice As Integer

        Try
            SelectedInputDevice = ComboBox_InputDevices.SelectedIndex
            'Check if input device can be opened
            If AudioRecorder.OpenRecorder(SelectedInputDevice) <> enumErrorCodes.enumErrorCode_NoError Then
                MessageBox.Show(My.Resources.GlobalString.frmAudioRecorder_ComboBox_InputDevices_SelectedIndexChanged_TheSelectedDeviceIsNotAccessible, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Restoring the previous index raises this handler again, which reopens the
                ' previous device.
                ComboBox_InputDevices.SelectedIndex = REC_CurrentInputDevice
                Exit Sub
            End If
            REC_CurrentInputDevice = ComboBox_InputDevices.SelectedIndex
            'Update input channels and input device
            UpdateInputChannels()
        Catch ex As Exception
            LogsForm_Add(My.Resources.GlobalString.frmAudioRecorder_ComboBox_InputDevices_SelectedIndexChanged_InputSelected & ex.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub ComboBox_InputChannels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_InputChannels.SelectedIndexChanged
        Dim VolumeLevel As Integer

        Try
            REC_CurrentInputChannel = ComboBox_InputChannels.SelectedIndex
            ' If the channel cannot be set, the volume slider keeps its old value.
            If AudioRecorder.SetInputChannel(REC_CurrentInputDevice, REC_CurrentInputChannel) <> enumErrorCodes.enumErrorCode_NoError Then Exit Sub 'Error
            'Volume compatible only with the microphone
            VolumeLevel = AudioRecorder.GetInputVolume(REC_CurrentInputDevice, REC_CurrentInputChannel)
            ' A negative volume means the channel gives no volume, so the slider is set to 0.
            ' Assigning TrackBar.Value in code does not raise Scroll, so this does not write the
            ' value back to the device.
            If (VolumeLevel >= 0) Then
                TrackBar_Volume.Value = VolumeLevel
            Else
                TrackBar_Volume.Value = 0
            End If
        Catch ex As Exception
            LogsForm_Add(My.Resources.GlobalString.frmAudioRecorder_ComboBox_InputChannels_SelectedIndexChanged_InputSourceSelection & ex.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Timer_GetStatus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_GetStatus.Tick
        Dim VolumeLevel As Integer

        Try
            'Check on a regular basis the volume level
            VolumeLevel = AudioRecorder.GetInputVolume(REC_CurrentInputDevice, REC_CurrentInputChannel)
            'Volume compatible only with the microphone
            If (VolumeLevel >= 0) Then
                TrackBar_Volume.Value = VolumeLevel
            Else
                TrackBar_Volume.Value = 0
            End If
            ' Refreshes the enabled state of the form's controls on every tick. Any exception in
            ' this handler is ignored, so a failed poll only skips that tick.
            Form_ElementsStatus()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer_CheckInputDevices_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_CheckInputDevices.Tick
        Dim WmiObjectsSoundDeviceQuery As ManagementObjectCollection = Nothing

        Try
            'Check is an sound-card which can offer a recording device has been plugged
            WmiObjectsSoundDeviceQuery = WMI_GetObjects(WMI_CreateQuery("Win32_SoundDevice"))
            ' -1 marks that no count has been taken yet, so the first tick only records a baseline
            ' and does not rebuild anything.
            If REC_TotalSoundDevices = -1 Then
                REC_TotalSoundDevices = WMI_CountObjects(WmiObjectsSoundDeviceQuery)
            End If
            ' Any change in the count rebuilds the recorder, whether a device was added or
            ' removed. For example, a baseline of 2 followed by a reading of 3 stores 3 and calls
            ' Reset, CloseRecorder and SetupRecorder, in that order.
            If WMI_CountObjects(WmiObjectsSoundDeviceQuery) <> REC_TotalSoundDevices Then
                'A sound-card or USB sound-card has been plugged...we need to reinitialize sound-recorder
                REC_TotalSoundDevices = WMI_CountObjects(WmiObjectsSoundDeviceQuery)
                AudioRecorder.Reset()
                AudioRecorder.CloseRecorder()
                SetupRecorder()
            End If
        Catch ex As Exception
        Finally
            ' The WMI collection is disposed on every path, including when the query or the
            ' rebuild throws.
            If WmiObjectsSoundDeviceQuery IsNot Nothing Then WmiObjectsSoundDeviceQuery.Dispose()
        End Try
    End Sub

    Private Sub ComboBox_InputFormats_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_InputFormats.SelectedIndexChanged
        Dim SampleRate As Integer
        Dim RSComPro As Integer
        Dim RSa As Integer

        Try
            'Determined how many output mode are available
            ComboBox_OutputCBR.Items.Clear()
            ' Asks how many sample rates are available for the selected device and format pair. A
            ' count of zero or less leaves the output list empty and exits.
            RSComPro = AudioRecorder.EncodeFormats.MP3.EnumSampleRateEx(ComboBox_InputDevices.SelectedIndex, _
                                                                        ComboBox_InputFormats.SelectedIndex)
            If RSComPro <= 0 Then Exit Sub
            SampleRate = 0
            ComboBox_OutputCBR.Items.Clear()
            ' Adds one entry per index, from 0 to RSComPro - 1. For example, a count of 3 adds the
            ' values for indices 0, 1 and 2.
            While SampleRate < RSComPro
                RSa = AudioRecorder.EncodeFormats.MP3.GetSampleRateEx(ComboBox_InputDevices.SelectedIndex, _
                                                                     ComboBox_InputFormats.SelectedIndex, SampleRate)
                ComboBox_OutputCBR.Items.Add(RSa)
                SampleRate += 1
            End While
            ' The list is not empty here, so index 0 is always valid.
            ComboBox_OutputCBR.SelectedIndex = 0
        Catch ex As Exception
            LogsForm_Add(My.Resources.GlobalString.FrmAudioRecorder_Timer_CheckChannelNumber & ex.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub TrackBar_Volume_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar_Volume.Scroll
        Try
            ' Runs only when the user moves the slider, and applies the value to the current
            ' device and channel.
            AudioRecorder.SetInputVolume(REC_CurrentInputDevice, REC_CurrentInputChannel, TrackBar_Volume.Value)
        Catch ex As Exception
            LogsForm_Add(My.Resources.GlobalString.FrmAudioRecorder_TrackBar_Volume_Scroll & ex.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Function SetupRecorder() As Boolean
        Dim VolumeLevel As Integer
        Dim nLeft As Integer
        Dim i As Integer
        Dim nBand As Integer

        Try
            'Audio Sound Recorder
            With AudioRecorder
                ' The recording, visualization and playback formats are all set to normal PCM
                ' before Terminate is called.
                .RecordingFormat = enumEncodingFormats.enumEncodingFormat_PCM_Normal
                .VisualizationFormat = enumEncodingFormats.enumEncodingFormat_PCM_Normal
                .PlaybackFormat = enumEncodingFormats.enumEncodingFormat_PCM_Normal
                .Terminate()
            End With
            ' Both lists are cleared first so that a rebuild after a device change does not leave
            ' duplicate entries.
            ComboBox_InputDevices.Items.Clear()
            ComboBox_InputChannels.Items.Clear()
            'Enum sound recording devices
            REC_TotalInputDevices = AudioRecorder.EnumInputDevices()
            ' With no device found, the user is warned, the device-watch timer is enabled, the
            ' form is closed and False is returned.
            If REC_TotalInputDevices = 0 Then
                'No detected device
                MessageBox.Show(My.Resources.GlobalString.FrmAudioRecorder_SetupRecorder_NoRecordingDevicesWereFound _
                & "Windows." & My.Resources.GlobalString.FrmAudioRecorder_SetupRecorder_PleaseEnableStereoMixToStartRecording, _
                My.Resources.GlobalString.frmAudioRecorder_SetupRecorder_NoDeviceFound, _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Form_ElementsStatus()
                Timer_CheckInputDevices.Enabled = True
                AudioRecorder.CoreAudioDevices.SetException("MMDevAPI.AudioClientNotActivatedException")
                Me.Close()
                Return False
            End If
            'Start timer
            Timer_RecorderReady.Enabled = True
            Timer_GetStatus.Enabled = True
            Timer_CheckInputDevices.Enabled = True
            For i = 0 To REC_TotalInputDevices - 1
                ComboBox_InputDevices.Items.Add(AudioRecorder.GetInputDevice(i))
            Next
            'Select the first input device
            REC_CurrentInputDevice = 0
            ' Items were just cleared, so the selection was -1 and this assignment raises the
            ' device handler, which opens device 0 and fills the channels.
            ComboBox_InputDevices.SelectedIndex = REC_CurrentInputDevice
            ' Calls the channel rebuild again directly, after the handler has already run it once.
            UpdateInputChannels()
            'Vu meters
            AudioRecorder.DisplayVUMeter.Create(IntPtr.Zero)
            REC_hWndVuMeterLeft = CreateVuMeter(labelVuMeterLeft)
            REC_hWndVuMeterRight = CreateVuMeter(labelVuMeterRight)
            AudioRecorder.DisplaySpectrum.Create(Label_Spectrum.Handle)
            ' Builds 49 bars side by side, each one label-width apart, with band 0 at the label's
            ' own left. For example, Left=10 and Width=4 put band 1 at 14 and band 48 at
            ' 10+48*4=202.
            REC_hWndSpectrumBands(0) = CreateSpectrumBand(Label_Spectrum, Label_Spectrum.Left)
            nLeft = Label_Spectrum.Left + Label_Spectrum.Width
            For nBand = 1 To 48
                REC_hWndSpectrumBands(nBand) = CreateSpectrumBand(Label_Spectrum, nLeft)
                nLeft += Label_Spectrum.Width
            Next
            'Check volume level
            VolumeLevel = AudioRecorder.GetInputVolume(REC_CurrentInputDevice, REC_CurrentInputChannel)
            'Volume compatible only with the microphone
            If VolumeLevel >= 0 Then
                TrackBar_Volume.Value = VolumeLevel
            Else
                TrackBar_Volume.Value = 0
            End If
            ' Forces the slider to redraw after its value has been set in code.
            TrackBar_Volume.Refresh()
            Button_Rec.Text = ""
            Button_Rec.Image = My.Resources.record_rec
            Return True
        Catch ex As Exception
            LogsForm_Add(My.Resources.GlobalString.FrmAudioRecorder_SetupRecorder & ex.ToString, LogsSection.ErrorMsg)
            Return False
        End Try
    End Function

    Private Sub UpdateInputChannels()
        Dim MinChannel As Integer
        Dim ActualChannel As Integer

        Try
            ComboBox_InputChannels.Items.Clear()
            ' Holds the last valid channel index, which is the count minus one. A count of 0 gives
            ' -1, so the loop adds nothing.
            MinChannel = AudioRecorder.EnumInputChannels(REC_CurrentInputDevice) - 1
            For ActualChannel = 0 To MinChannel
                ComboBox_InputChannels.Items.Add(AudioRecorder.GetInputChannels(REC_CurrentInputDevice, ActualChannel))
            Next
            'Set new value
            REC_CurrentInputChannel = AudioRecorder.GetInputChannel(REC_CurrentInputDevice)
            ComboBox_InputChannels.SelectedIndex = REC_CurrentInputChannel
            'Not compatible with Mono sound devices
            If ComboBox_InputChannels.Items.Count > 1 Then
                ComboBox_InputChannels.Enabled = True
            Else
                ComboBox_InputChannels.Enabled = False
            End If
            'Update formats too
            UpdateInputFormats()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(My.Resources.GlobalString.FrmAudioRecorder_UpdateInputChannels & ex.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub UpdateInputFormats()
        Dim SupportedFormats As Integer
        Dim CurrentFormat As Integer
        Dim Directory_Input As Integer
        Dim CurrentInputFormat As String

        Try
            ' Formats are read for the device selected in the combo box, not for the
            ' REC_CurrentInputDevice field.
            Directory_Input = ComboBox_InputDevices.SelectedIndex
            SupportedFormats = AudioRecorder.EnumInputFormats(Directory_Input)
            ComboBox_InputFormats.Items.Clear()
            ' A negative count adds one blank, disabled entry. Zero adds a disabled "<Device
            ' default>" entry. A positive count lists the formats.
            If SupportedFormats >= 0 Then
                If SupportedFormats <> 0 Then
                    ComboBox_InputFormats.Enabled = True
                    For CurrentFormat = 0 To SupportedFormats - 1
                        CurrentInputFormat = AudioRecorder.GetInputFormats(Directory_Input, CurrentFormat)
                        ' Reads the first six characters of the format text as a number and keeps
                        ' only formats at or below 48000.
                        If CLng(CurrentInputFormat.Substring(0, 6)) <= 48000 Then
                            ComboBox_InputFormats.Items.Add(CurrentInputFormat)
                        End If
                    Next
                Else
                    'Own format
                    ComboBox_InputFormats.Items.Add("<Device default>")
                    ComboBox_InputFormats.Enabled = False
                End If
            Else
                ComboBox_InputFormats.Items.Add("")
                ComboBox_InputFormats.Enabled = False
            End If
            ' Selects the last entry, which raises the format handler and rebuilds the output
            ' sample-rate list. If every format was filtered out, this sets -1 and nothing is
            ' selected.
            ComboBox_InputFormats.SelectedIndex = ComboBox_InputFormats.Items.Count - 1
        Catch ex As Exception
            MessageBox.Show(ex.ToString, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(My.Resources.GlobalString.FrmAudioRecorder_UpdateInputFormats & ex.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Timer_RecorderReady_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_RecorderReady.Tick
        Try
            ' Acts once only: the timer disables itself as soon as the recorder leaves the Closed
            ' state, then refreshes the formats.
            If AudioRecorder.GetState() <> enumAudioSoundRecorderState.enumAudioSoundRecorderState_Closed Then
                Timer_RecorderReady.Enabled = False
                UpdateInputFormats()
            End If
        Catch ex As Exception
            LogsForm_Add(My.Resources.GlobalString.FrmAudioRecorder_Timer_RecorderReady_Tick & ex.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub AudioSoundRecorder_RecordingDuration(ByVal sender As Object, ByVal e As AudioSoundRecorder.RecordingDurationEventArgs)
        ' e.nDuration is in milliseconds and is shown as formatted text.
        Label_PlaybackPosition.Text = AudioRecorder.ConvertTimeMS(e.nDuration, True, True)
        ' When the application is not activated and one minute (60000 ms) of recording has been
        ' reached, recording is stopped. The state check keeps this from repeating once the
        ' recorder is stopped.
        If Not (AudioConverterPro.Activate.App_IsActivated = AudioConverterPro.Activate.LicenseReportType.Activated) And e.nDuration >= 60000 And AudioRecorder.GetState() <> enumAudioSoundRecorderState.enumAudioSoundRecorderState_Stopped Then
            'For demo version
            AudioRecorder.Stop()
            ' Processes pending window messages and waits 500 ms, then brings a minimized form
            ' back to its normal size.
            My.Application.DoEvents()
            Thread.Sleep(500)
            If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        End If
    End Sub
#End Region

End Class
