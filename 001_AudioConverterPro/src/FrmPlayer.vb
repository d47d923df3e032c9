''' <summary>
''' Plays the file list row FileList_SelectedItemIndex through a PlayerControl drawing into the
''' canvas, with the row's selected audio track. Play starts when the window is shown and stops
''' when it is hidden or closed.
''' </summary>
Public Class FrmPlayer
    Inherits Form

    Private WithEvents PlayCanvas As PictureBox
    Private WithEvents Panel_Buttons As FlowLayoutPanel
    Private WithEvents Button_PlayPause As Button
    Private WithEvents Button_Stop As Button
    Private Player As PlayerControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        PlayCanvas = New PictureBox With {.Dock = DockStyle.Fill, .BackColor = Color.Black, .SizeMode = PictureBoxSizeMode.Zoom}
        Button_PlayPause = New Button With {.Size = New Size(40, 32), .FlatStyle = FlatStyle.Flat, .BackgroundImageLayout = ImageLayout.Center}
        Button_Stop = New Button With {.Size = New Size(40, 32), .FlatStyle = FlatStyle.Flat, .BackgroundImageLayout = ImageLayout.Center,
                                       .BackgroundImage = My.Resources.canvas_stop}
        Panel_Buttons = New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .Padding = New Padding(4)}
        Panel_Buttons.Controls.AddRange(New Control() {Button_PlayPause, Button_Stop})
        Controls.Add(PlayCanvas)
        Controls.Add(Panel_Buttons)
        ClientSize = New Size(640, 400)
        MinimizeBox = False
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
    End Sub

    Protected Overrides Sub OnVisibleChanged(e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Visible Then StartPlaying() Else StopPlaying()
    End Sub

    Private Sub StartPlaying()
        Try
            Dim Row As Integer = CInt(FileList_SelectedItemIndex)
            If FileList Is Nothing OrElse Row < 0 OrElse Row >= FileList.Count() Then Exit Sub
            Text = FileList.GetTitle(Row)
            Dim MediaData As String = FileList.GetFileData(Row)
            ' Audio files show the row's picture while they play.
            PlayCanvas.BackgroundImage = If(MediaTools.GetMediaType(MediaData) = MediaTools.m_MediaType.MediaType_AUDIO, FileList.GetScreenShot(Row), Nothing)
            PlayCanvas.BackgroundImageLayout = ImageLayout.Zoom
            Player = New PlayerControl(PlayCanvas)
            If Player.Load(MediaData) Then
                ' Debian's mplayer has no Windows sound driver; the null output keeps it playing on any machine.
                Player.AudioOutputDriver = PlayerControl.AudioDrivers.Null
                Player.SelectAudio = FileList.SelectedAudio(Row)
                Player.Play("", "")
                ' Reads the player's output (position lines) so its pipe never fills up.
                Dim Playing As PlayerControl = Player
                Threading.Tasks.Task.Run(Sub()
                                             Do Until Playing.HasExited()
                                                 Playing.GetCurrentPos()
                                             Loop
                                         End Sub)
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmPlayer.StartPlaying)", LogsSection.ErrorMsg)
        End Try
        ShowPlayState()
    End Sub

    Private Sub StopPlaying()
        If Player Is Nothing Then Exit Sub
        Player.StopPlayer()
        Player.Dispose()
        Player = Nothing
    End Sub

    Private Sub ShowPlayState()
        Dim IsPlaying As Boolean = Player IsNot Nothing AndAlso Player.Status = PlayerControl.PlayStatus.Playing
        Button_PlayPause.BackgroundImage = If(IsPlaying, My.Resources.edit_player_pause, My.Resources.edit_player_play)
    End Sub

    Private Sub Button_PlayPause_Click(sender As Object, e As EventArgs) Handles Button_PlayPause.Click
        ' A stopped player is loaded again, because its process has ended.
        If Player Is Nothing OrElse Player.Status = PlayerControl.PlayStatus.Stopped Then
            StopPlaying()
            StartPlaying()
        Else
            Player.Pause()
        End If
        ShowPlayState()
    End Sub

    Private Sub Button_Stop_Click(sender As Object, e As EventArgs) Handles Button_Stop.Click
        If Player IsNot Nothing Then Player.StopPlayer()
        ShowPlayState()
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        StopPlaying()
        MyBase.OnFormClosed(e)
    End Sub
End Class
