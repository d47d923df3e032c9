Imports System.IO
Imports System.ComponentModel
Imports BurnAudioLib

''' <summary>
''' Audio-CD burner window (-audioburner): the track list, its order, the recorder drive, the
''' disc capacity, and the burn through the BURN_MEDIA_TASK stages on a background worker.
''' </summary>
Public Class FrmBurnAudioCD

    ' An audio CD holds 80 minutes in at most 99 tracks.
    Private Const DiscSeconds As Integer = 80 * 60
    Private Const DiscTracks As Integer = 99
    ''' <summary>
    ''' Filled once in Load in the same order as the drive combo, so Burn_Click can read
    ''' Recorders(SelectedIndex). While it is empty, the combo holds only a text placeholder and
    ''' UpdateCapacity keeps Burn disabled through its Recorders.Length check.
    ''' </summary>
    Private Recorders As CdRecorder() = {}

    Private Sub FrmBurnAudioCD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The licence state is stored on Activate before the caption is built; any report
            ' other than Activated adds the non-activated suffix.
            AudioConverterPro.Activate.App_IsActivated = AudioConverterPro.Activate.IsAppActivated()
            Dim WindowsCaptionText As String = My.Resources.GlobalString.FrmBurnAudioCD_FrmBurnAudioCD_Activated_BurnAudioCD
            If AudioConverterPro.Activate.App_IsActivated <> AudioConverterPro.Activate.LicenseReportType.Activated Then
                Me.Text = String.Concat(WindowsCaptionText, My.Resources.GlobalString.AppNonActivated)
            Else
                Me.Text = WindowsCaptionText
            End If
            Label_Drive.Text = My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_DiscRecorder
            Button_Add.Text = My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_Load_Add
            Button_RemoveAll.Text = My.Resources.GlobalString.FrmBurnAudioCD_SetFormCtrlText_RemoveAll
            Button_Up.Text = My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_MoveUp
            Button_Down.Text = My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_MoveDown
            Button_Burn.Text = My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_Burn
            Button_Back.Text = My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_Back
            Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
            ColumnHeader_Length.Text = My.Resources.GlobalString.FrmProperties_ShowInfo_Length

            ' Recorder drives of the burning library; without one the list shows that no recorder exists.
            Recorders = CdRecorder.GetRecorders()
            ' AddRange keeps the array order, so combo index i is Recorders(i).
            ComboBox_Drive.Items.AddRange(Recorders)
            ' The placeholder gives the combo an item at index 0, so the next line's SelectedIndex
            ' = 0 is valid even without a recorder.
            If ComboBox_Drive.Items.Count = 0 Then ComboBox_Drive.Items.Add(My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_NoCDRecorderAvailable)
            ComboBox_Drive.SelectedIndex = 0

            ' The track list is still empty here, so Burn starts disabled.
            UpdateCapacity()
            SkinColors.SkinColor_Update(Me)
            Panel_Top.BackColor = SkinColors.Color_Button
            Button_Setting.BackColor = SkinColors.Color_Button
            ListView_Tracks.BackColor = SkinColors.Color_FileList
            ListView_Tracks.ForeColor = SkinColors.Color_FileList_RowTitleColor
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmBurnAudioCD_Load)", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>Numbers the rows 1..n, shows the track count and time against the disc, and allows
    ''' Burn when a recorder exists and 1..99 tracks fit in 80 minutes.</summary>
    Private Sub UpdateCapacity()
        Dim Seconds As Double = 0
        ' Each row's Tag holds its duration in seconds, set in Button_Add_Click. Renumbering here
        ' keeps column 0 in step after every add, remove or move. For example, tracks of 240, 300
        ' and 200 seconds sum to 740.
        For i As Integer = 0 To ListView_Tracks.Items.Count - 1
            ListView_Tracks.Items(i).Text = (i + 1).ToString
            Seconds += CDbl(ListView_Tracks.Items(i).Tag)
        Next
        ' Chooses between the singular and the plural resource text.
        If ListView_Tracks.Items.Count = 1 Then
            Label_Capacity.Text = "1 " & My.Resources.GlobalString.FrmBurnAudioCD_UpdateCapacity_Track
        Else
            Label_Capacity.Text = ListView_Tracks.Items.Count.ToString & " " & My.Resources.GlobalString.FrmBurnAudioCD_UpdateCapacity_Tracks
        End If
        Label_Capacity.Text &= "   " & Convert_TimeSecToHHMMSS(Seconds) & " / " & Convert_TimeSecToHHMMSS(DiscSeconds)
        ' All four tests must hold, and a value equal to a limit passes. For example, 100 short
        ' tracks stay disabled, and so do 20 tracks totalling 4,900 seconds against the
        ' 4,800-second disc.
        Button_Burn.Enabled = Recorders.Length > 0 AndAlso ListView_Tracks.Items.Count > 0 AndAlso ListView_Tracks.Items.Count <= DiscTracks AndAlso Seconds <= DiscSeconds
    End Sub

    Private Sub Button_Add_Click(sender As Object, e As EventArgs) Handles Button_Add.Click
        Try
            Using dlg As New OpenFileDialog
                dlg.Multiselect = True
                dlg.Filter = MediaTools.BurnAudioCD_Input
                ' A cancelled dialog returns before UpdateCapacity; the Using block still disposes
                ' the dialog.
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                For Each f As String In dlg.FileNames
                    ' If reading a duration throws, the Catch logs it, and files added before that
                    ' one stay in the list.
                    Dim Seconds As Double = CdRecorder.GetTrackDuration(f)
                    ' Sub-items are the row number (filled by UpdateCapacity), the title, the
                    ' length text and the full path. Burn_Click reads index 3 for the file and
                    ' index 1 for the title.
                    ListView_Tracks.Items.Add(New ListViewItem(New String() {"", Path.GetFileNameWithoutExtension(f), Convert_TimeSecToHHMMSS(Seconds), f}) With {.Tag = Seconds})
                Next
            End Using
            UpdateCapacity()
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmBurnAudioCD Add)", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Button_RemoveAll_Click(sender As Object, e As EventArgs) Handles Button_RemoveAll.Click
        ListView_Tracks.Items.Clear()
        UpdateCapacity()
    End Sub

    ''' <summary>
    ''' One handler serves both buttons; the sender decides the direction, and only the first
    ''' selected row moves.
    ''' </summary>
    Private Sub Button_Move_Click(sender As Object, e As EventArgs) Handles Button_Up.Click, Button_Down.Click
        If ListView_Tracks.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = ListView_Tracks.SelectedItems(0)
        Dim newIndex As Integer = item.Index + If(sender Is Button_Up, -1, 1)
        ' Moving the top row up or the bottom row down does nothing. For example, Down on index 2
        ' of 3 rows gives 3, which is not less than 3.
        If newIndex < 0 OrElse newIndex >= ListView_Tracks.Items.Count Then Exit Sub
        ' The item is removed and then inserted at the new index. It is selected again so that
        ' repeated clicks keep moving the same track.
        ListView_Tracks.Items.Remove(item)
        ListView_Tracks.Items.Insert(newIndex, item)
        item.Selected = True
        UpdateCapacity()
    End Sub

    Private Sub Button_Back_Click(sender As Object, e As EventArgs) Handles Button_Back.Click
        Me.Close()
    End Sub

    Private Sub Button_Setting_Click(sender As Object, e As EventArgs) Handles Button_Setting.Click
        FrmPreferences_BurnAudioCD.ShowDialog(Me)
    End Sub

    ''' <summary>Checks for a writable disc, passes the trial gate, then burns the list in order.</summary>
    Private Sub Button_Burn_Click(sender As Object, e As EventArgs) Handles Button_Burn.Click
        Try
            ' The combo index maps directly onto the Recorders array filled in Load.
            Dim Recorder As CdRecorder = Recorders(ComboBox_Drive.SelectedIndex)
            If Not Recorder.MediaIsWritable() Then
                PictureBox_Disc.Image = My.Resources.Resources.burn_audio_disc_error
                MessageBox.Show(My.Resources.GlobalString.frmBurnDisc_DetectMedia_PleaseInsertAWritableDiscIntoDrive & " " & Recorder.Name, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' As for ripping: only a Cancel from the reminder stops the burn; OK shows activation.
            If Not FrmTrialReminder.AllowsJob(Me) Then Exit Sub

            ' Both arrays are built on the UI thread in list order before the worker starts. That
            ' order sets the track numbers written to the disc.
            Dim Files As String() = ListView_Tracks.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(3).Text).ToArray()
            Dim Titles As String() = ListView_Tracks.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
            ' This locks the list, the drive and the Burn button first, so nothing can change
            ' while the worker runs and Burn cannot start it a second time.
            SetBurning(True)
            backgroundBurnWorker.RunWorkerAsync(New Object() {Recorder, Files, Titles})
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmBurnAudioCD Burn)", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Button_Cancel_Click(sender As Object, e As EventArgs) Handles Button_Cancel.Click
        ' CancelAsync only sets CancellationPending. DoWork sees it between tracks and through the
        ' callback it passes to WriteTrack.
        backgroundBurnWorker.CancelAsync()
    End Sub

    Private Sub SetBurning(Burning As Boolean)
        ' Covers every control that could change the list or the drive, or start another job.
        For Each c As Control In New Control() {ComboBox_Drive, Button_Add, Button_RemoveAll, Button_Up, Button_Down, Button_Back, Button_Burn, Button_Setting}
            c.Enabled = Not Burning
        Next
        Button_Cancel.Enabled = Burning
        ' After a burn, Burn's state is worked out again from the list instead of being switched
        ' back on.
        If Not Burning Then UpdateCapacity()
    End Sub

    Private Sub backgroundBurnWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles backgroundBurnWorker.DoWork
        ' The argument array is packed by Burn_Click as recorder, files, titles.
        Dim Recorder As CdRecorder = e.Argument(0)
        Dim Files As String() = e.Argument(1)
        backgroundBurnWorker.ReportProgress(0, BURN_MEDIA_TASK.BURN_MEDIA_TASK_PREPARING)
        Recorder.PrepareDisc()
        For i As Integer = 0 To Files.Length - 1
            ' Integer percentage reported before each track; with 4 files it gives 0, 25, 50 and
            ' 75.
            backgroundBurnWorker.ReportProgress(i * 100 \ Files.Length, BURN_MEDIA_TASK.BURN_MEDIA_TASK_WRITING)
            ' Track numbers are 1-based. A pending cancel, or WriteTrack returning False, ends the
            ' job as cancelled and skips the cue sheet.
            If backgroundBurnWorker.CancellationPending OrElse Not Recorder.WriteTrack(i + 1, Files(i), Function() backgroundBurnWorker.CancellationPending) Then
                e.Cancel = True
                Exit Sub
            End If
        Next
        ' The titles are written only after every track succeeded.
        Recorder.WriteCueSheet(e.Argument(2))
        backgroundBurnWorker.ReportProgress(100, BURN_MEDIA_TASK.BURN_MEDIA_TASK_WRITING)
    End Sub

    Private Sub backgroundBurnWorker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles backgroundBurnWorker.ProgressChanged
        ' ProgressChanged runs on the UI thread, so it can update the controls directly.
        ProgressBar_Burn.Value = e.ProgressPercentage
        ' UserState carries the stage: the preparing image has no laser, and writing has one.
        If e.UserState = BURN_MEDIA_TASK.BURN_MEDIA_TASK_PREPARING Then
            PictureBox_Disc.Image = My.Resources.Resources.burn_disc_rotation_nolaser
        Else
            PictureBox_Disc.Image = My.Resources.Resources.burn_disc_rotation
        End If
        ' 100 is reported only after the cue sheet, so "Completed" shows only then.
        If e.ProgressPercentage = 100 Then
            Label_Status.Text = My.Resources.GlobalString.frmBurnDisc_backgroundBurnWorker_ProgressChanged_Completed
        Else
            Label_Status.Text = e.ProgressPercentage & " % " & My.Resources.GlobalString.frmBurnDisc_backgroundBurnWorker_ProgressChanged_Complete
        End If
    End Sub

    Private Sub backgroundBurnWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles backgroundBurnWorker.RunWorkerCompleted
        ' The controls are re-enabled first, for every outcome.
        SetBurning(False)
        ' An exception thrown in DoWork, for example by PrepareDisc, arrives here in e.Error and
        ' is checked before e.Cancelled.
        If e.Error IsNot Nothing Then
            PictureBox_Disc.Image = My.Resources.Resources.burn_audio_disc_error
            Label_Status.Text = My.Resources.GlobalString.frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_AnErrorOccurredDuringProcessing
            LogsForm_Add(e.Error.Message & " (FrmBurnAudioCD Burn)", LogsSection.ErrorMsg)
            MessageBox.Show(Label_Status.Text & vbNewLine & e.Error.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Cancelled Then
            PictureBox_Disc.Image = My.Resources.Resources.burn_audio_disc_idle
            Label_Status.Text = My.Resources.GlobalString.frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_OperationCancelled
            MessageBox.Show(Label_Status.Text, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            PictureBox_Disc.Image = My.Resources.Resources.burn_audio_disc_finished
            MessageBox.Show(My.Resources.GlobalString.frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_BurnedProcessCompletedSuccessfully, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
