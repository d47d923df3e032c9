Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading

' The jobs both programs share: the panel's tool tiles, Preferences, About, the log window and File › Exit.
Public Class AppDialogTests

    ''' <summary>
    ''' Each test reads its language value under this key first and writes it back in Finally, so a
    ''' failing test does not leave a different language for the next one.
    ''' </summary>
    Private Const RegistryPath As String = "HKEY_CURRENT_USER\Software\AudioConverterPro"

    ''' <summary>Arguments of the AudioConverterPro process this test process started, once it is seen; the
    ''' process is then ended, as if its window were closed. Runs beside the UI thread, which the panel blocks.</summary>
    Private Shared Function EndStartedTool(seen As Action(Of String)) As Thread
        Dim watcher As New Thread(
            Sub()
                ' After 20 seconds without a match the thread ends without calling seen, so the
                ' caller's Join returns and its assertions fail instead of hanging.
                Dim limit As Date = Now.AddSeconds(20)
                Do While Now < limit
                    ' Each numeric folder of /proc is one running process; the folder name is its
                    ' process id.
                    For Each dir As String In Directory.GetDirectories("/proc")
                        Try
                            ' Text after the closing parenthesis of the command name starts with
                            ' the state, then the parent id: "1234 (mono) S 1000 ..." gives "S
                            ' 1000 ...", so stat(1) is "1000", compared with this test process's
                            ' id.
                            Dim stat() As String = File.ReadAllText(dir & "/stat").Split(")"c)(1).Trim().Split(" "c)
                            ' /proc cmdline holds the arguments separated by NUL characters,
                            ' usually with a trailing NUL that leaves an empty last element.
                            Dim cmd() As String = File.ReadAllText(dir & "/cmdline").Split(ChrW(0))
                            If stat(1) = Process.GetCurrentProcess().Id.ToString() AndAlso cmd.Any(Function(a) a.EndsWith("AudioConverterPro.exe")) Then
                                ' Only the arguments after the exe are passed on. "mono
                                ' /x/AudioConverterPro.exe -audioconverter" plus the empty
                                ' trailing element gives "-audioconverter " and Trim makes it
                                ' "-audioconverter".
                                seen(String.Join(" ", cmd.SkipWhile(Function(a) Not a.EndsWith("AudioConverterPro.exe")).Skip(1)).Trim())
                                ' Killing the tool lets the panel's blocked click return, as
                                ' closing its window would.
                                Process.GetProcessById(CInt(Path.GetFileName(dir))).Kill()
                                Return
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                    ' Polls every 50 ms until the limit.
                    Thread.Sleep(50)
                Loop
            End Sub)
        watcher.Start()
        Return watcher
    End Function

    <Fact>
    Public Sub EachPanelTileStartsItsToolBesideThePanelAndThePanelComesBackWhenItExits()
        Dim panel As AudioStartPanel.FrmMain = ProgramStart.StartMainForm(New AudioStartPanel.My.MyApplication())
        Dim tiles As New Dictionary(Of Button, String) From {
            {panel.Button_App1, "-audioconverter"}, {panel.Button_App2, "-audiorecorder"}, {panel.Button_App3, "-audioripper"},
            {panel.Button_App4, "-audioextractor"}, {panel.Button_App5, "-audioburner"}, {panel.Button_App6, "-audiodownloader"}}
        Try
            For Each tile In tiles
                ' panelShownMeanwhile starts True, so if the callback never runs, the Assert.False
                ' on it fails as well.
                Dim args As String = Nothing, panelShownMeanwhile As Boolean = True
                Dim watcher As Thread = EndStartedTool(Sub(a)
                                                           args = a
                                                           ' Read on the watcher thread while the tool runs and
                                                           ' the UI thread is still inside the click.
                                                           panelShownMeanwhile = panel.Visible
                                                       End Sub)
                ' The watcher is started before the click because the click blocks this thread
                ' until the started tool exits.
                tile.Key.PerformClick()
                ' Join makes sure args and panelShownMeanwhile are written before they are
                ' checked.
                watcher.Join()
                Assert.Equal(tile.Value, args)
                Assert.False(panelShownMeanwhile)
                Assert.True(panel.Visible)
            Next
        Finally
            panel.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub AMissingToolShowsTheReinstallMessageAndKeepsThePanel()
        Dim exe As String = Path.Combine(Path.GetDirectoryName(GetType(AudioStartPanel.FrmMain).Assembly.Location), "AudioConverterPro.exe")
        Dim panel As AudioStartPanel.FrmMain = ProgramStart.StartMainForm(New AudioStartPanel.My.MyApplication())
        ' Moving the exe away makes the tile's tool missing; Finally moves it back even when an
        ' assertion fails, so later tests can start it.
        File.Move(exe, exe & ".away")
        Try
            ' Answering runs the click, closes each form that opens with the handler (here a
            ' message answered with OK) and returns the texts shown; exactly one reinstall message
            ' is expected.
            Dim shown As List(Of String) = Answering(Sub() panel.Button_App3.PerformClick(), Sub(f) f.DialogResult = DialogResult.OK)
            Assert.Equal({AudioStartPanel.GlobalString.frmMain_RunApp_SomeFilesAreMissingPleaseReinstallProgram}, shown)
            Assert.True(panel.Visible)
        Finally
            File.Move(exe & ".away", exe)
            panel.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub PanelPreferencesAreSavedShownAgainAndTheLanguageIsTheCultureAtTheNextStart()
        ' Nothing when the value is absent; Finally then writes an empty string back.
        Dim language As Object = My.Computer.Registry.GetValue(RegistryPath, "LANGUAGE", Nothing)
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture, uiCulture As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Dim update As String = AudioStartPanel.My.Settings.Setting_AutomaticallyCheckUpdate, report As String = AudioStartPanel.My.Settings.SendReport
        Dim panel As AudioStartPanel.FrmMain = ProgramStart.StartMainForm(New AudioStartPanel.My.MyApplication())
        Try
            Answering(Sub() panel.Button_Setting.PerformClick(),
                Sub(f)
                    Dim prefs As AudioStartPanel.FrmPreferences = f
                    prefs.ComboBox_Languages.SelectedIndex = 5 ' Deutsch
                    prefs.Chk_CheckUpdates.Checked = False
                    prefs.Chk_SendReport.Checked = False
                    prefs.Button_OK.PerformClick()
                End Sub)
            Assert.Equal("de-DE", My.Computer.Registry.GetValue(RegistryPath, "LANGUAGE", ""))
            ' The panel saves the update check as "False" but the report setting as "0".
            Assert.Equal({"False", "0"}, {AudioStartPanel.My.Settings.Setting_AutomaticallyCheckUpdate, AudioStartPanel.My.Settings.SendReport})
            ' OK applies the chosen language to the running thread at once, not only at the next
            ' start.
            Assert.Equal("de-DE", Thread.CurrentThread.CurrentUICulture.Name)

            ' Started again (from another culture): the saved language is the panel's culture, and Preferences shows it.
            Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture
            panel.Hide()
            ' A new form is built and shown, rather than going through StartMainForm again, so its
            ' own startup reads the saved language.
            panel = New AudioStartPanel.FrmMain()
            ProgramStart.ShowActivated(panel)
            Assert.Equal("de-DE", Thread.CurrentThread.CurrentUICulture.Name)
            Dim shownAgain As Object() = Nothing
            Answering(Sub() panel.Button_Setting.PerformClick(),
                Sub(f)
                    Dim prefs As AudioStartPanel.FrmPreferences = f
                    ' Captured before Cancel, so showing the dialog again saves nothing.
                    shownAgain = {prefs.ComboBox_Languages.Text, prefs.Chk_CheckUpdates.Checked, prefs.Chk_SendReport.Checked}
                    prefs.Button_Cancel.PerformClick()
                End Sub)
            Assert.Equal(New Object() {"Deutsch", False, False}, shownAgain)
        Finally
            My.Computer.Registry.SetValue(RegistryPath, "LANGUAGE", If(language, ""))
            AudioStartPanel.My.Settings.Setting_AutomaticallyCheckUpdate = update
            AudioStartPanel.My.Settings.SendReport = report
            Thread.CurrentThread.CurrentCulture = culture
            Thread.CurrentThread.CurrentUICulture = uiCulture
            panel.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub EveryPanelLanguageBecomesItsCultureAndEnglishOrAnUnknownValueTheNeutralOne()
        Dim language As Object = My.Computer.Registry.GetValue(RegistryPath, "LANGUAGE", Nothing)
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture, uiCulture As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Dim panel As AudioStartPanel.FrmMain = ProgramStart.StartMainForm(New AudioStartPanel.My.MyApplication())
        Try
            ' "xx-YY" is a value no language entry has. Together with "en-US" it is expected to
            ' give the neutral culture.
            Dim codes() As String = {"ro-RO", "en-US", "it-IT", "fr-FR", "pt-BR", "de-DE", "uk-UA", "ar-DZ", "en-CA", "es-AR", "zh-CN", "pt-PT", "en-ZA", "ru-RU", "xx-YY"}
            For Each code As String In codes
                ' Cancel leaves the registry as it is; the panel reads it again when Preferences closes.
                My.Computer.Registry.SetValue(RegistryPath, "LANGUAGE", code)
                Answering(Sub() panel.Button_Setting.PerformClick(), Sub(f) DirectCast(f, AudioStartPanel.FrmPreferences).Button_Cancel.PerformClick())
                ' The invariant culture's name is "", so "en-US" and "xx-YY" both compare against
                ' "" and every other code against itself.
                Assert.Equal(If(code = "en-US" Or code = "xx-YY", "", code), Thread.CurrentThread.CurrentUICulture.Name)
            Next
        Finally
            My.Computer.Registry.SetValue(RegistryPath, "LANGUAGE", If(language, ""))
            Thread.CurrentThread.CurrentCulture = culture
            Thread.CurrentThread.CurrentUICulture = uiCulture
            panel.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub ConverterPreferencesSaveOutputNamingTheWayTheConverterReadsIt()
        Dim language As Object = My.Computer.Registry.GetValue(RegistryPath, "Language", Nothing)
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture, uiCulture As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Dim naming As String = AudioConverterPro.My.Settings.Setting_OutputFileNameAction
        Dim update As String = AudioConverterPro.My.Settings.Setting_AutomaticallyCheckUpdate, report As String = AudioConverterPro.My.Settings.SendReport
        Dim converter As AudioConverterPro.FrmMain = ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication(), "-audioconverter")
        ' Starting from the empty default means the first pass sees AutoRename checked
        ' (shownBefore True, matching Not False). The first pass saves "Overwrite", so the second
        ' sees it unchecked (shownBefore False, matching Not True).
        AudioConverterPro.My.Settings.Setting_OutputFileNameAction = ""
        ' Start with reporting on, so the first pass's False must actually be saved.
        AudioConverterPro.My.Settings.SendReport = "True"
        Try
            ' The converter renames an existing output only when the setting is empty (its default).
            For Each rename As Boolean In {False, True}
                Dim shownBefore As Boolean
                Answering(Sub() converter.PreferencesMenu.PerformClick(),
                    Sub(f)
                        Dim prefs As AudioConverterPro.FrmPreferences = TryCast(f, AudioConverterPro.FrmPreferences)
                        ' Any other form that opens around Preferences is answered with OK and
                        ' left alone.
                        If prefs Is Nothing Then f.DialogResult = DialogResult.OK : Return
                        shownBefore = prefs.RadioButton_AutoRename.Checked
                        ' Index 3 is expected to save "fr-FR".
                        prefs.ComboBox_Languages.SelectedIndex = 3 ' Français
                        prefs.RadioButton_AutoRename.Checked = rename
                        prefs.RadioButton_Overwrite.Checked = Not rename
                        prefs.Chk_CheckUpdates.Checked = rename
                        prefs.Chk_SendReport.Checked = rename
                        prefs.Button_OK.PerformClick()
                    End Sub)
                Assert.Equal(Not rename, shownBefore)
                Assert.Equal(If(rename, "", "Overwrite"), AudioConverterPro.My.Settings.Setting_OutputFileNameAction)
                ' Unlike the panel, the converter stores both switches as "True" or "False".
                Assert.Equal({rename.ToString(), rename.ToString()}, {AudioConverterPro.My.Settings.Setting_AutomaticallyCheckUpdate, AudioConverterPro.My.Settings.SendReport})
                Assert.Equal("fr-FR", My.Computer.Registry.GetValue(RegistryPath, "Language", ""))
            Next
        Finally
            My.Computer.Registry.SetValue(RegistryPath, "Language", If(language, ""))
            AudioConverterPro.My.Settings.Setting_OutputFileNameAction = naming
            AudioConverterPro.My.Settings.Setting_AutomaticallyCheckUpdate = update
            AudioConverterPro.My.Settings.SendReport = report
            Thread.CurrentThread.CurrentCulture = culture
            Thread.CurrentThread.CurrentUICulture = uiCulture
            converter.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AboutOpensFromBothProgramsWithTheirVersion()
        Dim panel As AudioStartPanel.FrmMain = ProgramStart.StartMainForm(New AudioStartPanel.My.MyApplication())
        Dim converter As AudioConverterPro.FrmMain = ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication(), "-audioconverter")
        Dim seen As New List(Of String)
        For Each about As ToolStripMenuItem In {panel.AboutMenu, converter.AboutMenu}
            Answering(Sub() about.PerformClick(),
                Sub(f)
                    ' Label_Ver is searched through nested controls and its first match read, so
                    ' the check does not depend on the label's container.
                    seen.Add(f.GetType().FullName & " " & f.Controls.Find("Label_Ver", True)(0).Text)
                    f.Close()
                End Sub)
        Next
        ' The panel's About comes first because the loop clicks its menu first.
        Assert.Equal({"AudioStartPanel.frmAbout 1.0.0", "AudioConverterPro.frmAbout 4.1"}, seen)
        panel.Hide()
        converter.Close()
    End Sub

    <Fact>
    Public Sub TheLogWindowOpensOnF12OnlyInAdminMode()
        Dim panel As AudioStartPanel.FrmMain = ProgramStart.StartMainForm(New AudioStartPanel.My.MyApplication())
        ' OnKeyDown is protected, so it is called by reflection to act as an F12 press on the
        ' panel.
        Dim pressF12 As Action = Sub() GetType(Form).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(panel, {New KeyEventArgs(Keys.F12)})
        Try
            pressF12()
            ' Without admin mode the key must open no log window at all.
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is AudioStartPanel.FrmLogs)
            AudioStartPanel.MainModule.AdminMode = True
            pressF12()
            ' With admin mode on, the same key press shows the log window.
            Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is AudioStartPanel.FrmLogs AndAlso f.Visible)
        Finally
            ' Admin mode is shared state, so it is turned off again for the tests that follow.
            AudioStartPanel.MainModule.AdminMode = False
            ' ToList copies the open log windows first, because closing them changes
            ' Application.OpenForms during the loop.
            For Each logs As Form In Application.OpenForms.OfType(Of AudioStartPanel.FrmLogs)().ToList()
                logs.Close()
            Next
            panel.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub FileExitClosesTheConverterAndEmptiesItsTempFolder()
        Dim temp As String = Path.Combine(Path.GetTempPath(), AudioConverterPro.My.Settings.TempFolder)
        Dim converter As AudioConverterPro.FrmMain = ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication(), "-audioconverter")
        ' A nested folder and a loose file show that Exit removes both kinds of entry.
        Directory.CreateDirectory(Path.Combine(temp, "left-over"))
        File.WriteAllText(Path.Combine(temp, "left-over", "part.wav"), "x")
        File.WriteAllText(Path.Combine(temp, "pass1.tmp"), "x")
        converter.ExitMenu.PerformClick()
        Assert.True(converter.IsDisposed)
        ' Exit empties the temp folder but keeps the folder itself.
        Assert.True(Directory.Exists(temp))
        Assert.Empty(Directory.GetFileSystemEntries(temp))
    End Sub

End Class
