' Drives the trim part of the edit form: a playback preview plus a start/end selection kept in
' step across the Trim range control, two numeric boxes and the TrackBar_Play position bar.
' PlayButtonAction is the one play/pause/start switch, and other handlers call it to resume a
' paused player; it starts or stops the polling timers together with playback. Dragging a trim
' handle sets the shared TrackPosIsDown flag, so the numeric boxes follow the handle without
' pushing their values back into Trim; when the flag is clear, edits in the boxes move the handles
' instead. Timer_TrimPlay loops playback, either within the selection or over the whole media, and
' Apply and Cancel stop everything before the form closes.
Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form


#Region "Buttons Handler"
    Private Sub Button_Apply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Apply.Click, Button_Cancel.Click
        ' Both buttons share this handler and are told apart by comparing control names through
        ' the late-bound sender, so only Apply saves the current file's settings.
        If sender.Name = Button_Apply.Name Then
            SaveFileInfo(MediaFileIndex)
        End If

        PlayCanvas.Visible = False

        ' Every timer is stopped before closing so that no tick runs against a stopped player or a
        ' form being disposed; DoEvents lets already queued messages drain first.
        Timer_TrimPlay.Enabled = False

        Player.StopPlayer()

        Timer_CmdReadLine.Enabled = False
        Timer_SetPos.Enabled = False
        TimerGetPos.Enabled = False
        Application.DoEvents()
        ' Both buttons close the form; Apply has saved and Cancel drops the changes, so closing does
        ' not ask again.
        SomethingIsChanges = False
        Me.Close()
    End Sub
#End Region

#Region "Player Control"
    Private Sub PlayButtonAction()
        Try
            ' A three-way switch on the player's state: Playing pauses, Paused resumes
            ' (Player.Pause is called in both cases), and Stopped sets up the controls and starts
            ' from the beginning. The position and trim timers are started or stopped together
            ' with playback.
            Select Case Player.Status
                Case PlayerControl.PlayStatus.Playing

                    Button_PlayPause.BackgroundImage = My.Resources.edit_player_play

                    Timer_CmdReadLine.Stop()
                    TimerGetPos.Stop()

                    Player.Pause()
                    Timer_TrimPlay.Stop()

                Case PlayerControl.PlayStatus.Paused

                    PlayCanvas.Visible = True

                    Button_PlayPause.BackgroundImage = My.Resources.edit_player_pause

                    Player.Pause()
                    Timer_CmdReadLine.Start()
                    TimerGetPos.Start()

                    Timer_TrimPlay.Start()

                Case PlayerControl.PlayStatus.Stopped

                    PlayCanvas.Visible = True

                    If MediaTools.GetMediaType(MediaData) <> MediaTools.m_MediaType.MediaType_AUDIO Then
                        PlayCanvas.BackgroundImage = Nothing
                    End If

                    Label_PlayTime.Text = "00:00:00 / " & MediaTools.Convert_TimeSecToHHMMSS(Player.Length(), False)

                    Button_PlayPause.BackgroundImage = My.Resources.edit_player_pause

                    Button_Mute.Enabled = True
                    TrackBar_Volume.Enabled = True
                    ' The trim handles, numeric boxes and position bar are enabled only when the
                    ' media reports itself as seekable.
                    Trim.Enabled(CBool(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.SEEKABLE, "")))

                    UpDown_TrimStart.Enabled = CBool(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.SEEKABLE, ""))
                    UpDown_TrimEnd.Enabled = CBool(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.SEEKABLE, ""))

                    TrackBar_Play.Enabled = CBool(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.SEEKABLE, ""))
                    ' Player.Length is converted with CInt, so the bar's maximum is the length
                    ' rounded to whole seconds.
                    TrackBar_Play.MaxValue = CInt(Player.Length())
                    TrackBar_Play.Value = 0

                    Player.Play("", "")
                    TimerGetPos.Start()
                    Timer_CmdReadLine.Start()
                    Timer_TrimPlay.Start()
            End Select
        Catch ex As Exception
            ' Any failure is shown to the user and also logged with the player state at that
            ' moment.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            MainModule.LogsForm_Add(ex.Message + ", PlayButtonAction: " + Player.Status.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region

