' Lets the user pick an audio format or device preset and an output folder, taking and returning
' the choice through the SettingValues preset string. On first activation the incoming string
' decides which maker buttons AddMaker builds and which window title is shown. The shipped and
' per-user preset files are then loaded into the Preset table, and SelectMaker filters that
' table's default view to the chosen maker and device type. The combo box is bound to that
' filtered view, while foundRows holds the same rows from table.Select; DrawItem, SelectPreset,
' the remove button and GetCurrentPresetFormatSettingData all index foundRows by the combo's
' selected index. Convert checks the output folder, writes the selected row back into
' SettingValues and returns OK. Adding or removing a preset sets DataIsChanged, and the table is
' written back to disk when the form closes.
Option Explicit On

Imports System.IO

Public Class FrmFormatSetting

    ''' <summary>
    ''' Activated fires every time the window regains focus, so this flag limits the one-time setup
    ''' there to the first activation.
    ''' </summary>
    Dim FormIsLoaded As Boolean = False
    ''' <summary>
    ''' Side length in pixels of each owner-drawn combo item. The thumbnail is drawn two pixels
    ''' smaller, 38 by 38, and the item text starts this far from the left edge.
    ''' </summary>
    Dim PresetComboSize As Integer = 40
    ''' <summary>
    ''' Set only when a preset is added or removed. FormClosing writes preset files only when it is
    ''' True.
    ''' </summary>
    Dim DataIsChanged As Boolean
    ''' <summary>
    ''' Upper-cased maker chosen in SelectMaker. Together with Selected_Device_Type it forms the
    ''' filter that both the bound view and foundRows use, so the two must change together.
    ''' </summary>
    Dim Selected_Maker As String
    ''' <summary>
    ''' Takes the FileExtension of the preset that SelectPreset last showed.
    ''' </summary>
    Dim Selected_Format_Type As String
    ''' <summary>
    ''' Set once in Activated to "Phone", "TV" or "Normal". It stays empty when the incoming string
    ''' matches none of those branches, and then the preset filter matches only rows with an empty
    ''' DeviceType.
    ''' </summary>
    Dim Selected_Device_Type As String

    ''' <summary>
    ''' Preset string exchanged with the caller. Activated reads it to set up the form, and Convert
    ''' replaces it with the selected row just before returning DialogResult OK.
    ''' </summary>
    Public SettingValues As String = ""
    ''' <summary>
    ''' Points at the loaded Preset table once OpenPreset succeeds. Every row lookup in this form
    ''' goes through it, so it must not be used before Activated has loaded the presets.
    ''' </summary>
    Dim table As DataTable
    ''' <summary>
    ''' Rows of table matching the current maker and device type, in the order table.Select returns
    ''' them. DrawItem and SelectPreset rebuild it, and other methods index it by the combo's
    ''' selected index.
    ''' </summary>
    Dim foundRows() As DataRow


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Empty until SelectMaker or Activated assigns real values. The filter built from these
        ' strings never sees Nothing.
        Selected_Maker = ""
        Selected_Format_Type = ""

        Selected_Device_Type = ""

        ' Add any initialization after the InitializeComponent() call.
        DataIsChanged = False
    End Sub

    'Close Form if press ESC
    Private Sub FormatSetting_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Closing this way has the reason UserClosing, so FormClosed also disposes the form.
            Me.Close()
        End If
    End Sub

    Private Sub FormatSetting_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' From here to the end of the If runs once. Convert stays disabled meanwhile so it
            ' cannot read a half-built preset list.
            If Not FormIsLoaded Then
                Button_Convert.Enabled = False
                FormIsLoaded = True

                ' Lets pending window messages, such as the first paint, run before the slower
                ' setup below.
                My.Application.DoEvents()

                'Check Convert_To is
                If MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE) = "Phone" Then

                    ' Phone presets get a scrolling row of labelled 86x80 maker buttons with their
                    ' icons in original colours. The device type is passed so AddMaker can build
                    ' resource names such as Phone plus the maker.
                    AddMaker(FlowLayoutPanel_PresetName, "Apple iPhone,GooglePhone,WindowsPhone,Samsung,HTC,LG,Nokia,OtherMobile", MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(86, 80), True, True, False)
                    Selected_Device_Type = "Phone"
                Else
                    ' When not targeting a phone, the maker field chooses the form. A plain format
                    ' gets a single hidden maker button whose tag is the format itself, so
                    ' SelectMaker can still find it and list that format's presets.
                    Select Case MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_MAKER)
                        Case "WAV"
                            ' A zero size makes AddMaker hide the maker panel.
                            AddMaker(FlowLayoutPanel_PresetName, "WAV", MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                            Selected_Device_Type = "Normal"
                        Case "M4A"
                            AddMaker(FlowLayoutPanel_PresetName, "M4A", MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                            Selected_Device_Type = "Normal"
                        Case "OGG"
                            AddMaker(FlowLayoutPanel_PresetName, "OGG", MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                            Selected_Device_Type = "Normal"
                        Case "WMA"
                            AddMaker(FlowLayoutPanel_PresetName, "WMA", MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                            Selected_Device_Type = "Normal"
                        Case "MP3"
                            AddMaker(FlowLayoutPanel_PresetName, "MP3", MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                            Selected_Device_Type = "Normal"
                        Case "FLAC"
                            AddMaker(FlowLayoutPanel_PresetName, "FLAC", MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                            Selected_Device_Type = "Normal"
                        Case "AAC"
                            AddMaker(FlowLayoutPanel_PresetName, "AAC", MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(0, 0), True, False, True)
                            Selected_Device_Type = "Normal"
                        ' Any other maker counts only when the device type is TV. Otherwise
                        ' AddMaker is not called, and the maker panel and Selected_Device_Type
                        ' keep their previous state.
                        Case Else
                            If MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE) = "TV" Then
                                ' TV makers are shown as icon-only 75x80 buttons in a scrolling
                                ' panel, with their icons recoloured.
                                AddMaker(FlowLayoutPanel_PresetName, "Roku,AppleTV,AndroidTV,MicrosoftTV,Samsung TV,OtherTV", MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE), New Size(75, 80), False, True, True)
                                Selected_Device_Type = "TV"
                            End If
                    End Select
                End If

                Dim FormTitle As String

                ' The title follows the same order of checks as the maker buttons above: phone
                ' first, then TV, then the plain format, and an unknown format gives an empty
                ' title.
                If MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE) = "Phone" Then
                    FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToPlayer                 'Convert To MP3 Player
                ElseIf MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_DEVICE_TYPE) = "TV" Then
                    FormTitle = My.Resources.GlobalString.FrmMain_FrmMain_Load_More                 'Convert To Devices
                Else
                    Select Case MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_MAKER)
                        Case "MP3"
                            FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToMP3
                        Case "WMA"
                            FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToWMA
                        Case "M4A"
                            FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToM4A
                        Case "AAC"
                            FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToAAC
                        Case "OGG"
                            FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToOGG
                        Case "FLAC"
                            FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToFLAC
                        Case "WAV"
                            FormTitle = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_ConvertToWAV
                        Case Else
                            FormTitle = ""
                    End Select
                End If

                ' Sets the form's caption.
                Text = FormTitle

                'Clear table
                DataSet.Tables("Preset").Clear()

                'Initial available Comboboxes
                ComboBox_Preset.DataSource = Nothing
                ' The combo is detached from any earlier binding and gets its list only when
                ' SelectMaker binds the filtered table.
                ComboBox_Preset.DisplayMember = Nothing

                ComboBox_Preset.DropDownStyle = ComboBoxStyle.DropDownList

                ' Variable owner draw makes the combo call MeasureItem and DrawItem, which draw a
                ' thumbnail plus a localised title for each preset instead of plain text.
                ComboBox_Preset.DrawMode = DrawMode.OwnerDrawVariable
                ComboBox_Preset.ItemHeight = PresetComboSize

                'Set Combo Size
                ComboBox_Preset.MaxDropDownItems = 6

                ' Shows the shared merge flag; Chk_Merge_CheckedChanged writes any change back to
                ' it.
                Chk_Merge.Checked = MainModule.MergeOutputFiles

                My.Application.DoEvents()

                ' Per-user preset folder under the roaming application data folder, made from the
                ' company name, product name and a configured folder name. It is created here so
                ' the user preset file can later be saved into it.
                Dim Preset_Folder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\"

                'Check if preset folder not exists yet.  Create it in this case.
                If Not My.Computer.FileSystem.DirectoryExists(Preset_Folder) Then
                    My.Computer.FileSystem.CreateDirectory(Preset_Folder)
                End If

                Dim User_Preset_File As String = ""

                ' In AdminMode User_Preset_File stays empty, so OpenPreset receives only the
                ' shipped preset file's path.
                If Not MainModule.AdminMode Then
                    User_Preset_File = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\" & My.Settings.Format_User_Preset_Name
                End If

                ' The shipped preset file sits in a configured subfolder of the application's
                ' install directory.
                Dim Preset_File As String = Path.Combine(My.Application.Info.DirectoryPath & "\" & My.Settings.Preset_Folder_Name & "\", My.Settings.Format_Preset_Name)

                ' table is assigned only after a successful load. SelectMaker then picks the maker
                ' named in the incoming string, which binds the combo and shows the first preset's
                ' details.
                If DataMod.OpenPreset(DataSet, "Preset", Preset_File, User_Preset_File) Then
                    table = DataSet.Tables("Preset")
                    SelectMaker(MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_MAKER))
                Else
                    ' When the preset files cannot be opened, the form is disposed.
                    Dispose()
                End If

                ' For a named preset, FindString selects the first item whose display text begins
                ' with that title, ignoring case. When nothing matches it returns -1, which clears
                ' the selection.
                If MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_TITLE) <> "Default" Then
                    ComboBox_Preset.SelectedIndex = ComboBox_Preset.FindString(MediaTools.GetPresetInfo(SettingValues, MediaTools.PresetValue.PRESET_TITLE))
                End If

                ' Falls back to the user's Music folder until a folder has been remembered by
                ' Convert.
                If My.Settings.History_SaveMusicFolder = "" Then
                    TextBox_OutputPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
                Else
                    TextBox_OutputPath.Text = My.Settings.History_SaveMusicFolder
                End If

                ' A trailing backslash is kept so the path always ends in a separator, both as
                ' shown and when it is later combined or saved.
                If Microsoft.VisualBasic.Right(TextBox_OutputPath.Text, 1) <> "\" Then
                    TextBox_OutputPath.Text = TextBox_OutputPath.Text & "\"
                End If

                ' Load has already set a video wording for this checkbox; this audio wording
                ' replaces it because Activated runs after Load.
                Chk_Merge.Text = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_MergeAllAudiosIntoOneFile
            End If

            ' Runs on every activation. After the first setup this is the only step left, and it
            ' also re-enables Convert if an earlier setup attempt threw before reaching here.
            Button_Convert.Enabled = True
        Catch ex As Exception
            ' Setup errors are shown and also logged; the form stays open.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            LogsForm_Add(ex.Message + My.Resources.GlobalString.Text_FrmEditAudio_ExceptionMessage, LogsSection.ErrorMsg)
        End Try
    End Sub


    Private Sub FormatSetting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Other close reasons, such as closing after DialogResult OK, leave disposal to whoever
        ' showed the form, so the caller can still read SettingValues.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    'Check change in audio format setting before closing
    '**************************************************
    Private Sub FrmVideoFormatSetting_FormClosing(ByVal sender As Object, _
        ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' Files are written only after a preset was added or removed. The shipped preset file
            ' is written only in AdminMode. Outside it the custom presets go to the per-user file,
            ' matching the file read at load. Errors are only logged, so the form still closes.
            If DataIsChanged = True Then      'If preset is changed.
                Dim User_Preset_File As String
                Dim Preset_File As String

                ' Path of the shipped preset file, the same path that Activated read.
                Preset_File = Path.Combine(My.Application.Info.DirectoryPath & "\" & My.Settings.Preset_Folder_Name & "\", My.Settings.Format_Preset_Name)

                'First, Save the preset to the temp preset file
                If MainModule.AdminMode Then DataMod.SavePreset(Me.DataSet, "Preset", "", Preset_File)

                If MainModule.AdminMode = False Then
                    User_Preset_File = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\" & My.Settings.Format_User_Preset_Name

                    'Save the information to .xml file
                    DataMod.SavePreset(Me.DataSet, "Preset", "Custom = 'True'", User_Preset_File)
                End If
            End If
        Catch ex As Exception

            MainModule.LogsForm_Add(ex.Message + My.Resources.GlobalString.FrmFormatSetting_FrmVideoFormatSetting_FormClosing_Exception, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub


    ''' <summary>
    ''' Runs before the first Activated, so skin colours and localised captions are in place before
    ''' the maker buttons are built.
    ''' </summary>
    Private Sub FormatSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Set Skin Color to Form loading
        SkinColors.SkinColor_Update(Me)

        Button_AddPreset.BackColor = SkinColors.Color_Button_Add
        Button_RemovePreset.BackColor = SkinColors.Color_Button_Remove

        ' Clearing the hover colour leaves these buttons with no separate mouse-over colour.
        Button_AddPreset.FlatAppearance.MouseOverBackColor = Nothing
        Button_RemovePreset.FlatAppearance.MouseOverBackColor = Nothing

        FlowLayoutPanel_PresetName.BackColor = SkinColors.Color_Form

        'Change the language of form to current language
        Label_Preset.Text = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Load_ConvertTo
        Label_Output.Text = My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_Destination
        ' Temporary wording; Activated overwrites this text with the audio wording.
        Chk_Merge.Text = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Load_MergeAllVideosIntoOneFile
        Button_OpenOutput.Text = My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_OpenFolder
        Button_Convert.Text = My.Resources.GlobalString.Button_Convert

    End Sub


    'Draw the item image and title
    Private Sub ComboBox_Preset_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ComboBox_Preset.DrawItem
        Try
            ' Index is -1 when the combo draws its empty edit area, and nothing is drawn then.
            If Not e.Index = -1 And ComboBox_Preset.Items.Count > 0 Then
                ' Re-queried on every draw so the rows match the current filter. The row at
                ' e.Index supplies both the thumbnail and the title.
                foundRows = table.Select("Maker = '" & Selected_Maker & "' AND DeviceType = '" & Selected_Device_Type & "'")

                Using backBrush As New SolidBrush(e.BackColor)
                    e.Graphics.FillRectangle(backBrush, e.Bounds)
                End Using

                ' The Image column names an embedded resource. It is mangled the same way as in
                ' AddMaker: a leading digit gets an underscore prefix and spaces become
                ' underscores, so "3G Phone" becomes "_3G_Phone".
                Dim ThumbnailName As String = CStr(foundRows(e.Index).Item("Image"))

                If IsNumeric(Microsoft.VisualBasic.Left(ThumbnailName, 1)) Then
                    ThumbnailName = "_" & ThumbnailName
                End If

                ThumbnailName = Replace(ThumbnailName, " ", "_")

                'Then resize it
                Dim bmp As Image = CType(My.Resources.Resources.ResourceManager.GetObject(ThumbnailName), Image)

                ' A missing resource yields Nothing, and a blank 10x10 bitmap is drawn instead so
                ' the text still lines up.
                If Not bmp Is Nothing Then
                    bmp = MediaTools.ResizeImage(bmp, New Size(PresetComboSize - 2, PresetComboSize - 2), MediaTools.ImageSizeStyle.AutoResize)
                Else
                    bmp = New Bitmap(10, 10)
                End If

                e.Graphics.DrawImage(bmp, e.Bounds.Left, e.Bounds.Top)
                ' The resized image is a new object made for this one draw, so it is disposed
                ' straight away.
                bmp.Dispose()

                Dim srcText As String = CStr(foundRows(e.Index).Item("Title"))

                ' Placeholder words in stored titles are replaced by localised text. "(Input)"
                ' becomes the same-as-input wording, and BETTER, GOOD and NORMAL become high,
                ' medium and low quality.
                srcText = Replace(srcText, "(Input)", My.Resources.GlobalString.FrmFormatSetting_ComboBox_Preset_DrawItem_SameAsInput)
                srcText = Replace(srcText, "BETTER", My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_HighQuality)
                srcText = Replace(srcText, "GOOD", My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_MediumQuality)
                srcText = Replace(srcText, "NORMAL", My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_LowQuality)
                ' Text starts after the thumbnail, offset by PresetComboSize, and 5 pixels down,
                ' always in black.
                e.Graphics.DrawString(srcText, ComboBox_Preset.Font, Brushes.Black, New RectangleF(e.Bounds.X + PresetComboSize, e.Bounds.Y + 5, e.Bounds.Width, e.Bounds.Height))

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            LogsForm_Add(ex.Message + My.Resources.GlobalString.Text_FrmEditAudio_ExceptionMessage, LogsSection.ErrorMsg)
        End Try
    End Sub

    'Set the item width and height
    Private Sub ComboBox_Preset_MeasureItem(sender As Object, e As MeasureItemEventArgs) Handles ComboBox_Preset.MeasureItem
        Try
            ' With variable owner draw every item is measured here, so each row is exactly
            ' PresetComboSize high.
            e.ItemHeight = PresetComboSize
            e.ItemWidth = PresetComboSize
        Catch ex As Exception
            LogsForm_Add(ex.Message + My.Resources.GlobalString.Text_FrmEditVideo_ProblemMeasuringItem, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub ComboBox_Preset_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Preset.SelectedIndexChanged
        Try
            If ComboBox_Preset.Items.Count > 0 Then
                ' sender is the combo itself, read late-bound. Every selection change, including
                ' ones set in code, refreshes the info label and the remove button.
                SelectPreset(CInt(sender.SelectedIndex))
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message + My.Resources.GlobalString.Text_FrmEditAudio_ConvertFilesError, LogsSection.ErrorMsg)
        End Try
    End Sub


    Private Sub Button_Convert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Convert.Click
        Try
            ' Path.Combine returns the second path when it is rooted. A full path in the box stays
            ' as it is, while a relative entry such as "Out\" ends up under the last saved folder.
            TextBox_OutputPath.Text = IO.Path.Combine(My.Settings.History_SaveMusicFolder, TextBox_OutputPath.Text)

            'first, if output is not existed, try to create it
            If My.Computer.FileSystem.DirectoryExists(TextBox_OutputPath.Text) = False Then
                'Try to create it
                Try
                    ' A folder that cannot be created leaves the form open with the path box
                    ' focused.
                    My.Computer.FileSystem.CreateDirectory(TextBox_OutputPath.Text)
                Catch ex As Exception

                    MessageBox.Show(TextBox_OutputPath.Text & My.Resources.GlobalString.FrmFormatSetting_Button_ConvertAudio_Click_CanNotCreateOutputFolder & vbNewLine & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextBox_OutputPath.Focus()

                    Exit Sub
                End Try
            End If

            ' A path ending in "%\" skips the free-space check.
            If Microsoft.VisualBasic.Right(TextBox_OutputPath.Text, 2) <> "%\" Then
                Dim NotEnoughSpaceMessage As String = My.Resources.GlobalString.frmDVDFormatSetting_Button_Convert_Click_NotEnoughDiskSpaceAvailable & vbNewLine & vbNewLine & My.Resources.GlobalString.frmDVDFormatSetting_Button_Convert_Click_YouCanFreeUpSpaceOnTheHardDriveOrChooseAnotherOutputFolder

                ' The inner call gets the drive's root name and the outer call reads that drive's
                ' free space. Under 1,000,000 bytes the form closes without DialogResult OK.
                If My.Computer.FileSystem.GetDriveInfo(My.Computer.FileSystem.GetDriveInfo(TextBox_OutputPath.Text).Name).AvailableFreeSpace < 1000000 Then
                    MessageBox.Show(NotEnoughSpaceMessage, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit Sub
                End If
            End If

            'Remember the folder
            My.Settings.History_SaveMusicFolder = TextBox_OutputPath.Text

            'save the current value to global string
            Dim PresetData As String = GetCurrentPresetFormatSettingData()
            ' An empty result means the current preset could not be read. The form stays open with
            ' the preset list focused.
            If PresetData = "" Then
                ComboBox_Preset.Focus()
                Exit Sub
            End If
            SettingValues = PresetData

            ' Setting DialogResult on a modally shown form closes it, and the caller then reads
            ' SettingValues.
            DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Any other error disposes the form without DialogResult OK.
            Me.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both buttons and chooses its branch by the button's Name. Renaming either
    ''' button in the designer silently stops its branch from running.
    ''' </summary>
    Private Sub Button_AddPreset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AddPreset.Click, Button_RemovePreset.Click

        Try
            Dim buttonName As Object = sender.Name

            Dim newRow As DataRow
            Dim CurrentPreset As String

            If buttonName = "Button_AddPreset" Then
                Dim frmAddPreset As New FrmNewFormatSetting

                ' The editor starts from the currently selected preset, serialised the same way
                ' Convert serialises it.
                frmAddPreset.FormatData = GetCurrentPresetFormatSettingData()

                If frmAddPreset.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    DataIsChanged = True
                    CurrentPreset = frmAddPreset.FormatData

                    'Add a row to specific position in table
                    newRow = table.NewRow()

                    newRow("Title") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_TITLE)
                    newRow("FormatImage") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_FORMAT)
                    newRow("Maker") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_MAKER)
                    newRow("FileExtension") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_FORMAT_TYPE)
                    newRow("Codec") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_AUDIO_CODEC)
                    newRow("Channel") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_AUDIO_CHANNELS)
                    newRow("SampleRate") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_AUDIO_SAMPLE_RATE)
                    newRow("BitRateAmplifier") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_AUDIO_BITRATE)
                    newRow("Image") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_IMAGE)
                    newRow("Height") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_VIDEO_HEIGHT)
                    newRow("Width") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_VIDEO_WIDTH)
                    newRow("DeviceType") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_DEVICE_TYPE)
                    newRow("BitRate") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_VIDEO_BITRATE)
                    newRow("Vidcodec") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_VIDEO_CODEC)
                    newRow("fps") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_VIDEO_FPS)
                    newRow("ID") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_ID)
                    newRow("BitSize") = MediaTools.GetPresetInfo(CurrentPreset, MediaTools.PresetValue.PRESET_AUDIO_BITSIZE)

                    ' Admin-made presets become shipped presets that are shown and marked
                    ' Original. User presets are marked Custom with priority 0, which FormClosing
                    ' uses to write only them to the per-user file.
                    If MainModule.AdminMode Then
                        newRow("Display") = "True"
                    Else
                        newRow("Priority") = "0"
                        newRow("Display") = "False"
                    End If

                    If MainModule.AdminMode Then
                        newRow("Original") = "True"
                    Else
                        newRow("Custom") = "True"
                    End If

                    ' The combo is unbound while the row is inserted and rebound afterwards. The
                    ' DefaultView RowFilter set by SelectMaker still applies, so the list keeps
                    ' showing only the current maker and device.
                    ComboBox_Preset.DataSource = Nothing

                    'Refresh the displaymember
                    DataSet.Tables("Preset").Rows.InsertAt(newRow, 0)

                    ' Fill in combobox with Preset Name
                    ComboBox_Preset.DataSource = DataSet.Tables("Preset")

                    ' Assigning SelectedIndex raises SelectedIndexChanged, which runs SelectPreset
                    ' for that index.
                    ComboBox_Preset.SelectedIndex = ComboBox_Preset.Items.Count - 1
                End If

            ElseIf buttonName = "Button_RemovePreset" Then
                ' SelectPreset has already disabled this button for Original presets outside
                ' AdminMode, so only removable rows reach the prompt.
                If ComboBox_Preset.Items.Count > 0 Then
                    ' No is the default button, so pressing Enter does not delete.
                    ' The title is read from foundRows, the rows the removal below indexes; the bound
                    ' view lists a newly added row first, foundRows lists it last.
                    If MessageBox.Show(My.Resources.GlobalString.FrmFormatSetting_Button_AddPreset_Click_AreYouSureYouWantToDelete & CStr(foundRows(ComboBox_Preset.SelectedIndex).Item("Title")) & My.Resources.GlobalString.FrmFormatSetting_Button_AddPreset_Click_Preset, My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Delete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                        DataIsChanged = True

                        'Remove selected item
                        foundRows(ComboBox_Preset.SelectedIndex).Delete()

                        ' Rebuilds foundRows without the deleted row and refreshes the label and
                        ' the remove button for the index the combo now holds.
                        SelectPreset(ComboBox_Preset.SelectedIndex)
                    End If
                End If
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            LogsForm_Add(CStr(ex.Message & My.Resources.GlobalString.Text_FrmEditAudio_ConvertFilesError & sender.Name), LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub Button_OpenOutput_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_OutputBrowse.Click, Button_OpenOutput.Click
        Try
            Dim buttonName As Object = sender.Name

            If buttonName = "Button_OpenOutput" Then
                ' Quoting keeps a path with spaces as one argument; a closing "\" would escape the quote.
                Process.Start("explorer.exe", """" & TextBox_OutputPath.Text.TrimEnd("\"c) & """")

            ElseIf buttonName = "Button_OutputBrowse" Then
                Dim fbd As New FolderBrowserDialog

                fbd.ShowNewFolderButton = True
                ' The dialog opens at the folder currently in the text box.
                fbd.SelectedPath = TextBox_OutputPath.Text

                fbd.Description = My.Resources.GlobalString.frmDVDFormatSetting_Button_OpenOutput_Click_PleaseSelectAFolder

                Try
                    ' The shared AllowToAddFile flag is cleared while the folder dialog is open
                    ' and set back afterwards.
                    AllowToAddFile = False

                    If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' A chosen drive root such as "D:\" already ends in a backslash; any other
                        ' folder gets one added so the path keeps its trailing separator.
                        If Microsoft.VisualBasic.Right(fbd.SelectedPath, 1) = "\" Then
                            TextBox_OutputPath.Text = fbd.SelectedPath
                        Else
                            TextBox_OutputPath.Text = fbd.SelectedPath & "\"
                        End If
                    End If

                    AllowToAddFile = True

                Catch ex As Exception

                    MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    LogsForm_Add(CStr(ex.Message & My.Resources.GlobalString.frmDVDFormatSetting_Button_OpenOutput_Click_Exception & sender.Name), LogsSection.ErrorMsg)

                End Try

            End If

        Catch ex As Exception

            LogsForm_Add(CStr(ex.Message & My.Resources.GlobalString.Text_FrmEditAudio_ExceptionMessage & sender.Name), LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub Chk_Merge_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Merge.CheckedChanged
        ' Keeps the shared merge flag equal to the checkbox. Because it also runs when
        ' SelectPreset unchecks a hidden box, hiding the option also turns merging off.
        MergeOutputFiles = Chk_Merge.Checked
    End Sub

#Region "Other Section"
    'Click Maker Button
    Private Sub BrandNameButton_Click(ByVal sender As Object, ByVal e As EventArgs)

        SelectMaker(CStr(sender.Tag))

    End Sub
#End Region
#Region "Sub Section"
    Private Sub SelectPreset(Index As Integer)
        Try
            ' Same filter as the combo's RowFilter, so foundRows holds the listed presets. It is
            ' rebuilt here because AddPreset or RemovePreset may have just changed the table.
            foundRows = table.Select("Maker = '" & Selected_Maker & "' AND DeviceType = '" & Selected_Device_Type & "'")

            ' No matching presets, or no selection, leaves the info label empty.
            If foundRows.Length = 0 Or Index = -1 Then
                Label_PresetInfo.Text = ""

                Exit Sub
            End If

            ' Shipped presets can be removed only in AdminMode; the button is otherwise disabled
            ' and greyed.
            If (foundRows(Index).Item("Original") = "True") And Not MainModule.AdminMode Then
                'Disable Remove Preset button
                Button_RemovePreset.Enabled = False
                Button_RemovePreset.BackColor = SkinColors.Color_ButtonDisable
            Else
                'Enable Remove Preset button
                Button_RemovePreset.Enabled = True
                Button_RemovePreset.BackColor = SkinColors.Color_Button_Remove
            End If

            Selected_Format_Type = CStr(foundRows(Index).Item("FileExtension"))

            Dim FormatInfo As String = CStr(foundRows(Index).Item("Image"))

            ' The Image column also carries format info. When its Hidden value is "True", the
            ' merge option is hidden and unchecked for this preset.
            If MediaTools.GetFormatInfo(FormatInfo, "Hidden") = "True" Then
                Chk_Merge.Visible = False
                Chk_Merge.Checked = False
            Else
                Chk_Merge.Visible = True
            End If

            Dim VideoCodec As String = CStr(foundRows(Index).Item("Vidcodec"))
            ' Width and height are joined as "WxH". Both empty gives just "x", which the next
            ' check turns into an empty string.
            Dim Resolution As String = CStr(foundRows(Index).Item("Width") & "x" & foundRows(Index).Item("Height"))
            Dim Fps As String = CStr(foundRows(Index).Item("fps"))
            Dim Size As String = CStr(foundRows(Index).Item("SizeMB"))

            Dim BitSize As String = CStr(foundRows(Index).Item("BitSize"))
            Dim CodecData As String = CStr(foundRows(Index).Item("Codec"))
            Dim SampleRate As String = CStr(foundRows(Index).Item("SampleRate"))
            Dim Channel As String = CStr(foundRows(Index).Item("Channel"))
            Dim Bitrate As String = CStr(foundRows(Index).Item("BitRateAmplifier"))

            Dim ChannelStr As String
            Dim SampleRateStr As String
            Dim BitrateStr As String

            If Resolution = "x" Then
                Resolution = ""
            Else
                Resolution = " " & Resolution
            End If

            If Fps <> "" Then
                Fps = " " & Fps & "fps"
            End If

            If Size <> "" Then
                Size = " (" & Size & "Mb)"
            End If

            ' The sample rate in Hz is shown in whole kHz by integer division: "44100" gives "
            ' 44kHz" and "22050" gives " 22kHz".
            If SampleRate = "" Or SampleRate = "0" Then
                SampleRateStr = ""
            Else
                SampleRateStr = " " & (CLng(Math.Round(Val(SampleRate))) \ 1000).ToString & "kHz"
            End If

            If Bitrate = "" Or Bitrate = "0" Then
                BitrateStr = ""
            Else
                BitrateStr = " (" & Bitrate & "kbps)"
            End If

            ' "1" reads as mono and "2" as stereo, an empty value or "0" shows nothing, and any
            ' other count such as "6" reads as surround.
            If Channel = "1" Then
                ChannelStr = " " & My.Resources.GlobalString.FrmNewFormatSetting_ValueMono
            ElseIf Channel = "2" Then
                ChannelStr = " " & My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo
            ElseIf Channel = "" Or Channel = "0" Then
                ChannelStr = ""
            Else
                ChannelStr = " " & My.Resources.GlobalString.FrmNewFormatSetting_ValueSurround
            End If

            ' With no video codec only the audio part is shown, e.g. "AAC 44kHz (128kbps) Stereo".
            ' Otherwise the video part comes first, separated by " | ". A preset added here holds
            ' "NULL", GetPresetInfo's value for an empty field, as its video codec.
            If VideoCodec = "" Or VideoCodec = "NULL" Then
                Label_PresetInfo.Text = CodecData + SampleRateStr + BitrateStr + ChannelStr
            Else
                Label_PresetInfo.Text = VideoCodec + Resolution + Fps + Size + " | " + CodecData + SampleRateStr + BitrateStr + ChannelStr
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & My.Resources.GlobalString.Text_FrmEditVideo_InPresetIndex & Index.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one flat button per comma-separated maker name. ButSize sets each button's size, and
    ''' a zero width or height also hides the maker panel. ShowText picks labelled 50-pixel icons or
    ''' icon-only 60-pixel ones, and ChangeIconColor recolours icons from black to white.
    ''' </summary>
    Private Sub AddMaker(ByVal PanelName As FlowLayoutPanel, ByVal ButtonsName As String, ByVal DeviceName As String, ByVal ButSize As Size, Optional ShowText As Boolean = True, Optional AutoScroll As Boolean = False, Optional ChangeIconColor As Boolean = True)
        Try

            'Clear the Maker Panel
            PanelName.Controls.Clear()
            ' Clearing and rebuilding every time means repeated calls never pile up old buttons.
            PanelName.AutoScroll = AutoScroll

            ' A zero size hides the maker panel, but its button is still made so that SelectMaker
            ' finds the maker and lists its presets.
            If ButSize.Width <> 0 And ButSize.Height <> 0 Or ButtonsName <> "" Then

                'Show the Maker Panel
                Panel_Maker.Visible = ButSize.Width <> 0 And ButSize.Height <> 0

                'Get the Button array
                Dim arrString() As String
                Dim LastIndex As Integer
                Dim i As Integer

                'Split each Button name
                arrString = Split(ButtonsName, ",")

                LastIndex = UBound(arrString)

                For i = 0 To LastIndex

                    Dim str As String = arrString(i)

                    ' A maker named OTHER gets localised text, and that text also becomes the
                    ' button's Tag.
                    If str = "OTHER" Then
                        arrString(i) = My.Resources.GlobalString.FrmFormatSetting_FormatSetting_Activated_More
                    End If

                    Dim bt As New Button
                    ' The icon resource is named from the device type and the maker, passed
                    ' through MainModule.LCaseTxt. A leading digit gets an underscore prefix, and
                    ' spaces become underscores, as in DrawItem.
                    Dim resourceItem As String = MainModule.LCaseTxt(DeviceName & "_" & arrString(i))

                    If IsNumeric(Microsoft.VisualBasic.Left(resourceItem, 1)) Then
                        resourceItem = "_" & resourceItem
                    End If

                    resourceItem = Replace(resourceItem, " ", "_")

                    Dim Img As Image = CType(My.Resources.Resources.ResourceManager.GetObject(resourceItem), Image)

                    If ShowText Then
                        bt.Text = arrString(i)
                        bt.ImageAlign = ContentAlignment.TopCenter
                        bt.TextAlign = ContentAlignment.BottomCenter

                        If ChangeIconColor = True Then
                            bt.Image = MediaTools.ReplaceImageColor(MediaTools.ResizeImage(Img, New Size(50, 50), MediaTools.ImageSizeStyle.AutoResize), Color.Black, Color.White, 50)
                        Else
                            bt.Image = MediaTools.ResizeImage(Img, New Size(50, 50), MediaTools.ImageSizeStyle.AutoResize)
                        End If
                    Else
                        bt.Text = ""
                        bt.ImageAlign = ContentAlignment.MiddleCenter

                        If ChangeIconColor = True Then
                            bt.Image = MediaTools.ReplaceImageColor(MediaTools.ResizeImage(Img, New Size(60, 60), MediaTools.ImageSizeStyle.AutoResize), Color.Black, Color.White, 50)
                        Else
                            bt.Image = MediaTools.ResizeImage(Img, New Size(60, 60), MediaTools.ImageSizeStyle.AutoResize)
                        End If
                    End If

                    ' SelectMaker matches buttons by this Tag, ignoring case, so the Tag must
                    ' equal the maker stored in the preset rows.
                    bt.Tag = arrString(i)
                    bt.Size = ButSize

                    bt.FlatStyle = FlatStyle.Flat
                    bt.FlatAppearance.BorderSize = SkinColors.Button_BorderSize
                    bt.FlatAppearance.BorderColor = SkinColors.Color_ButtonBorder
                    bt.FlatAppearance.MouseOverBackColor = SkinColors.Color_ButtonMouseOver
                    bt.FlatAppearance.MouseDownBackColor = SkinColors.Color_ButtonMouseDown

                    bt.UseVisualStyleBackColor = True
                    bt.BackColor = SkinColors.Color_Button
                    bt.ForeColor = SkinColors.Color_ButtonText

                    ' Each button selects its maker through BrandNameButton_Click.
                    AddHandler bt.Click, AddressOf BrandNameButton_Click

                    PanelName.Controls.Add(bt)
                Next
            Else
                Panel_Maker.Visible = False
            End If

            ' Without makers the panel shrinks to the preset part; with them it keeps the designer
            ' height, which holds the maker buttons above the preset list.
            If ButSize.Width = 0 Or ButSize.Height = 0 Then Panel_Format.Height = Panel_Maker.Height
            ' The window height is fitted to the three stacked panels plus 40 pixels, then the
            ' window is centred over the main form.
            Me.Size = New Size(Me.Width, Panel_1.Height + Panel_2.Height + Panel_Buttom.Height + 40)

            CenterForm(Me, My.Forms.FrmMain)

            PanelName.Refresh()
        Catch ex As Exception

            LogsForm_Add(ex.Message & My.Resources.GlobalString.Text_FrmEditAudio_AddMakerError, LogsSection.ErrorMsg)
        End Try
    End Sub


    'Select specific Maker
    Private Sub SelectMaker(ByVal BrandName As String)

        Dim Count As Integer
        Dim i As Integer
        Dim j As Integer
        Try
            ' Every maker button is first reset to the normal colour, so only the matched one ends
            ' up highlighted.
            Count = FlowLayoutPanel_PresetName.Controls.Count - 1

            'updating status of button maker by changing Backcolor of them
            For i = 0 To Count
                FlowLayoutPanel_PresetName.Controls(i).BackColor = SkinColors.Color_Button
            Next

            Dim LastIndex As Integer = FlowLayoutPanel_PresetName.Controls.Count - 1

            For j = 0 To LastIndex

                ' Tags are compared upper-cased, so a stored maker "wav" matches the button tagged
                ' "WAV". When no tag matches, the selection and the combo are left as they were.
                If UCase(FlowLayoutPanel_PresetName.Controls(j).Tag) = UCase(BrandName) Then

                    Selected_Maker = UCase(BrandName)

                    'Reset Preset Combo
                    ComboBox_Preset.DataSource = Nothing

                    ' The combo is unbound before the RowFilter changes and rebound afterwards, so
                    ' the bound list is rebuilt from the newly filtered view.
                    DataSet.Tables("Preset").DefaultView.RowFilter = "Maker = '" & Selected_Maker & "' AND DeviceType = '" & Selected_Device_Type & "'"

                    FlowLayoutPanel_PresetName.Controls(j).BackColor = SkinColors.Color_ButtonSelected

                    FlowLayoutPanel_PresetName.Controls(j).Select()

                    ' Fill in combobox with Preset Name
                    ComboBox_Preset.DataSource = DataSet.Tables("Preset")

                    ' DisplayMember is set after binding so the list and FindString work on preset
                    ' titles.
                    ComboBox_Preset.DisplayMember = "Title"

                    ' The first listed preset's details are shown at once.
                    SelectPreset(0)

                End If

            Next

        Catch ex As Exception

            LogsForm_Add(ex.Message & My.Resources.GlobalString.Text_FrmEditAudio_NoPresetForThisTypeError & BrandName, LogsSection.ErrorMsg)
        End Try
    End Sub

    'Get Current Preset Setting depends on Selected Maker and Device Name
    '*************************************************************************
    Private Function GetCurrentPresetFormatSettingData() As String

        Dim CurrentProfile As String

        Try
            Dim Count As Integer
            Dim LastIndex As Integer

            CurrentProfile = ""
            ' Walks every column of the table in order and appends, for each one, its PresetKey, a
            ' value and the "≥" separator. The result has one key per column.
            LastIndex = table.Columns.Count - 1

            For Count = 0 To LastIndex
                Dim ColumnName As String = table.Columns(Count).ColumnName

                If ComboBox_Preset.Items.Count > 0 Then

                    ' Maker and DeviceType come from the current selection rather than the row.
                    ' Original is always "False" and Display always "True", so a preset saved from
                    ' this string counts as a shown, non-shipped preset.
                    If ColumnName = "Maker" Then

                        'Only replace Maker with Selected String
                        CurrentProfile = CurrentProfile & MediaTools.PresetKey(ColumnName) & Selected_Maker & "≥"

                    ElseIf ColumnName = "DeviceType" Then

                        CurrentProfile = CurrentProfile & MediaTools.PresetKey(ColumnName) & Selected_Device_Type & "≥"

                    ElseIf ColumnName = "Original" Then

                        CurrentProfile = CurrentProfile & MediaTools.PresetKey(ColumnName) & "False≥"

                    ElseIf ColumnName = "Display" Then

                        CurrentProfile = CurrentProfile & MediaTools.PresetKey(ColumnName) & "True≥"

                    Else
                        ' Every other column is copied from foundRows at the selected index. If
                        ' nothing is selected this throws, and the function returns an empty
                        ' string.
                        CurrentProfile = CStr(CurrentProfile & MediaTools.PresetKey(ColumnName) & foundRows(ComboBox_Preset.SelectedIndex).Item(ColumnName) & "≥")
                    End If

                Else
                    ' With an empty preset list every key is written with an empty value.
                    CurrentProfile = CurrentProfile & MediaTools.PresetKey(ColumnName) & "≥"
                End If
            Next

            Return CurrentProfile

        Catch ex As Exception
            LogsForm_Add(ex.Message + My.Resources.GlobalString.frmDVDFormatSetting_GetCurrentPresetSettingData_Exception, LogsSection.ErrorMsg)
        End Try
        ' Reached only after an exception. Callers treat an empty string as failure.
        Return ""
    End Function

    ''' <summary>
    ''' Centres frm over the parent's client area in screen coordinates, or over the working area of
    ''' the screen it is on when there is no parent. For a client area at screen left 100 and width
    ''' 800 and a form 400 wide, x is 100 + (800 - 400) \ 2 = 300.
    ''' </summary>
    Private Sub CenterForm(ByVal frm As Form, Optional ByVal parent As Form = Nothing)
        Try
            Dim r As Rectangle

            If Not (parent Is Nothing) Then
                ' Find the screenRectangle of the parent form
                r = parent.RectangleToScreen(parent.ClientRectangle)
            Else
                ' This form has no parent. Center it on the screen.
                r = Screen.FromPoint(frm.Location).WorkingArea
            End If

            ' Center the child form
            Dim x As Integer = r.Left + (r.Width - frm.Width) \ 2
            Dim y As Integer = r.Top + (r.Height - frm.Height) \ 2

            frm.Location = New Point(x, y)

        Catch ex As Exception
            LogsForm_Add(ex.Message & My.Resources.GlobalString.Text_FrmEditAudio_SetFormToCenterError, LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

End Class
