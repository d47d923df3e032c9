Imports System.IO
Imports System.Reflection
Imports AudioConverterPro
Imports Microsoft.VisualBasic.ApplicationServices

' Converter mode: choosing output presets from FrmMain's format buttons (FrmFormatSetting), adding and
' removing a custom preset (FrmNewFormatSetting), and finding a device or format (FrmSearch). What the
' dialogs return is read back with MediaTools.GetPresetInfo, as StartConversion reads it.
Public Class FormatPresetTests

    ' A 1 s WAV made with ffmpeg, the row in FrmMain's list.
    Private Shared ReadOnly Media As String = MakeMedia()

    Private Shared Function MakeMedia() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "FormatPresetTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Using p As Process = Process.Start(New ProcessStartInfo("ffmpeg", "-v error -y -f lavfi -i sine=frequency=440:duration=1 """ & Path.Combine(folder, "tone.wav") & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Return folder
    End Function

    ' The program runs from its own folder (the shipped Presets folder is there); the test host's
    ' entry assembly is another, so My.Application.Info is pointed at the program's assembly.
    Private Shared Function StartConverterWithFile() As FrmMain
        Dim main As FrmMain = ProgramStart.StartConverter()
        ' The list only has to hold a row (adding files is another job).
        If MainModule.FileList.Count() = 0 Then MainModule.FileList.Add("tone.wav", "", "", "", "", "", Nothing, Path.Combine(Media, "tone.wav"))
        Assert.Equal(1, MainModule.FileList.Count())
        Return main
    End Function

    Private Shared ReadOnly Property Info As AssemblyInfo
        Get
            Return AudioConverterPro.My.MyProject.Application.Info
        End Get
    End Property

    Private Shared ReadOnly Property ShippedFile As String
        Get
            Return Path.Combine(Info.DirectoryPath, "Presets", "FormatPresets.xml")
        End Get
    End Property

    Private Shared ReadOnly Property UserFile As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Info.CompanyName, Info.ProductName, "Presets", "FormatPresets_User.xml")
        End Get
    End Property

    ' The dialogs set up on their first Activated (FormIsLoaded), which FrmFormatSetting interrupts with
    ' DoEvents. Under Xvfb no window manager activates a window, so it is raised here if it has not
    ' come; `act` runs once the setup has ended.
    Friend Shared Sub WhenSetUp(f As Form, act As Action)
        Dim loaded As FieldInfo = f.GetType().GetField("FormIsLoaded", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim ticker As New Timer With {.Interval = 100}
        Dim running As Boolean = False
        AddHandler ticker.Tick,
            Sub()
                If running Then Return
                running = True
                If Not loaded.GetValue(f) Then GetType(Form).GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {EventArgs.Empty})
                If TypeOf f Is FrmFormatSetting AndAlso Not DirectCast(f, FrmFormatSetting).Button_Convert.Enabled Then
                    running = False
                    Return
                End If
                ticker.Dispose()
                act()
            End Sub
        ticker.Start()
    End Sub

    ''' <summary>Clicks a format control of FrmMain. The settings dialog gets `choose`, then Convert
    ''' into a temp folder; FrmNewFormatSetting gets `create`; FrmSearch gets `search`; message boxes
    ''' answer Yes; the trial reminder gets `trial`. Gives back what the settings dialog returned.</summary>
    Private Shared Function UseFormatButton(button As Object, choose As Action(Of FrmFormatSetting),
                                            Optional trial As DialogResult = DialogResult.Cancel,
                                            Optional create As Action(Of FrmNewFormatSetting) = Nothing,
                                            Optional search As Action(Of FrmSearch) = Nothing,
                                            Optional quiet As Boolean = True) As String
        Dim returned As String = Nothing
        Dim shown As List(Of String) = Dialogs.Answering(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(button, {EventArgs.Empty}),
            Sub(f)
                If TypeOf f Is FrmFormatSetting Then
                    Dim dialog As FrmFormatSetting = f
                    WhenSetUp(dialog, Sub()
                                          choose(dialog)
                                          dialog.TextBox_OutputPath.Text = Path.Combine(Media, "out") & Path.DirectorySeparatorChar
                                          dialog.Button_Convert.PerformClick()
                                          returned = dialog.SettingValues
                                      End Sub)
                ElseIf TypeOf f Is FrmNewFormatSetting Then
                    WhenSetUp(f, Sub() create(f))
                ElseIf TypeOf f Is FrmSearch Then
                    WhenSetUp(f, Sub() search(f))
                ElseIf TypeOf f Is FrmTrialReminder Then
                    f.DialogResult = trial
                Else
                    f.DialogResult = DialogResult.Yes
                End If
            End Sub)
        If quiet Then Assert.Empty(shown)
        Return returned
    End Function

    Private Shared Function Titles(dialog As FrmFormatSetting) As List(Of String)
        Return dialog.ComboBox_Preset.Items.Cast(Of Object).Select(Function(item) dialog.ComboBox_Preset.GetItemText(item)).ToList()
    End Function

    Private Shared Function Preset(data As String, value As MediaTools.PresetValue) As String
        Return MediaTools.GetPresetInfo(data, value)
    End Function

    ' Each format button opens the settings dialog at its own presets; the chosen one comes back in
    ' the form the converter reads. Cancel at the trial reminder stores nothing.
    <Theory>
    <InlineData("Button_Output1", "MP3", "mp3")>
    <InlineData("Button_Output2", "WAV", "pcm")>
    <InlineData("Button_Output3", "OGG", "vorbis")>
    <InlineData("Button_Output4", "WMA", "wmav2")>
    <InlineData("Button_Output5", "M4A", "aac")>
    <InlineData("Button_Output6", "AAC", "aac")>
    <InlineData("Button_Output9", "FLAC", "flac")>
    <InlineData("Button_Output7", "M4R", "aac")>
    <InlineData("Button_Output8", "MP3", "mp3")>
    Public Sub FormatButtonChoosesAPresetOfItsFormat(buttonName As String, format As String, codec As String)
        Dim main As FrmMain = StartConverterWithFile()
        Try
            Dim before As String = MainModule.OutputFormatSetting_Current
            Dim listed As List(Of String) = Nothing
            Dim returned As String = UseFormatButton(main.Controls.Find(buttonName, True)(0),
                Sub(dialog)
                    listed = Titles(dialog)
                    dialog.ComboBox_Preset.SelectedIndex = 1
                End Sub)

            Assert.True(listed.Count >= 2)
            Assert.Equal(listed(1), Preset(returned, MediaTools.PresetValue.PRESET_TITLE))
            Assert.Equal(format, Preset(returned, MediaTools.PresetValue.PRESET_FORMAT))
            Assert.Equal(codec, Preset(returned, MediaTools.PresetValue.PRESET_AUDIO_CODEC))
            Assert.Equal("audio", Preset(returned, MediaTools.PresetValue.PRESET_FORMAT_TYPE))
            Assert.Matches("^(1|2)$", Preset(returned, MediaTools.PresetValue.PRESET_AUDIO_CHANNELS))
            Assert.Matches("^(22050|44100|48000)$", Preset(returned, MediaTools.PresetValue.PRESET_AUDIO_SAMPLE_RATE))
            Assert.Matches("^(16|24)$", Preset(returned, MediaTools.PresetValue.PRESET_AUDIO_BITSIZE))
            Assert.Equal(before, MainModule.OutputFormatSetting_Current)
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

    ' PLAYER lists the phone makers and MORE the TV makers; a maker button lists that maker's presets.
    <Theory>
    <InlineData("Button_Output7", "Phone", "Samsung", "SAMSUNG", "Samsung Galaxy")>
    <InlineData("Button_Output8", "TV", "OtherTV", "OTHERTV", "AC3 448kbps")>
    Public Sub DeviceButtonsListMakersAndTheirPresets(buttonName As String, deviceType As String, makerButton As String, maker As String, firstTitle As String)
        Dim main As FrmMain = StartConverterWithFile()
        Try
            Dim listed As List(Of String) = Nothing
            Dim returned As String = UseFormatButton(main.Controls.Find(buttonName, True)(0),
                Sub(dialog)
                    Dim buttons = dialog.FlowLayoutPanel_PresetName.Controls.Cast(Of Control)()
                    Assert.True(buttons.Count() >= 6)
                    CType(buttons.First(Function(b) CStr(b.Tag) = makerButton), Button).PerformClick()
                    listed = Titles(dialog)
                End Sub)

            Assert.StartsWith(firstTitle, listed(0))
            Assert.Equal(deviceType, Preset(returned, MediaTools.PresetValue.PRESET_DEVICE_TYPE))
            Assert.Equal(maker, Preset(returned, MediaTools.PresetValue.PRESET_MAKER))
            Assert.Equal(listed(0), Preset(returned, MediaTools.PresetValue.PRESET_TITLE))
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

    ' Continue at the trial reminder converts with the chosen preset: it becomes the current setting
    ' and the button's slot, and the same button reopens at it.
    <Fact>
    Public Sub ContinueKeepsThePresetForTheButton()
        Dim main As FrmMain = StartConverterWithFile()
        Try
            ' The run that follows is the converter's job; whatever it shows is closed.
            UseFormatButton(main.Button_Output1, Sub(dialog) dialog.ComboBox_Preset.SelectedIndex = 2, DialogResult.Retry, quiet:=False)
            Dim converter As Object = GetType(FrmMain).GetField("Converter", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main)
            Dialogs.Answering(Sub() Dialogs.WaitFor(Function() Not converter.IsBusy(), 30000), Sub(f) f.Close())

            Assert.Equal("MP3 128kbps NORMAL", Preset(MainModule.OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_TITLE))
            Assert.Equal("MP3", Preset(MainModule.OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_FORMAT))
            Assert.Equal("128", Preset(MainModule.OutputFormatSetting_Current, MediaTools.PresetValue.PRESET_AUDIO_BITRATE))
            Assert.Equal(MainModule.OutputFormatSetting_Current, MainModule.OutputFormatSetting_MP3)

            Dim selected As String = Nothing
            UseFormatButton(main.Button_Output1, Sub(dialog) selected = dialog.ComboBox_Preset.Text)
            Assert.Equal("MP3 128kbps NORMAL", selected)
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

    ' A custom preset made from the format table is written to the per-user file (the shipped file
    ' stays as it was), is listed again after a restart, and can be removed there.
    <Fact>
    Public Sub CustomPresetIsKeptPerUserAndRemoved()
        Dim shipped As Byte() = File.ReadAllBytes(ShippedFile)
        Dim userBefore As Byte() = If(File.Exists(UserFile), File.ReadAllBytes(UserFile), Nothing)
        Try
            Dim title As String = "My MP3 " & Guid.NewGuid().ToString("N").Substring(0, 6)
            Dim main As FrmMain = StartConverterWithFile()
            Dim returned As String
            Try
                returned = UseFormatButton(main.Button_Output1, Sub(dialog) dialog.Button_AddPreset.PerformClick(),
                    create:=Sub(f)
                                Assert.Equal("MP3", f.ComboBox_Format.Text)
                                Assert.Equal("mp3", f.ComboBox_AudioCodec.Text)
                                f.TextBox_Title.Text = title
                                f.Button_Save.PerformClick()
                            End Sub)
            Finally
                ConversionTests.Close(main)
            End Try

            Assert.Equal(title, Preset(returned, MediaTools.PresetValue.PRESET_TITLE))
            Assert.Equal("MP3", Preset(returned, MediaTools.PresetValue.PRESET_FORMAT))
            Assert.Equal("mp3", Preset(returned, MediaTools.PresetValue.PRESET_AUDIO_CODEC))
            Assert.Equal("192", Preset(returned, MediaTools.PresetValue.PRESET_AUDIO_BITRATE))
            Assert.Equal(44100, CInt(Val(Preset(returned, MediaTools.PresetValue.PRESET_AUDIO_SAMPLE_RATE))))
            Assert.Equal("2", Preset(returned, MediaTools.PresetValue.PRESET_AUDIO_CHANNELS))
            Assert.Equal(16, CInt(Val(Preset(returned, MediaTools.PresetValue.PRESET_AUDIO_BITSIZE))))
            Assert.Equal(shipped, File.ReadAllBytes(ShippedFile))
            Assert.Contains(title, File.ReadAllText(UserFile))

            ' Restart: the preset is listed again; Remove asks, then drops it from the user file.
            main = StartConverterWithFile()
            Dim listed As List(Of String) = Nothing
            Dim keptOpen As Boolean = False
            Try
                UseFormatButton(main.Button_Output1,
                    Sub(dialog)
                        listed = Titles(dialog)
                        dialog.ComboBox_Preset.SelectedIndex = listed.IndexOf(title)
                        Assert.True(dialog.Button_RemovePreset.Enabled)
                        dialog.Button_RemovePreset.PerformClick()
                        ' With no preset chosen, Convert keeps the dialog open; it needs a chosen one.
                        dialog.Button_Convert.PerformClick()
                        keptOpen = dialog.DialogResult = DialogResult.None
                        dialog.ComboBox_Preset.SelectedIndex = 0
                    End Sub, quiet:=False)
            Finally
                ConversionTests.Close(main)
            End Try

            Assert.Contains(title, listed)
            Assert.True(keptOpen)
            Assert.DoesNotContain(title, File.ReadAllText(UserFile))
            Assert.Equal(shipped, File.ReadAllBytes(ShippedFile))
        Finally
            If userBefore Is Nothing Then File.Delete(UserFile) Else File.WriteAllBytes(UserFile, userBefore)
        End Try
    End Sub

    ' Open folder hands the destination, which the dialog writes with a closing "\", to explorer.exe.
    <Fact>
    Public Sub OpenFolderOpensTheDestination()
        Dim requests As String = ProgramStart.ExplorerRequests()
        AudioConverterPro.My.MySettings.Default.History_SaveMusicFolder = Media
        Dim main As FrmMain = StartConverterWithFile()
        Try
            UseFormatButton(main.Button_Output1, Sub(dialog) dialog.Button_OpenOutput.PerformClick())
            Assert.True(Dialogs.WaitFor(Function() File.Exists(requests), 10000))
            Assert.Equal(Media, File.ReadAllLines(requests).Single())
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

    ' A shipped preset cannot be removed outside AdminMode.
    <Fact>
    Public Sub ShippedPresetCannotBeRemoved()
        Dim main As FrmMain = StartConverterWithFile()
        Try
            Dim removable As Boolean = True
            UseFormatButton(main.Button_Output2, Sub(dialog) removable = dialog.Button_RemovePreset.Enabled)
            Assert.False(removable)
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

    ' More Format: FrmSearch finds devices and formats in DeviceList; the pick opens the settings
    ' dialog at that maker and preset, and the result is a preset the converter reads.
    <Theory>
    <InlineData("roku", "Roku", "MKA", "vorbis", "TV", "ROKU")>
    <InlineData("dolby", "AC3", "AC3", "ac3", "TV", "OTHERTV")>
    <InlineData("iphone ring", "iPhone Ringtone", "M4R", "aac", "Phone", "APPLE IPHONE")>
    <InlineData("lossless", "FLAC", "FLAC", "flac", "Normal", "FLAC")>
    Public Sub SearchFindsADeviceOrFormat(typed As String, found As String, format As String, codec As String, deviceType As String, maker As String)
        Dim main As FrmMain = StartConverterWithFile()
        Try
            Dim shown As New List(Of String)
            Dim returned As String = UseFormatButton(main.Button_Search, Sub(dialog) Return,
                search:=Sub(f)
                            f.TextBox_Search.Text = typed
                            GetType(Control).GetMethod("OnKeyUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.TextBox_Search, {New KeyEventArgs(Keys.G)})
                            Dim buttons = f.FlowLayoutPanel_Found.Controls.Cast(Of Button)()
                            shown.AddRange(buttons.Select(Function(b) b.Text))
                            buttons.First().PerformClick()
                        End Sub)

            Assert.Equal(found, shown(0))
            Assert.StartsWith(found, Preset(returned, MediaTools.PresetValue.PRESET_TITLE), StringComparison.OrdinalIgnoreCase)
            Assert.Equal(format, Preset(returned, MediaTools.PresetValue.PRESET_FORMAT))
            Assert.Equal(codec, Preset(returned, MediaTools.PresetValue.PRESET_AUDIO_CODEC))
            Assert.Equal(deviceType, Preset(returned, MediaTools.PresetValue.PRESET_DEVICE_TYPE))
            Assert.Equal(maker, Preset(returned, MediaTools.PresetValue.PRESET_MAKER))
        Finally
            ConversionTests.Close(main)
        End Try
    End Sub

End Class