#Region "Tools"
    Private Function Scale_Proportional(ByVal OriginalWidth As Long, ByVal OriginalHeight As Long, ByVal NewWidth As Long, ByVal NewHeight As Long) As Long
        Try
            ' A value of -1 marks the dimension to compute. For example, original 1920x1080 with
            ' NewHeight 360 gives 360 / 1080 * 1920 = 640. A zero original dimension gives an
            ' infinite or NaN quotient, and converting that to Long throws; the Catch then logs it
            ' and returns 0.
            If NewHeight <> -1 Then
                Return NewHeight / OriginalHeight * OriginalWidth
            End If
            Return NewWidth / OriginalWidth * OriginalHeight
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + ", Scale_Proportional: " + OriginalWidth.ToString + ", " + OriginalHeight.ToString + ", " + NewWidth.ToString + ", " + NewHeight.ToString, MainModule.LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function
    Private Sub MakePlayCanvasCenter()
        Try
            ' The canvas is rescaled only when the media is larger than it in either direction.
            ' Width is fitted to the current height first, then height to the clamped width.
            ' Example: panel 600x400 with 1920x1080 media gives width 711, clamped to 600, then
            ' height 337.5, which rounds to 338, so Top = (400 - 338) \ 2 = 31.
            If MediaWidth >= MainCanvas.Width Or MediaHeight >= MainCanvas.Height Then

                MainCanvas.Width = Scale_Proportional(MediaWidth, MediaHeight, -1, MainCanvas.Height)
                If MainCanvas.Width > PanelBase.Width Then
                    MainCanvas.Width = PanelBase.Width
                End If

                MainCanvas.Height = Scale_Proportional(MediaWidth, MediaHeight, MainCanvas.Width, -1)
                If MainCanvas.Height > PanelBase.Height Then
                    MainCanvas.Height = PanelBase.Height
                End If
            End If

            MainCanvas.Left = (PanelBase.Width - MainCanvas.Width) \ 2
            MainCanvas.Top = (PanelBase.Height - MainCanvas.Height) \ 2
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + ", MakePlayCanvasCenter", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region

