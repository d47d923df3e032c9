Imports System.IO
Imports AudioConverterPro

' The user's settings (My.Settings) across a save and the next start, as a new user meets them: no
' user.config yet, so every setting holds its default until the user changes it.
Public Class SettingsTests

    ' A new user: the test host's saved settings (<local data>/<company>/<host exe>_*/user.config) are removed
    ' and both programs read them again.
    Private Shared Sub NewUser()
        Dim host As String = Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location) & "_*"
        For Each folder As String In Directory.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)).SelectMany(Function(d) Directory.GetDirectories(d, host))
            For Each config As String In Directory.GetFiles(folder, "user.config", SearchOption.AllDirectories)
                File.Delete(config)
            Next
        Next
        AudioConverterPro.My.Settings.Reload()
        AudioStartPanel.My.Settings.Reload()
    End Sub

    ' The converter saves when its window closes, the panel when it quits; at the next start (Reload)
    ' Preferences show the defaults the user never changed, without an error.
    <Fact>
    Public Sub SettingsTheUserNeverChangedKeepTheirDefaultsAcrossASave()
        NewUser()
        ConversionTests.Close(ProgramStart.StartConverter())
        AudioStartPanel.My.Settings.FeedBack_Time = "1"
        ProgramStart.Shutdown(AudioStartPanel.My.MyProject.Application)
        AudioConverterPro.My.Settings.Reload()
        AudioStartPanel.My.Settings.Reload()

        Dim converter As FrmMain = ProgramStart.StartConverter()
        Dim shown As Object() = Nothing
        Try
            Assert.Empty(Dialogs.Answering(Sub() converter.PreferencesMenu.PerformClick(),
                Sub(f)
                    Dim prefs As FrmPreferences = TryCast(f, FrmPreferences)
                    If prefs Is Nothing Then f.Close() : Return
                    shown = {prefs.Chk_CheckUpdates.Checked, prefs.Chk_SendReport.Checked, prefs.RadioButton_AutoRename.Checked}
                    prefs.Button_Cancel.PerformClick()
                End Sub))
            Assert.Equal(New Object() {True, True, True}, shown)
        Finally
            ConversionTests.Close(converter)
        End Try

        Dim panel As AudioStartPanel.FrmMain = ProgramStart.StartMainForm(New AudioStartPanel.My.MyApplication())
        Try
            Assert.Equal("1", AudioStartPanel.My.Settings.FeedBack_Time)
            Assert.Empty(Dialogs.Answering(Sub() panel.Button_Setting.PerformClick(),
                Sub(f)
                    If TypeOf f IsNot AudioStartPanel.FrmPreferences Then f.Close() : Return
                    Dim prefs As AudioStartPanel.FrmPreferences = f
                    shown = {prefs.Chk_CheckUpdates.Checked, prefs.Chk_SendReport.Checked}
                    prefs.Button_Cancel.PerformClick()
                End Sub))
            Assert.Equal(New Object() {True, True}, shown)
        Finally
            AudioStartPanel.My.Settings.FeedBack_Time = "0"
            panel.Hide()
        End Try
    End Sub

End Class
