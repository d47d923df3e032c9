' Handles the recorder window's lifecycle events. Load sets the thread culture from a registry
' value, connects the recorder's events to their handlers, hosts the recorder control and creates
' the wave editor. The first Activated then applies skin colors, builds the title from the license
' state, closes the splash screen and starts Timer_SetupRecorder. FormClosing stops an active
' recording, offers to save unsaved edits and waits for the export, then closes the sound and
' empties the temp folder. WaveEditor_Current, assigned in Load, is used again in FormClosing.
Imports AudioSoundEditor
Imports AudioSoundEditor.AudioDSPs.Filters

Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

    Private Sub FrmAudioRecorder_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try

            ' Activated fires every time the form gains focus. Because FormIsLoaded is set to True
            ' at once, this block runs only on the first activation.
            If FormIsLoaded = False Then

                FormIsLoaded = True : SkinColor_Update(Me)

                Panel_Black.BackColor = Label_Spectrum.BackColor

                Button_Rec.BackColor = REC_Button_Color
                Button_Rec.FlatAppearance.BorderColor = Drawing.Color.Empty : Button_Rec.FlatAppearance.MouseDownBackColor = Drawing.Color.Empty
                Button_Rec_Options.BackColor = REC_Button_Color
                Button_Rec_Options.FlatAppearance.BorderColor = Drawing.Color.Empty : Button_Rec_Options.FlatAppearance.MouseDownBackColor = Drawing.Color.Empty

                Panel_Top.BackColor = SkinColors.Color_Button
                Button_Help.BackColor = SkinColors.Color_Button
                Button_Help.FlatAppearance.BorderSize = 0

                Button_Setting.BackColor = SkinColors.Color_Button
                Button_Setting.FlatAppearance.BorderSize = 0

                Label_SelectionStart.BackColor = SkinColors.Color_FileList_BackColor
                Label_SelectionEnd.BackColor = SkinColors.Color_FileList_BackColor

                Button_SelectAll.FlatAppearance.BorderSize = 0
                Button_RemoveSelection.FlatAppearance.BorderSize = 0 : Button_Copy.FlatAppearance.BorderSize = 0
                Button_Paste.FlatAppearance.BorderSize = 0 : Button_Delete.FlatAppearance.BorderSize = 0 : Button_RemoveSilence.FlatAppearance.BorderSize = 0
                Button_Amplify.FlatAppearance.BorderSize = 0
                Button_Undo.FlatAppearance.BorderSize = 0

                Button_SelectAll.FlatAppearance.BorderColor = Drawing.Color.Black
                Button_RemoveSelection.FlatAppearance.BorderColor = Drawing.Color.Black
                Button_Copy.FlatAppearance.BorderColor = Drawing.Color.Black : Button_Paste.FlatAppearance.BorderColor = Drawing.Color.Black
                Button_Delete.FlatAppearance.BorderColor = Drawing.Color.Black : Button_RemoveSilence.FlatAppearance.BorderColor = Drawing.Color.Black
                Button_Amplify.FlatAppearance.BorderColor = Drawing.Color.Black : Button_Undo.FlatAppearance.BorderColor = Drawing.Color.Black

                Record_MenuItem1.Visible = False
                Record_MenuItem2.Visible = True

                App_IsActivated = IsAppActivated()

                Dim FormTitle As String = "" & My.Resources.GlobalString.frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio
                ' Any license state other than Activated adds the non-activated notice to the
                ' title.
                If App_IsActivated <> LicenseReportType.Activated Then
                    Me.Text = FormTitle & "" & My.Resources.GlobalString.AppNonActivated & ""
                Else
                    Me.Text = FormTitle
                End If

                If AdminMode Then
                    Me.Text = Me.Text & ""
                End If

                ' Closing the splash screen can take focus away, so Activate brings this form back
                ' to the front. The Activated event that this raises skips the block because
                ' FormIsLoaded is already True.
                SplashScreen.Close()
                Me.Activate()

                Reset_SelectionView()

                ' The rest of the recorder setup runs in the Timer_SetupRecorder tick handler, not
                ' inside this handler.
                Timer_SetupRecorder.Enabled = True
            End If
        Catch ex As Exception
            ' The exception is logged and not rethrown. FormIsLoaded is already True, so the setup
            ' is not tried again on a later activation.
            LogsForm_Add("Error: " & ex.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FrmAudioRecorder_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The logs window opens on F12 only when AdminMode is on.
        If e.KeyCode = Keys.F12 And AdminMode = True Then
            FrmLogs.Show() : FrmLogs.BringToFront()
        End If
    End Sub

    Private Sub FrmAudioRecorder_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    Private Sub FrmAudioRecorder_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The operating system culture is kept before the thread culture is replaced below.
            ' Spaces are removed from EnglishName, so "English (United States)" becomes
            ' "English(UnitedStates)".
            Original_OS_Language = My.Application.Culture.ToString
            Original_OS_LanguageName = Replace(My.Application.Culture.EnglishName, " ", "")

            Dim appLang As String = "en-US"
            ' A missing value gives an empty string. Any value other than "ar-SA" falls back to
            ' en-US; for example, "fr-FR" gives en-US.
            Dim regLang As String = Trim(CStr(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "ApplicationLanguage", "")))

            Select Case regLang
                Case "ar-SA" : appLang = "ar-SA"
            End Select

            ' Both the UI culture and the formatting culture are set before SetFormCtrlText, so
            ' the control texts load in the chosen language.
            System.Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.GetCultureInfo(appLang)
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo(appLang)

            SetFormCtrlText()

            ' The handlers are attached once here. Attaching them a second time would run each
            ' handler twice per event.
            AddHandler AudioRecorder.RecordingDuration, AddressOf AudioSoundRecorder_RecordingDuration
            AddHandler AudioRecorder.RecordingStarted, AddressOf AudioSoundRecorder_RecordingStarted
            AddHandler AudioRecorder.RecordingStopped, AddressOf AudioSoundRecorder_RecordingStopped
            AddHandler AudioRecorder.SpectrumValueChange, AddressOf AudioSoundRecorder_SpectrumValueChange
            AddHandler AudioRecorder.RecordingPaused, AddressOf AudioSoundRecorder_RecordingPaused
            AddHandler AudioRecorder.RecordingResumed, AddressOf AudioSoundRecorder_RecordingResumed
            AddHandler AudioRecorder.VUMeterValueChange, AddressOf AudioSoundRecorder_VUMeterValueChange

            Me.Controls.Add(AudioRecorder)

            ' The newest editor's sound is closed so that it starts empty. The editor in the first
            ' panel then becomes the current one; when only one editor exists, both are the same
            ' control.
            If WaveEditor_CreateNew(Panel_Wave) Then
                CType(Panel_Wave.Controls(Panel_Wave.Controls.Count - 1).Controls(0), AudioSoundEditor.AudioSoundEditor).CloseSound()

                WaveEditor_Current = CType(Panel_Wave.Controls(0).Controls(0), AudioSoundEditor.AudioSoundEditor)
            End If

        Catch ex As Exception
            LogsForm_Add("Error: " & ex.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FrmAudioRecorder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' A minimized window is restored to maximized before the save prompt, which uses this
            ' form as its owner.
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Maximized
            End If

            ' The recorder is stopped when its state is 1 or 4, before the sound is closed and the
            ' temp files are deleted.
            If AudioRecorder.RecorderState = 4 Or AudioRecorder.RecorderState = 1 Then
                AudioRecorder.Stop()
            End If

            Dim Result As DialogResult
            ' The prompt appears only when the recording has not been saved and the editor reports
            ' changes. Cancel keeps the form open and skips all cleanup.
            If RecordFileIsSaved = False And WaveEditor_Current.IsChanged > 0 Then
                Result = MessageBox.Show(Me,
                                         My.Resources.GlobalString.FrmAudioRecorder_FrmAudioRecorder_FormClosing_SaveChanges, My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Confirmation, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                If Result = DialogResult.Cancel Then
                    e.Cancel = True : Exit Sub

                ElseIf Result = DialogResult.Yes Then
                    ' ExportedFileDone is reset before SaveFile. The loop below then pumps
                    ' messages until the flag becomes True, so closing does not continue until the
                    ' export finishes.
                    ExportedFileDone = False
                    SaveFile(SaveType.SaveAs, True)
                    Do
                        My.Application.DoEvents()
                    Loop Until ExportedFileDone
                End If
            End If

            WaveEditor_Current.CloseSound()

            Dim AudioRecorderTempFolder As String = IO.Path.Combine(Application.StartupPath, My.Settings.TempFolder)
            If My.Computer.FileSystem.DirectoryExists(AudioRecorderTempFolder) Then

                ' The files and subfolders inside the temp folder are deleted, but the folder
                ' itself is kept.
                For Each TempFile As String In IO.Directory.GetFiles(AudioRecorderTempFolder)
                    My.Computer.FileSystem.DeleteFile(TempFile)
                Next

                For Each TempDirectory As String In IO.Directory.GetDirectories(AudioRecorderTempFolder)
                    My.Computer.FileSystem.DeleteDirectory(TempDirectory, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
                Next

                ' When the startup path contains Unicode, a folder with the same name under the
                ' system temp path is deleted with all its contents. This check runs only when the
                ' startup temp folder exists.
                If IsUnicode(Application.StartupPath) Then
                    My.Computer.FileSystem.DeleteDirectory(IO.Path.Combine(IO.Path.GetTempPath(), My.Settings.TempFolder), Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            End If

            ' The setting is compared as the string "True", not as a Boolean.
            If My.Settings.SendReport = "True" Then
                SendReport()
            End If

        Catch ex As Exception
            LogsForm_Add("Error: " & ex.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
