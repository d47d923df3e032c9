' Implements a preferences dialog for the audio recorder. On Load it fills the combo boxes, reads
' the language from the registry and the other options from My.Settings, localizes the captions,
' and shows a sample output file name. The change handlers for the renaming combos and the
' base-name text box all call CreateOutputFileNameEx, so the sample always follows the current
' choices. OK and Default write the controls back to My.Settings and close the form, while Cancel
' closes without saving. The language list order in Load must match the index-to-code mapping in
' Cmd_OK_Click.
Imports System.Globalization

Public Class FrmPreferences_AudioRecorder

    ''' <summary>
    ''' Dispose is called only when the close reason is UserClosing. Any other close reason skips
    ''' the explicit Dispose.
    ''' </summary>
    Private Sub FrmAudioRecorderPreferences_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmAudioRecorderPreferences_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through Close like Cancel does, so nothing is written back.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmAudioRecorderPreferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'Language
            ComboBox_Languages.Items.Clear()
            ' The order of these items fixes indices 0 to 13. Both the Select Case below and the
            ' mapping in Cmd_OK_Click rely on these indices, so adding a language means updating
            ' all three places in step.
            ComboBox_Languages.Items.Add("English")
            ComboBox_Languages.Items.Add("Italiano")
            ComboBox_Languages.Items.Add("Deutsche")
            ComboBox_Languages.Items.Add("Español")
            ComboBox_Languages.Items.Add("عربي")
            ComboBox_Languages.Items.Add("中文")
            ComboBox_Languages.Items.Add("فارسی")
            ComboBox_Languages.Items.Add("Türkçe")
            ComboBox_Languages.Items.Add("Português (Portugal)")
            ComboBox_Languages.Items.Add("Português (Brasil)")
            ComboBox_Languages.Items.Add("Suomalainen")
            ComboBox_Languages.Items.Add("русский")
            ComboBox_Languages.Items.Add("Nederlandse")
            ComboBox_Languages.Items.Add("Français")
            ' If the value name is missing, the fallback "English" is not a language code and
            ' lands in Case Else at index 0, as a stored "en" does. Trim also turns a Nothing
            ' result into "", which likewise selects English.
            Dim LanguageName As String = Trim(CStr(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "Language", "English")))
            Select Case LanguageName
                Case "it"
                    ComboBox_Languages.SelectedIndex = 1
                Case "de"
                    ComboBox_Languages.SelectedIndex = 2
                Case "es"
                    ComboBox_Languages.SelectedIndex = 3
                Case "ar"
                    ComboBox_Languages.SelectedIndex = 4
                Case "zh"
                    ComboBox_Languages.SelectedIndex = 5
                Case "fa"
                    ComboBox_Languages.SelectedIndex = 6
                Case "tr"
                    ComboBox_Languages.SelectedIndex = 7
                ' Matching is on the exact string, so "pt-PT" selects Portugal at index 8 and a
                ' bare "pt" selects Brazil at index 9. Any other variant, such as "pt-BR", falls
                ' to English.
                Case "pt-PT"
                    ComboBox_Languages.SelectedIndex = 8
                Case "pt"
                    ComboBox_Languages.SelectedIndex = 9
                Case "fi"
                    ComboBox_Languages.SelectedIndex = 10
                Case "ru"
                    ComboBox_Languages.SelectedIndex = 11
                Case "nl"
                    ComboBox_Languages.SelectedIndex = 12
                Case "fr"
                    ComboBox_Languages.SelectedIndex = 13
                Case Else
                    ComboBox_Languages.SelectedIndex = 0
            End Select

            'Updates
            If My.Settings.Setting_AutomaticallyCheckUpdate = "True" Then
                Chk_CheckUpdates.Checked = True
            Else
                Chk_CheckUpdates.Checked = False
            End If

            'File renaming
            ComboBox_FileRenaming.Items.Clear()
            ComboBox_FileRenaming.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_OriginalName)
            ComboBox_FileRenaming.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Date)
            ComboBox_FileRenaming.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Time)
            ComboBox_FileRenaming.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_DateAndTime)
            ' Val turns an empty or non-numeric setting into 0, which selects the first item. An
            ' index outside 0 to 3 throws here, and the Catch then skips the remaining steps of
            ' Load. Setting SelectedIndex also fires SelectedIndexChanged, which previews the name
            ' before the text box is filled.
            ComboBox_FileRenaming.SelectedIndex = Val(My.Settings.FileRenaimingType)

            'Where
            ComboBox_Where.Items.Clear()
            ComboBox_Where.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_AfterName)
            ComboBox_Where.Items.Add(My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_BeforeName)
            ComboBox_Where.SelectedIndex = Val(My.Settings.FileRenaimingWhere)

            'FileName
            If My.Settings.FileRenaimingFileName = "" Then
                ' An empty base name is replaced by the localized default, both in the setting and
                ' in the text box.
                My.Settings.FileRenaimingFileName = My.Resources.GlobalString.FileListControl_Add_Audio
            End If
            TextBox_FileName.Text = My.Settings.FileRenaimingFileName
            ' Assigning Text raises TextChanged only if the text actually changes, so this call
            ' makes sure the sample is built even when the text is the same.
            CreateOutputFileNameEx()

            ' CBool accepts the stored "True" or "False". Any other string throws and ends Load
            ' through the Catch.
            Chk_SendReport.Checked = CBool(My.Settings.SendReport)

            Me.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Preferences

            'Text
            Label_Where.Text = My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Where
            Label_FileRenaming.Text = My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_FileRenaming
            Label_FileName.Text = My.Resources.GlobalString.frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_FileName

            Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
            Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
            Button_Default.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Default

            Chk_CheckUpdates.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates
            Chk_SendReport.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix

            GroupBox1.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Settings
            GroupBox2.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_OutputFileName
            GroupBox3.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Languages
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The method name is added to the log entry so the source of the error can be
            ' identified.
            MainModule.LogsForm_Add(ex.Message & " (FrmPreferences_AudioRecorder_Load)", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click, Button_Cancel.Click, Button_Default.Click
        Try
            ' One handler serves all three buttons and tells them apart by their late-bound
            ' control Name. A button renamed in the designer would reach Case Else and do nothing.
            Dim BtnName As Object = sender.Name
            Select Case BtnName
                Case "Button_OK"
                    ' This stays "en" if no item is selected, so an index of -1 saves English.
                    Dim ActualLanguage As String = "en"
                    Select Case ComboBox_Languages.SelectedIndex
                        Case 0
                            ActualLanguage = "en"
                        Case 1
                            ActualLanguage = "it"
                        Case 2
                            ActualLanguage = "de"
                        Case 3
                            ActualLanguage = "es"
                        Case 4
                            ActualLanguage = "ar"
                        Case 5
                            ActualLanguage = "zh"
                        Case 6
                            ActualLanguage = "fa"
                        Case 7
                            ActualLanguage = "tr"
                        Case 8
                            ActualLanguage = "pt-PT"
                        Case 9
                            ActualLanguage = "pt"
                        Case 10
                            ActualLanguage = "fi"
                        Case 11
                            ActualLanguage = "ru"
                        Case 12
                            ActualLanguage = "nl"
                        Case 13
                            ActualLanguage = "fr"
                    End Select
                    ' The new culture is applied to the current thread only. Captions already set
                    ' on this form are not translated again here.
                    My.Computer.Registry.SetValue(My.Settings.RegistryPath, "Language", ActualLanguage)
                    Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo(ActualLanguage)
                    Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo(ActualLanguage)
                ' Default resets the controls and then falls through to the saving code below. The
                ' defaults are therefore saved and the form closes, but the stored language is
                ' left as it was.
                Case "Button_Default"
                    Chk_CheckUpdates.Checked = True
                    Chk_SendReport.Checked = True
                    ComboBox_Where.SelectedIndex = 0
                    ComboBox_FileRenaming.SelectedIndex = 0
                    TextBox_FileName.Text = My.Resources.GlobalString.FileListControl_Add_Audio
                Case "Button_Cancel"
                    Me.Close()
                    Exit Sub
                Case Else
                    Exit Sub
            End Select

            ' Only OK and Default reach this point, because Cancel and unknown senders exit above.
            If Chk_CheckUpdates.Checked = True Then
                My.Settings.Setting_AutomaticallyCheckUpdate = "True"
            Else
                My.Settings.Setting_AutomaticallyCheckUpdate = "False"
            End If

            ' The indices are saved as strings, and Load reads them back with Val.
            My.Settings.FileRenaimingType = ComboBox_FileRenaming.SelectedIndex.ToString
            My.Settings.FileRenaimingWhere = ComboBox_Where.SelectedIndex.ToString
            My.Settings.FileRenaimingFileName = TextBox_FileName.Text

            If Chk_SendReport.Checked Then
                My.Settings.SendReport = "True"
            Else
                My.Settings.SendReport = "False"
            End If

            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.ConvertProgress_Timer_Tick_Line_Error_2 & sender.Name, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub ComboBox_FileRenaming_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_FileRenaming.SelectedIndexChanged, ComboBox_Where.SelectedIndexChanged
        CreateOutputFileNameEx()
        ' Index 0 keeps the original name and adds no stamp, so the position choice is disabled.
        ' This handler runs for both combo boxes.
        If Not ComboBox_FileRenaming.SelectedIndex = 0 Then
            Label_Where.Enabled = True
            ComboBox_Where.Enabled = True
        Else
            Label_Where.Enabled = False
            ComboBox_Where.Enabled = False
        End If
    End Sub

    Private Sub CreateOutputFileNameEx()
        Try
            Dim FirstPattern As String = ""
            Dim FileName As String = TextBox_FileName.Text
            ' In a .NET custom format string, "/" is replaced by the culture's date separator and
            ' "\" escapes the next character. Changing both to hyphens keeps the stamp usable in a
            ' file name, so "dd/MM/yyyy" becomes "dd-MM-yyyy".
            Dim DateFormat As String = Replace(CultureInfo.CurrentUICulture.DateTimeFormat.ShortDatePattern, "/", "-")
            DateFormat = Replace(DateFormat, "\", "-")
            Dim FileRenaimingType As Integer = ComboBox_FileRenaming.SelectedIndex

            Select Case FileRenaimingType
                Case 0
                    FirstPattern = ""
                Case 1
                    FirstPattern = String.Format("{0:" & DateFormat & "}", DateTime.Now)
                Case 2
                    ' Hyphens are used instead of colons, so the time can appear in a file name.
                    FirstPattern = String.Format("{0:HH-mm-ss}", DateTime.Now)
                Case 3
                    FirstPattern = String.Format("{0:" & DateFormat & " HH-mm-ss}", DateTime.Now)
            End Select

            Dim FileRenaimingWhere As Integer = ComboBox_Where.SelectedIndex
            ' The underscore is added even when FirstPattern is empty, so type 0 gives "Audio_".
            ' For example, base "Audio" with type 2 at 14:05:09 gives "Audio_14-05-09" when Where
            ' is 0 and "14-05-09_Audio" when Where is 1. An index of -1 leaves the name as it is.
            If FileRenaimingWhere = 0 Then
                FileName = FileName & "_" & FirstPattern
            ElseIf FileRenaimingWhere = 1 Then
                FileName = FirstPattern & "_" & FileName
            End If
            ' Trim removes only spaces at the ends, so the lone underscore stays in the sample.
            Label_Example.Text = My.Resources.GlobalString.frmAudioRecorderPreferences_CreateOutputFileNameEx_Example & " " & Trim(FileName)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox_FileName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_FileName.TextChanged
        ' The sample name is rebuilt on every keystroke in the base-name box.
        CreateOutputFileNameEx()
    End Sub
End Class
