' Drives the edit form's playback display from three timers and one handler shared by three
' buttons. TimerGetPos polls Player and shows "elapsed / length", moving the play track bar unless
' TrackPosIsDown is set. Timer_CmdReadLine reads player process output and, once the process has
' exited, resets the controls to a stopped state and stops itself, TimerGetPos and Timer_SetPos.
' The button handler plays or pauses, or saves the current file's info and steps MediaFileIndex
' back or forward.
Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

    Private Sub TimerGetPos_Tick(sender As Object, e As EventArgs) Handles TimerGetPos.Tick
        Try
            Dim Tmp_Pos As Double = Player.GetCurrentPos

            ' A position of exactly zero leaves the label and track bar untouched.
            If Tmp_Pos <> 0 Then
                Label_PlayTime.Text = MediaTools.Convert_TimeSecToHHMMSS(Tmp_Pos, False) & " / " & MediaTools.Convert_TimeSecToHHMMSS(Player.Length, False)
                Label_PlayTime.Refresh()
                If Not TrackPosIsDown Then
                    ' CInt rounds to the nearest whole second, e.g. 12.6 becomes 13; a value
                    ' outside the track bar's range throws, and the Catch then resets the display
                    ' to zero.
                    TrackBar_Play.Value = CInt(Tmp_Pos)
                End If
            End If
            ' Stops playback once the reported position runs past the known length.
            If Player.GetCurrentPos > Player.Length Then Player.StopPlayer()

        Catch ex As Exception
            Label_PlayTime.Text = "00:00:00" & " / " & MediaTools.Convert_TimeSecToHHMMSS(Player.Length, False)
            TrackBar_Play.Value = 0
        End Try
    End Sub
    Private Sub Timer_CmdReadLine_Tick(sender As Object, e As EventArgs) Handles Timer_CmdReadLine.Tick
        Try
            Player.GetProcessOutputLine()

            ' The reset below stops this timer at the end, so later ticks cannot repeat it.
            If Player.HasExited Then
                TimerGetPos.Stop()
                Button_PlayPause.Text = "Play"
                Button_PlayPause.Image = My.Resources.edit_player_play

                TrackBar_Play.Value = 0
                TrackPosIsDown = False
                Label_PlayTime.Text = "00:00:00" & " / " & MediaTools.Convert_TimeSecToHHMMSS(Player.Length, False)
                Player.Status = PlayerControl.PlayStatus.Stopped
                ' Trim, seek, volume and mute controls are disabled along with the timers.
                Trim.Enabled(False)
                UpDown_TrimStart.Enabled = False
                UpDown_TrimEnd.Enabled = False
                Timer_CmdReadLine.Stop()
                Timer_SetPos.Stop()
                TrackPosIsDown = False
                TrackBar_Play.Enabled = False
                TrackBar_Volume.Enabled = False
                Button_Mute.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Timer_SetPos_Tick(sender As Object, e As EventArgs) Handles Timer_SetPos.Tick
        ' Seeks again on every tick, so Play_TempPos is reapplied until the timer is stopped.
        Player.Seek(Play_TempPos)
    End Sub

    Private Sub Button_PlayPause_Click(sender As Object, e As EventArgs) Handles Button_PlayPause.Click, Button_Backward.Click, Button_Forward.Click
        Try
            ' A closed player is first set up through PlayTrimmed(False), with the read, seek and
            ' trimmed-play timers switched off before dispatch.
            If Player.Status = PlayerControl.PlayStatus.Closed Then
                PlayTrimmed(False)
                Timer_CmdReadLine.Enabled = False
                Timer_SetPos.Enabled = False
                Timer_TrimPlay.Enabled = False
            End If
            ' The three buttons are told apart by control name.
            Select Case sender.Name
                Case Button_PlayPause.Name
                    PlayButtonAction()
                Case Button_Backward.Name
                    Button_Backward.Enabled = False
                    Player.StopPlayer()
                    ' Saving before MediaFileIndex changes stores edits under the file being left.
                    SaveFileInfo(MediaFileIndex)
                    MediaFileIndex = MediaFileIndex - 1
                    ReadFileInfo(MediaFileIndex)
                    SomethingIsChanges = False
                Case Button_Forward.Name
                    Button_Forward.Enabled = False
                    Player.StopPlayer()
                    SaveFileInfo(MediaFileIndex)
                    MediaFileIndex = MediaFileIndex + 1
                    ReadFileInfo(MediaFileIndex)
                    SomethingIsChanges = False
            End Select
        Catch ex As Exception
            LogsForm_Add(CStr(ex.Message & vbNewLine & "Sender: " & sender.Name), LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
