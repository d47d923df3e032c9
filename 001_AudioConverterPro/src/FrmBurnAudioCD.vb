Imports System.IO

''' <summary>
''' Audio-CD burner window (-audioburner): the track list, its order, the drive choice and the
''' track count. Burning itself is not written yet, so the Burn button stays disabled.
''' </summary>
Public Class FrmBurnAudioCD

    Private Sub FrmBurnAudioCD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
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

            ' Optical drives of the system; without one the list shows that no recorder exists.
            For Each d As DriveInfo In DriveInfo.GetDrives()
                If d.DriveType = DriveType.CDRom Then ComboBox_Drive.Items.Add(d.Name)
            Next
            If ComboBox_Drive.Items.Count = 0 Then ComboBox_Drive.Items.Add(My.Resources.GlobalString.FrmBurnAudioCD_MainForm_Load_NoCDRecorderAvailable)
            ComboBox_Drive.SelectedIndex = 0

            UpdateCapacity()
            SkinColors.SkinColor_Update(Me)
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmBurnAudioCD_Load)", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>Numbers the rows 1..n and shows the track count.</summary>
    Private Sub UpdateCapacity()
        For i As Integer = 0 To ListView_Tracks.Items.Count - 1
            ListView_Tracks.Items(i).Text = (i + 1).ToString
        Next
        If ListView_Tracks.Items.Count = 1 Then
            Label_Capacity.Text = "1 " & My.Resources.GlobalString.FrmBurnAudioCD_UpdateCapacity_Track
        Else
            Label_Capacity.Text = ListView_Tracks.Items.Count.ToString & " " & My.Resources.GlobalString.FrmBurnAudioCD_UpdateCapacity_Tracks
        End If
    End Sub

    Private Sub Button_Add_Click(sender As Object, e As EventArgs) Handles Button_Add.Click
        Try
            Using dlg As New OpenFileDialog
                dlg.Multiselect = True
                dlg.Filter = MediaTools.BurnAudioCD_Input
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                For Each f As String In dlg.FileNames
                    ListView_Tracks.Items.Add(New ListViewItem(New String() {"", Path.GetFileNameWithoutExtension(f), f}))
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

    Private Sub Button_Move_Click(sender As Object, e As EventArgs) Handles Button_Up.Click, Button_Down.Click
        If ListView_Tracks.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = ListView_Tracks.SelectedItems(0)
        Dim newIndex As Integer = item.Index + If(sender Is Button_Up, -1, 1)
        If newIndex < 0 OrElse newIndex >= ListView_Tracks.Items.Count Then Exit Sub
        ListView_Tracks.Items.Remove(item)
        ListView_Tracks.Items.Insert(newIndex, item)
        item.Selected = True
        UpdateCapacity()
    End Sub

    Private Sub Button_Back_Click(sender As Object, e As EventArgs) Handles Button_Back.Click
        Me.Close()
    End Sub

End Class
