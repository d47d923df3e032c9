' Localizes the main form's controls and handles events raised by rows of the file list.
' SetFormCtrlText copies resource strings into buttons, menu bar items, context menu entries and
' tooltips, then writes the file count label. The row handlers read the row identifier from
' sender.Tag through late binding. Most of them store it in FileList_SelectedItemIndex before
' opening the player, properties or edit form. The audio handler uses it to attach an extra audio
' track chosen in a file dialog, passing the row's data string through FileList.GetFileData,
' SetMediaInfo and FileList.SetFileData.
Imports System.IO
Imports AudioConverterPro.MediaTools
Imports AudioConverterPro.NewControls


Partial Public Class FrmMain

    ''' <summary>
    ''' Sets every visible caption from the resource strings so the UI follows the current resource
    ''' culture, and ends by writing the file count with singular or plural wording. For example, 1
    ''' file gives "1" plus the Item string, while 0 or 3 files give the count plus the Items
    ''' string.
    ''' </summary>
    Private Sub SetFormCtrlText()

        ' Assignments run top to bottom inside one Try. If one throws, the rest are skipped and
        ' the exception is dropped with no message or log, so those later controls keep whatever
        ' text they already had.
        Try
            '# Add Files
            Button_AddFiles.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_AddVideo)
            Button_AddMusic.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_AddAudio)

            '# Button_AddURL 
            Button_AddURL.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_AddURL)
            AddURLMenu.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_AddURLMenu)

            '# Convert
            Button_Output1.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_ToMP3)
            ' Each output button and its matching Convert menu entry read the same resource key,
            ' so both always show the same format name.
            ToMP3Menu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToMP3
            Button_Output2.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_ToWAV)
            ToWAVMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToWAV
            Button_Output3.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_ToOGG)
            ToOGGMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToOGG
            Button_Output4.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_ToWMA)
            ToWMAMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToWMA
            Button_Output5.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_ToM4A)
            ToM4AMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToM4A
            Button_Output6.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_ToAAC)
            ToAACMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToAAC
            Button_Output9.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_ToFLAC)
            ToFLACMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToFLAC
            Button_Output7.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_ToPlayer)
            ToPLAYERMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ToPlayer
            ' Button_Output8 gets the More caption and has no matching format menu entry in this
            ' list.
            Button_Output8.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_More)

            Button_Search.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_Search)
            Button_Convert.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_Stop)

            '# FileList
            Label_DragInstruction.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_DragYourFilesHere)
            'FileList Toolbox
            ToolTip_Main.SetToolTip(Button_FileListSetting, My.Resources.GlobalString.FrmMain_FrmMain_Load_RenameAllMenu)
            ' These file list toolbox buttons get their text as tooltips, not captions, through
            ' the shared ToolTip_Main component.
            ToolTip_Main.SetToolTip(Button_FileListRemoveAll, My.Resources.GlobalString.FrmMain_FrmMain_Load_RemoveAllMenu)

            '# Menu
            'File
            FileToolStripMenuItem.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_File)
            AddDVDMenu.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_AddDVDMenu)
            Button_AddDVD.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_AddDVD)
            AddFolderMenu.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_AddFolderMenu)
            AddAudioMenu.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_AddAudioMenu)
            AddVideoMenu.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_AddVideoMenu)
            ExitMenu.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_ExitMenu)

            'Convert
            ConvertToolStripMenuItem.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_Convert)
            'Edit 
            EditToolStripMenuItem.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_Edit)
            PropertiesMenu.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_PropertiesMenu)

            'Help
            HelpToolStripMenuItem.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_Help)
            HelpMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Help
            ContactSupportMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ContactSupport

            '--- Context menu
            '# File controll
            FinalActionToolStripMenuItem.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_FinalAction
            ' The four final action entries and the four priority entries below are set by plain
            ' Text assignment, like the other context menu items.
            FinalAction_DoNothing.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_DoNothing
            FinalAction_CloseApp.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_CloseApplication
            FinalAction_Shutdown.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ShutdownPC
            FinalAction_PlaySound.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_PlaySound

            '# Robot controll
            ConversionPriorityToolStripMenuItem.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ConversionPriority
            ConversionPriority_Highest.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Highest
            ConversionPriority_AboveNormal.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AboveNormal
            ConversionPriority_BelowNormal.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_BelowNormal
            ConversionPriority_Normal.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Normal

            '-Search
            SearchMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Search

            '-More
            MoreMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_More
            EvlaRixMoreProductMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_GetMoreEvlaRixSoftware
            ' The logo, Facebook and Twitter buttons receive hover text through ToolTip_Main
            ' rather than a caption.
            ToolTip_Main.SetToolTip(Button_CompanyLogo, My.Resources.GlobalString.FrmMain_FrmMain_Load_WwwEvlarixCom)
            PreferencesMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Preferences
            FeedbackMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Feedback
            ActivateToolStripMenuItem.SetText(My.Resources.GlobalString.FrmMain_FrmMain_Load_Activate)
            ToolTip_Main.SetToolTip(Button_FaceBook, My.Resources.GlobalString.FrmMain_FrmMain_Load_Facebook)
            ToolTip_Main.SetToolTip(Button_Twitter, My.Resources.GlobalString.FrmMain_FrmMain_Load_Twitter)
            AboutMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_About
            CheckForUpdatesMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_CheckForUpdates

            '# FileList Items Context menu
            PlayMenuItem.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_PlayMenu

            EditMenuItem.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_EditMenu

            DuplicateMenuItem.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_DuplicateMenu

            RenameMenuItem.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_RenameMenu

            RemoveMenuItem.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_RemoveMenu

            RemoveAllMenuItem.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_RemoveAllMenu

            SelectAllMenuItem.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_SelectAllMenu
            SelectNoneMenuItem.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_SelectNoneMenu

            '-Play
            StripMenu_Play.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_PlayMenu

            '-Edit
            StripMenu_Edit.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_EditMenu
            StripMenu_ResetAll.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ResetAllChangesMenu

            '-Duplicate
            StripMenu_Duplicate.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_DuplicateMenu

            '-Rename
            StripMenu_Rename.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Rename
            StripMenu_UPPERCASE.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_UPPERCASEMenu
            StripMenu_Lowercase.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_LowercaseMenu
            StripMenu_SentenceCase.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_SentenceCaseMenu
            StripMenu_CapitalizeEachWord.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_CapitalizeEachWordMenu
            StripMenu_Numbers123.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Numbers123Menu
            StripMenu_AddBeforeName.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddBeforeNameMenu
            StripMenu_AddAfterName.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddAfterNameMenu
            StripMenu_Replace.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ReplaceMenu
            StripMenu_RenameAll.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_RenameAllMenu
            '-Remove
            StripMenu_Remove.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_RemoveMenu

            '-Open file location
            StripMenu_OpenFileLocation.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_OpenFileLocation

            '-Properties
            StripMenu_Properties.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Properties

            '======= Count Files
            Label_FileListTotal.Text = FileList.Count().ToString & " " & If(FileList.Count <> 1, My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Items, My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Item)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs when a row's audio track selector changes. When the chosen entry is the Browse item,
    ''' the user picks an audio file and it is attached to the row identified by sender.Tag.
    ''' Whatever was selected, the row's edited flag is then recomputed through IsFileEdited and
    ''' passed to FileList.EditedTag.
    ''' </summary>
    Private Sub FileList_Row_Audio_SelectedIndexChanged(ByVal sender As Object, e As System.EventArgs)

        Try
            ' Matches the literal display text "Browse..." of the selected entry. Any other entry
            ' skips the dialog and goes straight to the edited flag update.
            If sender.Items(sender.SelectedIndex).ToString = "Browse..." Then
                '# Shared
                'INPUT
                Using OpenFileDialog As New OpenFileDialog()

                    With OpenFileDialog
                        ' The last audio folder is used only if it still exists on disk. Otherwise
                        ' the dialog falls back to its own default folder.
                        If My.Computer.FileSystem.DirectoryExists(My.Settings.History_OpenAudioFolder) Then .InitialDirectory = My.Settings.History_OpenAudioFolder
                        .Filter = AudioTrack_Input
                        .FilterIndex = 1
                        .FileName = ""
                        .RestoreDirectory = True
                        .Multiselect = False
                        .CheckFileExists = True
                        .CheckPathExists = True
                        ' Only one existing file can be picked. Name validation is off, but the
                        ' file and path must exist.
                        .ValidateNames = False
                    End With

                    'Audio
                    With OpenFileDialog
                        .Title = My.Resources.GlobalString.FrmBrowseDisc_FlowLayoutPanel_Childs_Click_Open
                        ' AllowToAddFile is cleared for the whole time the dialog is open and
                        ' restored in the Finally block below.
                        AllowToAddFile = False
                        Try

                            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                                ' Remembers the chosen file's folder so the next Browse opens
                                ' there.
                                My.Settings.History_OpenAudioFolder = Path.GetDirectoryName(.FileName)

                                'Get Audio information then update FileList item
                                Dim FileInfo As String = FileList.GetFileData(sender.Tag)
                                ' SetMediaInfo receives the row's current data string and returns
                                ' an updated one that includes the new audio file.
                                FileInfo = SetMediaInfo(FileInfo, MediaInfoType.EDIT_AUDIO_ADD, .FileName)
                                ' The updated data is written back before AddAudioTrack changes
                                ' the row's display, so the stored data already includes the track
                                ' when the row shows its name.
                                FileList.SetFileData(sender.Tag, FileInfo)

                                'Update FileList Item
                                FileList.AddAudioTrack(sender.Tag, Path.GetFileName(.FileName))
                            Else
                                ' On cancel the selector goes back to its first entry. If this
                                ' changes the index, the event fires again for that entry, and the
                                ' edited flag is recomputed for the same row.
                                sender.SelectedIndex = 0
                            End If

                        Finally
                            ' Because this runs in Finally, AllowToAddFile returns to True even
                            ' when the dialog or the data update throws.
                            AllowToAddFile = True
                        End Try
                    End With
                End Using
            End If

            '### Identify that file is edited
            FileList.EditedTag(sender.Tag, IsFileEdited(sender.Tag))

        Catch ex As Exception
            ' Any failure, including one from the media update, is shown in an error box and also
            ' written to the log as an error entry.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " - Version 7.2.0.0", LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the player for the clicked row's image. The row identifier is stored in the shared
    ''' selected index before the modal player opens.
    ''' </summary>
    Private Sub FileList_Image_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Try
            'Used for other pro verion
            FileList_SelectedItemIndex = sender.Tag

            ' ShowDialog blocks until the player closes, so the selected index cannot be changed
            ' by another row click while the player is open.
            FrmPlayer.ShowDialog(Me)

        Catch ex As Exception
            ' Failures go only to the log, together with the row identifier, and no message box is
            ' shown.
            LogsForm_Add(ex.Message & "obj " & sender.Tag, LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' While the rename box is shown, Remove is disabled so a row cannot be removed during
    ''' renaming. Hiding the box enables it again.
    ''' </summary>
    Private Sub FileList_ShowRenameBox(ByVal ShowStatus As Boolean)

        '# Disable/Enable Menu
        RemoveMenuItem.Enabled = Not (ShowStatus)

    End Sub

    ''' <summary>
    ''' Opens the properties form for the clicked row, following the same pattern as the image
    ''' click: store the row identifier, then open the form modally.
    ''' </summary>
    Private Sub FileList_Info_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Try
            'Used for other pro verion
            FileList_SelectedItemIndex = sender.Tag

            ' The properties form is modal and owned by this form, so the main window stays
            ' blocked until it closes.
            FrmProperties.ShowDialog(Me)

        Catch ex As Exception
            LogsForm_Add(ex.Message & "obj " & sender.Tag, LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the edit form for the row in sender.Tag. Unlike the other row handlers, it has no Try
    ''' block, so exceptions reach the caller.
    ''' </summary>
    Private Sub FileList_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        'Used for other pro verion
        FileList_SelectedItemIndex = sender.Tag

        'Allow user simple edit
        If AdminMode = False Then
            ' Outside admin mode the editor is modal and owned by this form.
            FrmEdit.ShowDialog(Me)
        Else
            ' In admin mode the editor opens modeless and this handler returns at once, so the
            ' main form, including the shared selected index, can change while editing.
            FrmEdit.Show()
        End If

    End Sub

End Class
