' Drives a multi-track CD rip one track at a time and keeps the form's controls and progress
' display in step with it. When the recorder reports a stop, a completed track advances
' CurrentTrackRipping and starts the next entry of the pipe-separated TotalTrackSelectedList,
' until TotalTrackSelected tracks are done. The last completion, or any stop that did not
' complete, re-enables the panels, track list and buttons, and only a full completion opens the
' finished dialog. The overall bar is scaled to 100 units per selected track, and a one-shot timer
' defers ripper setup.
Option Compare Text
Imports AudioSoundRecorder
Imports System.Threading
Imports System.Drawing.Bitmap
Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    Private Sub AudioSoundRecorder1_CdRippingStopped(ByVal sender As Object, ByVal e As AudioSoundRecorder.CdRippingStoppedEventArgs)
        Try
            If e.bCompleted = True Then
                CD_RippingStatus = RippingStatus.RippingCompleted
                ' Counts finished tracks, and is compared with TotalTrackSelected to decide
                ' whether another track remains.
                CurrentTrackRipping += 1
                If CurrentTrackRipping <= Me.TotalTrackSelected Then
                    Dim getSelectedTrack As String() = Split(Me.TotalTrackSelectedList, "|")
                    ' After the increment, CurrentTrackRipping - 1 is the zero-based entry of the
                    ' next track: with list "3|5|7" and a count of 2 it picks "5".
                    StartRipping(Val(getSelectedTrack(Me.CurrentTrackRipping - 1)))
                Else
                    Me.Button_Convert.Visible = True
                    Me.Panel_Progress.Visible = False
                    Me.Panel_CDInfo.Enabled = True
                    Me.Panel_Output.Enabled = True
                    Me.ListView_CdTracks.Enabled = True
                    Me.ListView_CdTracks.BackgroundImage = Nothing
                    Me.ListView_CdTracks.HideSelection = False
                    Me.Button_Setting.Enabled = True
                    Dim frmFinish As New FrmFinished
                    Dim getPath As String = ""
                    getPath = Me.TextBox_OutputPath.Text
                    ' The form is restored before the modal dialog, so the notice shows even if
                    ' ripping ended while the form was minimized.
                    If Me.WindowState = FormWindowState.Minimized Then
                        Me.WindowState = FormWindowState.Normal
                    End If
                    frmFinish.ShowPath = getPath
                    frmFinish.ShowDialog(Me)
                    frmFinish.Dispose()
                End If
            Else
                ' A stop that did not complete ends the whole batch, so no further track starts
                ' and no finished dialog appears.
                CD_RippingStatus = RippingStatus.RippingStopped
                Me.Button_Convert.Visible = True
                Me.Panel_Progress.Visible = False
                Me.Panel_CDInfo.Enabled = True
                Me.Panel_Output.Enabled = True
                Me.ListView_CdTracks.Enabled = True
                Me.ListView_CdTracks.BackgroundImage = Nothing
                Me.ListView_CdTracks.HideSelection = False
                Me.Button_Setting.Enabled = True
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + "", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub TotalProgreesbar(Value As Integer, Optional ByVal CountAutomatically As Boolean = False)
        Dim getPercent As Integer
        Dim TotalTrack As Long
        Try
            ' Each selected track adds 100 units, so Value runs from 0 to 100 times the track
            ' count. A count of zero is forced to 1 to avoid dividing by zero.
            TotalTrack = Me.TotalTrackSelected * 100
            If TotalTrack <= 0 Then
                TotalTrack = 1
            End If
            If CountAutomatically = False Then
                ' With 4 tracks and Value 250, this gives 250 / 4 = 62.5, which VB rounds to 62
                ' when it is stored in the Integer.
                getPercent = Value / (TotalTrack / 100)
            Else
                ' This branch ignores Value and steps the last shown percent up by one, capped at
                ' 100.
                getPercent = Me.TotalProgressPercent + 1
                If (getPercent > 100) Then
                    getPercent = 100
                End If
            End If
            Me.Label_ProgressPercent.Text = getPercent.ToString + "%"
            Me.ProgressBar_Rip.Value = getPercent
            Me.TotalProgressPercent = getPercent
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + ", " + Value.ToString + ", " + CountAutomatically.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub


    Private Sub Timer_Startup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Startup.Tick
        ' The timer is disabled first so the tick runs SetupRipper only once.
        Me.Timer_Startup.Enabled = False
        Call SetupRipper()
    End Sub

    Public Enum DiscInfoType As Integer
        Disc_Empty = 1
        Disc_Error = 2
        Disc_ReadyNoCDDB = 3
    End Enum

    Public Enum RippingStatus As Integer
        RippingIdle = 0
        RippingStarted = 1
        RippingStopped = 2
        RippingCompleted = 3
    End Enum

End Class
