' Lets the user choose an interface language and two options: automatic update checks and
' automatic error reporting. On load, the language list is filled in a fixed order and the culture
' code in the registry value LANGUAGE under My.Settings.RegistryPath is mapped to a list position.
' The two checkboxes are filled from My.Settings. One click handler serves OK, Cancel and Default.
' OK maps the position back to a culture code, writes it, applies it to the current thread and
' stores the checkbox states, so the list order and both mappings must stay in step.
Imports Microsoft.Win32
Imports System.Threading
Imports System.Globalization
Public Class FrmPreferences

    Private Sub FrmPreferences_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only a user close leads to disposal, so that instance cannot be shown again. Close calls
        ' from Escape, OK and Cancel also count as UserClosing.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmPreferences_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes without saving anything, the same as Cancel.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub FrmPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim regvalue As String
        Try
            ' The list is cleared first so a second load does not duplicate entries. Each position
            ' here is the index used by both Select Case blocks, so adding or reordering a
            ' language means editing all three places.
            ComboBox_Languages.Items.Clear()
            ComboBox_Languages.Items.Add("Română")
            ComboBox_Languages.Items.Add("English")
            ComboBox_Languages.Items.Add("Italiano")
            ComboBox_Languages.Items.Add("Français")
            ComboBox_Languages.Items.Add("Português (Brasil)")
            ComboBox_Languages.Items.Add("Deutsch")
            ComboBox_Languages.Items.Add("Українська")
            ComboBox_Languages.Items.Add("العربية")
            ComboBox_Languages.Items.Add("English (Canada)")
            ComboBox_Languages.Items.Add("Español")
            ComboBox_Languages.Items.Add("中文")
            ComboBox_Languages.Items.Add("Português")
            ComboBox_Languages.Items.Add("English (South Africa)")
            ComboBox_Languages.Items.Add("Русский")
            Button_Cancel.Text = GlobalString.FrmActivate_FrmActivateKey_Load_Cancel
            Button_Default.Text = GlobalString.FrmPreferences_FrmPreferences_Load_Default
            ' A missing value yields the empty default, which falls through to Case Else.
            regvalue = Trim(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "LANGUAGE", ""))
            Select Case regvalue
                Case "ro-RO"
                    ComboBox_Languages.SelectedIndex = 0
                Case "it-IT"
                    ComboBox_Languages.SelectedIndex = 2
                Case "fr-FR"
                    ComboBox_Languages.SelectedIndex = 3
                Case "pt-BR"
                    ComboBox_Languages.SelectedIndex = 4
                Case "de-DE"
                    ComboBox_Languages.SelectedIndex = 5
                Case "uk-UA"
                    ComboBox_Languages.SelectedIndex = 6
                Case "ar-DZ"
                    ComboBox_Languages.SelectedIndex = 7
                Case "en-CA"
                    ComboBox_Languages.SelectedIndex = 8
                Case "es-AR"
                    ComboBox_Languages.SelectedIndex = 9
                Case "zh-CN"
                    ComboBox_Languages.SelectedIndex = 10
                Case "pt-PT"
                    ComboBox_Languages.SelectedIndex = 11
                Case "en-ZA"
                    ComboBox_Languages.SelectedIndex = 12
                Case "ru-RU"
                    ComboBox_Languages.SelectedIndex = 13
                ' Any code not listed, including "en-US" and the empty string, selects English at
                ' index 1. For example, "es-ES" shows English, because only "es-AR" matches
                ' Español.
                Case Else
                    ComboBox_Languages.SelectedIndex = 1
            End Select

            ' The setting is kept as the text "True" or "False", and only an exact "True" checks
            ' the box.
            If My.Settings.Setting_AutomaticallyCheckUpdate = "True" Then
                Chk_CheckUpdates.Checked = True
            Else
                Chk_CheckUpdates.Checked = False
            End If
            ' SendReport is kept as "1" or "0", and CBool reads these as True and False. Text that
            ' CBool cannot convert throws, which jumps to the Catch and leaves the captions below
            ' unset.
            Chk_SendReport.Checked = CBool(My.Settings.SendReport)

            Me.Text = GlobalString.FrmPreferences_FrmPreferences_Load_Preferences
            GroupBox1.Text = GlobalString.FrmPreferences_FrmPreferences_Load_Settings
            GroupBox3.Text = GlobalString.FrmPreferences_FrmPreferences_Load_Languages
            Chk_CheckUpdates.Text = GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates

            Chk_SendReport.Text = GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix
            Button_OK.Text = GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & "FrmPreferences_Load", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' The buttons are told apart by their control names through late binding on sender, so
    ''' renaming a button silently disables its branch.
    ''' </summary>
    Private Sub Cmd_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_OK.Click, Button_Cancel.Click, Button_Default.Click
        Dim langregvalue As String
        Dim langregvaluepos As Integer
        Try
            Select Case sender.Name
                Case "Button_OK"
                    ' The code starts empty, so a position outside 0 to 13 writes an empty code
                    ' and gives the invariant culture.
                    langregvalue = ""
                    langregvaluepos = ComboBox_Languages.SelectedIndex
                    Select Case langregvaluepos
                        Case 0
                            langregvalue = "ro-RO"
                        Case 1
                            langregvalue = "en-US"
                        Case 2
                            langregvalue = "it-IT"
                        Case 3
                            langregvalue = "fr-FR"
                        Case 4
                            langregvalue = "pt-BR"
                        Case 5
                            langregvalue = "de-DE"
                        Case 6
                            langregvalue = "uk-UA"
                        Case 7
                            langregvalue = "ar-DZ"
                        Case 8
                            langregvalue = "en-CA"
                        Case 9
                            langregvalue = "es-AR"
                        Case 10
                            langregvalue = "zh-CN"
                        Case 11
                            langregvalue = "pt-PT"
                        Case 12
                            langregvalue = "en-ZA"
                        Case 13
                            langregvalue = "ru-RU"
                    End Select
                    ' The registry is written before the cultures are built. If CultureInfo
                    ' throws, the new code is already stored, while the checkbox settings are not
                    ' saved and the form stays open.
                    My.Computer.Registry.SetValue(My.Settings.RegistryPath, "LANGUAGE", langregvalue)
                    Thread.CurrentThread.CurrentCulture = New CultureInfo(langregvalue)
                    ' This only affects the current thread. This form's captions are set in Load,
                    ' so they do not change here.
                    Thread.CurrentThread.CurrentUICulture = New CultureInfo(langregvalue)
                    ' The checkbox states are written in the same text formats that Load reads
                    ' back.
                    If Chk_CheckUpdates.Checked = True Then
                        My.Settings.Setting_AutomaticallyCheckUpdate = "True"
                    Else
                        My.Settings.Setting_AutomaticallyCheckUpdate = "False"
                    End If
                    If Chk_SendReport.Checked = True Then
                        My.Settings.SendReport = "1"
                    Else
                        My.Settings.SendReport = "0"
                    End If

                    Me.Close()
                Case "Button_Default"
                    ' Default resets only the two checkboxes, leaves the language untouched, and
                    ' neither saves nor closes, so OK is still needed.
                    Chk_CheckUpdates.Checked = True
                    Chk_SendReport.Checked = True

                Case "Button_Cancel"
                    Me.Close()

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The button name is appended to the log text so the entry shows which branch failed.
            MainModule.LogsForm_Add(ex.Message & "Cmd_OK_Click" & sender.Name, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
End Class
