' Drives the edit form's preview player, tab panels and load and close steps. Seeking uses the
' position slider's mouse events. Volume and mute share the mute button's Tag ("H" or "I"), which
' the seek handlers also read. Seek, volume and mute each do nothing while the player is stopped,
' and a paused player is first sent through PlayButtonAction. The first activation loads equalizer
' presets and the file info. A user close offers to save when SomethingIsChanges is set, then
' stops the player and every timer.
Imports AudioConverterPro.Coding
Imports AudioConverterPro.PathLib
Imports AudioGraph
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.IO

Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

#Region " Form Designer "
#End Region

#Region " Preview Player "

#Region " Preview Player: Position "

#Region " Preview Player: Position: Events "
    ''' <summary>
    ''' Seeks at press time to the slider's current value. Timer_SetPos is stopped and
    ''' TrackPosIsDown set while the thumb is held, and MouseUp reverses both.
    ''' </summary>
    Private Sub TrackBar_Play_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBar_Play.MouseDown
        Try
            If Player.Status = PlayerControl.PlayStatus.Stopped Then Exit Sub

            If Player.Status = PlayerControl.PlayStatus.Paused Then
                PlayButtonAction()
            End If

            PlayTrimmed(False)

            ' Re-sends mute after PlayTrimmed and before the seek, so a muted preview stays silent
            ' while seeking.
            If Button_Mute.Tag = "H" Then Player.Mute = True

            Player.Seek(CInt(TrackBar_Play.Value))
            Timer_SetPos.Stop()
            TrackPosIsDown = True
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmEdit.TrackBar_Play_MouseDown)", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Runs even when the player is stopped. MouseDown returned early in that case, so the timer
    ''' was never stopped, and restarting it here is harmless.
    ''' </summary>
    Private Sub TrackBar_Play_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBar_Play.MouseUp
        Try
            If Button_Mute.Tag = "H" Then Player.Mute = True

            Timer_SetPos.Start()
            TrackPosIsDown = False
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmEdit.TrackBar_Play_MouseUp)", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Only stores the dragged value in Play_TempPos. No seek is sent from here.
    ''' </summary>
    Private Sub TrackBar_Play_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles TrackBar_Play.Scroll
        Play_TempPos = TrackBar_Play.Value
    End Sub
#End Region

#End Region

#Region " Preview Player: Volume "

#Region " Preview Player: Volume: Events "
    ''' <summary>
    ''' When the player is stopped the slider still moves, but no volume reaches the player. The
    ''' next unmute or volume change sends the slider's value then.
    ''' </summary>
    Private Sub TrackBar_Volume_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles TrackBar_Volume.Scroll
        Try
            If Player.Status = PlayerControl.PlayStatus.Stopped Then Exit Sub

            If Player.Status = PlayerControl.PlayStatus.Paused Then
                PlayButtonAction()
            End If

            ' Tag "H" marks muted and "I" marks sound on. Moving the volume switches the button
            ' back to the sound-on image. The player is unmuted before the volume is sent: its
            ' volume command ends muting by itself, and the mute command toggles.
            If Button_Mute.Tag = "H" Then
                Button_Mute.Tag = "I"
                Button_Mute.Image = My.Resources.edit_player_vol_on
                Player.Mute = False
            End If

            Player.Volume = TrackBar_Volume.Value
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmEdit.TrackBar_Volume_Scroll)", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Flips the Tag between "I" and "H" and swaps the image to match. The player follows the new
    ''' state.
    ''' </summary>
    Private Sub Button_Mute_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Mute.Click
        If Player.Status = PlayerControl.PlayStatus.Stopped Then Exit Sub
        If Player.Status = PlayerControl.PlayStatus.Paused Then
            PlayButtonAction()
        End If
        If Button_Mute.Tag = "I" Then
            Button_Mute.Tag = "H"
            Button_Mute.Image = My.Resources.edit_player_vol_off
            Player.Mute = True
        Else
            Button_Mute.Tag = "I"
            Button_Mute.Image = My.Resources.edit_player_vol_on
            ' Unmuting with the slider at 0 would stay silent, so the slider jumps to MaxValue
            ' first. For example, 0 becomes MaxValue, and that volume is then sent.
            If TrackBar_Volume.Value = 0 Then
                TrackBar_Volume.Value = TrackBar_Volume.MaxValue
            End If
            Player.Mute = False
            Player.Volume = TrackBar_Volume.Value
        End If
    End Sub
#End Region

#End Region

#End Region

#Region " Adjust Tabs "
    Private Sub Button_TabAdjust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_TabTrim.Click, Button_TabAudio.Click
        Try
            ' Tabs are chosen by the sender's Text: the Audio tab button's opens Audio, the Trim tab
            ' button's opens Trim, and any other text does nothing.
            Select Case sender.Text
                Case Button_TabAudio.Text
                    Tab_Select("Audio")
                Case Button_TabTrim.Text
                    Tab_Select("Trim")
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets both panels and both button colours, and hides Trim, before showing the chosen tab.
    ''' Exactly one tab ends up highlighted, and a name other than "Trim" or "Audio" leaves both
    ''' hidden.
    ''' </summary>
    Private Sub Tab_Select(ByVal TabName As String)
        Try
            Panel_TabTrim.Visible = False
            Panel_TabAudio.Visible = False
            Button_TabTrim.BackColor = SkinColors.Color_Button
            Button_TabAudio.BackColor = SkinColors.Color_Button

            Trim.Hide()

            Select Case TabName.ToString
                Case "Trim"
                    Panel_TabTrim.Visible = True
                    Button_TabTrim.BackColor = SkinColors.Color_ButtonSelected
                    Trim.Show()

                Case "Audio"
                    Panel_TabAudio.Visible = True
                    Button_TabAudio.BackColor = SkinColors.Color_ButtonSelected
                    ' The Audio tab calls PlayTrimmed(False), the same call the seek handler makes
                    ' before seeking.
                    PlayTrimmed(False)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enables a panel and shows its tab button together, so a disabled tab also cannot be
    ''' selected. Unknown names change nothing.
    ''' </summary>
    Private Sub Tab_EnDis(ByVal TabName As String, ByVal Status As Boolean)
        Try
            Select Case TabName.ToString
                Case "Trim"
                    Panel_TabTrim.Enabled = Status
                    Button_TabTrim.Visible = Status
                Case "Audio"
                    Panel_TabAudio.Enabled = Status
                    Button_TabAudio.Visible = Status
            End Select
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Form Events "
    ''' <summary>
    ''' Activated fires every time the form gains focus. FormIsLoaded makes the load run only once.
    ''' FormIsLoading stops a second activation raised while DoEvents is pumping messages.
    ''' </summary>
    Private Sub FrmEditVideo_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        If FormIsLoaded = True Then Exit Sub
        If FormIsLoading = True Then Exit Sub
        FormIsLoading = True

        Try
            My.Application.DoEvents()
            ' The user preset folder is
            ' ApplicationData\CompanyName\ProductName\Preset_Folder_Name\, and it is created if it
            ' is missing.
            Dim PresetUserDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\"

            If My.Computer.FileSystem.DirectoryExists(PresetUserDir) = False Then My.Computer.FileSystem.CreateDirectory(PresetUserDir)

            Dim PresetUserFile As String = ""
            ' The user preset path is only built outside AdminMode. The default preset file always
            ' comes from the application's own folder.
            If AdminMode = False Then
                PresetUserFile = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\" & My.Settings.Equalizer_User_Preset_Name
            End If

            Dim PresetDefaultFile As String = IO.Path.Combine(My.Application.Info.DirectoryPath & "\" & My.Settings.Preset_Folder_Name & "\", My.Settings.Equalizer_Preset_Name)

            ' The combo box is bound only when OpenPreset reports success, and it shows the
            ' Preset_Name column of the AudioEQ table.
            If DataMod.OpenPreset(DataSet, "AudioEQ", PresetDefaultFile, PresetUserFile) = True Then
                ComboBox_EQ_Preset.DataSource = DataSet.Tables("AudioEQ")

                ComboBox_EQ_Preset.DisplayMember = "Preset_Name"
            End If

            ReadFileInfo(MediaFileIndex)

            FormIsLoaded = True
            ' Cleared after ReadFileInfo, so the close prompt only counts edits made after
            ' loading.
            SomethingIsChanges = False
            FormIsLoading = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " (FrmEdit.FrmEditVideo_Activated)", LogsSection.ErrorMsg)
            GC.Collect()
        End Try
    End Sub

    Private Sub FrmEditVideo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposed, so the next edit gets a new form for the row then selected (as FrmNewPreset).
        Me.Dispose()
        GC.Collect()
    End Sub

    Private Sub FrmEditVideo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Only a user close prompts and shuts the preview down. Other close reasons skip both.
            If e.CloseReason = CloseReason.UserClosing Then
                If SomethingIsChanges = True Then
                    ' Yes saves through SaveFileInfo. No discards the changes, and the form still
                    ' closes.
                    If MessageBox.Show(My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_FormClosing_DoYouWantToSaveChanges, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        SaveFileInfo(MediaFileIndex)
                    End If
                End If
                ' Stops the trim timer before StopPlayer, then stops the timers that poll or set
                ' position.
                PlayCanvas.Visible = False
                Timer_TrimPlay.Enabled = False
                Player.StopPlayer()
                Timer_CmdReadLine.Enabled = False
                Timer_SetPos.Enabled = False
                TimerGetPos.Enabled = False
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmEdit.FrmEditVideo_FormClosing)", LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region

End Class
