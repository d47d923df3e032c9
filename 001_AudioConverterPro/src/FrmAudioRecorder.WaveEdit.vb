' Connects the waveform editor held in WaveEditor_Current to the recorder form: editor events and
' timers keep the selection and playback labels in step, and toolbar-style commands go through
' WaveEdit. NewCanvas creates an editor in Panel_Wave and sets its sample format; the edit,
' silence and label code then works through WaveEditor_Current. Selection ranges are in
' milliseconds, and an end of -1 stands for "no end given" in GetSelectedRange and the select-all
' call. Most failures are written to the logs form with the handler name appended rather than
' raised.
Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

#Region "Event Handler Methods"
    ''' <summary>
    ''' Runs when the selection in the waveform analyzer changes. When the wave has content, it
    ''' writes the selection into the labels. When the wave is empty, the selection view is reset
    ''' instead.
    ''' </summary>
    Private Sub WaveEditor_WaveAnalyzerSelectionChange(ByVal sender As Object, ByVal e As AudioSoundEditor.WaveAnalyzerSelectionChangeEventArgs)
        Try
            If WaveEditor_Current.Wave_Length > 0 Then

                Dim bAutoScroll As Boolean = True
                Dim nPos As Integer = e.nBeginPosInMs

                ' A begin before the wave start, for example -15 ms, is shown as 0. The end
                ' position is passed on unclamped.
                If nPos < 0 Then
                    nPos = 0
                End If

                ' The start and playback labels both get the clamped begin, so the playback
                ' readout jumps to the selection start. For example, a selection of 1200 to 3400
                ' ms sets both labels from 1200.
                If e.bSelectionAvailable = True Then
                    Label_SelectionStart.Text = WaveEditor_Current.Wave_ConvertDurationPosition(nPos, bAutoScroll, True)
                    Label_SelectionStart.Refresh()
                    Label_PlaybackPosition.Text = WaveEditor_Current.Wave_ConvertDurationPosition(nPos, bAutoScroll, True)
                    Label_PlaybackPosition.Refresh()
                    Label_SelectionEnd.Text = WaveEditor_Current.Wave_ConvertDurationPosition(e.nEndPosInMs, bAutoScroll, True)
                    Label_SelectionEnd.Refresh()
                Else
                    ' Without a selection, the start and end labels are emptied. The playback
                    ' position label keeps its last text.
                    If bAutoScroll = False Then
                        Label_SelectionStart.Text = ""
                        Label_SelectionEnd.Text = ""
                    Else
                        Label_SelectionStart.Text = ""
                        Label_SelectionEnd.Text = ""
                    End If
                End If
            Else
                Reset_SelectionView()
            End If

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "FrmAudioRecorder_WaveEditor_WaveAnalyzerSelectionChange", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Only the mouse action is checked. The single Case Else means every flag value reaches the
    ''' same tests.
    ''' </summary>
    Private Sub WaveEditor_WaveAnalyzerMouseNotification(ByVal sender As Object, ByVal e As AudioSoundEditor.WaveAnalyzerMouseNotificationEventArgs)
        Dim bSelectionAvailable As Boolean
        Dim nBeginSelectionInMs As Integer
        Dim nEndSelectionInMs As Integer

        Try
            Select Case e.nFlags
                Case Else
                    ' A double-click selects the whole wave through WaveEdit, so it is ignored
                    ' while the player is active.
                    If e.nAction = AudioSoundEditor.enumMouseActions.OnLButtonDblClk Then
                        WaveEdit(EditType.edit_SelectAll)
                    End If

                    If e.nAction = AudioSoundEditor.enumMouseActions.OnLButtonDown Then
                        bSelectionAvailable = False
                        nBeginSelectionInMs = 0
                        nEndSelectionInMs = 0
                        WaveEditor_Current.DisplayWaveformAnalyzer.GetSelectedSection(bSelectionAvailable, nBeginSelectionInMs, nEndSelectionInMs)
                    End If
            End Select

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "FrmAudioRecorder_WaveEditor_WaveAnalyzerMouseNotification", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Updates only the playback label, and only while playback runs on a non-empty wave. With And,
    ''' both conditions are evaluated on every tick.
    ''' </summary>
    Private Sub Timer_PlaybackPosition_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_PlaybackPosition.Tick
        Try
            If WaveEditor_Current.WavePlayer_IsActive = True And WaveEditor_Current.Wave_Length > 0 Then
                Dim nPos As Integer = WaveEditor_Current.Wave_GetCurrentPlayPosition
                Dim bAutoScroll As Boolean = True
                Me.Label_PlaybackPosition.Text = WaveEditor_Current.Wave_ConvertDurationPosition(nPos, bAutoScroll, True)
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "FrmAudioRecorder_Timer_PlaybackPosition_Tick", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' One-shot timer: the first tick disables it, and any exception is discarded.
    ''' </summary>
    Private Sub Timer_RefreshWave_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_RefreshWave.Tick
        Try
            Me.Timer_RefreshWave.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Disabling the timer first makes each enable produce a single run, even when the work below
    ''' throws.
    ''' </summary>
    Private Sub Timer_Reload_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_Reload.Tick
        Try
            Me.Timer_Reload.Enabled = False

            ' An empty wave stops playback and clears the selection view; otherwise the analyzer
            ' is only redrawn.
            If WaveEditor_Current.Wave_Length = 0 Then
                WaveEditor_Current.WavePlayer_Stop()
                Reset_SelectionView()
            Else
                WaveEditor_Current.DisplayWaveformAnalyzer.Refresh()
            End If

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "FrmAudioRecorder_Timer_Reload_Tick", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Returns True only when WaveEditor_CreateNew succeeds and the setup below completes. A
    ''' creation failure returns False, and an exception is also shown in a message box and logged.
    ''' </summary>
    Private Function NewCanvas(ByVal _Name As String, ByVal _SampleRate As Integer, _
                    ByVal _Channels As Integer, ByVal _BitDepth As Integer) As Boolean
        Try
            If Me.WaveEditor_CreateNew(Panel_Wave) Then

                ' Takes the last control in Panel_Wave and casts its first child to the editor. If
                ' that control is not an editor, the cast throws and the Catch returns False.
                Dim oWaveEditor As AudioSoundEditor.AudioSoundEditor = CType(Panel_Wave.Controls(Panel_Wave.Controls.Count - 1).Controls(0), AudioSoundEditor.AudioSoundEditor)
                oWaveEditor.WavePlayer_Stop()
                oWaveEditor.Wave_SetLoadingMode(AudioSoundEditor.enumLoadingModes.LOAD_MODE_NEW)
                ' The view time and sample format are applied through WaveEditor_Current, while
                ' the stop and loading mode above go to oWaveEditor.
                WaveEditor_Current.DisplayWaveformAnalyzer.SetViewTime(20000, _Channels)

                WaveEditor_Current.SoundComposer.SetSampleFormat(_SampleRate, _Channels)

                Return True
            End If

            Return False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & "FrmAudioRecorder_NewCanvas", MainModule.LogsSection.ErrorMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Normalises the analyzer selection for callers. With no selection the result is 0 to -1. A
    ''' zero-length selection, such as 1500 to 1500, keeps its begin and gets an end of -1.
    ''' Exceptions are discarded, so the ByRef values keep whatever was last assigned.
    ''' </summary>
    Private Sub GetSelectedRange(ByRef nBeginSelectionInMs As Integer, ByRef nEndSelectionInMs As Integer)
        Try
            Dim bSelectionAvailable As Boolean = False
            WaveEditor_Current.DisplayWaveformAnalyzer.GetSelectedSection(bSelectionAvailable, nBeginSelectionInMs, nEndSelectionInMs)
            If bSelectionAvailable = False Then
                nBeginSelectionInMs = 0
                nEndSelectionInMs = -1
            ElseIf nBeginSelectionInMs = nEndSelectionInMs Then
                nEndSelectionInMs = -1
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies one edit command to the current editor, and does nothing while the player is active.
    ''' ErrCode stays ERR_NOERROR unless a case stores a result, so only stored results can reach
    ''' the log below.
    ''' </summary>
    Private Sub WaveEdit(ByVal edit As EditType)
        Dim ErrCode As AudioSoundEditor.enumErrorCodes = AudioSoundEditor.enumErrorCodes.ERR_NOERROR

        Try
            If Me.WaveEditor_Current.WavePlayer_IsActive Then
                Exit Sub
            End If

            Select Case edit
                Case EditType.edit_Cut
                    Dim bSelectionAvailable As Boolean = False
                    Dim nBeginSelectionInMs As Integer = 0
                    Dim nEndSelectionInMs As Integer = 0
                    WaveEditor_Current.DisplayWaveformAnalyzer.GetSelectedSection(bSelectionAvailable, nBeginSelectionInMs, nEndSelectionInMs)
                    ' An absent or zero-length selection, for example 2000 to 2000, leaves nothing
                    ' to cut.
                    If bSelectionAvailable = False Or nBeginSelectionInMs = nEndSelectionInMs Then
                        Exit Sub
                    End If
                    ' The copy must come before the delete, because deleting first would remove
                    ' the audio to be copied. The selection is then cleared because its range no
                    ' longer exists; only the delete result goes into ErrCode.
                    Me.WaveEditor_Current.WaveEdit_Copy(nBeginSelectionInMs, nEndSelectionInMs)
                    ErrCode = Me.WaveEditor_Current.WaveEdit_DeleteSelection(nBeginSelectionInMs, nEndSelectionInMs)
                    Me.WaveEditor_Current.DisplayWaveformAnalyzer.SetSelectedSection(False, 0, 0)

                Case EditType.edit_Copy
                    Dim bSelectionAvailable As Boolean = False
                    Dim nBeginSelectionInMs As Integer = 0
                    Dim nEndSelectionInMs As Integer = 0
                    WaveEditor_Current.DisplayWaveformAnalyzer.GetSelectedSection(bSelectionAvailable, nBeginSelectionInMs, nEndSelectionInMs)
                    If bSelectionAvailable = False Or nBeginSelectionInMs = nEndSelectionInMs Then
                        Exit Sub
                    End If
                    ErrCode = Me.WaveEditor_Current.WaveEdit_Copy(nBeginSelectionInMs, nEndSelectionInMs)

                Case EditType.edit_PasteAppend
                    ' A non-empty wave gets the clipboard appended at its end. An empty one is
                    ' loaded as new, since there is nothing to append to.
                    If WaveEditor_Current.Wave_Length > 0 Then
                        ErrCode = WaveEditor_Current.Wave_SetLoadingMode(AudioSoundEditor.enumLoadingModes.LOAD_MODE_APPEND)
                    Else
                        ErrCode = WaveEditor_Current.Wave_SetLoadingMode(AudioSoundEditor.enumLoadingModes.LOAD_MODE_NEW)
                    End If
                    ' A failed clipboard load is reported in a message box, not through ErrCode.
                    If WaveEditor_Current.Wave_LoadFromClipboard() <> AudioSoundEditor.enumErrorCodes.ERR_NOERROR Then
                        MessageBox.Show(My.Resources.GlobalString.FrmMain_WaveEdit_CannotPasteFromClipboard, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Case EditType.edit_PasteInsert
                    Dim bSelectionAvailable As Boolean = False
                    Dim nBeginSelectionInMs As Integer = 0
                    Dim nEndSelectionInMs As Integer = 0
                    WaveEditor_Current.DisplayWaveformAnalyzer.GetSelectedSection(bSelectionAvailable, nBeginSelectionInMs, nEndSelectionInMs)
                    ' The caret is placed before loading in insert mode, so the pasted audio goes
                    ' at the selection start if there is one and at 0 otherwise.
                    If bSelectionAvailable Then
                        Me.WaveEditor_Current.DisplayWaveformAnalyzer_SetCaretPositionInMs(nBeginSelectionInMs)
                    Else
                        Me.WaveEditor_Current.DisplayWaveformAnalyzer_SetCaretPositionInMs(0)
                    End If
                    ErrCode = WaveEditor_Current.Wave_SetLoadingMode(AudioSoundEditor.enumLoadingModes.LOAD_MODE_INSERT)
                    If WaveEditor_Current.Wave_LoadFromClipboard() <> AudioSoundEditor.enumErrorCodes.ERR_NOERROR Then
                        MessageBox.Show(My.Resources.GlobalString.FrmMain_WaveEdit_CannotPasteFromClipboard, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Case EditType.edit_SelectAll
                    ' A begin of 0 and an end of -1 with True give the select-all selection. The
                    ' same 0 and -1 with False below clear it.
                    WaveEditor_Current.DisplayWaveformAnalyzer.SetSelectedSection(True, 0, -1)

                Case EditType.edit_DeSelect
                    WaveEditor_Current.DisplayWaveformAnalyzer.SetSelectedSection(False, 0, -1)

                Case EditType.edit_DeleteSelection
                    Dim bSelectionAvailable As Boolean = False
                    Dim nBeginSelectionInMs As Integer = 0
                    Dim nEndSelectionInMs As Integer = 0
                    WaveEditor_Current.DisplayWaveformAnalyzer.GetSelectedSection(bSelectionAvailable, nBeginSelectionInMs, nEndSelectionInMs)
                    ' Only a missing selection stops the delete; a zero-length range is passed on.
                    ' The delete's return value is not kept.
                    If bSelectionAvailable = False Then
                        Exit Sub
                    End If
                    Me.WaveEditor_Current.WaveEdit_DeleteSelection(nBeginSelectionInMs, nEndSelectionInMs)
                    Me.WaveEditor_Current.DisplayWaveformAnalyzer.SetSelectedSection(False, 0, 0)

                Case EditType.edit_Undo
                    WaveEditor_Current.Wave_Undo()

                ' The new selection matches the visible time span exactly, as read from the
                ' analyzer.
                Case EditType.edit_SelectCurrentViewTime
                    Dim nBeginViewTimeInMs As Integer = 0
                    Dim nEndViewTimeInMs As Integer = 0
                    Me.WaveEditor_Current.DisplayWaveformAnalyzer.GetViewTime(nBeginViewTimeInMs, nEndViewTimeInMs)
                    Me.WaveEditor_Current.DisplayWaveformAnalyzer.SetSelectedSection(True, nBeginViewTimeInMs, nEndViewTimeInMs)

            End Select

            ' The log entry joins the edit name, a resource text and the error code name.
            If ErrCode <> AudioSoundEditor.enumErrorCodes.ERR_NOERROR Then
                MainModule.LogsForm_Add(edit.ToString & My.Resources.GlobalString.FrmMain_WaveEdit & ErrCode.ToString, MainModule.LogsSection.ErrorMsg)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.FrmMain_WaveEdit & edit.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Works on the range from GetSelectedRange, so with no selection it passes 0 to -1. An
    ''' exception is shown in a message box owned by this form and then logged.
    ''' </summary>
    Private Sub RemoveSilence()
        Dim nStart As Integer
        Dim nEnd As Integer

        Try
            nStart = 0
            nEnd = 0
            GetSelectedRange(nStart, nEnd)
            WaveEditor_Current.RemoveSilence(nStart, nEnd, 800, 1)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & "FrmAudioRecorder_RemoveSilence", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Starts playback through WaveEditorPlayer with PlayType.Play and False.
    ''' </summary>
    Private Sub Button_Play_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Play.Click
        Me.WaveEditorPlayer(PlayType.Play, False)
    End Sub

End Class
