' Runs the Add URL dialog: it gets a video's file list through a DownloadControl, downloads each
' entry into a temp folder and hands the finished files to MediaTools. StartDownload checks
' connectivity and licensing, asks the control for file names and keeps them in PlayList, then
' starts the item at PlayListIndex. Download_Completed imports that item and calls StartDownload
' again with the next index until PlayListTotal is reached. FormElementsStatus moves the controls
' between Idle, Analyzing, Downloading and Updating, and the button Tag it sets decides whether a
' click starts or cancels. DownloadIsCancelled, set when the form closes mid-download, keeps late
' handlers away from the UI.
Imports System.IO

Public Class FrmDownload
    '------------------------------------------------------------------------------------------
    Private Download As DownloadControl
    '------------------------------------------------------------------------------------------
    Dim DownloadIsCancelled As Boolean = False
    ''' <summary>
    ''' Full temp-folder path of the item being downloaded; Download_Completed swaps its extension
    ''' to find the file that actually arrived.
    ''' </summary>
    Dim DownloadFileName As String = ""
    Dim TrialTotalDownload As Integer = 5
    ''' <summary>
    ''' Only the Updating state sets this, and FormClosing then cancels every close request.
    ''' </summary>
    Dim DoNotCloseForm As Boolean = False
    '------------------------------------------------------------------------------------------
    Dim PlayList As String
    ''' <summary>
    ''' Zero-based position of the current item within PlayList; labels show it plus one.
    ''' </summary>
    Dim PlayListIndex As Integer = 0
    ''' <summary>
    ''' Number of names in PlayList; 1 selects the plain single-file label texts, anything higher
    ''' selects the playlist texts.
    ''' </summary>
    Dim PlayListTotal As Integer = 0
    '------------------------------------------------------------------------------------------
    Enum FormStatus
        Idle = 0
        Downloading = 1
        Analyzing = 2
        Updating = 3
    End Enum
    '------------------------------------------------------------------------------------------
    Private Sub FormElementsStatus(Status As FormStatus)
        ' Every state sets DoNotCloseForm and the URL box's Enabled flag, so switching state also
        ' resets them. Failures here are swallowed so a UI update can never abort the calling
        ' download step.
        Try
            Select Case Status
                Case FormStatus.Idle
                    ' The link-check timer runs only while idle, so it cannot re-enable the button
                    ' during analysis or download.
                    Timer_CheckLink.Enabled = True
                    '------------------------------------------------------------------------------------------
                    Label_Percent.Text = ""
                    Label_Percent.Visible = False
                    ProgressBar_Download.Visible = False
                    Button_Download.Text = My.Resources.GlobalString.FrmDownload_FrmDownload_Load_Download
                    ' The Tag, not the localized Text, is what Button_Download_Click switches on.
                    Button_Download.Tag = "Download"
                    Button_Download.Image = My.Resources.Add_URL_Download
                    Button_Download.Enabled = True
                    TextBox_URL.Enabled = True
                    DoNotCloseForm = False
                    '--

                Case FormStatus.Downloading
                    Timer_CheckLink.Enabled = False
                    ' Label reads e.g. "#3 of 5 : 0 %" for PlayListIndex 2 of 5 items.
                    If PlayListTotal = 1 Then
                        Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_Downloading & " 0 %"
                    Else
                        Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_DownloadingPlaylist & " #" &
                            (PlayListIndex + 1.ToString) & " of " & PlayListTotal.ToString & " :  0 %"
                    End If
                    Label_Percent.Visible = True
                    ProgressBar_Download.Value = 0
                    ' Analyzing and Updating leave the bar in Marquee style, so it is put back to
                    ' Blocks for percentage display.
                    ProgressBar_Download.Style = ProgressBarStyle.Blocks
                    ProgressBar_Download.Visible = True
                    Button_Download.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
                    Button_Download.Tag = "Cancel"
                    Button_Download.Image = My.Resources.Add_URL_Cancel
                    Button_Download.Enabled = True
                    TextBox_URL.Enabled = False
                    DoNotCloseForm = False
                    '--

                Case FormStatus.Analyzing
                    Timer_CheckLink.Enabled = False
                    Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_Analyzing
                    Label_Percent.Visible = True
                    ProgressBar_Download.MarqueeAnimationSpeed = 30
                    ProgressBar_Download.Style = ProgressBarStyle.Marquee
                    ProgressBar_Download.Visible = True
                    ' The button stays disabled while analyzing, so no cancel is possible until
                    ' the download itself starts.
                    Button_Download.Enabled = False
                    TextBox_URL.Enabled = False
                    DoNotCloseForm = False
                    '--

                Case FormStatus.Updating
                    Timer_CheckLink.Enabled = False
                    Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_Updating
                    Label_Percent.Visible = True
                    ProgressBar_Download.MarqueeAnimationSpeed = 30
                    ProgressBar_Download.Style = ProgressBarStyle.Marquee
                    ProgressBar_Download.Visible = True
                    Button_Download.Enabled = False
                    TextBox_URL.Enabled = False
                    DoNotCloseForm = True

            End Select

        Catch
        End Try
    End Sub
    '------------------------------------------------------------------------------------------
    Private Function CheckInternetConnection() As Boolean
        ' Only WebException is caught here; any other failure reaches the caller's own handler.
        Try
            Dim Url As String = My.Settings.URL_Home
            ' The request may fail with "Could not create SSL/TLS secure channel" while
            ' handshaking with the server; enabling TLS 1.2 avoids this.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Dim Request As System.Net.WebRequest = System.Net.WebRequest.Create(Url)
            ' Getting any response at all counts as connected; the response body is never read.
            Dim Response As System.Net.WebResponse = Request.GetResponse()
            Response.Close()

        Catch ex As Net.WebException
            LogsForm_Add(ex.Message & " : ", LogsSection.ErrorMsg)
            Return False
        End Try
        Return True
    End Function
    '------------------------------------------------------------------------------------------
    Private Sub Button_Download_Click(sender As Object, e As EventArgs) Handles Button_Download.Click
        Try
            ' Late-bound read of the Tag set by FormElementsStatus: "Download" or "Cancel".
            Select Case sender.Tag
                Case "Download"
                    StartDownload()

                Case "Cancel"
                    ' Passing False, as FormClosing does too, the control is asked to stop the
                    ' running transfer.
                    Download.Cancel(False)
                    FormElementsStatus(FormStatus.Idle)
                    ' Disposing closes the dialog; a later Download_Completed with Cancelled set
                    ' does nothing. (Mono frees the window below a modal dialog only when the dialog
                    ' is closed, not when it is only disposed.)
                    Me.Close()
                    Me.Dispose()
            End Select

        Catch Ex As Exception
            ' After the form has started closing, skip resetting controls that may already be
            ' disposed.
            If DownloadIsCancelled = False Then
                FormElementsStatus(FormStatus.Idle)
            End If

            MessageBox.Show(Ex.Message, "Something went wrong", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LogsForm_Add(Ex.Message & " : ", LogsSection.ErrorMsg)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub StartDownload(Optional StartAt As Integer = 0)
        ' Callers pass 0 for a fresh request; Download_Completed passes the next playlist index to
        ' continue an existing list.
        Try
            If CheckInternetConnection() = False Then
                If DownloadIsCancelled = False Then FormElementsStatus(FormStatus.Idle)
                MessageBox.Show(My.Resources.GlobalString.FrmDownload_StartDownload_YouNeedToBeConnectedToTheInternet, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The trial reminder appears only for fresh requests, so an unlicensed playlist is not
            ' interrupted between items.
            If Not AudioConverterPro.Activate.App_IsActivated = AudioConverterPro.Activate.LicenseReportType.Activated And StartAt = 0 Then
                Dim TrialStatus As DialogResult = New FrmTrialReminder().ShowDialog(Me)
                ' OK opens activation and proceeds only if activation then succeeds; Cancel stops;
                ' any other result carries on as a trial download.
                If Not TrialStatus = Windows.Forms.DialogResult.OK Then
                    If TrialStatus = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                Else
                    My.Forms.FrmActivate.ShowDialog(Me)
                    If Not AudioConverterPro.Activate.IsAppActivated() = AudioConverterPro.Activate.LicenseReportType.Activated Then
                        Exit Sub
                    End If
                End If
            End If

            Dim URL As String = TextBox_URL.Text
            Dim DownloadSaveTo As String = ""

            '------------------------------------------------------------------------ [ PlayList ] ----
            If StartAt = 0 Then PlayList = ""
            ' Because a fresh request clears PlayList first, the URL is always analyzed again on
            ' StartAt 0.
            If PlayList = "" Then
                FormElementsStatus(FormStatus.Analyzing)

                ' youtube-dl prints one file name a line; the list below is read as names each ended by "[-]".
                PlayList = Replace(Download.GetInfo(DownloadControl.DownloadInfo.FileName, URL, DownloadSaveTo), vbLf, "[-]")
                '------------------------------------------------------------------------------------------
                Dim SplitPlayList() As String = Split(PlayList, "[-]")

                ' An empty first element means no names came back, so the URL could not be
                ' resolved.
                If Not Trim(SplitPlayList(0)) = "" Then
                    PlayListTotal = SplitPlayList.Count - 1
                    PlayListIndex = 0
                Else
                    If DownloadIsCancelled = False Then
                        FormElementsStatus(FormStatus.Idle)
                        MessageBox.Show(My.Resources.GlobalString.FrmDownload_StartDownload_FailedToObtainVideoInformation, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        LogsForm_Add("Failed to obtain video information : " & URL & " : ", LogsSection.ErrorMsg)
                        TextBox_URL.SelectAll()
                        TextBox_URL.Focus()
                        PlayList = ""
                        PlayListTotal = 0
                        PlayListIndex = 0
                    End If
                    Exit Sub
                End If
            End If

            ' The form may have been closed while the file information was being fetched; then
            ' nothing new is started.
            If DownloadIsCancelled = True Then Exit Sub
            '------------------------------------------------------------------------------------------
            Dim PlayListFiles() As String = Split(PlayList, "[-]")

            ' Continuing a playlist takes the index from the caller; a fresh request keeps the 0
            ' set during analysis.
            If StartAt <> 0 Then
                PlayListIndex = StartAt
            End If

            ' Every "[/]" in the reported name becomes "-" before the name is used as a file name.
            Dim FileName As String = Replace(PlayListFiles(PlayListIndex), "[/]", "-", 1, -1, CompareMethod.Text)
            If Trim(FileName) = "" Then Exit Sub
            '-----------------------------------------------------------------
            Dim TempFolderFiles As String = Path.Combine(Path.GetTempPath(), My.Settings.TempFolder)

            ' The temp subfolder is created on first use and reused for every later item.
            If Not My.Computer.FileSystem.DirectoryExists(TempFolderFiles) Then My.Computer.FileSystem.CreateDirectory(TempFolderFiles)

            DownloadFileName = Path.Combine(TempFolderFiles, FileName)

            ' A single item is started with an empty playlist argument; otherwise the item's
            ' position counted from one is passed, e.g. PlayListIndex 2 gives 3.
            If PlayListTotal = 1 Then
                Download.Start(URL, DownloadFileName, DownloadSaveTo, "")
            Else
                Download.Start(URL, DownloadFileName, DownloadSaveTo,
                               PlayListIndex + 1.ToString)
            End If

            ' Controls switch to Downloading only after Start returns, so a failing Start leaves
            ' the Catch to reset them to Idle.
            FormElementsStatus(FormStatus.Downloading)
            '------------------------------------------------------------------------------------------

        Catch Ex As Exception
            If DownloadIsCancelled = False Then
                FormElementsStatus(FormStatus.Idle)
                MessageBox.Show(Ex.Message, "Something went wrong", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LogsForm_Add(Ex.Message & vbNewLine, LogsSection.ErrorMsg)
            End If
        End Try
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub FrmDownload_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' While Updating, closing is refused outright, including Escape and the window's close
            ' button.
            If DoNotCloseForm = True Then
                e.Cancel = True
            Else
                ' A busy download is cancelled and the form disposed; an idle form closes normally
                ' without disposal.
                If Download.IsBusy = True Then
                    ' Suppresses UI updates and message boxes in handlers that run after this point.
                    ' (An idle dialog is only hidden and shown again by the next Add URL.)
                    DownloadIsCancelled = True
                    Download.Cancel(False)
                    Timer_CheckLink.Enabled = False
                    Me.Dispose()
                End If
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " : ", LogsSection.ErrorMsg)
        End Try
    End Sub
    '-----------------------------------------------------------------------------------------------
    Private Sub FrmDownload_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Routes through FormClosing, so Escape follows the same cancel and Updating rules as the
        ' close button.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub FrmDownload_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' A new DownloadControl is created for each load, and the form's three handlers are
            ' attached to it before any download can start.
            Download = New DownloadControl()
            AddHandler Download.Download_Progress, AddressOf Download_ProgressChanged
            AddHandler Download.Download_Completed, AddressOf Download_Completed
            AddHandler Download.Download_Log, AddressOf Download_Log
            '------------------------------------------------------------------------------------------
            If InStr(Clipboard.GetText, "youtube.com", CompareMethod.Text) <> 0 Or InStr(Clipboard.GetText, "youtu.be", CompareMethod.Text) <> 0 Then
                TextBox_URL.Text = Clipboard.GetText
                Label_Example.Visible = False
            End If
            '------------------------------------------------------------------------------------------
            FormElementsStatus(FormStatus.Idle)
            '------------------------------------------------------------------------------------------
            Me.Text = My.Resources.GlobalString.FrmDownload_FrmDownload_Load_AddURL
            Button_Download.Text = My.Resources.GlobalString.FrmDownload_FrmDownload_Load_Download
            Label_URL.Text = My.Resources.GlobalString.FrmDownload_FrmDownload_Load_EnterTheURLOfTheVideoYouWantToDownload
            '------------------------------------------------------------------------------------------
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "Something went wrong", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LogsForm_Add(Ex.Message & " : ", LogsSection.ErrorMsg)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub Download_Log(LogString As String)
        Try
            LogsForm_Add(LogString, LogsSection.DownloadLog)
        Catch ex As Exception
        End Try
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub Download_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            ' A cancelled run imports nothing and does not advance the playlist.
            If e.Cancelled Then
                Exit Sub
            End If
            '---------------------------------------
            If PlayListTotal = 1 Then
                Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_Downloading & " 100 %"
            Else
                Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_DownloadingPlaylist & " #" &
                    (PlayListIndex + 1.ToString) & " of " & PlayListTotal.ToString & " :  100 %"
            End If

            ProgressBar_Download.Value = 100

            ' The downloaded file may carry any of these extensions, so each candidate is tried in
            ' turn.
            Dim FileExtensions() As String = Split(".m4a|.webm|.mp4|.mp3", "|", -1, CompareMethod.Text)
            Dim PlayListFile As String
            Dim ExtensionsCount As Integer = UBound(FileExtensions)

            For ExtensionIndex As Integer = 0 To ExtensionsCount
                ' The extension of DownloadFileName is replaced by the candidate, e.g. "song.webm"
                ' becomes "song.m4a", then "song.mp4", and so on.
                PlayListFile = Replace(DownloadFileName, IO.Path.GetExtension(DownloadFileName), FileExtensions(ExtensionIndex))
                '-----------------------------------------------------------------
                If My.Computer.FileSystem.FileExists(PlayListFile) Then
                    ' Split turns the single path into the array AddFile expects; a path without
                    ' the "<{|}>" marker yields one element.
                    MediaTools.AddFile(Split(PlayListFile, "<{|}>", -1, CompareMethod.Text), True)
                End If
                '-----------------------------------------------------------------
            Next
            '---------------------------------------
            ' If there are more files in the playlist..
            If PlayListIndex + 1 < PlayListTotal Then
                ' The next item reuses the stored PlayList; a non-zero StartAt skips both
                ' re-analysis and the trial reminder.
                PlayListIndex += 1
                StartDownload(PlayListIndex)
                Exit Sub
            End If

            '----- COMPLETED -----
            FormElementsStatus(FormStatus.Idle)

            Me.Close() ' (as on Cancel: Mono frees the windows below the modal dialog only on close)
            ' Disposing after the last item ends the dialog, and a new dialog is needed for the
            ' next URL.
            Me.Dispose()
            '------------------------------------------------------------------
        Catch ex As Exception
            LogsForm_Add(ex.Message & " : ", LogsSection.ErrorMsg)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub Download_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs)
        Try
            Dim ProgressPercentage As Integer = e.ProgressPercentage

            ' Reported values are clamped, e.g. 105 shows as 100 and -3 as 0, so the bar is never
            ' set outside 0 to 100.
            If ProgressPercentage < 0 Then
                ProgressPercentage = 0

            ElseIf ProgressPercentage > 100 Then
                ProgressPercentage = 100

            End If

            ProgressBar_Download.Value = ProgressPercentage

            If PlayListTotal = 1 Then
                Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_Downloading _
                                      & " " & ProgressPercentage.ToString & " %"
            Else
                ' Uses the same "#n of total" wording as FormElementsStatus and
                ' Download_Completed, so the label keeps its form while the percentage changes.
                Label_Percent.Text = My.Resources.GlobalString.FrmDownload_FormElementsStatus_DownloadingPlaylist & " #" & (PlayListIndex + 1.ToString) &
                                     " of " & PlayListTotal.ToString & " :  " & ProgressPercentage.ToString & " %"
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & " : ", LogsSection.ErrorMsg)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub Timer_CheckLink_Tick(sender As Object, e As System.EventArgs) Handles Timer_CheckLink.Tick
        Try
            ' The button and the example hint change only when the text box goes from empty to
            ' filled or back, not on every tick.
            If Trim(TextBox_URL.Text) = "" And Button_Download.Enabled = True Then
                Button_Download.Enabled = False
                Label_Example.Visible = True

            ElseIf Trim(TextBox_URL.Text) <> "" And Button_Download.Enabled = False Then
                Button_Download.Enabled = True
                Label_Example.Visible = False
            End If

        Catch Ex As Exception
            LogsForm_Add(Ex.Message & " : ", LogsSection.ErrorMsg)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub TextBox_URL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_URL.KeyDown
        ' The URL box is disabled outside the Idle state, so Enter can only start a download when
        ' none is running.
        If e.KeyCode = Keys.Enter And Trim(TextBox_URL.Text) <> "" Then
            StartDownload()
        End If
    End Sub

End Class
