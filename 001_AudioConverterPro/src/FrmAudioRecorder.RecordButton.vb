' Runs the audio recorder window's record, stop and settings buttons, its help and record
' drop-down menus, and the localized text of its controls. The record button's Tag holds its
' state. While the Tag is "Record", a click offers to save unsaved audio, takes a format from a
' new-wave dialog, sets up WAV capture into a randomly named temp file, and changes the Tag to
' "Pause". Later clicks pause or resume, depending on the recorder's reported status. A blink
' timer alternates the record button's color, and CreateVuMeter draws vertical level bars over the
' bounds of labels.
Imports System.IO

Partial Public Class FrmAudioRecorder
    Inherits Form

#Region "Timers"

    Private Sub Timer_Blink_Tick(sender As Object, e As EventArgs) Handles Timer_Blink.Tick

        ' BlinkValue keeps its value between ticks, so each tick reverses the last one: True shows
        ' the record color and False shows the skin's normal button color, which makes the button
        ' blink.
        BlinkValue = Not BlinkValue

        If BlinkValue Then
            Button_Rec.BackColor = REC_Button_Color

        Else
            Button_Rec.BackColor = SkinColors.Color_Button
        End If

    End Sub
#End Region

    Private Sub Button_Help_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_Help.MouseDown

        Try

            ' Only a left click opens the help menu; right and middle clicks are ignored.
            If e.Button <> MouseButtons.Left Then Return

            ' Clearing OwnerItem lets the menu item's drop-down be shown on its own, anchored to
            ' the button instead of its menu strip.
            HelpToolStripMenuItem.DropDown.OwnerItem = Nothing

            ' Point(0, Height) is relative to the button, so a button 30 pixels high opens the
            ' menu flush with its bottom-left corner.
            HelpToolStripMenuItem.DropDown.Show(Button_Help, New Point(0, Button_Help.Height))


        Catch ex As Exception
            LogsForm_Add("FrmAudioRecorder_Button_Help_MouseDown:" & ex.Message, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>Menu buttons handler</summary>
    Private Sub HelpMenu_Click(sender As Object, e As EventArgs) Handles HelpMenu.Click, ContactSupportMenu.Click, EvlaRixMoreProductMenu.Click, CheckForUpdatesMenu.Click, FeedbackMenu.Click, AboutMenu.Click
        Try

            ' Six menu items share this handler, so the late-bound sender's Name chooses the
            ' action at run time.
            Select Case sender.Name
                Case HelpMenu.Name
                    ' The link targets come from application settings, and Process.Start opens
                    ' them with the shell's default handler.
                    Process.Start(My.Settings.URL_Help)
                Case ContactSupportMenu.Name
                    Process.Start(My.Settings.URL_Support)
                Case EvlaRixMoreProductMenu.Name
                    Process.Start(My.Settings.URL_MoreProduct)
                Case CheckForUpdatesMenu.Name
                    AudioConverterPro.Activate.CheckUpdate(True)
                Case FeedbackMenu.Name
                    FrmFeedback.ShowDialog()
                Case AboutMenu.Name
                    frmAbout.ShowDialog()
            End Select

        Catch ex As Exception
            ' The sender's name is added to the log entry to show which menu item failed.
            LogsForm_Add(ex.Message & "FrmAudioRecorde:Click:" & sender.Name, LogsSection.ErrorMsg)
        End Try
    End Sub

#Region "Form design"

    ''' <summary>Set the text, hints and tooltips of all the form controls</summary>
    Private Sub SetFormCtrlText()
        ' An exception here stops the remaining assignments and is ignored without logging, so
        ' later controls keep their earlier text.
        Try
            Label_ChannelVolume.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Volume
            Label_InputDevices.Text = My.Resources.GlobalString.frmAudioRecorder_SetFormCtrlText_InputDevices

            ToolTip1.SetToolTip(Button_Undo, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Undo)
            ToolTip1.SetToolTip(Button_Setting, My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Preferences)
            ToolTip1.SetToolTip(Button_SelectAll, My.Resources.GlobalString.FrmMain_FrmMain_Load_SelectAllMenu)
            ToolTip1.SetToolTip(Button_Help, My.Resources.GlobalString.FrmMain_FrmMain_Load_Help)

            ToolTip1.SetToolTip(Button_Paste, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Paste)

            Record_MenuItem1.Text = My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_SoundActivatedRecording
            Record_MenuItem2.Text = My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Manual

            ToolTip1.SetToolTip(Button_RemoveSilence, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_RemoveSilence)
            ToolTip1.SetToolTip(Button_Delete, My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Delete)
            ToolTip1.SetToolTip(Button_Amplify, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Amplify)
            ToolTip1.SetToolTip(Button_Rec, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Record)
            ToolTip1.SetToolTip(Button_Stop, My.Resources.GlobalString.FrmMain_FrmMain_Load_Stop)

            ToolTip1.SetToolTip(Button_RemoveSelection, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_RemoveSelection)

            Button_Save.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Save
            Button_Open_Recording_ControlPanel.Text = My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_WindowsRecordingControl

            ToolTip1.SetToolTip(Button_Save, My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Save)

            ToolTip1.SetToolTip(Button_Copy, My.Resources.GlobalString.FrmProperties_FrmProperties_Load_Copy)


            Label_Player_Start.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_StartRip
            Label_Player_End.Text = My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_End


            Dim clickingText As String
            ' Activation is checked again on each call, and the result is stored in the shared
            ' App_IsActivated field. Button_Rec_Click reads that field to decide whether to show
            ' the trial reminder.
            AudioConverterPro.Activate.App_IsActivated = AudioConverterPro.Activate.IsAppActivated()

            clickingText = "Audio Recorder - " & My.Resources.GlobalString.frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio

            ' Any license state other than Activated adds the not-activated suffix to the title.
            If AudioConverterPro.Activate.App_IsActivated <> AudioConverterPro.Activate.LicenseReportType.Activated Then
                Me.Text = clickingText & " (" & My.Resources.GlobalString.AppNonActivated & ")"
            Else
                Me.Text = clickingText
            End If

            ToolTip1.SetToolTip(Button_Play, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Playback)


            '----Context menu----------
            HelpMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Help
            EvlaRixMoreProductMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_GetMoreEvlaRixSoftware
            FeedbackMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Feedback

            CheckForUpdatesMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_CheckForUpdates
            AboutMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_About
            ContactSupportMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ContactSupport

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Record"
    ''' <summary>Start/Pause/Resume/Stop the recorder or open its preferences</summary>
    Private Sub Button_Rec_Click(sender As Object, e As EventArgs) Handles Button_Rec.Click, Button_Setting.Click, Button_Stop.Click
        Dim FrmNewWave_Instance As FrmNewWave
        Dim rs As DialogResult
        Try

            Select Case sender.Name
                Case Button_Rec.Name

                    ' Only the exact Tag "Record" starts a new recording; any other Tag value
                    ' makes the click toggle pause and resume.
                    If Button_Rec.Tag = "Record" Then

                        'Ask user if current file changes have to be saved before erasing
                        If Not RecordFileIsSaved And WaveEditor_Current.GetSoundDuration() > 0 Then

                            ' The prompt appears only when the current audio is unsaved and longer
                            ' than zero. Cancel abandons the new recording, and No discards the
                            ' old audio.
                            rs = Me.MsgBoxE(My.Resources.GlobalString.FrmAudioRecorder_FrmAudioRecorder_FormClosing_SaveChanges, My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Confirmation, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            If rs = Windows.Forms.DialogResult.Cancel Then Exit Sub

                            If rs = Windows.Forms.DialogResult.Yes Then
                                ' The flag is reset before the save starts, and the loop below
                                ' spins until it becomes True. Whatever finishes the export must
                                ' set it, or this click never returns.
                                ExportedFileDone = False
                                SaveFile(SaveType.SaveAs, True)

                                Do
                                    ' DoEvents keeps the window handling messages while the export
                                    ' completes.
                                    My.Application.DoEvents()
                                Loop Until ExportedFileDone
                            End If

                        End If

                        FrmNewWave_Instance = New FrmNewWave

                        ' If the format dialog is not confirmed with OK, it is disposed and the
                        ' click ends with nothing changed.
                        If FrmNewWave_Instance.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                            ' Copies that are not activated see a trial reminder, and choosing OK
                            ' there opens activation. Recording goes ahead whatever the reminder
                            ' returns.
                            If AudioConverterPro.Activate.App_IsActivated <> AudioConverterPro.Activate.LicenseReportType.Activated Then
                                Dim FrmTrialReminder_Instance As New FrmTrialReminder
                                If FrmTrialReminder_Instance.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                                    FrmActivate.ShowDialog(Me)
                                End If
                                FrmTrialReminder_Instance.Dispose()
                            End If

                            ' The chosen format is copied into form fields before the dialog is
                            ' disposed, and these fields drive the encoder settings below.
                            _BitDepth = FrmNewWave_Instance._BitDepth
                            _Channels = FrmNewWave_Instance._Channels
                            _SampleRate = FrmNewWave_Instance._SampleRate
                            FrmNewWave_Instance.Dispose()

                        Else
                            FrmNewWave_Instance.Dispose()
                            Exit Sub
                        End If

                        'Set manual or sound activated recording
                        AudioRecorder.IsSoundActivated = Record_MenuItem1.Checked

                        If Record_MenuItem1.Checked Then
                            AudioRecorder.SoundActivatedDelay = 800
                        Else
                            AudioRecorder.SoundActivatedDelay = 0
                        End If

                        AudioRecorder.EncodeFormats.ForRecording = AudioSoundRecorder.enumEncodingFormats.ENCODING_FORMAT_WAV
                        ' Capture is resampled to the chosen format, so choosing 44100 Hz stereo
                        ' sets ResampleFrequency to 44100 and ResampleChannels to 2.
                        AudioRecorder.EncodeFormats.ResampleMode = AudioSoundRecorder.enumResampleModes.RESAMPLE_MODE_CUSTOM_FREQUENCY
                        AudioRecorder.EncodeFormats.ResampleFrequency = _SampleRate
                        AudioRecorder.EncodeFormats.ResampleChannels = _Channels

                        ' 8-bit is written as unsigned PCM, 16- and 24-bit as signed PCM, and
                        ' 32-bit as float. Any other depth leaves the previous WAV encode mode
                        ' unchanged.
                        If _BitDepth = 8 Then
                            AudioRecorder.EncodeFormats.WAV.EncodeMode = AudioSoundRecorder.enumWavEncodeModes.WAV_ENCODE_PCM_U8
                        ElseIf _BitDepth = 16 Then
                            AudioRecorder.EncodeFormats.WAV.EncodeMode = AudioSoundRecorder.enumWavEncodeModes.WAV_ENCODE_PCM_S16
                        ElseIf _BitDepth = 24 Then
                            AudioRecorder.EncodeFormats.WAV.EncodeMode = AudioSoundRecorder.enumWavEncodeModes.WAV_ENCODE_PCM_S24
                        ElseIf _BitDepth = 32 Then
                            AudioRecorder.EncodeFormats.WAV.EncodeMode = AudioSoundRecorder.enumWavEncodeModes.WAV_ENCODE_FLOAT32
                        End If

                        ' The temp folder is created first so the file path exists. The name is 20
                        ' random characters plus ".wav", placed inside TempFolder.
                        Create_TempFolder()
                        _FileName = Path.Combine(TempFolder, MediaTools.MakeRandomeName(20) & ".wav")

                        'Start the recording
                        AudioRecorder.StartFromDirectSoundDevice(CShort(REC_CurrentInputDevice), CShort(REC_CurrentInputChannel), _FileName)
                        ' Once the Tag is "Pause", later clicks take the pause/resume branch.
                        ' Setting RecordFileIsSaved to False makes the next new recording ask
                        ' about saving.
                        Button_Rec.Tag = "Pause"

                        Button_Rec.Image = My.Resources.record_pause
                        RecordFileIsSaved = False

                    Else

                        ' The toggle follows the recorder's own status, so any state other than
                        ' paused leads to RecordPause.
                        If AudioRecorder.Status = AudioSoundRecorder.enumRecorderStates.RECORD_STATUS_RECORD_PAUSED Then
                            AudioRecorder.RecordResume()
                        Else
                            AudioRecorder.RecordPause()
                        End If

                    End If

                Case Button_Setting.Name
                    ' After the preferences dialog closes, the data dictionary is rebuilt.
                    ' SetFormCtrlText then re-reads every string and rechecks activation for the
                    ' title.
                    FrmPreferences_AudioRecorder.ShowDialog()
                    MediaTools.Setup_DataDictionary()
                    SetFormCtrlText()

                Case Button_Stop.Name
                    'Recording Stop
                    AudioRecorder.Stop()

                    ' Stopping also ends editor playback, but only when it is actually playing.
                    If WaveEditor_Current.GetPlaybackStatus() = AudioSoundEditor.enumPlaybackStatus.PLAYBACK_PLAYING Then
                        WaveEditorPlayer(PlayType.StopPlaying, False)
                    End If
            End Select

        Catch ex As Exception

            ' The sender's name shows whether Rec, Setting or Stop raised the error.
            LogsForm_Add("FrmAudioRecorder_Button_Rec_Click:" & sender.Name & " " & ex.Message, LogsSection.ErrorMsg)

        End Try
    End Sub
    Private Sub Button_Rec_Options_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_Rec_Options.MouseDown
        Try


            ' Only a left click opens the record options menu.
            If e.Button <> MouseButtons.Left Then Exit Sub

            RecordToolStripMenuItem.DropDown.OwnerItem = Nothing
            ' The menu is anchored below Button_Rec rather than the options button, so it lines up
            ' with the main record control.
            RecordToolStripMenuItem.DropDown.Show(Button_Rec, New Point(0, Button_Rec.Height))

        Catch ex As Exception
            LogsForm_Add("FrmAudioRecorder_Record_MouseDown" + ex.Message, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Record_MenuItem1_Click(sender As Object, e As EventArgs) Handles Record_MenuItem1.Click, Record_MenuItem2.Click

        ' The two items work as a radio pair, so exactly one stays checked. Record_MenuItem1's
        ' Checked state is read when recording starts to choose sound-activated mode.
        If sender.Name = Record_MenuItem1.Name Then
            Record_MenuItem1.Checked = True
            Record_MenuItem2.Checked = False
        Else
            Record_MenuItem1.Checked = False
            Record_MenuItem2.Checked = True
        End If
    End Sub

    ''' <summary>Create a level meter at the position of the given label</summary>
    Private Function CreateVuMeter(ctrlPosition As Label) As IntPtr
        Dim hBar As IntPtr
        Dim barSettings As AudioSoundRecorder.GRAPHIC_BAR_SETTINGS
        Try
            ' The bar is drawn on the form's handle at the label's left, top, width and height, so
            ' the label only supplies the position.
            hBar = AudioRecorder.GraphicBarsManager.Create(Me.Handle, ctrlPosition.Left, ctrlPosition.Top, ctrlPosition.Width, ctrlPosition.Height)

            ' With a range of 0 to 32767, a value of 16384 fills about half the bar.
            AudioRecorder.GraphicBarsManager.SetRange(hBar, 0, 32767)

            barSettings = New AudioSoundRecorder.GRAPHIC_BAR_SETTINGS
            ' The current settings are read first, so only the automatic-drop flag and the
            ' orientation change.
            AudioRecorder.GraphicBarsManager.GetGraphicalSettings(hBar, barSettings)
            barSettings.bAutomaticDrop = False
            barSettings.nOrientation = AudioSoundRecorder.enumGraphicBarOrientations.GRAPHIC_BAR_ORIENT_VERTICAL
            AudioRecorder.GraphicBarsManager.SetGraphicalSettings(hBar, barSettings)

            CreateVuMeter = hBar

        Catch ex As Exception
            LogsForm_Add("FrmAudioRecorder_CreateVuMeter:" & ex.Message, LogsSection.ErrorMsg)
            ' IntPtr.Zero tells the caller that the bar was not created.
            CreateVuMeter = IntPtr.Zero
        End Try
    End Function

#End Region


End Class
