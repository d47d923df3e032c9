' Loads the saved language from the registry and three options from My.Settings into the controls,
' labels everything from localized resources, and on OK writes the choices back. The combo box
' order set by the Items.Add calls is shared by two mappings: Load turns culture names into
' indexes, and OK turns indexes back into names, so all three must stay aligned. Cancel and Escape
' close without writing anything, and Default only resets controls. Errors in either handler are
' shown in a message box and logged through MainModule.LogsForm_Add.
Imports System.Windows.Forms
Imports System.Globalization

Public Class FrmPreferences

	''' <summary>
	''' Only a close started by the user disposes the form here; closes for any other reason skip
	''' this explicit Dispose call.
	''' </summary>
	Private Sub FrmPreferences_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		If e.CloseReason = CloseReason.UserClosing Then
			Dispose()
		End If
	End Sub

	Private Sub FrmPreferences_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		' Escape behaves like Cancel and closes without storing any change.
		If e.KeyCode = Keys.Escape Then
			Me.Close()
		End If
	End Sub

	Private Sub FrmPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		Try
			'' Languages
			Dim CultureDir As String

			' Clearing first leaves exactly these fourteen entries, and their positions are the
			' indexes both Select Case blocks rely on.
			Me.ComboBox_Languages.Items.Clear()

			' Languages currently available
			Me.ComboBox_Languages.Items.Add("English")                  '  0 - \en-US
			Me.ComboBox_Languages.Items.Add("Italiano")                 '  1 - \it-IT	
			Me.ComboBox_Languages.Items.Add("Francais Canadien")        '  2 - \fr-CA	
			Me.ComboBox_Languages.Items.Add("Français")                 '  3 - \fr-FR	
			Me.ComboBox_Languages.Items.Add("中文(简体)")               '  4 - \zh-CHS
			Me.ComboBox_Languages.Items.Add("日本人")                   '  5 - \ja-JP	
			Me.ComboBox_Languages.Items.Add("Português (Portugal)")     '  6 - \pt-PT
			Me.ComboBox_Languages.Items.Add("Norsk (Bokmål norsk)")     '  7 - \nb-NO
			Me.ComboBox_Languages.Items.Add("Nederlands")               '  8 - \nl
			Me.ComboBox_Languages.Items.Add("Español")                  '  9 - \es-ES
			Me.ComboBox_Languages.Items.Add("Deutsch")                  '  10 - \de
			Me.ComboBox_Languages.Items.Add("Polski")                   '  11 - \pl
			Me.ComboBox_Languages.Items.Add("Ελληνικά")                 '  12 - \el
			Me.ComboBox_Languages.Items.Add("Español(AR)")              '  13 - \es-AR

			' When the registry value is absent, the fallback "default" is returned, and Trim
			' removes stray spaces before matching.
			CultureDir = Trim(CStr(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "Language", "default")))

			Select Case CultureDir
				Case "en-US"
					ComboBox_Languages.SelectedIndex = 0		' English
				Case "fr-CA"
					ComboBox_Languages.SelectedIndex = 2		' Francais Canadien
				Case "fr-FR"
					ComboBox_Languages.SelectedIndex = 3		' Français
				Case "zh-CHS"
					ComboBox_Languages.SelectedIndex = 4		' 中文(简体)
				Case "ja-JP"
					ComboBox_Languages.SelectedIndex = 5		' 日本人
				Case "pt-PT"
					ComboBox_Languages.SelectedIndex = 6		' Português (Portugal)
				Case "nb-NO"
					ComboBox_Languages.SelectedIndex = 7		' Norsk (Bokmål norsk)
				Case "nl"
					ComboBox_Languages.SelectedIndex = 8		' Nederlands
				Case "es-ES"
					ComboBox_Languages.SelectedIndex = 9		' Español
				Case "de-DE"
					ComboBox_Languages.SelectedIndex = 10		' Deutsch
				Case "pl"
					ComboBox_Languages.SelectedIndex = 11		' Polski
				Case "el"
					ComboBox_Languages.SelectedIndex = 12		' Ελληνικά
				Case "es-AR"
					ComboBox_Languages.SelectedIndex = 13		' Español(AR)
				' Any value that matches no case lands here, including "default" and the "it-IT"
				' that OK writes for index 1, so a saved "it-IT" reopens as Italiano.
				Case Else
					ComboBox_Languages.SelectedIndex = 1		' Italiano
			End Select
			'' End Languages

			If My.Settings.Setting_AutomaticallyCheckUpdate = "True" Then
				Chk_CheckUpdates.Checked = True
			Else
				Chk_CheckUpdates.Checked = False
			End If
			' The converter auto-renames only when the value is empty; any other value selects Overwrite.
			If My.Settings.Setting_OutputFileNameAction = "" Then
				RadioButton_AutoRename.Checked = True
			Else
				RadioButton_Overwrite.Checked = True
			End If
			' SendReport is also text, and CBool parses it; a string that is not a boolean throws
			' and is reported by the Catch.
			Chk_SendReport.Checked = CBool(My.Settings.SendReport)

			Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Preferences
			GroupBox1.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Settings
			GroupBox2.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_OutputFileName
			GroupBox3.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Languages
			RadioButton_Overwrite.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_OverwriteExistingFile
			RadioButton_AutoRename.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallyRenameFiles
			Chk_CheckUpdates.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates
			Chk_SendReport.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix
			Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
			Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
			Button_Default.Text = My.Resources.GlobalString.FrmPreferences_FrmPreferences_Load_Default
		Catch ex As Exception
			MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
			MainModule.LogsForm_Add(ex.Message + "", MainModule.LogsSection.ErrorMsg)
		End Try
	End Sub

	''' <summary>
	''' One handler serves all three buttons and branches on the sender's Name, so a button renamed
	''' in the designer would match no case and do nothing.
	''' </summary>
	Private Sub Cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click, Button_Default.Click, Button_Cancel.Click
		Try
			Dim FormLan As String

			Select Case sender.Name
				Case "Button_OK"
					'' Languages
					Select Case ComboBox_Languages.SelectedIndex
						Case 0
							FormLan = "en-US"
						Case 1
							FormLan = "it-IT"
						Case 2
							FormLan = "fr-CA"
						Case 3
							FormLan = "fr-FR"
						Case 4
							FormLan = "zh-CHS"
						Case 5
							FormLan = "ja-JP"
						Case 6
							FormLan = "pt-PT"
						Case 7
							FormLan = "nb-NO"
						Case 8
							FormLan = "nl"
						Case 9
							FormLan = "es-ES"
						Case 10
							FormLan = "de-DE"
						Case 11
							FormLan = "pl"
						Case 12
							FormLan = "el"
						Case 13
							FormLan = "es-AR"
					End Select
					' The language goes to the same registry path and value name that Load reads.
					My.Computer.Registry.SetValue(My.Settings.RegistryPath, "Language", FormLan)
					'' End Languages

					System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(FormLan)
					System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(FormLan)

					If Chk_CheckUpdates.Checked Then
						My.Settings.Setting_AutomaticallyCheckUpdate = "True"
					Else
						My.Settings.Setting_AutomaticallyCheckUpdate = "False"
					End If
					' Auto-rename is stored as an empty string and Overwrite as "Overwrite",
					' matching Load's empty versus non-empty test.
					If RadioButton_AutoRename.Checked = True Then
						My.Settings.Setting_OutputFileNameAction = ""
					Else
						My.Settings.Setting_OutputFileNameAction = "Overwrite"
					End If
					If Chk_SendReport.Checked Then
						My.Settings.SendReport = "True"
					Else
						My.Settings.SendReport = "False"
					End If

					Me.Close()
					
				Case "Button_Cancel"
					Me.Close()

				' Default resets only the three option controls and leaves the language alone;
				' nothing is stored until OK is pressed.
				Case "Button_Default"
					Chk_CheckUpdates.Checked = True
					RadioButton_AutoRename.Checked = True
					Chk_SendReport.Checked = True
			End Select
		Catch ex As Exception
			MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
			' The button name is added to the log entry to show which button's action failed.
			MainModule.LogsForm_Add(ex.Message & " - " & sender.Name, MainModule.LogsSection.ErrorMsg)
		End Try
	End Sub
End Class
