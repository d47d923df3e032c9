' Dialog that builds an audio conversion preset from a seed preset string held in FormatData. On
' first activation it fills the format list, and each fill cascades through SelectedIndexChanged:
' a format fills the codec list, a codec refills the sample rate, channel and bit size lists, and
' those changes rebuild the bitrate list from format-info keys. The seed's codec, rate, channels,
' bit size and bitrate are then picked by prefix match, and an icon is loaded from a resource
' named after device type and maker. Saving writes the chosen values back into FormatData through
' SetPresetInfo and sets DialogResult.OK.
Imports AudioConverterPro.MainModule
Public Class FrmNewFormatSetting
    ''' <summary>
    ''' Activated fires every time the form gains focus; this flag limits the setup in that handler
    ''' to the first time.
    ''' </summary>
    Private FormIsLoaded As Boolean = False
    ''' <summary>
    ''' Localized text that FillComboData puts in place of the "[Default]" placeholder; every Auto
    ''' test in this form compares against it, and SavePreset stores "0" for it.
    ''' </summary>
    Private Value_Auto As String      = My.Resources.GlobalString.FrmNewFormatSetting_ValueAuto
    Private Value_Custom As String    = My.Resources.GlobalString.FrmNewFormatSetting_ValueCustom
    
    ''' <summary>
    ''' Preset string set before the dialog is shown and rewritten by SavePreset; all reads and
    ''' writes go through GetPresetInfo and SetPresetInfo.
    ''' </summary>
    Public FormatData As String = String.Empty
    
#Region "Form Events"
    
    Private Sub FrmNewFormatSetting_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If FormIsLoaded = False Then
            FormIsLoaded = True

            Try
                If AdminMode = True Then
                    Panel_AdminPanel.Visible = True
                    ComboBox_ImageList.Items.Clear()
                    
                    ' Bitmap entries in the current culture's resource set, with parent-culture
                    ' fallback, become the icon choices, listed by resource key.
                    Dim ResourceEntries As Resources.ResourceSet = My.Resources.Resources.ResourceManager.GetResourceSet(Globalization.CultureInfo.CurrentCulture, False, True)

                    For Each entry As DictionaryEntry In ResourceEntries
                        If entry.Value.GetType() Is GetType(System.Drawing.Bitmap) Then
                            ComboBox_ImageList.Items.Add(entry.Key)
                        End If
                    Next
                    
                    ComboBox_ImageList.Sorted = True

                    ' Admin mode offers every output format and selects the seed's one; that
                    ' selection raises ComboBox_Format_SelectedIndexChanged, which fills the codec
                    ' list and starts the cascade that the calls below rely on.
                    FillComboData(ComboBox_Format, AudioFormat_Output, 0, "", GetPresetInfo(FormatData, PresetValue.PRESET_FORMAT))
                Else
                    Panel_AdminPanel.Visible = False

                    ' Otherwise the list holds only the seed's format, and FillComboData disables
                    ' a one-item list, so the format cannot be changed.
                    FillComboData(ComboBox_Format, GetPresetInfo(FormatData, PresetValue.PRESET_FORMAT), 0, "", "")
                End If

                ' The cascade has already filled these lists, so each seed value is found by
                ' case-insensitive prefix match, and a missing value leaves the first item.
                ' Picking the codec refills the lists after it, keeping their current picks where
                ' the new list has them.
                FindComboData(ComboBox_AudioCodec, GetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_CODEC))
                FindComboData(ComboBox_Samplerate, GetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_SAMPLE_RATE))
                FindComboData(ComboBox_Channels, GetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_CHANNELS))
                FindComboData(ComboBox_AudioBitSize, GetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_BITSIZE))
                ' Bitrate comes last because each earlier selection change rebuilds the bitrate
                ' list.
                FindComboData(ComboBox_Audiobitrate, GetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_BITRATE))

                Dim PresetIcon As String = String.Empty

                ' Icon resource name, e.g. device type "TV" and maker "brand.co" give
                ' "tv_brand.co", then "xtv_brand.co" because it does not start with a digit, then
                ' "xtv_brand_co" once dots become underscores.
                PresetIcon = LCase(MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_DEVICE_TYPE) & "_" & MediaTools.GetPresetInfo(FormatData, MediaTools.PresetValue.PRESET_MAKER))

                If Not IsNumeric(Strings.Left(PresetIcon, 1)) = True Then
                    PresetIcon = "x" & PresetIcon
                End If

                PresetIcon = Replace(PresetIcon, ".", "_")

                ' Any exception from the lookup or the resize is only logged by the Catch below.
                PictureBox_PresetIcon.Image = ResizeImage(My.Resources.Resources.ResourceManager.GetObject(PresetIcon), New Size(75, 75), ImageSizeStyle.AutoResize)

                ' Tag keeps the plain lowercase name without the x prefix or dot replacement, and
                ' SavePreset stores the Tag as the preset image.
                PictureBox_PresetIcon.Tag = LCase(GetPresetInfo(FormatData, PresetValue.PRESET_DEVICE_TYPE) & "_" & GetPresetInfo(FormatData, PresetValue.PRESET_MAKER))
            Catch ex As Exception
                LogsForm_Add(ex.Message & vbNewLine, LogsSection.ErrorMsg)
            End Try
        End If
    End Sub
    
    
    Private Sub FrmNewFormatSetting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Me.Close from Escape and the title-bar close count as UserClosing and dispose the form
        ' here; a close caused by setting DialogResult reports another reason and leaves the form
        ' undisposed.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub
    
    
    Private Sub FrmNewFormatSetting_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown 
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    
    
    Private Sub FrmNewFormatSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The title box starts with the localized default name, so saving without typing still
        ' passes the blank-title check.
        Text                               = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_NewPreset
        TextBox_Title.Text                 = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Custom
        
        Label_Name.Text                    = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Title
        Label_Format.Text                  = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Format
        Label_Audiocodec.Text              = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec

        Button_Cancel.Text                 = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel

        TabControl_Settings.TabPages(0).Text  = My.Resources.GlobalString.FileListControl_Add_Audio

        Label_Channels.Text                = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels
        Label_Samplerate.Text              = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_SampleRate
        Label_AudioBitrate.Text            = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_BitRate
        Label_AudioBitSize.Text            = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_BitSize
        
        Label_TitleInfo.Text               = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_MaximumTitleLengthIs50Characters
        
        Button_Save.Text                   = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Save
    End Sub
    
    
    Private Sub TextBox_Title_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_Title.KeyDown
        If e.KeyCode = Keys.Enter Then
             ' Enter in the title box saves the same way as the Save button.
             SavePreset()
        End If
    End Sub
    
    
    Private Sub TextBox_Title_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Title.TextChanged
        ' Clears the blank-title error as soon as the title is edited.
        ErrorProvider1.SetError(TextBox_Title, "")
    End Sub
