' Reacts to recorder and wave-editor events by switching buttons, panels and timers, and by
' driving a wait form through each long editor task. Starting a recording closes the current sound
' and locks the wave panel. A successful stop unlocks it and loads _FileName into
' WaveEditor_Current, whose loading, analysis, edit and export events then show, update and hide
' the wait form. Every progress handler checks WaitForm_PushedCancel first and, if it is set,
' calls the matching Stop method instead of updating. WaveEditor_CreateNew subscribes these
' handlers to WaveEditor, and timers such as Timer_Reload and Timer_RefreshWave carry follow-up
' work out of the handlers.
Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

    Private Sub AudioSoundRecorder_RecordingStarted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Any sound open in the editor is closed before the new take begins; the recording is
        ' loaded back from _FileName only after a successful stop.
        WaveEditor_Current.CloseSound()

        Button_Stop.Enabled = True
        Button_Play.Enabled = False
        Label_Spectrum.Visible = True
        Button_Save.Enabled = False
        Button_Undo.Enabled = True
        Button_Delete.Enabled = True
        Panel_WaveControl.Enabled = False
        ' Panel_Black is visible exactly when the wave panel is disabled; the stop handler uses
        ' the same expression to keep the two in step.
        Panel_Black.Visible = Not Panel_WaveControl.Enabled
        ' Timer_EnDis stays off for the whole recording and is switched back on only when a
        ' recording stops successfully.
        Timer_EnDis.Enabled = False
        Button_Amplify.Enabled = True
        Button_Copy.Enabled = True
        Button_Paste.Enabled = True
        Button_RemoveSelection.Enabled = True
        Button_RemoveSilence.Enabled = True
        Button_SelectAll.Enabled = True
    End Sub

    Private Sub AudioSoundRecorder_RecordingStopped(ByVal sender As Object, ByVal e As AudioSoundRecorder.RecordingStoppedEventArgs)
        Label_Spectrum.Visible = False
        Button_Play.Enabled = True
        Button_Rec.Text = Lang.t(LangKey.Rec_Start)
        Button_Rec.Image = My.Resources.Resources.record_rec
        Button_Rec.Tag = "Record"

        ' Delete is turned off on every stop, whether or not the session succeeded.
        Button_Delete.Enabled = False

        ' When bResult is False the session failed, so the wave panel stays locked and nothing is
        ' loaded into the editor.
        If e.bResult = True Then

            Panel_WaveControl.Enabled = True
            Panel_Black.Visible = Not Panel_WaveControl.Enabled

            BlinkValue = True
            labelVuMeterLeft.Visible = False
            labelVuMeterRight.Visible = False

            Timer_Blink.Enabled = False
            Timer_EnDis.Enabled = True

            ' The finished recording is opened from _FileName; Save is enabled later, in
            ' WaveEditor_SoundLoadingDone, once loading succeeds.
            WaveEditor_Current.LoadSound(_FileName)
        Else
            MessageBox.Show(My.Resources.GlobalString.frmAudioRecorder_AudioSoundRecorder1_RecordingStopped_RecordingSessionWasTerminated, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add("Recording Failed", LogsSection.ErrorMsg)
        End If

        ' Ch runs from 0 through 48 inclusive, so 49 spectrum bars are reset to zero on both the
        ' success and the failure path, and REC_hWndSpectrumBands needs at least 49 handles.
        Dim Ch As Integer = 0
        Do While Ch <= 48
            AudioRecorder.GraphicBarsManager.SetBar(REC_hWndSpectrumBands(Ch), 0)
            Ch = Ch + 1
        Loop

        Button_Rec.BackColor = REC_Button_Color
        Label_Spectrum.Visible = False
    End Sub

    Private Sub AudioSoundRecorder_SpectrumValueChange(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            ' The band table is fetched into REC_BandsBuffer, then entries 0 through 48 are pushed
            ' to their bars; any exception is swallowed, so a failed refresh is simply skipped.
            AudioRecorder.DisplaySpectrum.GetTable(REC_BandsBuffer, 48)
            Dim Ch As Int32 = 0
            Do While Ch <= 48
                AudioRecorder.GraphicBarsManager.SetBar(REC_hWndSpectrumBands(Ch), REC_BandsBuffer(Ch))
                Ch = Ch + 1
            Loop

        Catch ex As Exception
        End Try


    End Sub

    Private Sub AudioSoundRecorder_RecordingPaused(ByVal sender As Object, ByVal e As System.EventArgs)
        ' While paused, the button offers Resume and Timer_Blink starts; the resume handler stops
        ' the timer again.
        Button_Rec.Text = Lang.t(LangKey.Rec_Resume)
        Button_Rec.Image = My.Resources.Resources.record_pause

        Timer_Blink.Enabled = True
    End Sub

    Private Sub AudioSoundRecorder_RecordingResumed(ByVal sender As Object, ByVal e As System.EventArgs)
        Button_Rec.Text = Lang.t(LangKey.Rec_Stop)
        Button_Rec.Image = My.Resources.Resources.record_pause


        Timer_Blink.Enabled = False
        ' Blinking may have left the button in another colour, so the normal colour is restored
        ' and BlinkValue is reset to True, the same value the stop handler sets.
        Button_Rec.BackColor = REC_Button_Color
        BlinkValue = True
    End Sub

    Private Sub AudioSoundRecorder_VUMeterValueChange(ByVal sender As Object, ByVal e As AudioSoundRecorder.VUMeterValueChangeEventArgs)
        ' The left and right peaks from the event drive the two VU meter bars directly.
        AudioRecorder.GraphicBarsManager.SetBar(REC_hWndVuMeterLeft, e.nPeakLeft)
        AudioRecorder.GraphicBarsManager.SetBar(REC_hWndVuMeterRight, e.nPeakRight)
    End Sub

#Region "WaveEditor"

    Private Sub Timer_SetupRecorder_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_SetupRecorder.Tick
        ' The timer disables itself before SetupRecorder runs, so each enabling triggers setup
        ' only once.
        Timer_SetupRecorder.Enabled = False
        SetupRecorder()
    End Sub

    Private Sub Panel_Wave_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Wave.Resize
        Try
            ' Resize can fire before any editor exists; without this guard the loop below would
            ' run with no editor.
            If WaveEditor_Current Is Nothing Then Exit Sub

            ' Each child of Panel_Wave is stretched to the panel, and its first nested control is
            ' cast to the editor type. A child without such a control throws, and the error is
            ' shown and logged.
            Dim nCount As Integer = Me.Panel_Wave.Controls.Count - 1
            Dim i As Integer = 0
            Do While i <= nCount
                Me.Panel_Wave.Controls(i).Size = New Size(Me.Panel_Wave.Width, Me.Panel_Wave.Height)

                CType(Me.Panel_Wave.Controls.Item(i).Controls.Item(0), AudioSoundEditor.AudioSoundEditor).DisplayWaveformAnalyzer.Move(0, 0, Panel_Wave.Width, Panel_Wave.Height)

                i = i + 1
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " Detail: " & vbNewLine, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Function WaveEditor_CreateNew(ByVal CanvasPanel As Panel) As Boolean
        Try


            ' The editor is placed at the canvas origin with the canvas's size at this moment;
            ' later resizes are handled by Panel_Wave_Resize.
            WaveEditor = New WaveEditorControl(CanvasPanel, New System.Drawing.Point(0, 0), New System.Drawing.Size(CanvasPanel.Width, CanvasPanel.Height), "Rec")

            With WaveEditor
                AddHandler .SoundPlaybackDone, AddressOf WaveEditor_SoundPlaybackDone
                AddHandler .SoundPlaybackPlaying, AddressOf WaveEditor_SoundPlaybackPlaying
                AddHandler .SoundPlaybackStopped, AddressOf WaveEditor_SoundPlaybackStopped

                AddHandler .SoundLoadingStarted, AddressOf WaveEditor_SoundLoadingStarted
                AddHandler .SoundLoadingPerc, AddressOf WaveEditor_SoundLoadingPerc
                AddHandler .SoundLoadingDone, AddressOf WaveEditor_SoundLoadingDone

                AddHandler .WaveAnalysisStart, AddressOf WaveEditor_WaveAnalysisStart
                AddHandler .WaveAnalysisPerc, AddressOf WaveEditor_WaveAnalysisPerc
                AddHandler .WaveAnalysisDone, AddressOf WaveEditor_WaveAnalysisDone

                AddHandler .WaveAnalyzerSelectionChange, AddressOf WaveEditor_WaveAnalyzerSelectionChange
                AddHandler .WaveAnalyzerMouseNotification, AddressOf WaveEditor_WaveAnalyzerMouseNotification

                AddHandler .SoundExportStarted, AddressOf WaveEditor_SoundExportStarted
                AddHandler .SoundExportPerc, AddressOf WaveEditor_SoundExportPerc
                AddHandler .SoundExportDone, AddressOf WaveEditor_SoundExportDone

                AddHandler .SoundEditStarted, AddressOf WaveEditor_SoundEditStarted
                AddHandler .SoundEditPerc, AddressOf WaveEditor_SoundEditPerc
                AddHandler .SoundEditDone, AddressOf WaveEditor_SoundEditDone
            End With

            ' True is returned only when construction and all handler subscriptions succeed; any
            ' exception is logged and gives False.
            Return True

        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Critical Error: WaveEditor_CreateNew" & vbNewLine, LogsSection.ErrorMsg)
            Return False
        End Try
    End Function

    Private Sub WaveEditor_WaveAnalysisStart(ByVal sender As Object, ByVal e As EventArgs)
        ' The wait form appears for waveform analysis; WaveEditor_WaveAnalysisDone hides it.
        WaitForm_Show(Me, 100, True)
    End Sub

    Private Sub WaveEditor_WaveAnalysisPerc(ByVal sender As Object, ByVal e As AudioSoundEditor.WaveAnalysisPercEventArgs)
        If WaitForm_PushedCancel = True Then
            ' A cancel pressed on the wait form stops the analysis instead of updating progress.
            WaveEditor_Current.StopWaveAnalysis()
            Exit Sub
        End If

        WaitForm_Update(My.Resources.GlobalString.FrmMain_WaveEditor_WaveAnalysisPerc_AnalyzingWaveform & "", "", e.nPercentage)
    End Sub

    Private Sub WaveEditor_WaveAnalysisDone(ByVal sender As Object, ByVal e As AudioSoundEditor.WaveAnalysisDoneEventArgs)
        WaitForm_Hide()

        ' A redraw is left to Timer_RefreshWave rather than done inside the event.
        Timer_RefreshWave.Enabled = True
    End Sub

    Private Sub WaveEditor_SoundEditStarted(ByVal sender As Object, ByVal e As AudioSoundEditor.SoundEditStartedEventArgs)
        ' The view range in milliseconds is saved into the BeforeEditing_* fields before the wait
        ' form is shown.
        WaveEditor_Current.DisplayWaveformAnalyzer.GetViewRange(BeforeEditing_BeginViewRangeInMs, BeforeEditing_EndViewRangeInMs)

        WaitForm_Show(Me, 100, True)
    End Sub

    Private Sub WaveEditor_SoundEditPerc(ByVal sender As Object, ByVal e As AudioSoundEditor.SoundEditPercEventArgs)
        If WaitForm_PushedCancel = True Then
            WaveEditor_Current.StopSoundEdit()
            Exit Sub
        End If

        WaitForm_Update(My.Resources.GlobalString.FrmMain_WaveEditor_SoundEditPerc_Applying & "", "", e.nPercentage)
    End Sub


    Private Sub WaveEditor_SoundEditDone(ByVal sender As Object, ByVal e As AudioSoundEditor.SoundEditDoneEventArgs)
        WaitForm_Hide()

        ' On failure an error box appears only when ErrorGet is nonzero; a zero error code exits
        ' without any message.
        If e.bResult = False Then
            If WaveEditor_Current.ErrorGet <> 0 Then
                MessageBox.Show(My.Resources.GlobalString.FrmMain_WaveEditor_SoundEditDone_EditingFailed, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Dim ERR As AudioSoundEditor.enumErrorCodes = WaveEditor_Current.ErrorGet
                LogsForm_Add(ERR.ToString & " SoundLoading", LogsSection.ErrorMsg)

            End If
            Exit Sub
        End If


        ' A successful edit triggers Timer_Reload instead of reloading inline.
        Timer_Reload.Enabled = True
    End Sub

    Private Sub WaveEditor_SoundExportStarted(ByVal sender As Object, ByVal e As EventArgs)
        WaitForm_Show(Me, 100, True)
    End Sub

    Private Sub WaveEditor_SoundExportPerc(ByVal sender As Object, ByVal e As AudioSoundEditor.SoundExportPercEventArgs)
        If WaitForm_PushedCancel = True Then
            WaveEditor_Current.StopSoundExport()
            Exit Sub
        End If

        WaitForm_Update(My.Resources.GlobalString.FrmMain_WaveEditor_SoundExportPerc_Saving & "", "", e.nPercentage)
    End Sub

    Private Sub WaveEditor_SoundExportDone(ByVal sender As Object, ByVal e As AudioSoundEditor.SoundExportDoneEventArgs)
        Try

            WaitForm_Hide()

            ' ExportedFileDone is set on every path except one: an export that was not cancelled
            ' and ended with a nonzero nResult.
            If WaitForm_PushedCancel = False Then
                If e.nResult <> 0 Then
                    MessageBox.Show(Me, My.Resources.GlobalString.FrmMain_WaveEditor_SoundExportDone_CannotSaveFile & "" & My.Resources.GlobalString.FrmMain_WaveEditor_SoundExportDone_PleaseTryAgain, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    LogsForm_Add(e.nResult.ToString & " SoundExport", LogsSection.ErrorMsg)
                    Exit Sub

                Else
                    ExportedFileDone = True


                    ' On success the flag is set before the file check, so a missing output file
                    ' leaves it True.
                    If My.Computer.FileSystem.FileExists(ExportedFile) = False Then
                        Exit Sub
                    End If

                End If

            Else
                ' A cancelled export still counts as done, and its output file is deleted. If the
                ' delete throws, the catch below logs the error, and the flag is already set.
                ExportedFileDone = True

                My.Computer.FileSystem.DeleteFile(ExportedFile)
                LogsForm_Add("Export WaveEditor Done | " & ExportedFile, LogsSection.ConversionLog)

            End If

        Catch ex As Exception
            ExportedFileDone = True
            LogsForm_Add(MediaTools.GetExceptionDetail(ex) & vbNewLine & "ResultCode: " & e.nResult.ToString & "", LogsSection.ErrorMsg)


        End Try
    End Sub

    Private Sub WaveEditor_SoundLoadingStarted(ByVal sender As Object, ByVal e As EventArgs)
        WaitForm_Show(Me, 100, True)
    End Sub

    Private Sub WaveEditor_SoundLoadingPerc(ByVal sender As Object, ByVal e As AudioSoundEditor.SoundLoadingPercEventArgs)
        If WaitForm_PushedCancel = True Then
            WaveEditor_Current.StopSoundLoading()
            Exit Sub
        End If

        WaitForm_Update(My.Resources.GlobalString.FrmMain_WaveEditor_SoundLoadingPerc_Loading & "", "", e.nPercentage)
    End Sub

    Private Sub WaveEditor_SoundLoadingDone(ByVal sender As Object, ByVal e As AudioSoundEditor.SoundLoadingDoneEventArgs)
        Try


            ' A failed load hides the wait form and reports an unknown or corrupt file, leaving
            ' Save disabled.
            If e.bResult = False Then
                WaitForm_Hide()
                MessageBox.Show(My.Resources.GlobalString.FrmMain_WaveEditor_SoundLoadingDone_CannotOpenUnknownFormatOrFileCorrupted, My.Resources.GlobalString.FrmMain_WaveEditor_SoundLoadingDone_FailedToOpenFile, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim LoadingMode As AudioSoundEditor.enumLoadingModes = Nothing
            WaveEditor_Current.SoundLoadingModeGet(LoadingMode)


            WaitForm_Hide()

            ' The wait form is hidden before the cancel check, so a cancelled load closes it but
            ' skips fitting the view and enabling Save.
            If WaitForm_PushedCancel = True Then Exit Sub

            ' The whole sound is fitted into the waveform view once loading completes without a
            ' cancel.
            WaveEditor_Current.DisplayWaveformAnalyzer.ViewFit(True, 0, 0)

            ' Save becomes available only here, after a successful load that was not cancelled;
            ' starting a new recording turns it off again.
            Button_Save.Enabled = True
            Timer_Reload.Enabled = True

        Catch ex As Exception
            LogsForm_Add(MediaTools.GetExceptionDetail(ex) & vbNewLine & "WaveEditor_SoundLoadingDone Catch", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub WaveEditor_SoundPlaybackDone(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Timer_PlaybackPosition runs only between the playing event and either the done or the
        ' stopped event.
        Timer_PlaybackPosition.Enabled = False
    End Sub

    Private Sub WaveEditor_SoundPlaybackPlaying(ByVal sender As Object, ByVal e As System.EventArgs)
        Timer_PlaybackPosition.Enabled = True
    End Sub

    Private Sub WaveEditor_SoundPlaybackStopped(ByVal sender As Object, ByVal e As System.EventArgs)
        Timer_PlaybackPosition.Enabled = False

    End Sub

#End Region

End Class
