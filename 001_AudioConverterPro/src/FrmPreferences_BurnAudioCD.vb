' Lets the user pick the interface language and two automatic-behaviour options, then saves them.
' On load, the form fills the language list, selects the entry matching the registry's stored
' language, and ticks the boxes from application settings. One click handler serves OK, Cancel and
' Default, telling them apart by control name. OK maps the list index back to the language name,
' writes it to the registry, switches the current thread's culture to match, and stores both check
' boxes as "True"/"False" strings.
Option Explicit On

Imports System.Threading
Imports System.Globalization

Public Class FrmPreferences_BurnAudioCD

#Region "Form_Load, Form_closed, Form_KeyDown"
    ''' <summary>
    ''' Disposes only when the close reason is UserClosing; the form is not disposed for other close
    ''' reasons.
    ''' </summary>
    Private Sub FrmPreferences_BurnAudioCD_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmPreferences_BurnAudioCD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmPreferences_BurnAudioCD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim AppLanguage As String

            With ComboBox_Languages
                .Items.Clear()

                ' Reads the stored language name, or "English" if the value is absent; it is
                ' trimmed before being compared with the list entries.
                AppLanguage = CType(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "Application_Language", "English"), String)
                AppLanguage = Trim(AppLanguage)

                ' The order of these items is the index contract shared with the Select Case in
                ' Cmd_OK_Click, so reordering, adding or removing an entry means changing both
                ' places.
                .Items.Add("Afrikaans")
                .Items.Add("Chinese")
                .Items.Add("Czech")
                .Items.Add("Dansk")
                .Items.Add("Deutsch")
                .Items.Add("Dutch")
                .Items.Add("English")
                .Items.Add("Español")
                .Items.Add("French")
                .Items.Add("Greek")
                .Items.Add("Italian")
                .Items.Add("Português")
                .Items.Add("Russian")
                .Items.Add("Slovak")
                ' Any name with no branch here, including "Chinese" itself, falls to the Else and
                ' selects index 1, which is Chinese.
                If AppLanguage = "Afrikaans" Then
                    .SelectedIndex = 0
                ElseIf AppLanguage = "Czech" Then
                    .SelectedIndex = 2
                ElseIf AppLanguage = "Dansk" Then
                    .SelectedIndex = 3
                ElseIf AppLanguage = "Deutsch" Then
                    .SelectedIndex = 4
                ElseIf AppLanguage = "Dutch" Then
                    .SelectedIndex = 5
                ElseIf AppLanguage = "English" Then
                    .SelectedIndex = 6
                ElseIf AppLanguage = "Español" Then
                    .SelectedIndex = 7
                ElseIf AppLanguage = "French" Then
                    .SelectedIndex = 8
                ElseIf AppLanguage = "Greek" Then
                    .SelectedIndex = 9
                ElseIf AppLanguage = "Italian" Then
                    .SelectedIndex = 10
                ElseIf AppLanguage = "Português" Then
                    .SelectedIndex = 11
                ElseIf AppLanguage = "Russian" Then
                    .SelectedIndex = 12
                ElseIf AppLanguage = "Slovak" Then
                    .SelectedIndex = 13
                Else
                    .SelectedIndex = 1
                End If
            End With

            Button_Default.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Default
            Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
            Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel

            Me.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Preferences
            GroupBox1.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Settings
            GroupBox3.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Languages

            Chk_CheckUpdates.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates
            Chk_SendReport.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix

            ' Only the exact string "True" checks the box.
            If My.Settings.Setting_AutomaticallyCheckUpdate = "True" Then
                Chk_CheckUpdates.Checked = True
            Else
                Chk_CheckUpdates.Checked = False
            End If

            ' SendReport is saved as the string "True" or "False", which CType turns into a
            ' Boolean; other text throws and is reported by the Catch below.
            Chk_SendReport.Checked = CType(My.Settings.SendReport, Boolean)

        Catch ex As Exception
            ' A failure is shown to the user and also logged, so the form may open with only some
            ' controls filled in.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & "frmPerf_BurnAudioCD Form_Load", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Handles all three buttons; the Select Case uses the late-bound sender.name to decide which
    ''' button raised the click.
    ''' </summary>
    Private Sub Cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click, Button_Cancel.Click, Button_Default.Click
        Dim AppLanguage As String

        Try

            Select Case sender.name

                Case "Button_Cancel"
                    Me.Close()

                Case "Button_Default"

                    ' Default only resets the check boxes and leaves the form open; nothing is
                    ' saved until OK is clicked.
                    Chk_CheckUpdates.Checked = True
                    Chk_SendReport.Checked = True

                Case "Button_OK"

                    ' Preset so that a SelectedIndex of -1 or any unmatched index still stores
                    ' "Chinese".
                    AppLanguage = "Chinese"

                    Select Case ComboBox_Languages.SelectedIndex
                        Case 0 : AppLanguage = "Afrikaans"
                        Case 1 : AppLanguage = "Chinese"
                        Case 2 : AppLanguage = "Czech"
                        Case 3 : AppLanguage = "Dansk"
                        Case 4 : AppLanguage = "Deutsch"
                        Case 5 : AppLanguage = "Dutch"
                        Case 6 : AppLanguage = "English"
                        Case 7 : AppLanguage = "Español"
                        Case 8 : AppLanguage = "French"
                        Case 9 : AppLanguage = "Greek"
                        Case 10 : AppLanguage = "Italian"
                        Case 11 : AppLanguage = "Português"
                        Case 12 : AppLanguage = "Russian"
                        Case 13 : AppLanguage = "Slovak"
                    End Select

                    ' The registry write happens before the culture lookup, so the language is
                    ' already saved if a later step throws.
                    My.Computer.Registry.SetValue(My.Settings.RegistryPath, "Application_Language", AppLanguage)

                    ' The names are languages' English or own names, not culture names.
                    Dim LanguageCulture As CultureInfo = Array.Find(CultureInfo.GetCultures(CultureTypes.NeutralCultures), Function(c) c.EnglishName.StartsWith(AppLanguage) OrElse String.Compare(c.NativeName, AppLanguage, True) = 0)
                    ' Only the current thread's formatting and resource cultures change, so forms
                    ' opened later on this thread use the new language.
                    System.Threading.Thread.CurrentThread.CurrentCulture = LanguageCulture
                    System.Threading.Thread.CurrentThread.CurrentUICulture = LanguageCulture

                    ' Both settings are written as the strings "True" and "False", which is the
                    ' format the Load handler compares against and converts.
                    If Chk_CheckUpdates.Checked = True Then
                        My.Settings.Setting_AutomaticallyCheckUpdate = "True"
                    Else
                        My.Settings.Setting_AutomaticallyCheckUpdate = "False"
                    End If

                    If Chk_SendReport.Checked = True Then
                        My.Settings.SendReport = "True"
                    Else
                        My.Settings.SendReport = "False"
                    End If

                    Me.Close()

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The log entry records which button's action failed by adding its control name.
            MainModule.LogsForm_Add(ex.Message & "frmPerf_BurnAudioCD_" & sender.name, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