#End Region
    
#Region "ComboBox Events"
    
    Private Sub ComboBox_Format_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Format.SelectedIndexChanged 
        Try
            Dim Format As String = ComboBox_Format.Text

            ' GetFormatInfo returns a newline-separated codec list for the format; the first codec
            ' is selected, which raises the shared handler below.
            FillComboData(ComboBox_AudioCodec, GetFormatInfo(Format, "audio_codec"), 0, "", "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " Error - ComboBox_Format", LogsSection.ErrorMsg)
        End Try
    End Sub
    
    
    Private Sub ComboBox_ImageList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_ImageList.SelectedIndexChanged 
        Try
            PictureBox_PresetIcon.Image = My.Resources.Resources.ResourceManager.GetObject(ComboBox_ImageList.Text)
            PictureBox_PresetIcon.Tag   = ComboBox_ImageList.Text
            PictureBox_PresetIcon.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " Error - ComboBox_ImageList", LogsSection.ErrorMsg)
        End Try
    End Sub
    
    
    ''' <summary>
    ''' Shared by four lists. A codec change only refills the lists that depend on it; any other
    ''' change rebuilds the bitrate list from a format-info key made of channel layout, codec and
    ''' sample rate.
    ''' </summary>
    Private Sub ComboBox_Channels_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_AudioCodec.SelectedIndexChanged, ComboBox_Samplerate.SelectedIndexChanged, ComboBox_Channels.SelectedIndexChanged, ComboBox_AudioBitSize.SelectedIndexChanged
    Dim AudioBitrate As Long
    Dim AudioChannels As Integer
    Dim AudioChannelStrt As String = String.Empty
    Dim GetFormat As String = String.Empty
    Dim GetAudioBitrate As String = String.Empty
    Dim GetAudioBitSize As String = String.Empty
    Dim Convert_AudiobitRate As String = String.Empty
    Dim Convert_AudiolBitSize As Integer
    Dim ConvertStr As String = String.Empty
    Dim ConvertStrCodec As String = String.Empty
    
        Try
            GetFormat = ComboBox_Format.Text

            AudioChannelStrt = ""
            ConvertStr = ComboBox_Channels.Text

            ' Maps the localized channel name back to a count and to the token used in format-info
            ' keys; anything else, the Auto text included, counts as 0 channels with the token
            ' "[Default]".
            If ConvertStr = My.Resources.GlobalString.FrmNewFormatSetting_ValueMono Then
                AudioChannels = 1
                AudioChannelStrt = "Mono"
            ElseIf ConvertStr = My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo Then
                AudioChannels = 2
                AudioChannelStrt = "Stereo"
            ElseIf ConvertStr = My.Resources.GlobalString.FrmNewFormatSetting_ValueSurround Then
                AudioChannels = 6
                AudioChannelStrt = "Surround"
            Else
                AudioChannels = 0
                AudioChannelStrt = "[Default]"
            End If

            ' Each refill keeps the old pick where the new list has an item starting with that
            ' text, and otherwise takes the first item.
            If sender.Name = "ComboBox_AudioCodec" Then
                FillComboData(ComboBox_Samplerate, GetFormatInfo(GetFormat, "audio_samplerate_" & ComboBox_AudioCodec.Text), 0, "", ComboBox_Samplerate.Text)
                FillComboData(ComboBox_Channels, GetFormatInfo(GetFormat, "audio_channels_" & ComboBox_AudioCodec.Text), 0, "", ConvertStr)
                FillComboData(ComboBox_AudioBitSize, GetFormatInfo(GetFormat, "audio_bitsize_" & ComboBox_AudioCodec.Text), 0, "", ComboBox_AudioBitSize.Text)
                ' Each refill raised this handler again, and the last one set the bitrate list from
                ' the new channels; the channel token read above is from before the refill.
                Exit Sub
            End If

            If ComboBox_AudioCodec.Text = Value_Auto Then
                GetAudioBitrate = "audio_bitrate"
            Else
                ' Stereo, aac and "44100 Hz" give "audio_bitrate_STEREO_aac_44100"; with Auto
                ' channels the token becomes "[DEFAULT]".
                GetAudioBitrate = "audio_bitrate_" & UCase(AudioChannelStrt) & "_" & ComboBox_AudioCodec.Text & "_" & Trim(Replace(UCase(ComboBox_Samplerate.Text), "HZ", ""))
            End If

            If GetFormatInfo(GetFormat, GetAudioBitrate) <> "" Then
                Convert_AudiobitRate = GetFormatInfo(GetFormat, GetAudioBitrate)

                ' A per-channel rate, matched without regard to case, must be scaled to a total;
                ' any other value is offered as given.
                If InStr(Convert_AudiobitRate, "kbit/ch", CompareMethod.Text) <> 0 Then
                    GetAudioBitSize = ComboBox_AudioBitSize.Text

                    ' Bit size in bytes per sample; Auto or any unlisted text gives 0, which makes
                    ' the pcm and flac results 0.
                    Select Case GetAudioBitSize
                        Case = "8bit"
                            Convert_AudiolBitSize = 1
                        Case = "16bit"
                            Convert_AudiolBitSize = 2
                        Case = "24bit"
                            Convert_AudiolBitSize = 3
                        Case = "32bit"
                            Convert_AudiolBitSize = 4
                        Case Else
                            Convert_AudiolBitSize = 0
                    End Select

                    ConvertStrCodec = ComboBox_AudioCodec.Text

                    ' Convert the formated string to a value
                    Select Case ConvertStrCodec
                        ' Val reads only the leading number, so "64kbit/ch" yields 64 whatever the
                        ' Replace removed; aac with Stereo gives 64 × 2 = 128, shown as "128kbit".
                        ' Codecs not listed leave AudioBitrate at 0.
                        Case = "pcm"
                            ' E.g. "44.1kbit/ch" with 16bit Stereo gives 44.1 × 2 × 2 = 176.4,
                            ' which CLng rounds to 176.
                            AudioBitrate = CLng(Val(Replace(Convert_AudiobitRate, "kbit", "")) * Convert_AudiolBitSize * AudioChannels)
                        Case = "flac"
                            AudioBitrate = CLng(Val(Replace(Convert_AudiobitRate, "kbit/bit", "")) * Convert_AudiolBitSize * AudioChannels)
                        Case = "aac"
                            AudioBitrate = CLng(Val(Replace(Convert_AudiobitRate, "kbit/ch", "")) * AudioChannels)
                        Case = "mp3"
                            AudioBitrate = CLng(Val(Replace(Convert_AudiobitRate, "kbit", "")) * AudioChannels)
                    End Select

                    ' The single computed item leaves the bitrate list disabled.
                    FillComboData(ComboBox_Audiobitrate, AudioBitrate.ToString & "kbit", 0, "", "")
                Else
                    ' No per-channel unit, so the value is shown as it is, one item per line.
                    FillComboData(ComboBox_Audiobitrate, Convert_AudiobitRate, 0, "", "")
                End If
            Else
                ' No entry for this key, so only the Auto choice is offered.
                FillComboData(ComboBox_Audiobitrate, Value_Auto, 0, "", "")
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " Error - " & sender.Name, LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region
    
#Region "Button Events"
    
    Private Sub Button_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Cancel.Click, Button_Save.Click
        Try
            ' Both buttons share this handler and branch on the control name; Cancel only sets
            ' DialogResult and leaves FormatData unchanged.
            Select Case sender.Name
                Case = "Button_Save"
                    SavePreset()
                Case = "Button_Cancel"
                    Me.DialogResult = DialogResult.Cancel
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " Error - Button_Save_Click", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the current picks into preset values, writing "0" for each Auto choice, and merges
    ''' them into FormatData; a blank title flags the box with an error and leaves the dialog open.
    ''' </summary>
    Private Sub SavePreset()
        Dim AudioSamplerate As String = String.Empty
        Dim AudioBitrate As String = String.Empty
        Dim AudioBitSize As String = String.Empty
        Dim AudioChannelStrt As String = String.Empty
        Dim AudioCodec As String = String.Empty
        Dim AudioChannels As String = String.Empty

        Try
            If Trim(TextBox_Title.Text) = "" Then
                Beep()

                ErrorProvider1.SetError(TextBox_Title, My.Resources.GlobalString.FrmNewFormatSetting_SavePreset_PleaseEnterATitle)
            Else
                ErrorProvider1.SetError(TextBox_Title, "")

                ' Check for auto values
                If ComboBox_AudioCodec.Text <> Value_Auto Then
                    AudioCodec = ComboBox_AudioCodec.Text
                Else
                    AudioCodec = "0"
                End If

                AudioChannels = ComboBox_Channels.Text

                ' Saved channel values differ from the bitrate handler's counts: surround is
                ' written as "5.1", not 6.
                If AudioChannels = My.Resources.GlobalString.FrmNewFormatSetting_ValueMono Then
                    AudioChannelStrt = "1"
                ElseIf AudioChannels = My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo Then
                    AudioChannelStrt = "2"
                ElseIf AudioChannels = My.Resources.GlobalString.FrmNewFormatSetting_ValueSurround Then
                    AudioChannelStrt = "5.1"
                Else
                    AudioChannelStrt = "0"
                End If

                If ComboBox_AudioBitSize.Text = Value_Auto Then
                    AudioBitSize = "0"
                Else
                    ' Removes the Auto text where an item carries it next to a value, leaving only
                    ' the value.
                    AudioBitSize = Trim(Replace(ComboBox_AudioBitSize.Text, Value_Auto, ""))
                End If

                If ComboBox_Samplerate.Text = Value_Auto Then
                    AudioSamplerate = "0"
                Else
                    AudioSamplerate = Trim(Replace(ComboBox_Samplerate.Text, Value_Auto, ""))
                End If

                If ComboBox_Audiobitrate.Text <> Value_Auto Then
                    ' E.g. "128kbit" is saved as "128".
                    AudioBitrate = Trim(Replace(ComboBox_Audiobitrate.Text, "kbit", ""))
                Else
                    AudioBitrate = "0"
                End If

                If AdminMode = True Then
                    ' Only admin mode marks the preset's format type as audio.
                    FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_FORMAT_TYPE, "audio")
                End If

                ' Each save sets a new uppercase ID from MediaTools.MakeRandomeName(20), so the
                ' saved preset does not reuse the seed's ID.
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_ID, UCase(MediaTools.MakeRandomeName(20)))
                ' Tag holds either the resource key picked in the admin list or the name set on
                ' activation.
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_IMAGE, Ctype(PictureBox_PresetIcon.Tag, string))
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_TITLE, TextBox_Title.Text)
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_FORMAT, ComboBox_Format.Text)
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_CODEC, AudioCodec)
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_CHANNELS, AudioChannelStrt)
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_SAMPLE_RATE, AudioSamplerate)
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_BITRATE, AudioBitrate)
                FormatData = SetPresetInfo(FormatData, PresetValue.PRESET_AUDIO_BITSIZE, AudioBitSize)
                
                ' The dialog result is set only after FormatData holds every new value.
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " Error savepreset", LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region
    
#Region "Functions"
    Private Sub FindComboData(ComboBoxName As ComboBox, ItemText As String)
        Try
            ' FindString matches the start of an item and ignores case, so "44100" selects "44100
            ' Hz".
            Dim RateID As Integer = ComboBoxName.FindString(ItemText)

            If ComboBoxName.Items.Count > 0 Then
                ' No match falls back to the first item; an empty list is left as it is.
                If RateID = -1 Then RateID = 0
                
                ComboBoxName.SelectedIndex = RateID
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error [" & ComboBoxName.Name & "], Need to restart" & ItemText, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds a list from a newline-separated string and swaps placeholders for localized text.
    ''' It then selects by prefix match on FindString, or else by SelectedIndex, and disables the
    ''' list when it holds exactly one item.
    ''' </summary>
    Private Sub FillComboData(ComboBoxName As ComboBox, DataStr As String, Optional SelectedIndex As Integer = 0, Optional AddString As String = "", Optional FindString As String = "")
        Dim ListItems() As String
        Dim ListItemsResult As Integer
        Dim CounterForList As Integer
        Dim ConvertStr As String
        Dim FindIndex As Integer

        Try
            ' Clearing first means the list holds only the new data; the selection set afterwards
            ' raises SelectedIndexChanged, which drives the cascade between lists.
            ComboBoxName.Items.Clear()

            ListItems = Split(DataStr, vbNewLine)

            ListItemsResult = UBound(ListItems, 1)

            CounterForList = 0
            Do Until CounterForList > ListItemsResult
                ' Blank lines, such as those from a trailing newline or an empty DataStr, add no
                ' item.
                If ListItems(CounterForList) <> "" Then
                    ConvertStr = ListItems(CounterForList)

                    ' These are plain substring swaps, so a placeholder inside a longer item is
                    ' localized too.
                    ConvertStr = Replace(ConvertStr, "[Default]", My.Resources.GlobalString.FrmNewFormatSetting_ValueAuto)
                    ConvertStr = Replace(ConvertStr, "[Custom]", My.Resources.GlobalString.FrmNewFormatSetting_ValueCustom)
                    ConvertStr = Replace(ConvertStr, "Mono", My.Resources.GlobalString.FrmNewFormatSetting_ValueMono)
                    ConvertStr = Replace(ConvertStr, "Stereo", My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo)
                    ConvertStr = Replace(ConvertStr, "Surround", My.Resources.GlobalString.FrmNewFormatSetting_ValueSurround)

                    ComboBoxName.Items.Add(ConvertStr & AddString)
                End If

                CounterForList += 1
            Loop

            If ComboBoxName.Items.Count > 0 Then
                If FindString = "" Then
                    ' An index past the end throws and is logged by the Catch; the calls in this
                    ' form pass 0.
                    ComboBoxName.SelectedIndex = SelectedIndex
                Else
                    FindIndex = ComboBoxName.FindString(FindString)

                    If FindIndex < 0 Then
                        FindIndex = 0
                    End If

                    ComboBoxName.SelectedIndex = FindIndex
                End If

                ComboBoxName.Refresh()
            End If

            ' One item leaves no real choice, so the list is locked; an empty list stays enabled.
            If ComboBoxName.Items.Count = 1 Then
                ComboBoxName.Enabled = False
            Else
                ComboBoxName.Enabled = True
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & vbNewLine & " Error [" & ComboBoxName.Name, LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region
End Class
