' Writes the recorder's current audio to disk and keeps the recorder's buttons in step with the
' editor's state. SaveFile can ask for a file name and format through FrmSave, then picks the
' range to export. It caps that range at 60 seconds when the app is not activated, configures the
' encoder of WaveEditor_Current for the chosen format, and hands the range to
' AudioRecorder_SaveFile. On success it sets RecordFileIsSaved. Timer_EnDis_Tick checks the same
' WaveEditor_Current on every tick to enable or disable controls, so Button_Save is enabled only
' when nothing is recording and the editor holds samples.
Imports System.IO

Partial Public Class FrmAudioRecorder
    Inherits Form

    ''' <summary>
    ''' Returns OK only when AudioRecorder_SaveFile reports NONE. A cancelled dialog returns Cancel
    ''' silently, while a folder that can't be created, an encoder error or any exception shows a
    ''' message and returns Cancel. For modes other than SaveAs and SaveSelectionAs no dialog
    ''' appears. The locals then keep their initial values (WAV, zero sample rate, channels, bit
    ''' depth and a 0 to 0 range), and the file goes to the ExportedFile already set.
    ''' </summary>
    Private Function SaveFile(ByVal SaveMode As SaveType, Optional ByVal ShowTrialReminder As Boolean = True) As DialogResult
        Dim filename As String = ""
        Dim samplerate As Integer = 0
        Dim channels As Short = 0, bps As Short = 0
        Dim encodingmode As AudioSoundEditor.enumEncodingFormats = AudioSoundEditor.enumEncodingFormats.WAV
        Dim bitrate As Integer = 0
        Dim vbrencodemode As AudioSoundEditor.enumMp3EncodeModes = AudioSoundEditor.enumMp3EncodeModes.VBR
        Dim presetmode As AudioSoundEditor.enumMp3EncodePresets = AudioSoundEditor.enumMp3EncodePresets.Medium
        Dim vf As FrmSave
        Dim HasSelection As Boolean = False
        Dim start_pos As Integer = 0 'In milliseconds
        Dim end_pos As Integer = 0 'In milliseconds
        Try
            If SaveMode = SaveType.SaveAs Or SaveMode = SaveType.SaveSelectionAs Then
                'Show Save Dialog
                vf = New FrmSave
                With vf
                    If SaveMode = SaveType.SaveAs Then
                        .FormTitleString = My.Resources.GlobalString.FrmAudioRecorder_SaveFile_SaveAs
                        start_pos = 0
                        ' SaveAs exports the whole recording, from 0 to the editor's sample
                        ' length.
                        end_pos = ENC_GetSampleLength(WaveEditor_Current)
                    ElseIf SaveMode = SaveType.SaveSelectionAs Then
                        .FormTitleString = My.Resources.GlobalString.FrmAudioRecorder_SaveFile_SaveSelectionAs
                        ' Selection_GetSelectedEdges fills HasSelection and both edges by
                        ' reference. Without a selection, the whole recording is exported instead.
                        WaveEditor_Current.DisplayWaveformAnalyzer.Selection_GetSelectedEdges(HasSelection, start_pos, end_pos)
                        If HasSelection = False Then
                            start_pos = 0 : end_pos = ENC_GetSampleLength(WaveEditor_Current)
                        End If
                    End If
                    .WaveSoundEditorTemp = WaveEditor_Current
                    ' The dialog starts from the current recording's sample rate, channel count
                    ' and bit depth, so the user sees the source settings as defaults.
                    .SampleRate = CInt(ReadFromRegistry(WaveEditor_Current, AudioSoundEditor.enumSoundFileInfo.SampleRate))
                    .Channels = ENC_GetChannelsNum(WaveEditor_Current)
                    .BitDepth = CShort(ReadFromRegistry(WaveEditor_Current, AudioSoundEditor.enumSoundFileInfo.BitsPerSample))
                End With
                ' The dialog is disposed on both the cancel path and the OK path, after its values
                ' are copied into the locals.
                If vf.ShowDialog(Me) <> DialogResult.OK Then
                    vf.Dispose()
                    Return DialogResult.Cancel
                End If

                'Save File - Get Values
                filename = vf.FileName
                samplerate = vf.SampleRate
                channels = vf.Channels
                bps = vf.BitDepth
                encodingmode = vf.Format
                bitrate = vf.Bitrate
                vbrencodemode = vf.MP3Encoding
                presetmode = vf.MP3Preset
                vf.Dispose()

            End If

            'Not activated: save at most 60 seconds
            If AudioConverterPro.Activate.App_IsActivated <> AudioConverterPro.Activate.LicenseReportType.Activated And end_pos - start_pos > 60000 Then
                ' Example: a range from 5000 to 90000 spans 85000 ms, which exceeds 60000, so
                ' end_pos becomes 65000 and only the first minute of the range is saved.
                end_pos = start_pos + 60000
            End If

            'GetWaveEditor
            With WaveEditor_Current
                ' The top-level format is set first. The Select Case below then sets that format's
                ' own mode from the dialog values.
                EncoderSetValue(.EncodeFormats, encodingmode)

                'Save File Function - Execute
                Select Case encodingmode
                    ' Bit depth maps to a PCM mode, and 32 maps to IEEE float. Any other bps,
                    ' including the 0 left by a plain save, sets no WAV mode at all.
                    Case AudioSoundEditor.enumEncodingFormats.WAV
                        'WAV
                        If bps = 8 Then
                            EncoderSetValue(.EncodeFormats.WAV, AudioSoundEditor.enumWavEncodeModes.WAV_PCM_8BIT)
                        ElseIf bps = 16 Then
                            EncoderSetValue(.EncodeFormats.WAV, AudioSoundEditor.enumWavEncodeModes.WAV_PCM_16BIT)
                        ElseIf bps = 24 Then
                            EncoderSetValue(.EncodeFormats.WAV, AudioSoundEditor.enumWavEncodeModes.WAV_PCM_24BIT)
                        ElseIf bps = 32 Then
                            EncoderSetValue(.EncodeFormats.WAV, AudioSoundEditor.enumWavEncodeModes.WAVE_IEEE_FLOAT)
                        End If
                    Case AudioSoundEditor.enumEncodingFormats.MP3
                        'mp3
                        EncoderSetValue(.EncodeFormats.MP3, vbrencodemode)
                        ' Only CBR consumes the bitrate and only Presets consumes the preset. VBR
                        ' uses neither value.
                        If vbrencodemode = AudioSoundEditor.enumMp3EncodeModes.CBR Then
                            EncoderSetValue(.EncodeFormats.MP3, bitrate)
                        ElseIf vbrencodemode = AudioSoundEditor.enumMp3EncodeModes.Presets Then
                            EncoderSetValue(.EncodeFormats.MP3, presetmode)
                        End If
                    ' Unlike WAV and AIFF, any depth other than 8 or 16, including 32 and 0, falls
                    ' through to 24-bit FLAC.
                    Case AudioSoundEditor.enumEncodingFormats.FLAC
                        'FLAC
                        If bps = 8 Then
                            EncoderSetValue(.EncodeFormats.FLAC, AudioSoundEditor.enumFLACEncodeModes.FLAC_8BIT)
                        ElseIf bps = 16 Then
                            EncoderSetValue(.EncodeFormats.FLAC, AudioSoundEditor.enumFLACEncodeModes.FLAC_16BIT)
                        Else
                            EncoderSetValue(.EncodeFormats.FLAC, AudioSoundEditor.enumFLACEncodeModes.FLAC_24BIT)
                        End If
                    Case AudioSoundEditor.enumEncodingFormats.AIFF
                        'AIFF
                        If bps = 8 Then
                            EncoderSetValue(.EncodeFormats.AIFF, AudioSoundEditor.enumAIFFEncodeModes.AIFF_PCM_8BIT)
                        ElseIf bps = 16 Then
                            EncoderSetValue(.EncodeFormats.AIFF, AudioSoundEditor.enumAIFFEncodeModes.AIFF_PCM_16BIT)
                        ElseIf bps = 24 Then
                            EncoderSetValue(.EncodeFormats.AIFF, AudioSoundEditor.enumAIFFEncodeModes.AIFF_PCM_24BIT)
                        ElseIf bps = 32 Then
                            EncoderSetValue(.EncodeFormats.AIFF, AudioSoundEditor.enumAIFFEncodeModes.AIFF_PCM_32BIT)
                        End If
                    ' OGG ignores the dialog's bitrate and bit depth: it is always encoded in
                    ' quality mode with a value of 10.0.
                    Case AudioSoundEditor.enumEncodingFormats.OGG
                        'OGG
                        EncoderSetValue(.EncodeFormats.OGG, AudioSoundEditor.enumOggEncodeModes.Quality)
                        EncoderSetValue(.EncodeFormats.OGG, 10.0F)

                End Select

            End With

            ' Only the dialog modes replace ExportedFile. A plain save writes to whatever path it
            ' already holds.
            If SaveMode = SaveType.SaveAs Or SaveMode = SaveType.SaveSelectionAs Then
                ExportedFile = filename
            End If

            'Create the output folder
            If Not My.Computer.FileSystem.DirectoryExists(Path.GetDirectoryName(ExportedFile)) Then
                ' If the output folder can't be created, the save stops with Cancel before any
                ' encoding takes place.
                Try
                    My.Computer.FileSystem.CreateDirectory(Path.GetDirectoryName(ExportedFile))
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return DialogResult.Cancel
                End Try
            End If

            Dim eCode As AudioSoundEditor.enumErrorCodes
            ' bps is not passed here. The bit depth reaches the output only through the encoder
            ' modes set above, while the range travels in start_pos and end_pos.
            eCode = AudioRecorder_SaveFile(WaveEditor_Current, samplerate, channels, 0, start_pos, end_pos, ExportedFile)

            If eCode = AudioSoundEditor.enumErrorCodes.NONE Then
                RecordFileIsSaved = True 'Set Recorder status to True
                Return DialogResult.OK
            Else
                MessageBox.Show(Me, My.Resources.GlobalString.FrmMain_SaveFile_CannotSaveThisFile & " " & ExportedFile & vbCrLf & My.Resources.GlobalString.FrmMain_SaveFile_PleaseChangeTheCurrentFormatSettingsAndTryItAgain, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The log line records the error code together with the rate, channels, range and
                ' path, so a failed export can be reproduced.
                LogsForm_Add(eCode.ToString & ": " & samplerate.ToString & "," & channels.ToString & ", " & start_pos.ToString & "," & end_pos.ToString & ", " & ExportedFile, LogsSection.ErrorMsg)
                Return DialogResult.Cancel
            End If

        Catch ex As Exception
            ' This catch covers the dialog, the encoder setup and the save call alike, and logs
            ' the same parameters as an encoder error does.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & ": " & samplerate.ToString & "," & channels.ToString & ", " & start_pos.ToString & "," & end_pos.ToString & ", " & ExportedFile, LogsSection.ErrorMsg)
            Return DialogResult.Cancel
        End Try

    End Function

    ''' <summary>
    ''' Polls the editor state on each tick rather than reacting to events, so every button reflects
    ''' the current editor within one timer interval.
    ''' </summary>
    Private Sub Timer_EnDis_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_EnDis.Tick
        Dim HasSelection As Boolean
        Dim st As Integer, en As Integer
        Try
            ' While recording, only the wave panel and Save are disabled. The early exit leaves
            ' every other button in the state set by the previous tick.
            If RecorderIsStopped(WaveEditor_Current) = False Then 'If Recording
                Panel_WaveControl.Enabled = False
                Button_Save.Enabled = False
                Exit Sub
            End If
            Panel_WaveControl.Enabled = True

            'Undo
            Button_Undo.Enabled = UndoIsAvailable(WaveEditor_Current)
            If ClipBoardIsEmpty(WaveEditor_Current) = True Then
                Button_Paste.Enabled = False
            Else
                Button_Paste.Enabled = True
            End If

            'Selected Region
            HasSelection = False : st = 0 : en = 0
            WaveEditor_Current.DisplayWaveformAnalyzer.Selection_GetSelectedEdges(HasSelection, st, en)
            ' A zero-width region, for example st = en = 4000, counts as no selection, so Copy and
            ' Delete stay disabled.
            If st = en Then
                'This means that the region is empty!
                HasSelection = False
            End If
            If HasSelection = True Then
                'This means that region is valid!
                Button_Copy.Enabled = True
                Button_Delete.Enabled = True
            Else
                'Disable Copy/Delete if the selection range is empty!
                Button_Copy.Enabled = False
                Button_Delete.Enabled = False
            End If

            'Select/Remove Selected (Menu)
            If ENC_GetSampleLength(WaveEditor_Current) <= 0 Then
                ' An empty editor (sample length zero or below) disables the whole-recording
                ' actions and Save.
                Button_SelectAll.Enabled = False
                Button_RemoveSelection.Enabled = False
                Button_RemoveSilence.Enabled = False
                Button_Amplify.Enabled = False
                Button_Save.Enabled = False
            Else
                Button_SelectAll.Enabled = True
                Button_RemoveSelection.Enabled = True
                Button_RemoveSilence.Enabled = True
                Button_Amplify.Enabled = True
                Button_Save.Enabled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
