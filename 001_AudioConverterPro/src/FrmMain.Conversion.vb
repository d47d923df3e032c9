' Runs the main form's file conversion queue. StartConversion loads one row's stored media data
' and the current output preset into the shared Converter and starts it; Converter_Completed then
' decides what happens next. A file can take several passes: the completed handler raises
' Converter.ConvertPassCurrent and calls StartConversion again for the same row until
' ConvertPassTotal is reached, then moves Converter_FileIndex to the next row. With merging on,
' each finished output is added to one Final file in the temp folder, which is moved to the save
' folder after the last row. Converter_ProgressChanged maps pass and row progress onto the bars,
' and one menu choice picks the action run when the queue ends.
Imports AudioSoundEditorF4
Imports System.ComponentModel
Imports System.Threading
Imports BurnAudioLib
Imports AudioSoundRecorderF4


Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Converter_ Events "

    ''' <summary>
    ''' Runs when the converter's background work ends, once per pass of each row, and is the only
    ''' place the queue moves on: another pass of the same row, the next row, or the end-of-queue
    ''' actions. Converter and merge errors go through the same cleanup as a cancel.
    ''' </summary>
    Private Sub Converter_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        Try
            ' e.Cancelled is the user's cancel; xUserCanceled is also set later for converter and
            ' merge errors, so all of them share the cleanup block near the end.
            Dim xUserCanceled As Boolean = e.Cancelled
            Dim xErrMessage As String = ""
            Dim xOutputFinalFile As String = ""
            Dim xTempFolder As String = ""

            xOutputFinalFile = ""
            ' The row stops pulsing and gets the list's normal background before the outcome is
            ' judged, so this happens on success, error and cancel alike.
            Timer_RowPulse.Enabled = False
            FileList.SetRowBackColor(Converter_FileIndex, FileList.RowBackColor)

            If (xUserCanceled = False) Then
                ' A worker exception only marks the row failed; nothing in the Else branch runs,
                ' so no further pass or row is started from here.
                If e.Error IsNot Nothing Then
                    FileList.SetStatus(Converter_FileIndex, FileListControl.RowStatus.List_Error)
                ElseIf (Converter.ErrorResult <> "") Then
                    ' Error text from the converter is treated like a cancel, so the shared
                    ' cleanup shows and logs it.
                    xUserCanceled = True
                Else
                    ' Only the last pass produces the row's finished output; earlier passes go
                    ' straight to the pass counter below.
                    If (Converter.ConvertPassCurrent = Converter.ConvertPassTotal) Then
                        FileList.SetStatus(Converter_FileIndex, FileListControl.RowStatus.List_Done)

                        ' Without merging (or with one file) the output leaves its ".tmp" name.
                        If Not (MergeOutputFiles And FileList.Count > 1) Then
                            ' The inner extension is removed: C:\Music\Track.tmp.mp3 gives
                            ' Track.tmp, then Track, and the outer .mp3 is added back, giving
                            ' C:\Music\Track.mp3.
                            xOutputFinalFile = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Converter.Output_FileName), System.IO.Path.GetFileNameWithoutExtension(System.IO.Path.GetFileNameWithoutExtension(Converter.Output_FileName)) & System.IO.Path.GetExtension(Converter.Output_FileName))
                            If Converter.Output_FileNameAutoRename Then xOutputFinalFile = Converter.GetOutputFileName(xOutputFinalFile)
                            ' Overwrite is True, so without auto-rename an existing file of that
                            ' name is replaced.
                            My.Computer.FileSystem.MoveFile(Converter.Output_FileName, xOutputFinalFile, True)
                            ' Cleared so that only a merged result is carried to the finished
                            ' dialog.
                            xOutputFinalFile = ""
                        End If

                        '[Run Merge]
                        If (MergeOutputFiles = True) And (FileList.Count > 1) Then
                            xErrMessage = ""
                            xTempFolder = ""
                            ' Despite its name, this holds a file path: "Final" plus the output
                            ' extension in the temp folder (for example "...\Final.mp3").
                            xTempFolder = System.IO.Path.Combine(TempFolder, "Final" & System.IO.Path.GetExtension(Converter.Output_FileName))

                            ' The first output becomes the merged file; each later one is added to it.
                            Select Case Converter_FileIndex
                                ' The first row's output is moved in as the start of the merged
                                ' file and replaces any Final file already in the temp folder.
                                Case Is = 0
                                    My.Computer.FileSystem.MoveFile(Converter.Output_FileName, xTempFolder, True)
                                Case Else
                                    ' Later rows call MergeMedia with the Final file as both the
                                    ' first and the third argument and this row's output as the
                                    ' second; a non-empty return is an error message.
                                    xErrMessage = Converter.MergeMedia(xTempFolder, Converter.Output_FileName, xTempFolder, True)
                            End Select

                            ' A merge failure is stored in ErrorResult so the shared cleanup shows
                            ' and logs it.
                            If (xErrMessage <> "") Then
                                xUserCanceled = True
                                Converter.ErrorResult = xErrMessage
                            ElseIf (Converter_FileIndex >= FileList.Count - 1) Then
                                ' After the last row, the merged file is named after the first
                                ' row's title with the merged file's extension: title Intro.wav
                                ' and Final.mp3 give Intro.mp3 in the save folder.
                                ' GetOutputFileName is applied here whatever the auto-rename
                                ' setting is.
                                xOutputFinalFile = System.IO.Path.Combine(My.Settings.History_SaveMusicFolder, System.IO.Path.GetFileNameWithoutExtension(FileList.GetTitle(0)) & System.IO.Path.GetExtension(xTempFolder))
                                xOutputFinalFile = Converter.GetOutputFileName(xOutputFinalFile)
                                My.Computer.FileSystem.MoveFile(xTempFolder, xOutputFinalFile, True)
                            End If
                        End If
                    End If

                    If (xUserCanceled = False) Then
                        ' Another pass of the same row reuses StartConversion and returns at once,
                        ' which skips the AllowToAddFile reset because the queue is still running.
                        Converter.ConvertPassCurrent += 1
                        If Converter.ConvertPassCurrent <= Converter.ConvertPassTotal Then
                            StartConversion()
                            Return
                        End If

                        ' Reset before moving on, because StartConversion never sets the pass
                        ' counter but reads it to detect the second disc pass.
                        Converter.ConvertPassCurrent = 1
                        If (Converter_FileIndex < FileList.Count - 1) Then
                            Converter_FileIndex += 1
                            ' Only the File part of the temp data is cleared between rows; the
                            ' Folder part is cleared only when the queue ends.
                            Converter.Clear_Temp(ConverterControl.ClearTempPart.File)
                            StartConversion()
                        Else
                            ' At the end of the queue the converter is stopped with False, all
                            ' temp data is cleared and the controls are refreshed before any final
                            ' action runs.
                            Converter.Cancel(False)
                            Converter.Clear_Temp(ConverterControl.ClearTempPart.File)
                            Converter.Clear_Temp(ConverterControl.ClearTempPart.Folder)
                            Form_ElementsStatus()

                            ' Each click on a final-action item leaves exactly that one checked,
                            ' and only the Do nothing choice shows the finished dialog.
                            If (FinalAction_DoNothing.Checked = True) Then
                                Dim xFinishedForm As New FrmFinished()

                                Dim xOutputStr As String = ""
                                ' With merging, the dialog points at the merged file, or at the
                                ' converter's last output name if no merged file was produced (a
                                ' one-row list); otherwise it points at the destination folder.
                                If (MergeOutputFiles = True) Then
                                    If (xOutputFinalFile <> "") Then
                                        xOutputStr = xOutputFinalFile
                                    Else
                                        xOutputStr = Converter.Output_FileName
                                    End If
                                Else
                                    xOutputStr = Converter.Output_DestFolder
                                End If
                                ' Restored first so the modal dialog is not hidden behind a
                                ' minimized owner.
                                If (Me.WindowState = FormWindowState.Minimized) Then
                                    Me.WindowState = FormWindowState.Normal
                                End If

                                xFinishedForm.ShowPath = xOutputStr
                                xFinishedForm.ShowDialog(Me)
                                xFinishedForm.Dispose()
                            End If

                            If (FinalAction_Shutdown.Checked = True) Then
                                Dim xProcessInfo As New System.Diagnostics.ProcessStartInfo
                                With xProcessInfo
                                    .CreateNoWindow = False
                                    .UseShellExecute = False
                                    .RedirectStandardInput = True
                                    .RedirectStandardOutput = True
                                    .FileName = "cmd.exe"
                                    ' Windows shutdown: -s shuts down, -f forces running programs
                                    ' to close, and -t 280 waits 280 seconds first, leaving time
                                    ' to abort with shutdown -a.
                                    .Arguments = "/c shutdown -t 280 -s -f"
                                End With

                                Process.Start(xProcessInfo)
                            End If

                            If (FinalAction_CloseApp.Checked = True) Then
                                Me.Close()
                            End If

                            If (FinalAction_PlaySound.Checked = True) Then
                                ' Background mode returns at once instead of waiting for the sound
                                ' to finish.
                                My.Computer.Audio.Play(My.Resources.sound, AudioPlayMode.Background)
                            End If
                        End If
                    End If
                End If
            End If

            If (xUserCanceled = True) Then
                '[Clear]
                Converter.Clear_Temp(ConverterControl.ClearTempPart.All)
                Form_ElementsStatus()
                ' A message appears only when ErrorResult holds text and Converter_UserCancelled
                ' is False, so a cancel flagged by the user ends silently.
                If (Converter.ErrorResult <> "") And (Converter_UserCancelled = False) Then
                    FileList.SetStatus(Converter_FileIndex, FileListControl.RowStatus.List_Error)
                    MessageBox.Show(Converter.ErrorResult, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    LogsForm_Add("Converting failed: " & Converter.ErrorResult, LogsSection.ErrorMsg)
                End If
            End If

            ' Adding files is allowed again once the run has finished, stopped or failed; the
            ' early Return for another pass never reaches this line.
            AllowToAddFile = True

        Catch ex As Exception
            ' Any unexpected exception refreshes the controls, then shows and logs the message
            ' with this method's name.
            Form_ElementsStatus()
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " | " & Reflection.MethodInfo.GetCurrentMethod.Name, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the converter's per-pass percentage onto the current row's bar and onto the total bar,
    ''' which counts 100 units for each row.
    ''' </summary>
    Private Sub Converter_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        Try
            Dim xProgressPercent As Integer = e.ProgressPercentage
            ' Values above 100 are clamped so neither bar overshoots.
            If (xProgressPercent > 100) Then
                xProgressPercent = 100
            End If

            '[Error]
            If xProgressPercent = -1 Then
                Exit Sub
            End If

            '[Total]
            Select Case Converter.ConvertPassTotal
                Case Is = 1
                    '[File]
                    FileList.Progress(Converter_FileIndex, xProgressPercent)
                    ' Row index 2 at 40% gives 40 + 2 * 100 = 240 on the total bar.
                    TotalProgreesbar(xProgressPercent + (Converter_FileIndex * 100), False)
                Case Else
                    ' Each pass gets an integer share: with 3 passes, pass 2 at 50% gives (100 \
                    ' 3) * 1 + 50 \ 3 = 33 + 16 = 49. A finished third pass reaches 33 * 2 + 33 =
                    ' 99.
                    Dim xCalculateProgress As Single = (((100 \ (Converter.ConvertPassTotal)) * ((Converter.ConvertPassCurrent) - 1)) + (xProgressPercent \ (Converter.ConvertPassTotal)))
                    FileList.Progress(Converter_FileIndex, CSng(xCalculateProgress))
                    TotalProgreesbar(CInt(xCalculateProgress + (Converter_FileIndex * 100)), False)
            End Select


        Catch ex As Exception
            LogsForm_Add(ex.Message & " | " & Reflection.MethodInfo.GetCurrentMethod.Name, LogsSection.ErrorMsg)
        End Try
    End Sub


#End Region


    ''' <summary>
    ''' Shared click handler for the four final-action menu items. It unchecks all of them, then
    ''' checks the clicked one, so they behave as a single choice.
    ''' </summary>
    Private Sub FinalAction_DoNothing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinalAction_DoNothing.Click, FinalAction_CloseApp.Click, FinalAction_PlaySound.Click, FinalAction_Shutdown.Click
        FinalAction_DoNothing.Checked = False
        FinalAction_CloseApp.Checked = False
        FinalAction_PlaySound.Checked = False
        FinalAction_Shutdown.Checked = False

        ' sender is typed Object, so Checked is resolved at run time on whichever item raised the
        ' click.
        sender.Checked = True
    End Sub


#Region " ReadFileInfo "


    ''' <summary>
    ''' Loads the row at Converter_FileIndex into Converter and starts one pass. It is called for
    ''' the first pass, again for each later pass, and for each next row. It validates the source
    ''' path first and stops without starting if the path is missing.
    ''' </summary>
    Private Sub StartConversion()

        Dim xMediaTool_Convert As ConverterControl
        Dim xFileName As String

        ' Read before the Try so the catch can include the row's data in the log.
        Dim xFileData As String = FileList.GetFileData(Converter_FileIndex)

        Try

            ' Reset on every pass so an earlier cancel flag does not silence errors in
            ' Converter_Completed.
            Converter_UserCancelled = False
            ShowProgressMessage(My.Resources.GlobalString.FrmMain_StartConversion_Converting)

            xMediaTool_Convert = Converter
            xMediaTool_Convert.Input_FormatType = CType(MediaTools.GetMediaType(xFileData), ConverterControl.InputTypeName)

            xFileName = MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, "")

            Select Case xMediaTool_Convert.Input_FormatType
                Case ConverterControl.InputTypeName.IsDVD, ConverterControl.InputTypeName.IsBluray
                    ' Any non-empty disc path must be an existing folder; an empty path falls
                    ' through to the file check.
                    If (LCase(Strings.Right(xFileName, 3)) <> "") Then
                        If (My.Computer.FileSystem.DirectoryExists(xFileName) = False) Then
                            MessageBox.Show(xFileName & " - " & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFolderSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            LogsForm_Add("ThePathOfFolderNotValid: " & xFileName, LogsSection.ErrorMsg)
                            AllowToAddFile = True
                            Form_ElementsStatus()
                            Return
                        End If
                    Else
                        If (My.Computer.FileSystem.FileExists(xFileName) = False) Then
                            MessageBox.Show(xFileName & " - " & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFileSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            LogsForm_Add("ThePathOfFileNotValid: " & xFileName, LogsSection.ErrorMsg)
                            AllowToAddFile = True
                            Form_ElementsStatus()
                            Return
                        End If
                    End If

                Case Else
                    If (My.Computer.FileSystem.FileExists(xFileName) = False) Then
                        MessageBox.Show(xFileName & " - " & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFileSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ' On a missing source nothing is started, adding files is allowed again
                        ' and the controls are refreshed.
                        AllowToAddFile = True
                        Form_ElementsStatus()
                        Return
                    End If
            End Select

            With xMediaTool_Convert
                .Input_FileName = MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, "")
                ' Val turns a missing or non-numeric title into 0.
                .Input_DiscTitle = CInt(Val(MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.DVD_CURRENT_TITLE, "")))

                Select Case .Input_FormatType
                    Case Is = ConverterControl.InputTypeName.IsDVD
                        '[DVD]
                        .Input_Length = Val(MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.DVD_TITLE_LENGTH, MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.DVD_CURRENT_TITLE, "")))
                    Case Is = ConverterControl.InputTypeName.IsBluray
                        '[Bluray]
                        .Input_Length = Val(MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.BLURAY_TITLE_LENGTH, MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.BLURAY_CURRENT_TITLE, "")))
                    Case Else
                        .Input_Length = Val(MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.LENGTH, ""))
                End Select

                .Input_AudioCodec = MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.AUDIO_CODEC, "")
                .Input_AudioSampleRate = MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.AUDIO_RATE, "")
                .Input_AudioBitrate = MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.AUDIO_BITRATE, "")
                .Input_AudioChannels = MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.AUDIO_NCH, "")

                ' No trim value reads as -1 ("not set").
                .Edit_Trim_Start = If(MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.EDIT_TRIM_START, "") = "", -1, Val(MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.EDIT_TRIM_START, "")))
                .Edit_Trim_Duration = If(MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION, "") = "", -1, Val(MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION, "")))

                .Edit_AudioEqualizer = MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_VALUE, "")
                .Edit_Audio_Volume = CInt(Val(MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME, "")))
                .Edit_Audio_Channels = MediaTools.GetMediaInfo(xFileData, MediaTools.MediaInfoType.EDIT_AUDIO_CHANNELS, "")

                ' The audio track chosen in the list row is passed on as the selection.
                .Edit_Audio_Selected = FileList.SelectedAudio(Converter_FileIndex)
                .Edit_Audio_Add = ""

                .Output_FormatType = MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_FORMAT_TYPE)
                .Output_FormatTitle = MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_FORMAT)
                .Output_Format = MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_FORMAT)

                .Output_AudioCodec = MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_AUDIO_CODEC)
                .Output_AudioBitrate = CInt(Val(MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_AUDIO_BITRATE)))
                .Output_AudioChannels = MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_AUDIO_CHANNELS)
                .Output_AudioSampleRate = MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_AUDIO_SAMPLE_RATE)
                .Output_AudioBitSize = CInt(Val(MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_AUDIO_BITSIZE)))

                ' The pass count comes from the output format's FORMAT_TOTAL_PASS entry and is
                ' recomputed on every call.
                .ConvertPassTotal = CInt(Val(MediaTools.GetFormatInfo( _
                                    MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_FORMAT), "FORMAT_TOTAL_PASS")))

                .Output_Merge = MergeOutputFiles

                If (.Input_FormatType = ConverterControl.InputTypeName.IsDVD) Or (.Input_FormatType = ConverterControl.InputTypeName.IsBluray) Then
                    ' Disc input gets one pass more than the format lists, so a format with
                    ' FORMAT_TOTAL_PASS 1 runs two passes from a DVD.
                    .ConvertPassTotal = CInt(Val(MediaTools.GetFormatInfo( _
                                        MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_FORMAT), "FORMAT_TOTAL_PASS")) + 1)

                    ' On the second disc pass, the length is set to what the trim leaves, and the
                    ' trim values are cleared so this pass is given no trim. For example, length
                    ' 600 with start 120 and no duration gives 480.
                    If (.ConvertPassCurrent = 2) Then
                        If (.Edit_Trim_Duration <> -1) _
                            And (.Edit_Trim_Start <> -1) Then
                            .Input_Length = .Edit_Trim_Duration 'The final duration (After Trim)

                        ElseIf (.Edit_Trim_Duration = -1 _
                            And .Edit_Trim_Start <> -1) Then
                            .Input_Length = .Input_Length - .Edit_Trim_Start

                        ElseIf (.Edit_Trim_Duration <> -1) _
                            And (.Edit_Trim_Start = -1) Then
                            .Input_Length = .Edit_Trim_Duration

                        End If

                        .Edit_Trim_Start = -1
                        .Edit_Trim_Duration = -1
                        .Edit_Audio_Add = ""
                    End If
                End If

                ' The output path is the save folder plus the row's title; Converter_Completed
                ' later renames or merges whatever file the converter leaves under this name.
                .Output_FileName = System.IO.Path.Combine(My.Settings.History_SaveMusicFolder, FileList.GetTitle(Converter_FileIndex))

                If (MergeOutputFiles = True) Then
                    FileList.GetFileData(0)
                End If


                ' An empty file-name action setting turns on auto-rename, which
                ' Converter_Completed checks before moving the finished file.
                If (My.Settings.Setting_OutputFileNameAction = "") Then
                    .Output_FileNameAutoRename = True
                Else
                    .Output_FileNameAutoRename = False
                End If

            End With

            ' The controls are refreshed only if Start reports that the pass began.
            If xMediaTool_Convert.Start() Then
                Form_ElementsStatus()
            End If

            ' This only clears the local alias; the Converter field keeps the running object.
            xMediaTool_Convert = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The log entry includes the row's raw data string to help trace which entry failed.
            LogsForm_Add(ex.Message & " | " & Reflection.MethodInfo.GetCurrentMethod.Name & vbNewLine & xFileData, LogsSection.ErrorMsg)
        End Try

    End Sub


#End Region

End Class
