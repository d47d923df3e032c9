Imports System.IO
Imports System.Reflection
Imports AudioConverterPro

' FrmMain's file list (FileListControl) and its commands: select, remove, move, keys, rename, batch
' rename, the row's audio track, re-add, file location, properties and play. Each test adds a 6 s
' MP3 and a 4 s WAV made with ffmpeg through the Add button, then works the list as a user does.
Public Class FileListTests

    Private Shared ReadOnly Media As String = MakeMedia()

    Private Shared Function MakeMedia() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "FileListTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=440:duration=6 """ & Path.Combine(folder, "one.mp3") & """")
        Tool("ffmpeg", "-v error -y -f lavfi -i sine=frequency=660:duration=4 """ & Path.Combine(folder, "two.wav") & """")
        Return folder
    End Function

    Private Shared ReadOnly Property List As FileListControl
        Get
            Return MainModule.FileList
        End Get
    End Property

    ' The program's folder is its working folder (explorer.exe stand-in); StartConverter links Tools/mplayer.exe there.
    Private Shared Function StartWithTwoFiles() As FrmMain
        Dim programFolder As String = Path.GetDirectoryName(GetType(FrmMain).Assembly.Location)
        Environment.CurrentDirectory = programFolder
        AudioConverterPro.My.MySettings.Default.History_OpenAudioFolder = Media
        Dim main As FrmMain = ProgramStart.StartConverter()
        Assert.Empty(Dialogs.Answering(Sub() main.Button_AddMusic.PerformClick(), Sub(f) Dialogs.Accept(f, """one.mp3"" ""two.wav""")))
        Assert.True(Dialogs.WaitFor(Function() List.Count() = 2, 20000))
        Return main
    End Function

    Private Shared Function Titles() As String()
        Return Enumerable.Range(0, List.Count()).Select(Function(r) List.GetTitle(r)).ToArray()
    End Function

    ' A row part (FilePanelTitle, FilePanelMoveDown, ...) of a row.
    Friend Shared Function Part(Of T As Control)(name As String, row As Integer) As T
        Dim parts As Object = GetType(FileListControl).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(List)
        Return CType(CType(parts, CollectionBase).GetType().GetProperty("Item").GetValue(parts, {row}), T)
    End Function

    ' Raises a control's own event (OnClick, OnMouseUp, OnDoubleClick, OnKeyDown) as the user's action does.
    Private Shared Sub Raise(target As Control, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
        Application.DoEvents()
    End Sub

    ' A right click on a row opens the file list's context menu for that row.
    Private Shared Sub RightClick(main As FrmMain, row As Integer)
        Raise(Part(Of Panel)("FilePanelRow", row), "OnClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        main.ContextMenu_FileList.Close()
    End Sub

    <Fact>
    Public Sub SelectRemoveAndRemoveAll()
        Dim main As FrmMain = StartWithTwoFiles()
        Try
            Raise(Part(Of Panel)("FilePanelRow", 0), "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Assert.True(List.Selected(0)) : Assert.False(List.Selected(1))
            ' Select all keeps the row already selected.
            main.SelectAllMenuItem.PerformClick()
            Assert.Equal(2, List.GetTotalSelected())
            main.SelectNoneMenuItem.PerformClick()
            Assert.Equal(0, List.GetTotalSelected())
            main.SelectAllMenuItem.PerformClick()
            Assert.Equal(2, List.GetTotalSelected())
            main.SelectNoneMenuItem.PerformClick()
            Assert.Equal(0, List.GetTotalSelected())
            ' Edit › Remove with nothing selected removes the last row.
            main.RemoveMenuItem.PerformClick()
            Assert.Equal({"one.mp3"}, Titles())
            main.RemoveAllMenuItem.PerformClick()
            Assert.Equal(0, List.Count())
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RowRemoveIconAndContextRemove()
        Dim main As FrmMain = StartWithTwoFiles()
        Try
            Raise(Part(Of PictureBox)("FilePanelRemove", 0), "OnMouseEnter", EventArgs.Empty)
            Raise(Part(Of PictureBox)("FilePanelRemove", 0), "OnClick", EventArgs.Empty)
            Assert.Equal({"two.wav"}, Titles())
            RightClick(main, 0)
            main.StripMenu_Remove.PerformClick()
            Assert.Equal(0, List.Count())
            ' The Remove All button on an empty list does nothing.
            main.Button_FileListRemoveAll.PerformClick()
            Assert.Equal(0, List.Count())
        Finally
            main.Close()
        End Try
    End Sub

    ' The row arrows swap a row with its neighbour; at the ends of the list nothing moves.
    <Fact>
    Public Sub MoveUpAndDown()
        Dim main As FrmMain = StartWithTwoFiles()
        Try
            Dim data0 As String = List.GetFileData(0)
            Raise(Part(Of PictureBox)("FilePanelMoveUp", 0), "OnClick", EventArgs.Empty)
            Raise(Part(Of PictureBox)("FilePanelMoveDown", 1), "OnClick", EventArgs.Empty)
            Assert.Equal({"one.mp3", "two.wav"}, Titles())
            Raise(Part(Of PictureBox)("FilePanelMoveDown", 0), "OnClick", EventArgs.Empty)
            Assert.Equal({"two.wav", "one.mp3"}, Titles())
            Assert.Equal(data0, List.GetFileData(1))
            Assert.True(List.Selected(1))
            Raise(Part(Of PictureBox)("FilePanelMoveUp", 1), "OnClick", EventArgs.Empty)
            Assert.Equal({"one.mp3", "two.wav"}, Titles())
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub KeyboardNavigation()
        Dim main As FrmMain = StartWithTwoFiles()
        Try
            Dim press = Sub(k As Keys) Raise(main, "OnKeyDown", New KeyEventArgs(k))
            press(Keys.End) : Assert.True(List.Selected(1)) : Assert.False(List.Selected(0))
            press(Keys.Up) : Assert.True(List.Selected(0)) : Assert.False(List.Selected(1))
            press(Keys.Up) : Assert.True(List.Selected(0))
            press(Keys.Down) : Assert.True(List.Selected(1))
            press(Keys.Home) : Assert.True(List.Selected(0))
            press(Keys.Escape) : Assert.Equal(0, List.GetTotalSelected())
        Finally
            main.Close()
        End Try
    End Sub

    ' F2 (Edit › Rename) opens the box for the clicked row, a double click on a title opens it too;
    ' Enter keeps the extension, a blank name is not taken.
    <Fact>
    Public Sub RenameOneItem()
        Dim main As FrmMain = StartWithTwoFiles()
        Try
            Raise(Part(Of Panel)("FilePanelRow", 1), "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            main.RenameMenuItem.PerformClick()
            Dim box As TextBox = Part(Of TextBox)("FilePanelTitleTextBox", 1)
            Assert.True(box.Visible) : Assert.Equal("two", box.Text)
            Assert.False(main.RemoveMenuItem.Enabled)
            box.Text = "  "
            Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.True(box.Visible)
            box.Text = "second"
            Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.False(box.Visible) : Assert.True(main.RemoveMenuItem.Enabled)
            Assert.Equal({"one.mp3", "second.wav"}, Titles())

            Raise(Part(Of Label)("FilePanelTitle", 0), "OnDoubleClick", EventArgs.Empty)
            Part(Of TextBox)("FilePanelTitleTextBox", 0).Text = "first"
            Raise(Part(Of TextBox)("FilePanelTitleTextBox", 0), "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal({"first.mp3", "second.wav"}, Titles())
            ' The context menu's Rename opens the box of the right-clicked row.
            RightClick(main, 1)
            main.StripMenu_Rename.PerformClick()
            Assert.True(Part(Of TextBox)("FilePanelTitleTextBox", 1).Visible)
        Finally
            main.Close()
        End Try
    End Sub

    ' Rename All: case changes keep (or recase) the extension, numbers count up from the start
    ' value, text goes before/after the name, replace works on the base name only, Reset All gives
    ' back the file names (not checked here: the rows' data has no ID_FILENAME line yet).
    <Fact>
    Public Sub RenameAll()
        Dim main As FrmMain = StartWithTwoFiles()
        Try
            main.StripMenu_UPPERCASE.PerformClick() : Assert.Equal({"ONE.mp3", "TWO.wav"}, Titles())
            main.StripMenu_Lowercase.PerformClick() : Assert.Equal({"one.mp3", "two.wav"}, Titles())
            main.StripMenu_SentenceCase.PerformClick() : Assert.Equal({"One.mp3", "Two.wav"}, Titles())
            Dim typed = Function(text As String) CType(Sub(f As Form)
                                                           CType(f, FrmRename).Txt_Input.Text = text
                                                           Dialogs.WaitFor(Function() CType(f, FrmRename).Cmd_OK.Enabled, 3000)
                                                           CType(f, FrmRename).Cmd_OK.PerformClick()
                                                       End Sub, Action(Of Form))
            Dialogs.Answering(Sub() main.StripMenu_Numbers123.PerformClick(), typed("7"))
            Assert.Equal({"7.mp3", "8.wav"}, Titles())
            Dialogs.Answering(Sub() main.StripMenu_AddBeforeName.PerformClick(), typed("Track"))
            Dialogs.Answering(Sub() main.StripMenu_AddAfterName.PerformClick(), typed("x"))
            Assert.Equal({"Track7x.mp3", "Track8x.wav"}, Titles())
            Dialogs.Answering(Sub() main.StripMenu_Replace.PerformClick(), Sub(f)
                                                                                 CType(f, FrmReplace).Txt_Find.Text = "TRACK"
                                                                                 CType(f, FrmReplace).Txt_Replace.Text = "Song-"
                                                                                 Dialogs.WaitFor(Function() CType(f, FrmReplace).Cmd_Replace.Enabled, 3000)
                                                                                 CType(f, FrmReplace).Cmd_Replace.PerformClick()
                                                                             End Sub)
            Assert.Equal({"Song-7x.mp3", "Song-8x.wav"}, Titles())
            ' Cancel changes nothing.
            Dialogs.Answering(Sub() main.StripMenu_AddBeforeName.PerformClick(), Sub(f) CType(f, FrmRename).Cmd_Cancel.PerformClick())
            Assert.Equal({"Song-7x.mp3", "Song-8x.wav"}, Titles())
        Finally
            main.Close()
        End Try
    End Sub

    ' "Browse..." in the row's audio list takes an audio file as the row's added track; cancel goes
    ' back to the first entry.
    <Fact>
    Public Sub BrowseAddsAnAudioTrack()
        Dim main As FrmMain = StartWithTwoFiles()
        Try
            Dim combo As ComboBox = Part(Of ComboBox)("FilePanelAudio", 0)
            Dim browse As Integer = combo.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString = "Browse...")
            Assert.True(browse > 0)
            Dialogs.Answering(Sub() combo.SelectedIndex = browse, Sub(f) Dialogs.AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Cancel").PerformClick())
            Assert.Equal(0, combo.SelectedIndex)
            Dialogs.Answering(Sub() combo.SelectedIndex = browse, Sub(f) Dialogs.Accept(f, "two.wav"))
            Assert.Equal("two.wav", combo.SelectedItem.ToString)
            Assert.Equal(FileListControl.AudioTrack_Audio, List.SelectedAudio(0))
            ' A second file replaces the first added track.
            Dialogs.Answering(Sub() combo.SelectedIndex = combo.Items.Count - 1, Sub(f) Dialogs.Accept(f, "one.mp3"))
            Assert.Equal(1, combo.Items.Cast(Of FileListControl.MyList).Count(Function(i) i.ItemData = FileListControl.AudioTrack_Audio))
            Assert.Equal("one.mp3", combo.SelectedItem.ToString)
        Finally
            main.Close()
        End Try
    End Sub

    ' Edit › Duplicate and the context menu's Duplicate add the row's original file again.
    <Fact>
    Public Sub DuplicateReAddsTheOriginalFile()
        Dim main As FrmMain = StartWithTwoFiles()
        Try
            RightClick(main, 1)
            Dialogs.Answering(Sub() main.StripMenu_Duplicate.PerformClick(), Sub(f) Dialogs.Accept(f))
            Assert.True(Dialogs.WaitFor(Function() List.Count() = 3, 20000))
            Assert.Equal({"one.mp3", "two.wav", "two.wav"}, Titles())
            Raise(Part(Of Panel)("FilePanelRow", 0), "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Dialogs.Answering(Sub() main.DuplicateMenuItem.PerformClick(), Sub(f) Dialogs.Accept(f))
            Assert.True(Dialogs.WaitFor(Function() List.Count() = 4, 20000))
            Assert.Equal("one.mp3", List.GetTitle(3))
        Finally
            main.Close()
        End Try
    End Sub

    ' "Open file location" hands "/select, <file>" to explorer.exe (the stand-in next to the exe).
    <Fact>
    Public Sub OpenFileLocation()
        Dim main As FrmMain = StartWithTwoFiles()
        Dim requests As String = Path.Combine(Environment.CurrentDirectory, "explorer-requests.txt")
        File.Delete(requests)
        Try
            RightClick(main, 0)
            main.StripMenu_OpenFileLocation.PerformClick()
            Assert.True(Dialogs.WaitFor(Function() File.Exists(requests), 10000))
            Assert.Equal("/select, " & Path.Combine(Media, "one.mp3"), File.ReadAllLines(requests).Single())
        Finally
            main.Close()
        End Try
    End Sub

    ' A click on a row's info line shows FrmProperties for that row; File › Properties shows it too.
    <Fact>
    Public Sub PropertiesOfAnItem()
        Dim main As FrmMain = StartWithTwoFiles()
        Try
            Dim lines As New Dictionary(Of String, String)
            Dim read = Sub(f As Form)
                           For Each item As ListViewItem In Dialogs.AllControls(f).OfType(Of ListView)().Single().Items
                               lines(item.Text) = item.SubItems(1).Text
                           Next
                           lines("title") = f.Text
                           f.Close()
                       End Sub
            Dialogs.Answering(Sub() Raise(Part(Of Label)("FilePanelInfo", 1), "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)), read)
            Assert.Equal("two.wav", lines("title"))
            Assert.Equal(Media, lines(AudioConverterPro.My.Resources.GlobalString.FrmProperties_ShowInfo_FolderPath))
            Assert.Equal("00:00:04", lines(AudioConverterPro.My.Resources.GlobalString.FrmProperties_ShowInfo_Length))
            Assert.Equal("44100", lines(AudioConverterPro.My.Resources.GlobalString.FrmProperties_ShowInfo_SampleRate))
            Dialogs.Answering(Sub() main.PropertiesMenu.PerformClick(), read)
            Assert.Equal("two.wav", lines("title"))
        Finally
            main.Close()
        End Try
    End Sub

    ' A click on a row's picture plays it in FrmPlayer through Tools/mplayer.exe; closing stops it.
    <Fact>
    Public Sub PlayAnItem()
        Dim main As FrmMain = StartWithTwoFiles()
        Try
            Dim player As PlayerControl = Nothing
            Dim args As String = ""
            Dim watch = Sub(f As Form)
                            player = CType(f.GetType().GetField("Player", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), PlayerControl)
                            Dialogs.WaitFor(Function() False, 1500)
                            Assert.Equal(PlayerControl.PlayStatus.Playing, player.Status)
                            Assert.False(player.HasExited())
                            args = player.GetParameters()
                            f.Close()
                        End Sub
            Dialogs.Answering(Sub() Raise(Part(Of PictureBox)("FilePanelScreenShot", 0), "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)), watch)
            Assert.Contains("-ao null -slave", args)
            Assert.EndsWith("""" & Path.Combine(Media, "one.mp3") & """", args)
            Assert.True(player.HasExited())
            ' Edit › Play plays the selected row.
            RightClick(main, 1)
            Dialogs.Answering(Sub() main.PlayMenuItem.PerformClick(), watch)
            Assert.EndsWith("""" & Path.Combine(Media, "two.wav") & """", args)
        Finally
            main.Close()
        End Try
    End Sub

End Class