#Region "Trim Functions"
    ''' <summary>
    ''' Tindakan Left
    ''' </summary>
    Private Sub Trim_Left_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' A paused player is resumed first so that dragging the handle previews live playback.
        If Player.Status = PlayerControl.PlayStatus.Paused Then
            PlayButtonAction()
        End If

        Try
            SomethingIsChanges = True

            If Button_Mute.Tag = "1" Then
                Player.Mute = False
            End If

            ' The play position jumps to the selection start and is recorded in Play_TempPos for
            ' the seek timer. TrackPosIsDown tells the numeric-box handler not to call SelectPoint
            ' while the drag is in progress.
            TrackBar_Play.Value = Trim.GetStart()
            Play_TempPos = TrackBar_Play.Value

            Timer_SetPos.Start()
            TrackPosIsDown = True
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + ", Trim_Left_MouseDown", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
    Private Sub Trim_Left_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' Setting the numeric box raises its ValueChanged. With TrackPosIsDown set, that
            ' handler only updates the text and duration and leaves Trim as it is.
            UpDown_TrimStart.Value = Trim.GetStart()
            TrackBar_Play.Value = Trim.GetStart()
            Play_TempPos = TrackBar_Play.Value
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + ", Trim_Left_MouseMove", MainModule.LogsSection.ErrorMsg)
        End Try

    End Sub
    Private Sub Trim_Left_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Button_Mute.Tag = "1" Then
            Player.Mute = False
        End If

        ' Ending the drag stops the seek timer and clears the flag, so later box edits move the
        ' handles again.
        Timer_SetPos.Stop()
        TrackPosIsDown = False
    End Sub

    ''' <summary>
    ''' Tindakan Right
    ''' </summary>
    Private Sub Trim_Right_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Player.Status = PlayerControl.PlayStatus.Paused Then
            PlayButtonAction()
        End If

        Try
            SomethingIsChanges = True

            If Button_Mute.Tag = "1" Then
                Player.Mute = False
            End If

            ' Start plus duration is the selection end, so the play position jumps to the right
            ' edge of the selection.
            TrackBar_Play.Value = Trim.GetDuration + Trim.GetStart
            Play_TempPos = TrackBar_Play.Value

            Timer_SetPos.Start()
            TrackPosIsDown = True

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + ", Trim_Right_MouseDown", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
    Private Sub Trim_Right_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            'Prüfen ob selektierter Ausschnitt mit dieser Bewegung das Videoende erreicht
            If (UpDown_TrimEnd.Maximum >= Player.Length - Trim.GetEnd) Then
                UpDown_TrimEnd.Value = Player.Length - Trim.GetEnd
            End If

            TrackBar_Play.Value = Player.Length - Trim.GetEnd
            Play_TempPos = TrackBar_Play.Value

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + ", Trim_Right_MouseMove", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
    Private Sub Trim_Right_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Button_Mute.Tag = "1" Then
            Player.Mute = False
        End If

        Timer_SetPos.Stop()
        TrackPosIsDown = False
    End Sub

    ''' <summary>
    ''' UpDown Change
    ''' </summary>
    Private Sub UpDown_TrimEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDown_TrimStart.ValueChanged, UpDown_TrimEnd.ValueChanged

        Try
            ' One handler serves both boxes and keeps start strictly below end. An invalid value
            ' is corrected and the sub exits; the correction raises ValueChanged again, and that
            ' second pass applies the fixed value. Example: end 30 and start set to 30 gives start
            ' 29, then SelectPoint(29, 1).
            If sender.Name = UpDown_TrimStart.Name Then

                If (UpDown_TrimStart.Value < UpDown_TrimEnd.Value) Then
                    TextBox_TrimStart.Text = MediaTools.Convert_TimeSecToHHMMSS(CDbl(UpDown_TrimStart.Value), False)
                    If Not TrackPosIsDown Then
                        Trim.SelectPoint(UpDown_TrimStart.Value, UpDown_TrimEnd.Value - UpDown_TrimStart.Value)
                        SomethingIsChanges = True
                    End If
                Else
                    UpDown_TrimStart.Value = UpDown_TrimEnd.Value - 1
                    Exit Sub
                End If

            ElseIf sender.Name = UpDown_TrimEnd.Name Then

                If (UpDown_TrimEnd.Value <= UpDown_TrimStart.Value) Then
                    UpDown_TrimEnd.Value = UpDown_TrimStart.Value + 1
                    Exit Sub
                Else
                    TextBox_TrimEnd.Text = MediaTools.Convert_TimeSecToHHMMSS(CDbl(UpDown_TrimEnd.Value), False)
                    If Not TrackPosIsDown Then
                        ' The end branch uses Trim.GetStart rather than the start box as the
                        ' selection origin.
                        Trim.SelectPoint(Trim.GetStart, UpDown_TrimEnd.Value - Trim.GetStart)
                        SomethingIsChanges = True
                    End If
                End If

            End If

            ' The duration label is reached only on a valid value, because the correction paths
            ' exit early.
            Label_DurationValue.Text = MediaTools.Convert_TimeSecToHHMMSS(CDbl(UpDown_TrimEnd.Value - UpDown_TrimStart.Value), False)
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + ", UpDown_TrimEnd_ValueChanged, " & sender.Name, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Button_ResetTrim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ResetTrim.Click
        Try
            SomethingIsChanges = True
            ' Trimmed looping is switched off first. TrackPosIsDown is held during the reset so
            ' the two box assignments do not call SelectPoint with a mix of old and new bounds
            ' after SelectAll.
            PlayTrimmed(False)

            TrackPosIsDown = True

            Trim.SelectAll()

            UpDown_TrimStart.Value = UpDown_TrimStart.Minimum
            UpDown_TrimEnd.Value = UpDown_TrimEnd.Maximum
            TrackPosIsDown = False
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + ", Button_ResetTrim_Click", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Button_PlayTrimmed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PlayTrimmed.Click
        ' Does nothing while stopped. Otherwise it resumes a paused player and toggles
        ' trimmed-only looping.
        If Player.Status = PlayerControl.PlayStatus.Stopped Then
        Else
            If Player.Status = PlayerControl.PlayStatus.Paused Then
                PlayButtonAction()
            End If
            PlayTrimmed(Not PlayOnlyTrimmed)
        End If
    End Sub

    Private Sub Timer_TrimPlay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_TrimPlay.Tick

        ' In trimmed mode, reaching the end value seeks back to the start, so the loop can
        ' overshoot the end by up to one timer interval. Otherwise a player that has stopped is
        ' restarted through PlayButtonAction, so full playback repeats.
        If PlayOnlyTrimmed Then
            If Player.Status = PlayerControl.PlayStatus.Playing Then
                If Player.GetCurrentPos < UpDown_TrimEnd.Value Then
                Else
                    Player.Seek(UpDown_TrimStart.Value.ToString)
                End If
            End If
        Else
            If Player.Status = PlayerControl.PlayStatus.Stopped Then
                PlayButtonAction()
            End If
        End If
    End Sub

#End Region

End Class
