' Keeps the CD ripper form's track list and album labels in step with the drive chosen in
' ComboBox_CDROM, driven by AudioSoundRecorder1 events. A drive change or a busy/no-disc status
' first fills the list with plain track pathnames, then calls CddbGetRemoteServersList. A
' non-empty server list triggers CddbGetDiscInfo, and the album-info event refills the labels and
' replaces the list with CDDB titles, setting m_bCddbInfoAvailable. Drive events are compared with
' the combo's current index, so events for other drives are dropped. Ripping events turn per-track
' percentages into one running total, and the methods log exceptions through
' MainModule.LogsForm_Add instead of letting them escape.
Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    Private Sub AudioSoundRecorder1_CddbAlbumInfoAvailable(ByVal sender As System.Object, ByVal e As AudioSoundRecorder.CddbInfoEventArgs)
        Try
            ' Info for a drive that is no longer selected is discarded, and the flag is cleared so
            ' no album data counts as available for the current drive.
            If e.nCdDriveIndex <> ComboBox_CDROM.SelectedIndex Then
                m_bCddbInfoAvailable = False
                Return
            End If

            ' On a failed lookup the labels and the list are not changed here; only the disc
            ' display switches to Disc_ReadyNoCDDB.
            If e.bSuccess = False Then
                'i want to do something to inform the user that the cddb has failed, but don't do it cause i don't know why it had failed
                ShowDiscInfo(DiscInfoType.Disc_ReadyNoCDDB)
                Return
            End If

            ' Each album field is read from the component by the event's drive index, which the
            ' check above has matched to the selection.
            Label_AuthorValue.Text = AudioSoundRecorder1.CddbGetAlbumInfo(e.nCdDriveIndex, AudioSoundRecorder.enumCddbAlbumInfo.CD_ARTIST)
            Label_AlbumValue.Text = AudioSoundRecorder1.CddbGetAlbumInfo(e.nCdDriveIndex, AudioSoundRecorder.enumCddbAlbumInfo.CD_ALBUM)
            Label_GenreValue.Text = AudioSoundRecorder1.CddbGetAlbumInfo(e.nCdDriveIndex, AudioSoundRecorder.enumCddbAlbumInfo.CD_GENRE)
            Label_YearValue.Text = AudioSoundRecorder1.CddbGetAlbumInfo(e.nCdDriveIndex, AudioSoundRecorder.enumCddbAlbumInfo.CD_YEAR)

            If Label_YearValue.Text = "" Then
                Label_YearValue.Text = ""
            End If

            ' FillNamedTracksList catches its own exceptions, so the flag below becomes True even
            ' if the list could not be rebuilt.
            FillNamedTracksList(CShort(e.nCdDriveIndex))
            m_bCddbInfoAvailable = True
        Catch ex As Exception
            ' Any exception falls back to the no-CDDB display and logs the full exception text.
            ShowDiscInfo(DiscInfoType.Disc_ReadyNoCDDB)
            MainModule.LogsForm_Add(ex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub AudioSoundRecorder1_CddbServersListAvailable(ByVal sender As System.Object, ByVal e As AudioSoundRecorder.CddbServersListAvailableEventArgs)
        Try
            ' With no servers the chain stops here and the list keeps its plain pathnames.
            If e.nServersCount = 0 Then Return

            'i want to send a request to get the disc info
            AudioSoundRecorder1.CddbGetDiscInfo(CShort(Fix(ComboBox_CDROM.SelectedIndex)), 0)
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub AudioSoundRecorder1_CdPlayerStatusChanged(ByVal sender As System.Object, ByVal e As AudioSoundRecorder.CdPlayerStatusChangedEventArgs)
        Try
            ' The status is stored in CD_Status only for the selected drive; other drives' events
            ' return first.
            If e.nCdDriveIndex <> CShort(Fix(ComboBox_CDROM.SelectedIndex)) Then Return

            ' if we are in normal read mode then we have to refresh the listview

            CD_Status = AudioSoundRecorder1.GetCdStatus(e.nCdDriveIndex)
            Dim Status = CD_Status
            Select Case Status
                ' After an eject the button shows the close image and the disc display is emptied,
                ' but the list is not rebuilt.
                Case AudioSoundRecorder.enumCdStatus.enumStatusDiscEjected
                    Button_Eject.Image = My.Resources.cdripper_close
                    Button_Eject.Enabled = True
                    ShowDiscInfo(DiscInfoType.Disc_Empty)
                ' Busy and no-disc statuses both take the ready path: rebuild the plain list, then
                ' restart the CDDB chain that ends in AudioSoundRecorder1_CddbAlbumInfoAvailable.
                Case AudioSoundRecorder.enumCdStatus.enumStatusDriveBusy, AudioSoundRecorder.enumCdStatus.enumStatusNoDisc
                    ' While any FrmFinished window is open, nothing is refreshed, so the list and
                    ' buttons stay as they are.
                    If Application.OpenForms.OfType(Of FrmFinished)().Any() Then
                        Return
                    End If
                    Button_Eject.Image = My.Resources.cdripper_eject
                    ShowDiscInfo(DiscInfoType.Disc_ReadyNoCDDB)
                    Button_Eject.Enabled = True
                    FillTracksList()
                    AudioSoundRecorder1.CddbGetRemoteServersList()
                ' Any status not named in these cases leaves the form unchanged.
                Case AudioSoundRecorder.enumCdStatus.enumStatusNoDriveFound
                    Button_Eject.Enabled = False
            End Select
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the selected drive with one checked row per track: number, formatted
    ''' duration and track pathname.
    ''' </summary>
    Private Sub FillTracksList()
        Try
            EmptyTracksList()

            Dim CdTracksCount As Int16 = AudioSoundRecorder1.GetCdTracksCount(CShort(Fix(ComboBox_CDROM.SelectedIndex)))

            If CdTracksCount <= 0 Then
                ' A count of -36 shows the not-ready picture and asks the drive to perform
                ' enumReadCdGetTitles before returning; any other count of zero or below returns
                ' with the list left empty.
                If CdTracksCount = -36 Then
                    PictureBox_CD.Image = My.Resources.cdripper_notready
                    AudioSoundRecorder1.CdPerformAction(CShort(Fix(ComboBox_CDROM.SelectedIndex)), AudioSoundRecorder.enumCdActions.enumReadCdGetTitles)
                    Return
                Else
                    'i can't read the track info
                    Return
                End If
            End If

            Dim TrackDurationSec As Int32
            Dim szTrackNumber As String
            Dim szTrackDuration As String
            Dim szTrackPathName As String

            For j As Int16 = 1 To CdTracksCount
                szTrackNumber = j.ToString
                ' The value from GetCdTrackDuration is multiplied by 1000 before formatting, so
                ' 215 reaches GetFormattedTime as 215000.
                TrackDurationSec = AudioSoundRecorder1.GetCdTrackDuration(CShort(Fix(ComboBox_CDROM.SelectedIndex)), j) * 1000
                szTrackDuration = AudioSoundRecorder1.GetFormattedTime(TrackDurationSec, False, False)
                szTrackPathName = AudioSoundRecorder1.GetCdTrackPathname(CShort(Fix(ComboBox_CDROM.SelectedIndex)), j)
                Dim ListVie = New String() {szTrackNumber, szTrackDuration, szTrackPathName}
                Dim SubItem = New ListViewItem(ListVie, -1)
                ListView_CdTracks.Items.Add(SubItem)
                ' Because the list was emptied first, track j sits at index j-1; every track
                ' starts checked so a rip takes all of them by default.
                ListView_CdTracks.Items(j - 1).Checked = True
            Next

            ' The count is at least 1 here, so Items(0) exists; Select moves focus to the list.
            ListView_CdTracks.Items(0).Selected = True
            ListView_CdTracks.Select()
        Catch ex As Exception
            ' Only ex.Message is logged here, not the full ToString used by the event handlers.
            MainModule.LogsForm_Add(ex.Message, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Removes rows from the last index down to 0 so removals never shift a row that is still to be
    ''' removed; for 3 rows it removes 2, 1, then 0, and an empty list skips the loop.
    ''' </summary>
    Private Sub EmptyTracksList()
        Dim I As Integer = 0
        Dim j As Integer

        Try
            j = ListView_CdTracks.Items.Count
            If j > 0 Then
                I = j - 1
                While I >= 0
                    ListView_CdTracks.Items.RemoveAt(I)
                    I = I - 1
                End While
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Same build as FillTracksList, but the third column holds the CDDB title from
    ''' CddbGetTrackTitle and the count and titles come from the given drive index.
    ''' </summary>
    Private Sub FillNamedTracksList(nCdDriveIndex As Short)
        Try
            EmptyTracksList()

            Dim CdTracksCount As Int16 = AudioSoundRecorder1.GetCdTracksCount(Fix(nCdDriveIndex))

            If CdTracksCount <= 0 Then
                'possible anomalies like Uncompleted freedb.org database
                'i have uncompleted.freedb.org database
                'Uncompleted - inconsistent - corrupted - indexes and records like:
                '5 ...
                '1 ...
                '2 ... offset duration
                If CdTracksCount = -36 Then
                    PictureBox_CD.Image = My.Resources.cdripper_notready
                    ' The retry action targets the combo's selected drive rather than
                    ' nCdDriveIndex; both agree when called from the album-info handler.
                    AudioSoundRecorder1.CdPerformAction(CShort(Fix(ComboBox_CDROM.SelectedIndex)), AudioSoundRecorder.enumCdActions.enumReadCdGetTitles)
                    Return
                Else
                    Return
                End If
            End If

            Dim TrackDurationSec As Int32
            Dim szTrackNumber As String
            Dim szTrackDuration As String
            Dim szTrackPathName As String

            For i As Int16 = 1 To CdTracksCount
                szTrackNumber = i.ToString
                TrackDurationSec = AudioSoundRecorder1.GetCdTrackDuration(nCdDriveIndex, i) * 1000
                szTrackDuration = AudioSoundRecorder1.GetFormattedTime(TrackDurationSec, False, False)
                szTrackPathName = AudioSoundRecorder1.CddbGetTrackTitle(nCdDriveIndex, i)
                Dim ListVie = New String() {szTrackNumber, szTrackDuration, szTrackPathName}
                Dim SubItem = New ListViewItem(ListVie, -1)
                ListView_CdTracks.Items.Add(SubItem)
                ListView_CdTracks.Items(i - 1).Checked = True
            Next

            ListView_CdTracks.Items(0).Selected = True
            ListView_CdTracks.Select()
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Switching drives clears the old disc info and the CDDB flag before anything is read, so no
    ''' album data from the previous drive stays on screen.
    ''' </summary>
    Private Sub ComboBox_CDROM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_CDROM.SelectedIndexChanged
        Try
            'remove cddb info
            ShowDiscInfo(DiscInfoType.Disc_Empty)
            m_bCddbInfoAvailable = False

            'this will cause the application to process its pending messages
            My.Application.DoEvents()

            ' DoEvents above lets pending messages, such as repaints of the cleared display, run
            ' before the track read; the plain list is then shown until CDDB titles arrive.
            FillTracksList()

            AudioSoundRecorder1.CddbGetRemoteServersList()
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub ListView_CdTracks_ColumnClick(ByVal sender As System.Object, ByVal e As ColumnClickEventArgs) Handles ListView_CdTracks.ColumnClick
        Try
            ' Only a click on the number column toggles the checks.
            If e.Column <> 0 Then Return

            ' The first row decides the direction: if it is checked, every row is unchecked,
            ' otherwise every row is checked; with rows 1 checked and 2 unchecked, both end
            ' unchecked.
            Dim CheckAllItems As Boolean = If(ListView_CdTracks.Items(0).Checked = True, False, True)
            Dim I As Int32 = ListView_CdTracks.Items.Count - 1

            ' An empty list makes Items(0) above throw, and the catch ends the handler without any
            ' change.
            For J = 0 To I
                ListView_CdTracks.Items(J).Checked = CheckAllItems
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetFormCtrlText()
        Try
            Label_Author.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Author
            Label_Album.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Album
            Label_Genre.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Genre
            Label_Year.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Year

            Label_Drive.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Drive
            ListView_CdTracks.Columns(0).Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_No
            ListView_CdTracks.Columns(1).Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_Duration
            ListView_CdTracks.Columns(2).Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Title
            Label_Output.Text = My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_Destination

            Button_OpenOutput.Text = My.Resources.GlobalString.frmDVDFormatSetting_frmDVDFormatSetting_Load_OpenFolder
            Button_Convert.Text = My.Resources.GlobalString.frmCDRipper_SetFormCtrlText_StartRip
            Button_Stop.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Stop
            HelpMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Help

            ContactSupportMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ContactSupport
            EvlaRixMoreProductMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_GetMoreEvlaRixSoftware
            FeedbackMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Feedback
            CheckForUpdatesMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_CheckForUpdates
            AboutMenu.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_About

            ' Activation is re-queried on every call, and the cached App_IsActivated feeds the
            ' title choice below.
            AudioConverterPro.Activate.App_IsActivated = AudioConverterPro.Activate.IsAppActivated()

            Dim szTitle As String = My.Resources.GlobalString.frmCDRipper_frmCDRipper_Activated_RipAudioCD
            ' Any state other than Activated gets the AppNonActivated suffix appended to the
            ' title.
            If AudioConverterPro.Activate.App_IsActivated <> AudioConverterPro.Activate.LicenseReportType.Activated Then
                Me.Text = szTitle & My.Resources.GlobalString.AppNonActivated
            Else
                Me.Text = szTitle
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

#Region "RippingProgress"

    Private Sub AudioSoundRecorder1_CdRippingPercentage(ByVal sender As System.Object, ByVal e As AudioSoundRecorder.CdRippingPercEventArgs)
        ' Each track counts as 100 units: the percentage plus (CurrentTrackRipping - 1) * 100, so
        ' track 3 at 40 percent gives 240; the extract, normalize and encode events below feed the
        ' same total.
        TotalProgreesbar((e.nCdRippingPercentage + ((CurrentTrackRipping - 1) * 100)), False)
    End Sub

    Private Sub AudioSoundRecorder1_CdRippingTrackExtractPercentage(ByVal sender As System.Object, ByVal e As AudioSoundRecorder.CdRippingPercEventArgs)
        TotalProgreesbar((e.nCdRippingPercentage + ((CurrentTrackRipping - 1) * 100)), False)
    End Sub

    Private Sub AudioSoundRecorder1_CdRippingNormalizePercentage(ByVal sender As System.Object, ByVal e As AudioSoundRecorder.CdRippingPercEventArgs)
        TotalProgreesbar((e.nCdRippingPercentage + ((CurrentTrackRipping - 1) * 100)), False)
    End Sub

    Private Sub AudioSoundRecorder1_CdRippingEncodePercentage(ByVal sender As System.Object, ByVal e As AudioSoundRecorder.CdRippingPercEventArgs)
        TotalProgreesbar((e.nCdRippingPercentage + ((CurrentTrackRipping - 1) * 100)), False)
    End Sub

    Private Sub AudioSoundRecorder1_CdRippingStarted(ByVal sender As System.Object, ByVal e As AudioSoundRecorder.CdRippingEventArgs)
        ' Marks the rip as started and locks the drive, output and track controls so selection and
        ' settings cannot change during the rip.
        CD_RippingStatus = RippingStatus.RippingStarted

        Label_ProgressPercent.Visible = True
        Button_Convert.Visible = False
        Panel_Progress.Visible = True
        Panel_CDInfo.Enabled = False
        Panel_Output.Enabled = False
        ListView_CdTracks.Enabled = False
        ListView_CdTracks.UseWaitCursor = True
        ListView_CdTracks.BackgroundImage = My.Resources.cdripper_listview_bg
        ListView_CdTracks.BackgroundImageTiled = True
        Button_Setting.Enabled = False
    End Sub

#End Region

End Class
