Imports System.IO
Imports System.Reflection
Imports AudioConverterPro

' FrmEdit from a row's edit button: trim, volume, equaliser and channel mode stored on the row and
' read by the conversion; equaliser presets; apply to all; the save question on closing.
Partial Public Class ConversionTests

    ' Opens FrmEdit with the row's edit button; `work` runs once it is set up and its preview
    ' plays. Windows FrmEdit opens go to `inner`.
    Private Shared Function Edit(row As Integer, work As Action(Of FrmEdit), Optional inner As Action(Of Form) = Nothing) As List(Of String)
        ' FileListControl keeps its rows' edit buttons in a private collection field, read here by
        ' reflection from the program's shared file list. Its Item property gives the button of
        ' the zero-based row.
        Dim buttons As Object = GetType(FileListControl).GetField("FilePanelEditButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(MainModule.FileList)
        Dim button As Button = buttons.GetType().GetProperty("Item").GetValue(buttons, {row})
        ' The tests compare the returned list with the texts of messages shown while the window is
        ' open, so an empty list means no message came up.
        Return Dialogs.Answering(
            Sub() button.PerformClick(),
            Sub(f)
                ' Only FrmEdit gets the work. Every other window opened meanwhile, such as a
                ' preset name box or a question, is handed to inner, so callers that expect such
                ' windows must pass one.
                If TypeOf f Is FrmEdit Then
                    Dim form As FrmEdit = f
                    FormatPresetTests.WhenSetUp(form, Sub()
                                                          ' The play track bar is enabled only once the
                                                          ' preview runs. Waiting up to 20000 ms keeps work
                                                          ' from touching controls before that, and the assert
                                                          ' fails the test if the preview never starts.
                                                          Assert.True(Dialogs.WaitFor(Function() form.TrackBar_Play.Enabled, 20000))
                                                          work(form)
                                                      End Sub)
                Else
                    inner(f)
                End If
            End Sub)
    End Function

    ''' <summary>
    ''' Reads one edit setting from the row's data string through GetMediaInfo. An unset setting
    ''' comes back as an empty string, as the save question test expects for the trim start.
    ''' </summary>
    Private Shared Function RowInfo(row As Integer, info As MediaTools.MediaInfoType) As String
        Return MediaTools.GetMediaInfo(MainModule.FileList.GetFileData(row), info, "")
    End Function

    ' Mean level in dB (ffmpeg volumedetect).
    Private Shared Function MeanVolume(file As String) As Double
        ' volumedetect writes its report to standard error, and the null muxer with output "-"
        ' decodes the whole file without writing one.
        Using p As Process = Process.Start(New ProcessStartInfo("ffmpeg", "-hide_banner -i """ & file & """ -af volumedetect -f null -") With {.UseShellExecute = False, .RedirectStandardError = True})
            ' Standard error is read to its end before WaitForExit, so ffmpeg never blocks on a
            ' full pipe while the test waits for it to exit.
            Dim report As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            ' 12 is the length of "mean_volume:". Val skips the blanks after it and stops at "
            ' dB", so "mean_volume: -20.5 dB" gives -20.5.
            Return Val(report.Substring(report.IndexOf("mean_volume:") + 12))
        End Using
    End Function

    <Fact>
    Public Sub TrimVolumeAndEqualiserReachTheConversion()
        Dim main As FrmMain = StartWith("a.wav")
        Dim output As String = NewFolder()
        ' The lambda captures this flag, so the mute state read inside the edit window can still
        ' be asserted after the window closes.
        Dim muted As Boolean = False
        Try
            Assert.Empty(Edit(0, Sub(e)
                                     ' The mute button mutes the preview at its first click.
                                     GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(e.Button_Mute, {EventArgs.Empty})
                                     muted = CType(GetType(FrmEdit).GetField("Player", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(e), PlayerControl).Mute
                                     ' End 7 then start 2 keeps 5 s of the source. The row stores
                                     ' the start, 2, and the duration, 7 − 2 = 5, as the assert
                                     ' after Apply checks.
                                     e.UpDown_TrimEnd.Value = 7
                                     e.UpDown_TrimStart.Value = 2
                                     e.TrackBar_EQ_0.Value = 20
                                     ' Only the tenth band is set. The stored equaliser value
                                     ' lists ten bands with this one last, "0 0 0 0 0 0 0 0 0 6",
                                     ' and TrackBar_EQ_0 is not among them.
                                     e.TrackBar_EQ_10.Value = 6
                                     e.Button_Apply.PerformClick()
                                 End Sub))
            Assert.True(muted)
            Assert.Equal({"2", "5", "100", "0 0 0 0 0 0 0 0 0 6"}, {RowInfo(0, MediaTools.MediaInfoType.EDIT_TRIM_START), RowInfo(0, MediaTools.MediaInfoType.EDIT_TRIM_DURATION),
                                                                    RowInfo(0, MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME), RowInfo(0, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_VALUE)})
            Assert.Empty(Convert(main.Button_Output1, output))
            ' Single also checks that the conversion wrote exactly one file.
            Dim converted As String = Directory.GetFiles(output).Single()
            ' The 5 s kept by the trim, of which the trial converts 30%.
            Assert.InRange(Probe(converted).Length, 1.3, 1.7)
            ' Twice as loud (+6 dB) as the source; a plain conversion to stereo is 3 dB below it.
            Assert.True(MeanVolume(converted) > MeanVolume(Path.Combine(Media, "a.wav")) + 2)
        Finally
            Close(main)
        End Try
    End Sub

    <Fact>
    Public Sub EqualiserPresetIsSavedReloadedAndDeleted()
        ' A random suffix keeps the name from matching a preset already stored in the user's
        ' preset file.
        Dim name As String = "Preset " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim main As FrmMain = StartWith("a.wav")
        Try
            Dim messages As List(Of String) = Edit(0, Sub(e)
                                                          e.TrackBar_EQ_1.Value = 9
                                                          e.Button_AddEQPreset.PerformClick()
                                                          Assert.Equal(name, e.ComboBox_EQ_Preset.Text)
                                                          ' "Flat" is never replaced.
                                                          name = "flat"
                                                          e.Button_AddEQPreset.PerformClick()
                                                          ' After the refused name, name is read back from the
                                                          ' combo. The later windows expect that entry to be
                                                          ' the preset saved above, with band 1 at 9.
                                                          name = e.ComboBox_EQ_Preset.Text
                                                          e.Button_Cancel.PerformClick()
                                                      End Sub,
                                                   Sub(f)
                                                       If TypeOf f Is FrmNewPreset Then
                                                           Dim dialog As FrmNewPreset = f
                                                           dialog.TextBox_Name.Text = name
                                                           Dialogs.WaitFor(Function() dialog.Button_OK.Enabled)
                                                           dialog.Button_OK.PerformClick()
                                                       Else
                                                           ' Any other window, here the message about "flat",
                                                           ' is answered with OK.
                                                           f.DialogResult = DialogResult.OK
                                                       End If
                                                   End Sub)
            Assert.Single(messages, Function(m) m.Contains(" flat "))
            ' A new window reads the preset back from the user's file; the shipped ones can't be removed.
            messages = Edit(0, Sub(e)
                                   ' Index 0 is a shipped preset, so the remove button stays
                                   ' disabled for it.
                                   e.ComboBox_EQ_Preset.SelectedIndex = 0
                                   Assert.False(e.Button_RemoveEQPreset.Enabled)
                                   e.ComboBox_EQ_Preset.SelectedIndex = e.ComboBox_EQ_Preset.FindStringExact(name)
                                   Assert.Equal(9, e.TrackBar_EQ_1.Value)
                                   Assert.True(e.Button_RemoveEQPreset.Enabled)
                                   e.Button_RemoveEQPreset.PerformClick()
                                   ' The removed preset leaves the list at once. The one message
                                   ' this window shows is answered Yes and counted after it
                                   ' closes.
                                   Assert.Equal(-1, e.ComboBox_EQ_Preset.FindStringExact(name))
                                   e.Button_Cancel.PerformClick()
                               End Sub,
                            Sub(f) f.DialogResult = DialogResult.Yes)
            Assert.Single(messages)
            ' No inner handler is passed, because this window is expected to open no other.
            Edit(0, Sub(e)
                        Assert.Equal(-1, e.ComboBox_EQ_Preset.FindStringExact(name))
                        ' Counting the items shows that the earlier attempt to add "flat" left
                        ' exactly one Flat entry.
                        Assert.Equal(1, Enumerable.Range(0, e.ComboBox_EQ_Preset.Items.Count).Count(Function(i) e.ComboBox_EQ_Preset.GetItemText(e.ComboBox_EQ_Preset.Items(i)) = "Flat"))
                        e.Button_Cancel.PerformClick()
                    End Sub)
        Finally
            Close(main)
        End Try
    End Sub

    <Fact>
    Public Sub ApplyToAllChannelModeAndNextFile()
        Dim main As FrmMain = StartWith("a.wav", "b.mp3")
        Try
            Edit(0, Sub(e)
                        e.Button_Audio_Karaoke.PerformClick()
                        e.TrackBar_EQ_0.Value = -50
                        ' Apply to all writes the karaoke mode and the -50 value to every row,
                        ' even though the window is later closed with Cancel. The loop after the
                        ' second window checks both rows.
                        e.Button_AudioApplyToAll.PerformClick()
                        e.Button_Forward.PerformClick()
                        Assert.Equal("b.mp3", e.Text)
                        ' With two rows, Forward has moved to the last one and is then disabled.
                        Assert.False(e.Button_Forward.Enabled)
                        e.Button_Cancel.PerformClick()
                    End Sub)
            ' Opened again, the row keeps its mode (FrmEdit saves the player's channel mode).
            Edit(1, Sub(e) e.Button_Apply.PerformClick())
            For row As Integer = 0 To 1
                Assert.Equal({"Karaoke", "-50"}, {RowInfo(row, MediaTools.MediaInfoType.EDIT_AUDIO_CHANNELS), RowInfo(row, MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME)})
            Next
        Finally
            Close(main)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingWithChangesAsksToSaveThem()
        Dim main As FrmMain = StartWith("a.wav")
        Try
            ' No runs first, while the row still has no trim. If it ran after Yes, it would find
            ' the 3 already stored.
            For Each answer As DialogResult In {DialogResult.No, DialogResult.Yes}
                Dim messages As List(Of String) = Edit(0, Sub(e)
                                                              e.UpDown_TrimStart.Value = 3
                                                              ' Closing with an unsaved change raises the save
                                                              ' question, which the inner handler answers with
                                                              ' this round's answer.
                                                              e.Close()
                                                          End Sub,
                                                       Sub(f) f.DialogResult = answer)
                Assert.Equal({"Do you want to save changes"}, messages)
                ' No leaves the row's trim start empty, and Yes stores "3".
                Assert.Equal(If(answer = DialogResult.Yes, "3", ""), RowInfo(0, MediaTools.MediaInfoType.EDIT_TRIM_START))
            Next
        Finally
            Close(main)
        End Try
    End Sub

End Class
