' Equalizer, volume, channel-mode and trim-playback controls for the editing form, each pushing
' its setting straight into the embedded Player while a preview is running. The handlers for
' sliders, reset and channel buttons do nothing while the player is stopped; if it is paused they
' resume it first, then mark the project as changed through SomethingIsChanges. Presets come from
' the AudioEQ table and reach the ten band sliders through UpdateEQ_Volumes. Setting a slider
' there raises TrackBar_EQ_ValueChanged, which rebuilds the band string and hands it to the
' player. Button BackColor serves as the on/off state for the toggle and channel buttons.
Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

    'بازیکن قرار داده شده در فرم

    'آیا تغییری در پروژه ما وجود دارد


    'فقط بخش انتخاب شده پخش شود؟
    'مثلا برش انتخاب شده


    ''' <summary>
    ''' پخش منتخبات
    ''' </summary>
    ''' <param name="OnOff">تنظیم دکمه روشن/خاموش</param>
    Private Sub PlayTrimmed(ByVal OnOff As Boolean)
        Try
            If OnOff = True Then
                ' The button's colour is the toggle state, so the seek to the trim start happens
                ' only on an off-to-on switch, and a repeated call with True does not seek again.
                If Button_PlayTrimmed.BackColor = Color_Button Then
                    Button_PlayTrimmed.Image = My.Resources.trim_pause
                    Button_PlayTrimmed.BackColor = Color_ButtonSelected
                    ' Seek receives the trim start spinner value as text, so playback restarts
                    ' from the beginning of the selected cut.
                    Player.Seek(UpDown_TrimStart.Value.ToString)
                End If
            Else
                If Button_PlayTrimmed.BackColor = Color_ButtonSelected Then
                    Button_PlayTrimmed.Image = My.Resources.trim_play
                    Button_PlayTrimmed.BackColor = Color_Button
                End If
            End If
            '
            PlayOnlyTrimmed = OnOff
            '
        Catch ex As Exception
            ' On any failure the flag is forced off, whatever the button currently shows.
            LogsForm_Add(ex.Message & " -> PlayTrimmed", LogsSection.ErrorMsg)
            '
            PlayOnlyTrimmed = False
        End Try
    End Sub


    ''' <summary>
    ''' وقتی مشخصات تنظیمات صدا تغییر می کند
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub TrackBar_EQ_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TrackBar_EQ_10.ValueChanged, TrackBar_EQ_9.ValueChanged, TrackBar_EQ_8.ValueChanged, TrackBar_EQ_7.ValueChanged, TrackBar_EQ_6.ValueChanged, TrackBar_EQ_5.ValueChanged, TrackBar_EQ_4.ValueChanged, TrackBar_EQ_3.ValueChanged, TrackBar_EQ_2.ValueChanged, TrackBar_EQ_1.ValueChanged, TrackBar_EQ_0.ValueChanged

        'پیش نمایش را به صورت مداوم اجرا کن
        If Player.Status <> PlayerControl.PlayStatus.Stopped Then
            ' Adjustments are previewed live, so a paused player is resumed before the change is
            ' applied; when stopped, the whole handler is skipped and nothing is marked as
            ' changed.
            If Player.Status = PlayerControl.PlayStatus.Paused Then
                PlayButtonAction()
            End If

            Try
                ' The master slider (TrackBar_EQ_0) sets the volume. Any other sender rebuilds the
                ' equalizer string from all ten band sliders, joined with spaces as
                ' UpdateEQ_Volumes splits it (FrmEditControlChange_EQ_Land), for example
                ' "1 2 3 4 5 6 7 8 9 10".
                SomethingIsChanges = True
                '
                If sender Is TrackBar_EQ_0 Then
                    'میزان ولیوم اصلی
                    If TrackBar_EQ_0.Value < 0 Then
                        ' Cuts are scaled five times more steeply than boosts: a slider value of
                        ' -4 gives a volume filter of -20, while +4 gives 4.
                        Player.VolumeFilter = TrackBar_EQ_0.Value * 5
                    Else
                        Player.VolumeFilter = TrackBar_EQ_0.Value
                    End If
                Else
                    'در پلیر نفوذ کرده و تغییرات را اعمال می کنیم
                    Player.AudioEqualizer = _
                       TrackBar_EQ_1.Value.ToString & " " & _
                       TrackBar_EQ_2.Value.ToString & " " & _
                       TrackBar_EQ_3.Value.ToString & " " & _
                       TrackBar_EQ_4.Value.ToString & " " & _
                       TrackBar_EQ_5.Value.ToString & " " & _
                       TrackBar_EQ_6.Value.ToString & " " & _
                       TrackBar_EQ_7.Value.ToString & " " & _
                       TrackBar_EQ_8.Value.ToString & " " & _
                       TrackBar_EQ_9.Value.ToString & " " & _
                       TrackBar_EQ_10.Value.ToString
                End If
            Catch ex As Exception
                ' The sender's text is appended so the log shows which slider failed.
                LogsForm_Add(ex.Message & " -> Volume Changed: " & sender.toString, LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' صدا ها را به طبیعت حالت اصلی بر میگرداند
    ''' </summary>
    Private Sub Button_AudioReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_AudioReset.Click, Button_AudioApplyToAll.Click
        'پیش نمایش را به صورت مداوم اجرا کن
        If Player.Status <> PlayerControl.PlayStatus.Stopped Then
            If Player.Status = PlayerControl.PlayStatus.Paused Then
                PlayButtonAction()
            End If

            Try
                ' Both buttons share this handler and are told apart by control Name; sender is
                ' used late-bound.
                Dim senderO As Object = sender.Name
                '
                If senderO = Button_AudioReset.Name Then
                    ' Reset restores the first preset, zero master volume and stereo output.
                    SomethingIsChanges = True
                    '
                    ComboBox_EQ_Preset.SelectedIndex = 0
                    '
                    TrackBar_EQ_0.Value = 0
                    '
                    UpdateEQ_Volumes(0)
                    '
                    Button_Audio_Stereo.BackColor = Color_ButtonSelected
                    ' Only Stereo is left highlighted, matching the channel set just below.
                    Button_Audio_Mono.BackColor = Color_Button
                    Button_Audio_Karaoke.BackColor = Color_Button
                    Button_Audio_ExtraStereo.BackColor = Color_Button
                    '
                    Player.Channels = PlayerControl.ChannelsType.Stereo
                    ' Refresh follows the channel change so the player picks up the reset
                    ' settings.
                    Player.Refresh()
                    '
                ElseIf senderO = Button_AudioApplyToAll.Name Then
                    ' The button is disabled while every entry in FileList is stored through
                    ' SaveFileInfo by index; an empty list runs no iterations.
                    Button_AudioApplyToAll.Enabled = False

                    For i As Integer = 0 To FileList.Count - 1
                        SaveFileInfo(i)
                    Next
                    Button_AudioApplyToAll.Enabled = True
                End If
                '
            Catch ex As Exception
                LogsForm_Add(ex.Message & " -> " & sender.ToString, LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The four channel buttons share this handler, and the clicked one is identified by comparing
    ''' its Text.
    ''' </summary>
    Private Sub Button_Audio_Stereo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Audio_Stereo.Click, Button_Audio_Mono.Click, Button_Audio_Karaoke.Click, Button_Audio_ExtraStereo.Click
        Dim senderO As Object
        '
        If Player.Status <> PlayerControl.PlayStatus.Stopped Then
            If Player.Status = PlayerControl.PlayStatus.Paused Then
                PlayButtonAction()
            End If

            ' All four are cleared first, so only the clicked button ends up highlighted.
            Button_Audio_Stereo.BackColor = Color_Button
            Button_Audio_Mono.BackColor = Color_Button
            Button_Audio_Karaoke.BackColor = Color_Button
            Button_Audio_ExtraStereo.BackColor = Color_Button
            '
            SomethingIsChanges = True
            '
            senderO = sender.Text
            ' If the Text matches none of the four, the channel stays as it was but the sender is
            ' still highlighted.
            If senderO = Button_Audio_Stereo.Text Then
                Player.Channels = PlayerControl.ChannelsType.Stereo
                '
            ElseIf senderO = Button_Audio_Mono.Text Then
                Player.Channels = PlayerControl.ChannelsType.Mono
                '
            ElseIf senderO = Button_Audio_Karaoke.Text Then
                Player.Channels = PlayerControl.ChannelsType.Karaoke
                '
            ElseIf senderO = Button_Audio_ExtraStereo.Text Then
                Player.Channels = PlayerControl.ChannelsType.ExtraStereo
                '
            End If
            '
            sender.BackColor = Color_ButtonSelected
        End If
    End Sub

    ''' <summary>
    ''' بارگذاری کردن پیش فرض پخشنده
    ''' </summary>
    Private Sub ComboBox_EQ_Preset_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_EQ_Preset.SelectedIndexChanged
        'قرار دادن در پلیر
        UpdateEQ_Volumes(ComboBox_EQ_Preset.SelectedIndex)
        '
        Try
            ' Only rows whose Type is "EqualizerUser" keep the remove button disabled; other
            ' preset types can be removed. A SelectedIndex of -1 makes this row lookup throw, and
            ' the error is logged.
            If DataSet.Tables("AudioEQ").Rows(ComboBox_EQ_Preset.SelectedIndex).Item("Type") = "EqualizerUser" Then
                Button_RemoveEQPreset.Enabled = False
                Button_RemoveEQPreset.BackColor = Color_ButtonDisable
            Else
                Button_RemoveEQPreset.Enabled = True
                Button_RemoveEQPreset.BackColor = Color_Button_Remove
            End If
            '
        Catch ex As Exception
            LogsForm_Add(ex.Message & " -> ComboBox_EQ_Preset.SelectedIndexChanged", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' میزان صدا ها
    ''' اگر استرینگ خالی بود از پیش فرض ها استفاده شود
    ''' </summary>
    ''' <param name="Index">شماره پیش فرض موردنظر</param>
    ''' <param name="Values">مقادیر جدید تنظیمات</param>
    Private Sub UpdateEQ_Volumes(ByVal Index As Integer, Optional ByVal Values As String = "")
        Try
            Dim GetS() As String

            ' Empty Values loads the preset row Index from the typed AudioEQ table; a Values
            ' string made up only of the separator matches no branch and leaves the sliders as
            ' they are.
            If Values = "" Then
                ' Each assignment that changes a slider raises TrackBar_EQ_ValueChanged, so up to
                ' ten band strings reach the player during one load.
                TrackBar_EQ_1.Value = DataSet.AudioEQ(Index).EQ1
                TrackBar_EQ_2.Value = DataSet.AudioEQ(Index).EQ2
                TrackBar_EQ_3.Value = DataSet.AudioEQ(Index).EQ3
                TrackBar_EQ_4.Value = DataSet.AudioEQ(Index).EQ4
                TrackBar_EQ_5.Value = DataSet.AudioEQ(Index).EQ5
                TrackBar_EQ_6.Value = DataSet.AudioEQ(Index).EQ6
                TrackBar_EQ_7.Value = DataSet.AudioEQ(Index).EQ7
                TrackBar_EQ_8.Value = DataSet.AudioEQ(Index).EQ8
                TrackBar_EQ_9.Value = DataSet.AudioEQ(Index).EQ9
                TrackBar_EQ_10.Value = DataSet.AudioEQ(Index).EQ10
                '
            ElseIf Values <> FrmEditControlChange_EQ_Land Then
                ' Split with a limit of -1 keeps every piece; if there are fewer than ten, the
                ' indexing below throws partway, and the earlier sliders keep their new values.
                GetS = Split(Values, FrmEditControlChange_EQ_Land, -1, CompareMethod.Text)
                '
                TrackBar_EQ_1.Value = CInt(Val(GetS(0)))
                TrackBar_EQ_2.Value = CInt(Val(GetS(1)))
                TrackBar_EQ_3.Value = CInt(Val(GetS(2)))
                TrackBar_EQ_4.Value = CInt(Val(GetS(3)))
                TrackBar_EQ_5.Value = CInt(Val(GetS(4)))
                TrackBar_EQ_6.Value = CInt(Val(GetS(5)))
                TrackBar_EQ_7.Value = CInt(Val(GetS(6)))
                TrackBar_EQ_8.Value = CInt(Val(GetS(7)))
                TrackBar_EQ_9.Value = CInt(Val(GetS(8)))
                TrackBar_EQ_10.Value = CInt(Val(GetS(9)))
            End If
            '
        Catch ex As Exception
            ' Errors are logged rather than raised, so a bad preset or string never reaches the
            ' calling event handler.
            LogsForm_Add(ex.Message & " -> UpdateEQ_Volumes", LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
