' Loads one file's stored edit settings into the edit form's controls, and writes the form's
' settings back into that file's data string. ReadFileInfo takes the data string from FileList and
' loads it into Player. It then sets the trim range from the player's length and fills the trim,
' equalizer, volume and channel controls. SaveFileInfo works the other way: for trim it stores a
' value only when it differs from the file's own start or length, and otherwise calls SetMediaInfo
' without a value, before writing the string back and refreshing the edited tag. The MediaData and
' MediaType fields set by ReadFileInfo are read again by SaveFileInfo, so a file must be read
' before it is saved. Failures show a message and dispose the form.
Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the form from the file at FileIndex in FileList. The MediaData and MediaType fields
    ''' set here stay in place for SaveFileInfo.
    ''' </summary>
    Private Sub ReadFileInfo(ByVal FileIndex As Integer)
        Try
            ' MediaData is the file's whole data string, and every GetMediaInfo call below parses
            ' it.
            MediaData = FileList.GetFileData(FileIndex)

            MediaType = MediaTools.GetMediaType(MediaData)

            Me.Text = FileList.GetTitle(FileIndex)

            '_______________________________________________________________

            Button_Audio_Stereo.BackColor = SkinColors.Color_Button
            ' Every channel button is first reset to the normal color, so that the channel Select
            ' further down leaves at most one of them highlighted.
            Button_Audio_Mono.BackColor = SkinColors.Color_Button
            Button_Audio_Karaoke.BackColor = SkinColors.Color_Button
            Button_Audio_ExtraStereo.BackColor = SkinColors.Color_Button
            Button_ResetTrim.BackColor = SkinColors.Color_Button

            Button_AudioReset.BackColor = SkinColors.Color_Button

            Button_AudioApplyToAll.BackColor = SkinColors.Color_Button

            Button_PlayTrimmed.BackColor = SkinColors.Color_Button

            '_______________________________________________________________

            If FileIndex = FileList.Count - 1 Then
                ' On the last entry there is no next file, e.g. Count 5 and index 4, so Forward is
                ' disabled and shows the grey image.
                Button_Forward.Enabled = False

                Button_Forward.Image = My.Resources.edit_player_forward_disabled

            Else
                Button_Forward.Enabled = True

                Button_Forward.Image = My.Resources.edit_player_forward

            End If

            '_______________________________________________________________

            If FileIndex > 0 Then
                ' Backward is enabled for any index above 0.
                Button_Backward.Enabled = True

                Button_Backward.Image = My.Resources.edit_player_backward

            Else
                Button_Backward.Enabled = False

                Button_Backward.Image = My.Resources.edit_player_backward_disabled

            End If

            '_______________________________________________________________

            If Player.Load(MediaData) Then
                ' Debian's mplayer has no Windows sound driver; the null output keeps it playing (as FrmPlayer).
                Player.AudioOutputDriver = PlayerControl.AudioDrivers.Null
                MakePlayCanvasCenter()
            Else
                ' If the player cannot load the file, the form is closed and none of the controls
                ' below are filled.
                Me.Dispose()
                Exit Sub
            End If

            ' CInt rounds the player length to a whole number before it is used as the trim
            ' control's total time.
            Trim.SetTotalTime(CInt(Player.Length))

            '_______________________________________________________________

            Trim.Enabled(CBool(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.SEEKABLE)))

            '_____________________________________________________________________________________________________________

            Trim.CanMovable(False)

            '_______________________________________________________________

            UpDown_TrimEnd.Maximum = Player.Length
            ' The ranges are set before any Value is assigned below, because a NumericUpDown only
            ' takes values between its Minimum and Maximum.
            UpDown_TrimEnd.Minimum = 0

            UpDown_TrimStart.Maximum = Player.Length
            UpDown_TrimStart.Minimum = 0

            '_______________________________________________________________

            If MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_TRIM_START) <> "" Then

                ' A trim start already stored on the file takes priority over the default.
                MediaTrim_Start = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_TRIM_START)

            Else

                Select Case MediaType

                    Case MediaTools.m_MediaType.MediaType_VIDEO _
                        , MediaTools.m_MediaType.MediaType_AUDIO

                        ' With no stored start, the default is the file's own START_TIME for video
                        ' or audio, "0" for DVD, and a zero time string for BD.
                        MediaTrim_Start = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.START_TIME)

                    Case MediaTools.m_MediaType.MediaType_DVD
                        MediaTrim_Start = "0"

                    Case MediaTools.m_MediaType.MediaType_BD
                        MediaTrim_Start = "00:00:00.000"

                End Select

                ' Val reads only the leading number, so "00:00:00.000" gives 0. A negative start
                ' time is clamped to "0".
                If Val(MediaTrim_Start) < 0 Then
                    MediaTrim_Start = "0"
                End If

            End If

            '_______________________________________________________________

            If MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION) <> "" Then

                ' The stored trim is a duration measured from the start, not an end point. With
                ' none stored, the default is the full length, or for DVD and BD the length of the
                ' current title.
                MediaTrim_End = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION)

            Else

                Select Case MediaType

                    Case MediaTools.m_MediaType.MediaType_VIDEO _
                        , MediaTools.m_MediaType.MediaType_AUDIO

                        MediaTrim_End = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.LENGTH)

                    Case MediaTools.m_MediaType.MediaType_DVD
                        MediaTrim_End = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.DVD_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.DVD_CURRENT_TITLE))

                    Case MediaTools.m_MediaType.MediaType_BD
                        MediaTrim_End = MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.BLURAY_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.BLURAY_CURRENT_TITLE))

                End Select

            End If

            '_______________________________________________________________

            If Val(MediaTrim_End) + Val(MediaTrim_Start) < Player.Length And Val(MediaTrim_End) + Val(MediaTrim_Start) >= 0 Then
                ' The end point is start plus duration. For example, start 10 and duration 30 give
                ' 40 when the length is 100. A sum at or above the length, or below zero, falls
                ' back to the full length.
                UpDown_TrimEnd.Value = Val(MediaTrim_End) + Val(MediaTrim_Start)
            Else
                UpDown_TrimEnd.Value = Player.Length
            End If

            UpDown_TrimStart.Value = Val(MediaTrim_Start)

            '_______________________________________________________________

            Trim.SelectPoint(Convert.ToInt32(UpDown_TrimStart.Value), Convert.ToInt32(UpDown_TrimEnd.Value - UpDown_TrimStart.Value))

            ' Both maxima are zero only when Player.Length was 0. Such a file cannot be trimmed,
            ' so the user is told to convert it first and the form closes.
            If UpDown_TrimStart.Maximum = 0 And UpDown_TrimEnd.Maximum = 0 Then
                MessageBox.Show(My.Resources.GlobalString.FrmEditVideo_ReadFileInfo_TheTimeDurationOfThisFileIsNotCorrect & vbCrLf & My.Resources.GlobalString.FrmEditVideo_ReadFileInfo_PleaseConvertItFirstThenYouCanEditYourConvertedFile, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Dispose()
                Exit Sub
            End If

            ' nowVALUE holds the combo index of the stored EQ preset.
            Dim nowVALUE As Integer
            '_______________________________________________________________

            If MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_PRESET) = "0" Then

                ' A stored preset of "0" selects the first entry.
                ComboBox_EQ_Preset.SelectedIndex = 0

            Else
                ' FindString returns the first entry starting with the text, ignoring case, or -1
                ' if none does. -1 falls back to entry 0.
                nowVALUE = ComboBox_EQ_Preset.FindString(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_PRESET))

                If nowVALUE >= 0 Then

                Else

                    nowVALUE = 0

                End If

                ComboBox_EQ_Preset.SelectedIndex = nowVALUE

            End If

            ' The AudioEQ row at the combo's selected index is read, so this relies on the table
            ' rows being in the same order as the combo entries. A blank "Used By User" value
            ' disables removal of the preset.
            If DataSet.Tables("AudioEQ").Rows(ComboBox_EQ_Preset.SelectedIndex)("Used By User") = "" Then

                Button_RemoveEQPreset.Enabled = False
                Button_RemoveEQPreset.BackColor = SkinColors.Color_ButtonDisable

            Else

                Button_RemoveEQPreset.Enabled = True
                Button_RemoveEQPreset.BackColor = SkinColors.Color_Button_Remove

            End If

            ' The equalizer sliders are set from the stored EQ value string.
            UpdateEQ_Volumes(0, MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_VALUE))

            '_______________________________________________________________

            If Val(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME)) < 0 Then

                ' Volume is saved at five times the slider value when it is not negative, so a
                ' stored 50 reads back as slider 10. Negative values are copied as they are, so -7
                ' stays -7. CInt(12 / 5) gives 2, so a stored 12 comes back as 2 and is saved as
                ' 10.
                TrackBar_EQ_0.Value = CInt(Val(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME)))

            Else

                TrackBar_EQ_0.Value = CInt(Val(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME)) / 5)

            End If

            '_______________________________________________________________

            Select Case MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.EDIT_AUDIO_CHANNELS)

                Case "Stereo"
                    ' Only the button matching the stored channel mode is highlighted, and any
                    ' other value leaves all four buttons normal.
                    Button_Audio_Stereo.BackColor = SkinColors.Color_ButtonSelected

                Case "Mono"
                    Button_Audio_Mono.BackColor = SkinColors.Color_ButtonSelected

                Case "Karaoke"
                    Button_Audio_Karaoke.BackColor = SkinColors.Color_ButtonSelected

                Case "ExtraStereo"
                    Button_Audio_ExtraStereo.BackColor = SkinColors.Color_ButtonSelected

            End Select

            '_______________________________________________________________

            Player.SelectAudio = FileList.SelectedAudio(FileIndex)

            '_______________________________________________________________

            PlayButtonAction()

            '_______________________________________________________________

            Tab_EnDis("", True)
            Tab_EnDis("", False)

            '_______________________________________________________________

        Catch ex As Exception
            ' Any failure while reading is shown, logged with the file's data string appended, and
            ' closes the form.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " / " & MediaData, LogsSection.ErrorMsg)
            Me.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the form's settings into the data string at FileIndex. The string is fetched fresh
    ''' from FileList, but the defaults it is compared against come from the MediaData saved by
    ''' ReadFileInfo.
    ''' </summary>
    Private Sub SaveFileInfo(ByVal FileIndex As Integer)
        Try

            Dim FileData As String = FileList.GetFileData(FileIndex)

            ' EditVideoType is a copy of the MediaType set by ReadFileInfo.
            Dim EditVideoType As MediaTools.m_MediaType = MediaType

            '_______________________________________________________________

            Select Case EditVideoType

                Case MediaTools.m_MediaType.MediaType_VIDEO _
                    , MediaTools.m_MediaType.MediaType_AUDIO

                    ' For video or audio, a start is stored only when it is later than the file's
                    ' own START_TIME. For example, with START_TIME 0, a start of 5 stores "5",
                    ' while a start of 0 calls SetMediaInfo without a value.
                    If Convert.ToInt32(UpDown_TrimStart.Value) > Val(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.START_TIME)) Then

                        FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_START, UpDown_TrimStart.Value.ToString)

                    Else

                        FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_START)

                    End If

                Case MediaTools.m_MediaType.MediaType_DVD _
                    , MediaTools.m_MediaType.MediaType_BD

                    ' For DVD and BD the default start is zero, so a start of zero calls
                    ' SetMediaInfo without a value.
                    If UpDown_TrimStart.Value = 0 Then

                        FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_START)

                    Else

                        FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_START, UpDown_TrimStart.Value.ToString)

                    End If

            End Select

            '_______________________________________________________________

            Select Case MediaType

                Case MediaTools.m_MediaType.MediaType_VIDEO _
                    , MediaTools.m_MediaType.MediaType_AUDIO

                    ' The duration stored is end minus start, e.g. start 10 and end 40 give "30",
                    ' which matches ReadFileInfo adding the start back on. An end at the full
                    ' length calls SetMediaInfo without a value.
                    If Convert.ToInt32(UpDown_TrimEnd.Value) < Val(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.LENGTH)) Then

                        FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION, (UpDown_TrimEnd.Value - UpDown_TrimStart.Value).ToString)

                    Else

                        FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION)

                    End If

                Case MediaTools.m_MediaType.MediaType_DVD
                    ' The DVD test is written the other way round from BD, with the branches
                    ' swapped, so both give the same result: an end at or past the title length
                    ' stores no duration.
                    If Convert.ToInt32(UpDown_TrimEnd.Value) >= Val(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.DVD_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.DVD_CURRENT_TITLE))) Then

                        FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION)

                    Else

                        FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION, (UpDown_TrimEnd.Value - UpDown_TrimStart.Value).ToString)

                    End If

                Case MediaTools.m_MediaType.MediaType_BD
                    If Convert.ToInt32(UpDown_TrimEnd.Value) < Val(MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.BLURAY_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaData, MediaTools.MediaInfoType.BLURAY_CURRENT_TITLE))) Then

                        FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION, (UpDown_TrimEnd.Value - UpDown_TrimStart.Value).ToString)

                    Else

                        FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_TRIM_DURATION)

                    End If

            End Select

            ' The preset is stored by its display text, which ReadFileInfo matches again with
            ' FindString.
            FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_PRESET, ComboBox_EQ_Preset.Text)
            FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_VALUE, Player.AudioEqualizer.ToString)

            ' The text of Player.Channels is stored, and ReadFileInfo compares it with "Stereo",
            ' "Mono", "Karaoke" and "ExtraStereo".
            FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_AUDIO_CHANNELS, Player.Channels.ToString)

            ' This reverses the scaling in ReadFileInfo: slider 10 is stored as 50, and negative
            ' slider values are stored unchanged.
            If TrackBar_EQ_0.Value >= 0 Then

                FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME, (TrackBar_EQ_0.Value * 5).ToString)

            Else

                FileData = MediaTools.SetMediaInfo(FileData, MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME, TrackBar_EQ_0.Value.ToString)

            End If

            ' The data is written back first, so the edited check for this index runs after the
            ' new settings are in place.
            FileList.SetFileData(FileIndex, FileData)

            FileList.EditedTag(FileIndex, MediaTools.IsFileEdited(FileIndex))

        Catch ex As Exception
            ' Any failure while saving is shown and logged, and the form is closed.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & vbCrLf, LogsSection.ErrorMsg)
            Me.Dispose()
            Exit Sub
        End Try
    End Sub

End Class
