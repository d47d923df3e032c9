' Runs the CD ripping screen: one click handler branches on each button's Tag to open preferences,
' open or close the tray, pick or open the output folder, stop ripping, or start a rip job.
' Starting a job checks the output folder and stores the checked tracks as a pipe-separated list
' in form fields. It then passes the first track to StartRipping, which sets MP3 encoding, builds
' the file name and calls CdRippingStart. GetOutputFileName numbers a name that already exists,
' and a cover-art handler fills the CD picture for the selected drive.
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing.Imaging
Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves six buttons and picks its branch from the sender's Tag string, so a Tag
    ''' that matches no case does nothing. Any exception not caught inside a branch is logged
    ''' together with that Tag.
    ''' </summary>
    Private Sub Button_Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Setting.Click, Button_Eject.Click, Button_OutputBrowse.Click, Button_OpenOutput.Click, Button_Stop.Click, Button_Convert.Click
        Try

            Select Case sender.Tag
                Case "selectoutput"
                    FrmPreferences.ShowDialog()
                    ' After the modal preferences dialog closes, the dictionary is rebuilt and the
                    ' control text refreshed so changed settings show at once.
                    MediaTools.Setup_DataDictionary()
                    SetFormCtrlText()
                Case "lock"
                    ' A ready or not-ready status counts as a closed tray, so the click opens it;
                    ' any other status closes it.
                    If CD_Status = AudioSoundRecorder.enumCdStatus.CD_STATUS_READY Or CD_Status = AudioSoundRecorder.enumCdStatus.CD_STATUS_NOT_READY Then
                        AudioSoundRecorder1.CdDriveUnlock(CShort(ComboBox_CDROM.SelectedIndex), AudioSoundRecorder.enumCdActions.CD_ACTION_OPEN)
                    Else
                        AudioSoundRecorder1.CdDriveUnlock(CShort(ComboBox_CDROM.SelectedIndex), AudioSoundRecorder.enumCdActions.CD_ACTION_CLOSE)
                    End If
                Case "Saveto"
                    Dim Folder_Browser As New FolderBrowserDialog
                    Folder_Browser.ShowNewFolderButton = True
                    Folder_Browser.SelectedPath = TextBox_OutputPath.Text
                    Folder_Browser.Description = My.Resources.GlobalString.frmDVDFormatSetting_Button_OpenOutput_Click_PleaseSelectAFolder
                    Try
                        ' AllowToAddFile is held False while the folder dialog is open and set
                        ' back to True once it closes.
                        AllowToAddFile = False

                        If Folder_Browser.ShowDialog() = DialogResult.OK Then
                            If Strings.Right(Folder_Browser.SelectedPath, 1) = "" Then
                                TextBox_OutputPath.Text = Folder_Browser.SelectedPath
                            Else
                                TextBox_OutputPath.Text = Folder_Browser.SelectedPath & ""
                            End If
                        End If

                        AllowToAddFile = True
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        LogsForm_Add(ex.Message & " (Button_Setting_Click_SaveTo)" & vbNewLine & sender.Tag, LogsSection.ErrorMsg)
                    End Try
                Case "open"
                    Process.Start("explorer.exe", TextBox_OutputPath.Text)
                Case "stop"
                    ' The stop flag is raised before the recorder is told to stop; the start
                    ' branch clears it again.
                    CD_RippingStopped = True
                    AudioSoundRecorder1.CdRippingStop()
                Case "start"
                    ' With no track rows there is nothing to rip, so the tray is opened for a disc
                    ' and the job ends here.
                    If Me.ListView_CdTracks.Items.Count = 0 Then
                        AudioSoundRecorder1.CdDriveUnlock(CShort(ComboBox_CDROM.SelectedIndex), AudioSoundRecorder.enumCdActions.CD_ACTION_OPEN)
                        MessageBox.Show(My.Resources.GlobalString.frmCDRipper_Button_Setting_Click_PleaseInsertAudioCD, "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Exit Sub
                    End If

                    CD_RippingStopped = False
                    TextBox_OutputPath.Text = MySaveDirectoryToAppPath(My.Settings.History_SaveMusicFolder, TextBox_OutputPath.Text)

                    ' A missing output folder is created; if that fails, the user is told, the box
                    ' gets focus and no rip starts.
                    If Not My.Computer.FileSystem.DirectoryExists(TextBox_OutputPath.Text) Then
                        Try
                            My.Computer.FileSystem.CreateDirectory(TextBox_OutputPath.Text)
                        Catch ex As Exception
                            MessageBox.Show(TextBox_OutputPath.Text & "" & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                            LogsForm_Add(ex.Message & "" & TextBox_OutputPath.Text, LogsSection.ErrorMsg)
                            TextBox_OutputPath.Focus()
                            Exit Sub
                        End Try
                    End If

                    ' The folder is saved in settings only once it is known to exist.
                    My.Settings.History_SaveMusicFolder = TextBox_OutputPath.Text

                    Dim nTrack, i As Integer
                    Dim sTrack() As String
                    Dim nTrackNumber As Integer

                    If Not FrmTrialReminder.AllowsJob(Me) Then Exit Sub

SelectTracks:
                    TotalTrackSelected = 0
                    TotalTrackSelectedList = ""

                    ' Checked rows become 1-based track numbers joined by pipes: rows 1, 3 and 4
                    ' checked give TotalTrackSelected 3 and the list 1|3|4.
                    For nTrack = 1 To Me.ListView_CdTracks.Items.Count
                        If Me.ListView_CdTracks.Items(nTrack - 1).Checked Then
                            TotalTrackSelected = TotalTrackSelected + 1
                            If TotalTrackSelectedList <> "" Then
                                TotalTrackSelectedList = TotalTrackSelectedList & "|"
                            End If
                            TotalTrackSelectedList = TotalTrackSelectedList & nTrack.ToString
                        End If
                    Next

                    ' With nothing checked, every row is checked and the scan runs again. The
                    ' earlier empty-list exit means the second pass finds at least one track, so
                    ' the jump cannot loop forever.
                    If TotalTrackSelected = 0 Then
                        For nTrackNumber = 1 To Me.ListView_CdTracks.Items.Count
                            Me.ListView_CdTracks.Items(nTrackNumber - 1).Checked = True
                        Next
                        GoTo SelectTracks
                    End If

                    Label_ProgressPercent.Text = ""
                    ProgressBar_Rip.Value = 0
                    sTrack = Split(TotalTrackSelectedList, "|", -1, CompareMethod.Text)
                    ' Only the first list entry is ripped from here; the list, count and position
                    ' stay in form-level fields.
                    CurrentTrackRipping = 1

                    StartRipping(CShort(Val(sTrack(CurrentTrackRipping - 1))))

                    ' Selection is reset to the first row of the list, whether or not that row is
                    ' checked.
                    For i = 1 To Me.ListView_CdTracks.Items.Count
                        Me.ListView_CdTracks.Items(i - 1).Selected = False
                    Next
                    Me.ListView_CdTracks.Items(0).Selected = True
            End Select

        Catch ex As Exception
            LogsForm_Add(ex.Message & " (Button_Setting_Click)" & vbNewLine & sender.Tag, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub StartRipping(ByVal nTrack As Short)
        Try
            Dim Filename As String
            Dim nDrive As Short

            ' The standard MP3 preset is set on every call, before the file name is built.
            AudioSoundRecorder1.EncodeFormats.ForRecording = AudioSoundRecorder.enumEncodingFormats.ENCODING_FORMAT_MP3
            AudioSoundRecorder1.EncodeFormats.MP3.EncodeMode = AudioSoundRecorder.enumMp3EncodeModes.MP3_ENCODE_PRESETS
            AudioSoundRecorder1.EncodeFormats.MP3.Preset = AudioSoundRecorder.enumMp3EncodePresets.MP3_PRESET_STANDARD

            Filename = ""
            nDrive = CShort(ComboBox_CDROM.SelectedIndex)

            ' With CDDB data, the name comes from Track_Info plus the author label and silence
            ' detection is on. Otherwise silence detection is off and the name is a generic label
            ' plus the track number.
            If m_bCddbInfoAvailable = True Then
                AudioSoundRecorder1.CdRippingSilenceDetectionEnable(True)
                Filename = Filename & Track_Info(AudioSoundRecorder1, nDrive, nTrack)

                If Not Trim(Me.Label_AuthorValue.Text) = "" Then
                    Filename = Filename & "-"
                    ' Each invalid file-name character in the author text is replaced by one
                    ' underscore, so a slash becomes _.
                    Filename = Filename & String.Join("_", Me.Label_AuthorValue.Text.Split(Path.GetInvalidFileNameChars()))
                End If
            Else
                AudioSoundRecorder1.CdRippingSilenceDetectionEnable(False)
                Filename = My.Resources.GlobalString.frmCDRipper_StartRipping_AudioTrack & "-" & nTrack.ToString
            End If

            Filename = Filename & ""
            Filename = Path.Combine(TextBox_OutputPath.Text, Filename)

            ' Only under this setting is an existing file avoided by a numbered name; otherwise
            ' the built path goes to the recorder as it is.
            If My.Settings.Setting_OutputFileNameAction = "TracknameonlyNo" Then
                Filename = GetOutputFileName(Filename)
            End If

            AudioSoundRecorder1.CdRippingNormalizationEnable(False, 0, 0, 0)
            AudioSoundRecorder1.CdRippingStart(nDrive, nTrack, Filename)
            ' The label shows the position in the job, not the CD track number: ripping track 4 as
            ' the third of three picks shows 3/3.
            Me.Label_TrackName.Text = My.Resources.GlobalString.frmCDRipper_StartRipping_AudioTrack & "-" & CurrentTrackRipping.ToString & "/" & TotalTrackSelected.ToString
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (StartRipping)", LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the name unchanged when no file exists there. Otherwise it adds -1, -2 and so on
    ''' before the extension until a free name is found, so with song.mp3 and song-1.mp3 present the
    ''' result is song-2.mp3. On error the input is logged and returned as it is.
    ''' </summary>
    Private Function GetOutputFileName(ByVal FileName As String) As String
        Dim sFname As String
        Dim sFolder As String
        Dim a As Long
        Try
            sFname = FileName
            sFolder = Path.GetDirectoryName(FileName)
            If My.Computer.FileSystem.FileExists(FileName) Then
                a = 1
                Do
                    sFname = Path.Combine(sFolder, Path.GetFileNameWithoutExtension(FileName) & "-" & a.ToString & Path.GetExtension(FileName))
                    a = a + 1
                Loop While My.Computer.FileSystem.FileExists(sFname)
            End If
            GetOutputFileName = sFname
        Catch ex As Exception
            LogsForm_Add("GetOutputFilename" & vbNewLine & FileName & " -> " & ex.Message, LogsSection.ErrorMsg)
            Return FileName
        End Try
    End Function

    ''' <summary>
    ''' Only events for the drive chosen in the combo box update the picture, and for that drive
    ''' only the 120-pixel cover is used; other sizes are ignored.
    ''' </summary>
    Private Sub AudioSoundRecorder1_CdCoverPictureFileAvailableEx(ByVal sender As Object, ByVal e As AudioSoundRecorder.CdCoverPictureFileAvailableExEventArgs)
        Try
            If e.nCdDriveIndex = ComboBox_CDROM.SelectedIndex Then
                If e.nSize = AudioSoundRecorder.enumCdCoverSizes.CdCoverSizePixel120 Then
                    Dim sPictureFileName As String
                    Dim bmpPicture As Bitmap

                    sPictureFileName = AudioSoundRecorder1.CdCoverGetPictureFilename(e.nCdDriveIndex, AudioSoundRecorder.enumCdCoverSizes.CdCoverSizePixel120)

                    If My.Computer.FileSystem.FileExists(sPictureFileName) Then
                        bmpPicture = New Bitmap(sPictureFileName)
                        PictureBox_CD.BackgroundImage = MediaTools.ResizeImage(bmpPicture, New Size(138, 132), MediaTools.ImageSizeStyle.Stretch)
                        ' Disposing the loaded bitmap releases the lock that New Bitmap(path)
                        ' keeps on the picture file.
                        bmpPicture.Dispose()
                        ' The jewel-case image is drawn in the foreground over the resized cover
                        ' in the background.
                        PictureBox_CD.Image = My.Resources.Resources.cdripper_jewelcase
                    Else
                        PictureBox_CD.BackgroundImage = Nothing
                        PictureBox_CD.Image = My.Resources.Resources.cdripper_audiocd
                    End If
                End If
            Else
                ' An event from any other drive clears the CDDB flag and restores the plain audio
                ' CD picture.
                m_bCddbInfoAvailable = False
                PictureBox_CD.BackgroundImage = Nothing
                PictureBox_CD.Image = My.Resources.Resources.cdripper_audiocd
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (AudioSoundRecorder1_CdCoverPictureFileAvailableEx)", LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
