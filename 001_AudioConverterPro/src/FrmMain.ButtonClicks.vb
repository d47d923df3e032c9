' Handles the main window's buttons and menu items. Most clicks go through shared handlers that
' branch on the sender's Name. The add branches open file, folder or disc pickers, remember the
' chosen folder in My.Settings and pass the paths to MediaTools. MainModule.AllowToAddFile is
' cleared while a file or folder picker is open and set again afterwards. Other branches pause or
' cancel the Converter, open web pages from settings, or show modal dialogs. After the preferences
' dialog closes, the data dictionary, control text and window title are rebuilt.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub Buttons_ClickAction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AddFiles.Click, AddVideoMenu.Click, Button_AddMusic.Click, AddAudioMenu.Click, Button_AddDVD.Click, AddDVDMenu.Click, Button_AddURL.Click, AddURLMenu.Click, AddFolderMenu.Click, Button_Twitter.Click, Button_FaceBook.Click, Button_Pause.Click, Button_CompanyLogo.Click, Button_Convert.Click, PropertiesMenu.Click, ExitMenu.Click
        ' Name is resolved late-bound at run time, so a sender without a Name property would throw
        ' here; the matched string alone picks the branch.
        Select Case (CType(sender, Object).Name)
            Case "Button_AddVideo", "SongModeBasic_Button_AddSuggestedVideo", "Button_AddFiles", "AddVideoMenu"
                Try
                    TrainingMotion.Hide()
                    With New OpenFileDialog
                        ' Reuses the last folder a file was opened from if it still exists;
                        ' otherwise it falls back to the user's Videos folder.
                        If My.Computer.FileSystem.DirectoryExists(My.Settings.History_OpenFolder) Then
                            .InitialDirectory = My.Settings.History_OpenFolder
                        Else
                            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyVideos)
                        End If
                        'Get Additional Filter from Format_Input
                        .Filter = MediaTools.Format_Input
                        ' FilterIndex is 1-based, so the first filter in Format_Input is
                        ' preselected.
                        .FilterIndex = 1
                        .FileName = ""
                        .Multiselect = True
                        .CheckFileExists = True
                        .CheckPathExists = True
                        .AddExtension = True
                        .ShowReadOnly = False
                        .Title = My.Resources.GlobalString.FrmMain_Buttons_ClickAction_AddVideo
                        ' The flag is false only while the modal picker is open; it is set back
                        ' after OK or cancel, and also in the Catch so an exception cannot leave
                        ' it false.
                        MainModule.AllowToAddFile = False
                        If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                            ' In a multiselect dialog FileName is the first selected file; all
                            ' selections share its directory, which becomes the next starting
                            ' folder.
                            My.Settings.History_OpenFolder = IO.Path.GetDirectoryName(.FileName)
                            MediaTools.AddFile(.FileNames, False)
                        End If
                        MainModule.AllowToAddFile = True
                    End With
                Catch ex As Exception
                    ' Restores the flag in case the exception came after it was cleared.
                    MainModule.AllowToAddFile = True
                    MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    ' The log entry joins the exception text, a resource string and the sender's
                    ' name, so the failing control can be identified.
                    MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.View_CrashReportOnLogsSingle & sender.Name, MainModule.LogsSection.ErrorMsg)
                End Try
            ' Same flow as the video branch, but with the audio filter, the Music folder and a
            ' separate history setting.
            Case "Button_AddAudio", "SongModeBasic_Button_AddSuggestedAudio", "Button_AddMusic", "AddAudioMenu"
                Try
                    TrainingMotion.Hide()
                    With New OpenFileDialog
                        If My.Computer.FileSystem.DirectoryExists(My.Settings.History_OpenAudioFolder) Then
                            .InitialDirectory = My.Settings.History_OpenAudioFolder
                        Else
                            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
                        End If
                        .Filter = MediaTools.AudioTrack_Input
                        .FilterIndex = 1
                        .FileName = ""
                        .Multiselect = True
                        .CheckFileExists = True
                        .CheckPathExists = True
                        .AddExtension = True
                        .ShowReadOnly = False
                        .Title = My.Resources.GlobalString.FrmMain_Buttons_ClickAction_AddAudio
                        MainModule.AllowToAddFile = False
                        If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                            My.Settings.History_OpenAudioFolder = IO.Path.GetDirectoryName(.FileName)
                            MediaTools.AddFile(.FileNames, False)
                        End If
                        MainModule.AllowToAddFile = True
                    End With
                Catch ex As Exception
                    MainModule.AllowToAddFile = True
                    MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.View_CrashReportOnLogsSingle & sender.Name, MainModule.LogsSection.ErrorMsg)
                End Try
            Case "Button_NextInfo"
            Case "PictureBox_DVD", "SongModeBasic_Button_AddSuggestedDisc", "Button_AddDVD", "AddDVDMenu"
                TrainingMotion.Hide()
                ' Using disposes the disc browser on every exit path, including the two early Exit
                ' Sub lines.
                Using FrmBrowseDisc As New FrmBrowseDisc
                    FrmBrowseDisc.Text = My.Resources.GlobalString.FrmMain_Buttons_ClickAction_PleaseChooseDVDSource
                    If FrmBrowseDisc.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
                    ' A path that is empty or only whitespace after Trim is treated like a cancel.
                    If Trim(FrmBrowseDisc.SelectedPath) = "" Then Exit Sub
                    MediaTools.AddDVD(FrmBrowseDisc.SelectedPath)
                End Using
            Case "Button_WebMusic", "Button_AddURL", "AddURLMenu"
                TrainingMotion.Hide()
                ' In admin mode the download window is modeless, so the main form stays usable;
                ' otherwise it blocks until closed.
                If MainModule.AdminMode Then
                    FrmDownload.Show()
                Else
                    FrmDownload.ShowDialog(Me)
                End If
            Case "Button_OpenOutput", "AddFolderMenu"
                With New FolderBrowserDialog
                    .ShowNewFolderButton = False
                    ' Starts from the same history folder the video picker uses, and updates it on
                    ' OK.
                    .SelectedPath = My.Settings.History_OpenFolder
                    .Description = My.Resources.GlobalString.frmDVDFormatSetting_Button_OpenOutput_Click_PleaseSelectAFolder
                    Try
                        MainModule.AllowToAddFile = False
                        ' On cancel the flag is restored and the handler leaves before any folder
                        ' scan.
                        If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                            MainModule.AllowToAddFile = True
                            Exit Sub
                        End If
                        MainModule.AllowToAddFile = True
                        My.Settings.History_OpenFolder = .SelectedPath
                    Catch ex As Exception
                        ' Unlike the file branches, errors here are only logged, with no message
                        ' box, and no scan happens.
                        MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.View_CrashReportOnLogsSingle & sender.Name, MainModule.LogsSection.ErrorMsg)
                        Exit Sub
                    End Try

                    ' Joins the input-format keys, each prefixed with "*" and followed by the "|"
                    ' that AddFolder splits on. For example, keys "mp3" and "wav" give "*mp3|*wav|".
                    Dim Selected_Index As String = ""
                    For Loop_Index = 0 To MediaTools.Dictionary_Input_Format.Count - 1
                        Selected_Index = Selected_Index & "*" & MediaTools.Dictionary_Input_Format.Keys.ElementAtOrDefault(Loop_Index) & "|"
                    Next
                    ' Scans the chosen folder with the built pattern and the limit 500; only a
                    ' non-empty result is passed on to be added.
                    Dim ListAddFolder As List(Of String) = MediaTools.AddFolder(.SelectedPath, 500, Selected_Index)
                    If ListAddFolder.Count > 0 Then
                        MediaTools.AddFile(ListAddFolder.ToArray, False)
                    End If

                End With
            Case "Button_Twitter"
                Process.Start(My.Settings.URL_Twitter)
            Case "Button_Facebook", "Button_FaceBook"
                Process.Start(My.Settings.URL_Facebook)
            Case "Button_Pause"
                ' Flips the shared pause state, then shows the image for the next action. When
                ' paused, the button shows the unpaused image.
                Converter.Paused = Not Converter.Paused
                If Converter.Paused Then
                    Button_Pause.Image = My.Resources.Resources.out_unpaused
                Else
                    Button_Pause.Image = My.Resources.Resources.out_pause
                End If
                ' Clearing ActiveControl removes focus from the clicked button.
                Me.ActiveControl = Nothing
            Case "Button_VisiteSoft", "Button_CompanyLogo"
                Process.Start(My.Settings.URL_Home)
            Case "Button_Converter", "Button_Convert"
                ' The Convert button only acts while a conversion is running. It marks the stop as
                ' user-requested, cancels, and allows files to be added again. When the converter
                ' is idle, the click does nothing.
                If Converter.IsBusy() Then
                    Converter_UserCancelled = True
                    Converter.Cancel(False)
                    MainModule.AllowToAddFile = True
                End If
            Case "Button_About", "PropertiesMenu"
                FrmProperties.ShowDialog(Me)
            Case "Button_Exit", "ExitMenu"
                Me.Close()
        End Select
    End Sub

    Private Sub Button_ConvertMore_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_ConvertMore.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Disables items from index 0 through Count-3, so the last two stay enabled. For
                ' example, 6 items give ItemCount 3: indices 0 to 3 are disabled and 4 and 5 stay
                ' enabled. With fewer than 3 items, ItemCount is negative and nothing is disabled.
                Dim ItemCount As Integer = ConvertToolStripMenuItem.DropDownItems.Count - 3
                Dim ItemIndex As Integer = 0
                While ItemIndex <= ItemCount
                    ConvertToolStripMenuItem.DropDownItems.Item(ItemIndex).Enabled = False
                    ItemIndex += 1
                End While
                ' Detaching the owner lets the drop-down open on its own under the button instead
                ' of under its menu item.
                ConvertToolStripMenuItem.DropDown.OwnerItem = Nothing
                ' The point (0, Height) in button coordinates places the menu just below the
                ' button's lower-left corner.
                ConvertToolStripMenuItem.DropDown.Show(Button_ConvertMore, New Point(0, Button_ConvertMore.Height))
                Me.ActiveControl = Nothing
            End If
        Catch ex As Exception
            ' Failures while opening the menu are logged only; no message is shown.
            MainModule.LogsForm_Add(ex.Message & My.Resources.Resources.error_opening_menustrip, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub HelpMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpMenu.Click, ContactSupportMenu.Click, EvlaRixMoreProductMenu.Click, CheckForUpdatesMenu.Click, PreferencesMenu.Click, FeedbackMenu.Click, AboutMenu.Click
        Try
            ' Same late-bound Name dispatch as the button handler, covering both the older and the
            ' menu control names.
            Select Case sender.Name
                Case "View_Help", "HelpMenu"
                    Process.Start(My.Settings.URL_Help)
                Case "View_Support", "ContactSupportMenu"
                    Process.Start(My.Settings.URL_Support)
                Case "ToolStripMenuItem_MoreSofts", "EvlaRixMoreProductMenu"
                    Process.Start(My.Settings.URL_MoreProduct)
                Case "Activate", "CheckForUpdatesMenu"
                    TrainingMotion.Hide()
                    AudioConverterPro.Activate.CheckUpdate(True)
                Case "ConvertToolStripMenuItem", "PreferencesMenu"
                    TrainingMotion.Hide()
                    ' The preferences dialog is modal, so the refresh below runs only after it
                    ' closes. The input dictionary and control captions are rebuilt to reflect any
                    ' changes.
                    FrmPreferences.ShowDialog()
                    MediaTools.Setup_DataDictionary()
                    SetFormCtrlText()
                    ' The title and the Activate menu item follow the licence state. When
                    ' activated, the plain title is used and activation is disabled; otherwise a
                    ' non-activated suffix is added and the menu item is enabled.
                    If AudioConverterPro.Activate.App_IsActivated = AudioConverterPro.Activate.LicenseReportType.Activated Then
                        Me.Text = My.Settings.App_Activated_Title
                        ActivateToolStripMenuItem.Enabled = False
                    Else
                        Me.Text = My.Settings.App_Activated_Title & " - Non Activated" & My.Resources.GlobalString.AppNonActivated & ""
                        ActivateToolStripMenuItem.Enabled = True
                    End If
                Case "FeedbackToolStripMenuItem", "FeedbackMenu"
                    TrainingMotion.Hide()
                    FrmFeedback.ShowDialog()
                Case "frmAboutOption", "AboutMenu"
                    TrainingMotion.Hide()
                    frmAbout.ShowDialog()
            End Select
        Catch ex As Exception
            ' Any error from the opened page or dialog is logged with the sender's name; nothing
            ' is shown to the user.
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.View_CrashReportOnLogsSingle & sender.Name, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub ActivateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateToolStripMenuItem.Click
        ' Hides TrainingMotion before the modal activation dialog, as the other dialog-opening
        ' branches do.
        TrainingMotion.Hide()
        FrmActivate.ShowDialog(Me)
    End Sub
End Class
