Imports System.IO

''' <summary>
''' Save dialog of the recorder's wave editor: file name and output format. The sound values
''' (sample rate, channels, bit depth) come in from the caller and go back unchanged; MP3 uses the
''' VBR mode with the Medium preset.
''' </summary>
Public Class FrmSave

    Public Property FormTitleString As String = ""
    Public Property WaveSoundEditorTemp As AudioSoundEditor.AudioSoundEditor
    Public Property SampleRate As Integer
    Public Property Channels As Short
    Public Property BitDepth As Short
    Public Property FileName As String = ""
    Public Property Format As AudioSoundEditor.enumEncodingFormats = AudioSoundEditor.enumEncodingFormats.WAV
    Public Property Bitrate As Integer = 192
    Public Property MP3Encoding As AudioSoundEditor.enumMp3EncodeModes = AudioSoundEditor.enumMp3EncodeModes.VBR
    Public Property MP3Preset As AudioSoundEditor.enumMp3EncodePresets = AudioSoundEditor.enumMp3EncodePresets.Medium

    Private Sub FrmSave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = FormTitleString
        Label_FileName.Text = My.Resources.GlobalString.FrmSave_FrmSave_Load_FileName
        Label_Format.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Format
        Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
        Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel

        ComboBox_Format.Items.AddRange(New Object() {AudioSoundEditor.enumEncodingFormats.WAV, AudioSoundEditor.enumEncodingFormats.MP3, AudioSoundEditor.enumEncodingFormats.FLAC, AudioSoundEditor.enumEncodingFormats.AIFF, AudioSoundEditor.enumEncodingFormats.OGG})

        If FileName = "" Then
            Dim folder As String = My.Settings.History_SaveMusicFolder
            If Trim(folder) = "" Then folder = My.Computer.FileSystem.SpecialDirectories.MyMusic
            FileName = Path.Combine(folder, My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Record & " " & Now.ToString("yyyy-MM-dd HH-mm-ss"))
        End If
        TextBox_FileName.Text = FileName
        ComboBox_Format.SelectedItem = Format
        SkinColors.SkinColor_Update(Me)
    End Sub

    ' The extension always follows the chosen format.
    Private Function FileNameWithExtension() As String
        Return Path.ChangeExtension(Trim(TextBox_FileName.Text), "." & ComboBox_Format.SelectedItem.ToString.ToLower)
    End Function

    Private Sub ComboBox_Format_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Format.SelectedIndexChanged
        If Trim(TextBox_FileName.Text) <> "" Then TextBox_FileName.Text = FileNameWithExtension()
    End Sub

    Private Sub Button_Browse_Click(sender As Object, e As EventArgs) Handles Button_Browse.Click
        Using dlg As New SaveFileDialog
            dlg.FileName = Path.GetFileName(FileNameWithExtension())
            dlg.InitialDirectory = Path.GetDirectoryName(FileNameWithExtension())
            dlg.OverwritePrompt = False
            If dlg.ShowDialog(Me) = DialogResult.OK Then TextBox_FileName.Text = dlg.FileName
        End Using
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        If Trim(TextBox_FileName.Text) = "" OrElse Path.GetFileName(Trim(TextBox_FileName.Text)) = "" Then
            TextBox_FileName.Focus()
            Exit Sub
        End If
        Dim target As String = FileNameWithExtension()
        If File.Exists(target) Then
            If MessageBox.Show(Me, target & " " & My.Resources.GlobalString.FrmSave_Button_Click_TheFileAlreadyExists & vbCrLf & My.Resources.GlobalString.FrmSave_Button_Click_WouldYouLikeToOverwriteIt, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        End If
        FileName = target
        Format = CType(ComboBox_Format.SelectedItem, AudioSoundEditor.enumEncodingFormats)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
