' Prepares the editing form when it loads and keeps its layout in step when it is resized. The
' load handler applies the skin and flattens and recolors the playback and EQ buttons. It fills
' the captions from the localized string resources, builds the player on PlayCanvas and the trim
' control on Panel_Trim, wires the trim handles' mouse events to this form's handlers, and opens
' on the Audio tab. The resize handler recenters the canvas and redraws the trim selection, but
' only while FormIsLoaded is true.
Imports BurnAudio
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Runtime.InteropServices

Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

    Private Sub FrmEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both flags start cleared, and this handler never sets FormIsLoaded to True, so the
        ' resize handler skips its work during loading.
        FormIsLoaded = False
        FormIsLoading = False
        Try
            SkinColors.SkinColor_Update(Me)

            'Speed PlayPause Backward Forward
            Button_Forward.FlatAppearance.BorderSize = 0
            Button_Backward.FlatAppearance.BorderSize = 0
            Button_PlayPause.FlatAppearance.BorderSize = 0
            Button_Mute.FlatAppearance.BorderSize = 0
            Button_AddEQPreset.FlatAppearance.BorderSize = 0
            Button_RemoveEQPreset.FlatAppearance.BorderSize = 0
            Button_Forward.BackColor = Color.Transparent
            Button_Backward.BackColor = Color.Transparent
            Button_PlayPause.BackColor = Color.Transparent
            Button_Mute.BackColor = Color.Transparent
            Button_AddEQPreset.BackColor = Color.Transparent
            Button_RemoveEQPreset.BackColor = Color.Transparent
            Button_AddEQPreset.BackColor = SkinColors.Color_Button_Add
            Button_RemoveEQPreset.BackColor = SkinColors.Color_Button_Remove
            Button_RemoveEQPreset.FlatAppearance.MouseOverBackColor = SkinColors.Color_Button_Remove
            Button_TabAudio.FlatAppearance.BorderSize = 0
            Button_TabTrim.FlatAppearance.BorderSize = 0

            'Text
            Button_AudioApplyToAll.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_ApplyToAll
            Button_AudioReset.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Reset
            Label_StartTime.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_StartTime
            Label_EndTime.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_EndTime
            Button_ResetTrim.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Reset
            Button_Audio_Mono.Text = My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_Mono
            Button_Audio_Stereo.Text = My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_Stereo
            Button_Audio_Karaoke.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Karaoke
            Button_Audio_ExtraStereo.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_ExtraStereo
            Button_TabTrim.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Trim
            Button_TabAudio.Text = My.Resources.GlobalString.FileListControl_Add_Audio

            Label_Duration.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Duration
            Label_EQ_Vol.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Volume
            Label_EQ_Preset.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Preset

            Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
            Button_Apply.Text = My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_Load_Apply

            ' Trim must be constructed before the AddHandler calls below, which attach to its
            ' events, and before the Trim.Hide call.
            Player = New PlayerControl(PlayCanvas)
            Trim = New TrimControl(Panel_Trim)
            ' The six images are passed in pairs, left handle then right handle, for the normal,
            ' selected and disabled states.
            Trim.SetTrimImage(My.Resources.Resources.trim_left,
                          My.Resources.Resources.trim_right,
                          My.Resources.Resources.trim_left_selected,
                          My.Resources.Resources.trim_right_selected,
                          My.Resources.Resources.trim_left_disabled,
                          My.Resources.Resources.trim_right_disabled)

            'Trim.vb
            AddHandler Trim.Trim_Left_MouseDown, AddressOf Trim_Left_MouseDown
            AddHandler Trim.Trim_Left_MouseMove, AddressOf Trim_Left_MouseMove
            AddHandler Trim.Trim_Left_MouseUp, AddressOf Trim_Left_MouseUp
            AddHandler Trim.Trim_Right_MouseDown, AddressOf Trim_Right_MouseDown
            AddHandler Trim.Trim_Right_MouseMove, AddressOf Trim_Right_MouseMove
            AddHandler Trim.Trim_Right_MouseUp, AddressOf Trim_Right_MouseUp

            Trim.Hide()
            ' Apply-to-all is only offered when there is another file to apply to: a count of 0 or
            ' 1 disables it, and 2 or more enables it.
            If MainModule.FileList.Count() <= 1 Then
                Button_AudioApplyToAll.Enabled = False
            Else
                Button_AudioApplyToAll.Enabled = True
            End If

            Button_Mute.Tag = "I"

            Tab_Select("Audio")

        Catch ex As Exception
            ' Any exception stops the remaining setup, so later steps such as the Audio tab
            ' selection are skipped; the message is shown to the user and also logged.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & " FrmEdit_Load", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FrmEditVideo_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Try
            If FormIsLoaded Then
                ' After recentering, the trim selection is redrawn from the up-down values as a
                ' start and a length rather than an end. For example, start 5 and end 20 give
                ' SelectPoint(5, 15).
                MakePlayCanvasCenter()
                ' ReSharper disable once PossibleLossOfFraction
                Trim.SelectPoint(UpDown_TrimStart.Value, (UpDown_TrimEnd.Value - UpDown_TrimStart.Value))
            End If
        Catch ex As Exception
            ' Errors during resizing are only logged, unlike load errors, which also raise a
            ' message box.
            LogsForm_Add(ex.Message & " FrmEditVideo_SizeChanged", LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
