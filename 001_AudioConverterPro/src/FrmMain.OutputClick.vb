' Handles the main form's output-format buttons and menu items. A click checks that the converter
' is idle and the file list is not empty, picks a starting preset from the search dialog or the
' button's stored preset, and lets the user edit it in the format dialog. If the app is not
' licensed it shows the trial reminder, then stores the result and starts converting every listed
' file. OutputButtons is told of each hover, selection and cancel, so button highlighting follows
' the flow. A timer runs a single update check, and a helper sends converter messages to the log.
Imports System.Threading

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ' ------------
    'BurnAudioLib'
    ' ------------

    Private Sub Button_Output1_MouseEnter(sender As Object, e As EventArgs) Handles Button_Output1.MouseEnter, Button_Output2.MouseEnter, Button_Output3.MouseEnter, Button_Output4.MouseEnter, Button_Output5.MouseEnter, Button_Output6.MouseEnter, Button_Output7.MouseEnter, Button_Output8.MouseEnter, Button_Output9.MouseEnter, Button_Search.MouseEnter
        ' All nine output buttons and the search button share this handler; the control's Name
        ' tells OutputButtons which one to highlight.
        OutputButtons(sender.Name, OutButtonEvent.MouseEnter)
    End Sub

    Private Sub Button_Output1_MouseLeave(sender As Object, e As EventArgs) Handles Button_Output1.MouseLeave, Button_Output2.MouseLeave, Button_Output3.MouseLeave, Button_Output4.MouseLeave, Button_Output5.MouseLeave, Button_Output6.MouseLeave, Button_Output7.MouseLeave, Button_Output8.MouseLeave, Button_Output9.MouseLeave, Button_Search.MouseLeave
        OutputButtons(sender.Name, OutButtonEvent.MouseLeave)
    End Sub

    Private Sub Button_Output1_Click(sender As Object, e As EventArgs) Handles Button_Output1.Click, Button_Output2.Click, Button_Output3.Click, Button_Output4.Click, Button_Output5.Click, Button_Output6.Click, Button_Output7.Click, Button_Output8.Click, Button_Output9.Click, Button_Search.Click, ToMP3Menu.Click, ToWAVMenu.Click, ToOGGMenu.Click, ToWMAMenu.Click, ToM4AMenu.Click, ToAACMenu.Click, ToFLACMenu.Click, ToPLAYERMenu.Click, MoreMenu.Click, SearchMenu.Click
        Try
            TrainingMotion.Hide()

            ' While a conversion runs, the click does nothing beyond hiding TrainingMotion, so no
            ' dialog can change settings mid-run.
            If Converter.IsBusy() Then Exit Sub

            If 0 = MainModule.FileList.Count() Then

                ' The message depends on the app mode: files for the converter, a URL for the
                ' downloader.
                If MainModule.AppTypeMode <> MainModule.AppType.AppDownloader Then
                    MessageBox.Show(My.Resources.GlobalString.FrmMain_Button_Output1_Click_PleaseAddInputFilesBeforeConverting,
                        My.Resources.GlobalString.FrmMain_Button_Output1_Click_NoInputFiles,
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(My.Resources.GlobalString.FrmMain_Button_Output1_Click_PleaseAddURLBeforeConverting,
                        "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' TrainingMotion is restarted after the message so the user is pointed back to
                ' adding input.
                TrainingMotion.Start(500)
                Exit Sub

            End If

            Dim frm As New FrmFormatSetting

            ' Only the search entries reach this block, and they match no Case below, so the
            ' preset chosen in FrmSearch is the one frm opens with.
            If sender.Name = "Button_Output_Custom" Or sender.Name = "Label_Output_Custom" Or sender.Name = "Button_Search" Or sender.Name = "SearchMenu" Then

                OutputButtons("Button_Output_Custom", OutButtonEvent.Selected)

                Dim frmSearch As New FrmSearch

                ' Cancelling the search disposes it and clears the highlight before leaving, so no
                ' button stays marked as selected.
                If frmSearch.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                    frmSearch.Dispose()
                    OutputButtons("", OutButtonEvent.DeselectAll)
                    Exit Sub
                End If

                Dim Str = frmSearch.SettingValues
                frm.SettingValues = Str
                frmSearch.Dispose()
                Dim PresetCode As String = MediaTools.GetPresetInfo(Str, MediaTools.PresetValue.PRESET_DEVICE_TYPE)

                ' Ordinary presets highlight the button for their format. Player presets highlight
                ' by their device-type value instead.
                If PresetCode <> MediaTools.GUID_DEVICE_Player Then
                    OutputButtons(MediaTools.GetPresetInfo(Str, MediaTools.PresetValue.PRESET_FORMAT), OutButtonEvent.Selected)
                Else
                    OutputButtons(MediaTools.GetPresetInfo(Str, MediaTools.PresetValue.PRESET_DEVICE_TYPE), OutButtonEvent.Selected)
                End If

            End If

            ' Each button opens at its stored preset; while that is still the hidden first value,
            ' at the button's own maker (ReadablePreset).
            Select Case sender.Name

                Case "Button_Output_MP3", "Label_Output_MP3", "Button_Output1", "ToMP3Menu"
                    frm.SettingValues = MediaTools.ReadablePreset(OutputFormatSetting_MP3, "MP3")
                    OutputButtons(sender.Name, OutButtonEvent.Selected)

                Case "Button_Output_WAV", "Label_Output_WAV", "Button_Output2", "ToWAVMenu"
                    frm.SettingValues = MediaTools.ReadablePreset(OutputFormatSetting_WAV, "WAV")
                    OutputButtons(sender.Name, OutButtonEvent.Selected)

                Case "Button_Output_OGG", "Label_Output_OGG", "Button_Output3", "ToOGGMenu"
                    frm.SettingValues = MediaTools.ReadablePreset(OutputFormatSetting_OGG, "OGG")
                    OutputButtons(sender.Name, OutButtonEvent.Selected)

                Case "Button_Output_WMA", "Label_Output_WMA", "Button_Output4", "ToWMAMenu"
                    frm.SettingValues = MediaTools.ReadablePreset(OutputFormatSetting_WMA, "WMA")
                    OutputButtons(sender.Name, OutButtonEvent.Selected)

                Case "Button_Output_M4A", "Label_Output_M4A", "Button_Output5", "ToM4AMenu"
                    frm.SettingValues = MediaTools.ReadablePreset(OutputFormatSetting_M4A, "M4A")
                    OutputButtons(sender.Name, OutButtonEvent.Selected)

                Case "Button_Output_AAC", "Label_Output_AAC", "Button_Output6", "ToAACMenu"
                    frm.SettingValues = MediaTools.ReadablePreset(OutputFormatSetting_AAC, "AAC")
                    OutputButtons(sender.Name, OutButtonEvent.Selected)

                Case "Button_Output_MKA", "Label_Output_MKA", "Button_Output7", "ToPLAYERMenu"
                    ' The player and "more" slots pass an extra argument to ReadablePreset that
                    ' the single-format buttons do not.
                    frm.SettingValues = MediaTools.ReadablePreset(OutputFormatSetting_PLAYER, "Apple iPhone", "Phone")
                    OutputButtons(sender.Name, OutButtonEvent.Selected)

                Case "Button_Output_FLAC", "Label_Output_FLAC", "Button_Output9", "ToFLACMenu"
                    frm.SettingValues = MediaTools.ReadablePreset(OutputFormatSetting_FLAC, "FLAC")
                    OutputButtons(sender.Name, OutButtonEvent.Selected)

                Case "Button_Output_MoreFormat", "Label_Output_MoreFormat", "Button_Output8", "MoreMenu"
                    frm.SettingValues = MediaTools.ReadablePreset(OutputFormatSetting_MORE, "Roku", "TV")
                    OutputButtons(sender.Name, OutButtonEvent.Selected)

            End Select

            Me.Refresh()

            ' Cancelling here leaves every OutputFormatSetting field unchanged; only the highlight
            ' is cleared.
            If frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                OutputButtons("", OutButtonEvent.DeselectAll)
                Exit Sub
            End If

            ' The reminder shows when activation is not reported, or when the registry LicenseKey
            ' is missing or blank; GetValue's "" default makes a missing value count as blank.
            If AudioConverterPro.Activate.App_IsActivated <> AudioConverterPro.Activate.LicenseReportType.Activated Or
                Trim(CStr(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "LicenseKey", ""))) = "" Then

                Dim Result As DialogResult = (New FrmTrialReminder).ShowDialog(Me)

                ' OK opens activation and then continues to conversion whatever that dialog
                ' returns. Cancel aborts. Any other result continues without activation.
                If Result = Windows.Forms.DialogResult.OK Then
                    My.Forms.FrmActivate.ShowDialog(Me)
                ElseIf Result = Windows.Forms.DialogResult.Cancel Then
                    OutputButtons("", OutButtonEvent.DeselectAll)
                    Exit Sub
                End If

            End If

            ' The accepted preset becomes the current one before being filed back into its
            ' per-format slot.
            OutputFormatSetting_Current = frm.SettingValues

            If MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_DEVICE_TYPE) <>
                MediaTools.GUID_DEVICE_Player Then

                ' The slot is chosen by the preset's maker, not by the button clicked. For
                ' example, if the MP3 button was pressed but a FLAC preset was accepted,
                ' OutputFormatSetting_FLAC is updated and the MP3 slot keeps its old value.
                Select Case MediaTools.GetPresetInfo(OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_MAKER)

                    Case "AAC"
                        OutputFormatSetting_AAC = frm.SettingValues
                    Case "FLAC"
                        OutputFormatSetting_FLAC = frm.SettingValues
                    Case "M4A"
                        OutputFormatSetting_M4A = frm.SettingValues
                    Case "MP3"
                        OutputFormatSetting_MP3 = frm.SettingValues
                    Case "OGG"
                        OutputFormatSetting_OGG = frm.SettingValues
                    Case "WAV"
                        OutputFormatSetting_WAV = frm.SettingValues
                    Case "WMA"
                        OutputFormatSetting_WMA = frm.SettingValues
                    ' Any maker outside the seven named formats is stored in the "more" slot, so
                    ' the More button reopens at it.
                    Case Else
                        OutputFormatSetting_MORE = frm.SettingValues

                End Select

            Else
                OutputFormatSetting_PLAYER = frm.SettingValues
            End If

            frm.Dispose()

            ' Every row is reset to ready so files already converted in an earlier run are
            ' processed again.
            For i As Integer = 0 To MainModule.FileList.Count() - 1
                MainModule.FileList.SetStatus(i, FileListControl.RowStatus.List_Ready)
            Next

            MainModule.FileList.SelectAll(-1)
            ' New files are blocked before conversion starts so the list cannot change under the
            ' running index.
            MainModule.AllowToAddFile = False

            ' The file index and converter state are reset before StartConversion so the run
            ' begins at the first row.
            Converter_FileIndex = 0
            Converter.ResetAll()
            TotalProgreesbar(0, False)

            StartConversion()
            ShowElapsedTime(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' The sender's Name is added to the logged message to show which button or menu item
            ' failed.
            MainModule.LogsForm_Add(ex.Message & " (" & sender.Name, MainModule.LogsSection.ErrorMsg)

        End Try

    End Sub

    'Check for updates from Internet'
    Private Sub Timer_CheckUpdate_Tick(sender As Object, e As EventArgs) Handles Timer_CheckUpdate.Tick
        ' The timer is disabled first, so each enabling of the timer leads to one update check
        ' only.
        Timer_CheckUpdate.Enabled = False
        AudioConverterPro.Activate.CheckUpdate(False)
    End Sub

    Private Sub Converter_Log(ByVal LogString As String)
        ' Logging failures are ignored so a problem with the log form cannot raise an exception in
        ' the converter's callback.
        Try
            MainModule.LogsForm_Add("Converter: " & LogString, MainModule.LogsSection.ConversionLog)
        Catch ex As Exception
        End Try
    End Sub

End Class
