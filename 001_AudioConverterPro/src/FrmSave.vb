Imports System.Globalization
Imports System.IO

''' <summary>
''' Save dialog of the recorder's wave editor: file name, folder, output format and, for MP3, constant
''' (CBR, with a bitrate) or variable (VBR) encoding. The sound values (sample rate, channels, bit
''' depth) come in from the caller and go back unchanged. The first name follows the recorder
''' preferences (FrmPreferences_AudioRecorder: base name, date and/or time after or before it).
''' </summary>
Public Class FrmSave

    Public Property FormTitleString As String = ""
    Public Property WaveSoundEditorTemp As AudioSoundEditor.AudioSoundEditor
    Public Property SampleRate As Integer
    Public Property Channels As Short
    Public Property BitDepth As Short
    Public Property FileName As String = ""
    ''' <summary>
    ''' Format, Bitrate, MP3Encoding and FileName are read in FrmSave_Load and written back only in
    ''' Button_OK_Click, so a cancelled dialog leaves the caller's values as they came in.
    ''' </summary>
    Public Property Format As AudioSoundEditor.enumEncodingFormats = AudioSoundEditor.enumEncodingFormats.WAV
    ''' <summary>
    ''' The bitrate box selects this value only if it is one of the listed rates; any other value
    ''' leaves that box without a selection.
    ''' </summary>
    Public Property Bitrate As Integer = 192
    Public Property MP3Encoding As AudioSoundEditor.enumMp3EncodeModes = AudioSoundEditor.enumMp3EncodeModes.VBR
    Public Property MP3Preset As AudioSoundEditor.enumMp3EncodePresets = AudioSoundEditor.enumMp3EncodePresets.Medium

    Private Sub FrmSave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = FormTitleString
        Label_FileName.Text = My.Resources.GlobalString.FrmSave_FrmSave_Load_FileName
        Label_Location.Text = My.Resources.GlobalString.FrmSave_FrmSave_Load_Location
        Label_Format.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Format
        RadioButton_CBR.Text = My.Resources.GlobalString.FrmSave_FrmSave_Load_ConstantCBR
        RadioButton_VBR.Text = My.Resources.GlobalString.FrmSave_FrmSave_Load_VariableVBR
        Label_Kbps.Text = My.Resources.GlobalString.FrmSave_FrmSave_Load_Kbps
        Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
        Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel

        ComboBox_Format.Items.AddRange(New Object() {AudioSoundEditor.enumEncodingFormats.WAV, AudioSoundEditor.enumEncodingFormats.MP3, AudioSoundEditor.enumEncodingFormats.FLAC, AudioSoundEditor.enumEncodingFormats.AIFF, AudioSoundEditor.enumEncodingFormats.OGG})
        ComboBox_Bitrate.Items.AddRange(New Object() {64, 96, 128, 160, 192, 224, 256, 320})

        ' The folder falls back from the last saved folder, to My Music, and then to the Personal
        ' folder.
        Dim folder As String = My.Settings.History_SaveMusicFolder
        If Trim(folder) = "" Then folder = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
        If Trim(folder) = "" Then folder = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' An incoming FileName is split into its folder and its name without extension. An empty
        ' one uses the fallback folder and the preference-based name.
        TextBox_Location.Text = If(FileName = "", folder, Path.GetDirectoryName(FileName))
        TextBox_FileName.Text = If(FileName = "", DefaultFileName(), Path.GetFileNameWithoutExtension(FileName))
        ComboBox_Format.SelectedItem = Format
        ComboBox_Bitrate.SelectedItem = Bitrate
        ' Exactly one radio button ends up checked: CBR only when the incoming mode is CBR,
        ' otherwise VBR.
        RadioButton_CBR.Checked = MP3Encoding = AudioSoundEditor.enumMp3EncodeModes.CBR
        RadioButton_VBR.Checked = Not RadioButton_CBR.Checked
        SkinColors.SkinColor_Update(Me)
    End Sub

    ' The name pattern of the recorder preferences.
    Private Function DefaultFileName() As String
        Dim baseName As String = If(My.Settings.FileRenaimingFileName = "", My.Resources.GlobalString.FileListControl_Add_Audio, My.Settings.FileRenaimingFileName)
        ' Slashes and backslashes in the date pattern become hyphens so the stamp is valid in a
        ' file name, e.g. "M/d/yyyy" becomes "M-d-yyyy".
        Dim dateFormat As String = Replace(Replace(CultureInfo.CurrentUICulture.DateTimeFormat.ShortDatePattern, "/", "-"), "\", "-")
        ' FileRenaimingType 0 gives no stamp, 1 the date, 2 the time and 3 both. Any other value
        ' makes Choose return Nothing, which compares equal to "" below, so the base name is used
        ' alone.
        Dim stamp As String = Choose(Val(My.Settings.FileRenaimingType) + 1, "", Now.ToString(dateFormat), Now.ToString("HH-mm-ss"), Now.ToString(dateFormat & " HH-mm-ss"))
        If stamp = "" Then Return baseName
        ' With base name "Rec" and the time stamp, FileRenaimingWhere 1 gives "HH-mm-ss_Rec", and
        ' any other value gives "Rec_HH-mm-ss".
        Return If(Val(My.Settings.FileRenaimingWhere) = 1, stamp & "_" & baseName, baseName & "_" & stamp)
    End Function

    ''' <summary>
    ''' Switching to VBR unchecks CBR and so also raises this handler. The bitrate box is enabled
    ''' only for MP3 with CBR.
    ''' </summary>
    Private Sub Mp3Options_Changed(sender As Object, e As EventArgs) Handles ComboBox_Format.SelectedIndexChanged, RadioButton_CBR.CheckedChanged
        ' Equals compares the boxed enum by value, so it matches the MP3 item that was added to
        ' the list.
        Dim isMp3 As Boolean = Equals(ComboBox_Format.SelectedItem, AudioSoundEditor.enumEncodingFormats.MP3)
        RadioButton_CBR.Enabled = isMp3 : RadioButton_VBR.Enabled = isMp3
        ComboBox_Bitrate.Enabled = isMp3 And RadioButton_CBR.Checked
    End Sub

    Private Sub Button_Browse_Click(sender As Object, e As EventArgs) Handles Button_Browse.Click
        ' The browser opens at the folder currently typed, and Using disposes it whether or not a
        ' folder is chosen.
        Using dlg As New FolderBrowserDialog With {.Description = My.Resources.GlobalString.FrmSave_Button_Browse_Click_PleaseSelectAFolder, .SelectedPath = TextBox_Location.Text}
            If dlg.ShowDialog(Me) = DialogResult.OK Then TextBox_Location.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        ' A blank name or folder keeps the dialog open with focus on the name box.
        If Trim(TextBox_FileName.Text) = "" Or Trim(TextBox_Location.Text) = "" Then
            TextBox_FileName.Focus()
            Exit Sub
        End If
        ' The extension is the format's enum name in lower case, e.g. MP3 gives ".mp3" and AIFF
        ' gives ".aiff".
        Dim target As String = Path.Combine(Trim(TextBox_Location.Text), Trim(TextBox_FileName.Text) & "." & ComboBox_Format.SelectedItem.ToString.ToLower)
        If File.Exists(target) Then
            ' Answering No keeps the dialog open so the name can be changed.
            If MessageBox.Show(Me, target & " " & My.Resources.GlobalString.FrmSave_Button_Click_TheFileAlreadyExists & vbCrLf & My.Resources.GlobalString.FrmSave_Button_Click_WouldYouLikeToOverwriteIt, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        End If
        ' The chosen folder is saved as the first fallback for the next FrmSave_Load.
        My.Settings.History_SaveMusicFolder = Trim(TextBox_Location.Text)
        FileName = target
        Format = CType(ComboBox_Format.SelectedItem, AudioSoundEditor.enumEncodingFormats)
        MP3Encoding = If(RadioButton_CBR.Checked, AudioSoundEditor.enumMp3EncodeModes.CBR, AudioSoundEditor.enumMp3EncodeModes.VBR)
        ' The bitrate is read back even when the format is not MP3 or the mode is VBR.
        Bitrate = CInt(ComboBox_Bitrate.SelectedItem)
        ' Setting DialogResult to OK is what tells the ShowDialog caller to read the properties
        ' written above.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
