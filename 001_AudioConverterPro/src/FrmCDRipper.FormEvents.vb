' Sets up, closes and resets the CD ripper window's display. On its first activation only, it
' applies the skin colours, sets the caption from the licence state, closes the splash screen,
' loads the output folder, shows the empty-disc state and starts the startup timer. While a rip is
' in progress, closing asks for confirmation first, then saves settings and may send a report. F12
' opens the log window in admin mode. The disc-info, activation and closing handlers write errors
' to the log instead of throwing.
Imports System.IO
Imports System.Threading
Imports System.Security.AccessControl
Imports AudioSoundRecorder

Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

#Region "Controls"

    Private WithEvents columnTitle1 As ColumnHeader

#End Region

#Region "Fields"

#End Region

#Region "Enumarations"

#End Region

#Region "Disc Info"

  ''' <summary>
  ''' Blanks the four tag labels on every call, then swaps the CD picture by state. Only the empty
  ''' state also clears the track list. Any other enum value leaves the picture and list as they
  ''' were.
  ''' </summary>
  Private Sub ShowDiscInfo(ByVal Show As DiscInfoType)
    Try
      Label_AuthorValue.Text = ""
      Label_AlbumValue.Text = ""
      Label_GenreValue.Text = ""
      Label_YearValue.Text = ""
      Select Case Show
        Case DiscInfoType.Disc_Empty
          PictureBox_CD.BackgroundImage = Nothing
          PictureBox_CD.Image = My.Resources.cdripper_notready
          ListView_CdTracks.Items.Clear()
        Case DiscInfoType.Disc_Error
          PictureBox_CD.BackgroundImage = Nothing
          PictureBox_CD.Image = My.Resources.cdripper_error
        Case DiscInfoType.Disc_ReadyNoCDDB
          PictureBox_CD.BackgroundImage = Nothing
          PictureBox_CD.Image = My.Resources.cdripper_audiocd
      End Select
    Catch ex As Exception
      MainModule.LogsForm_Add(ex.Message, MainModule.LogsSection.ErrorMsg)
    End Try
  End Sub

#End Region

#Region "Minimize Weird Behavior"

  Private Sub FrmCDRipper_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    Try
      ' Activated fires each time the window regains focus, so this flag limits setup to the first
      ' time.
      If FormIsLoaded = False Then

        ' The flag is set before the work, so if a step below throws, later activations still skip
        ' this block and setup is not retried.
        FormIsLoaded = True

        'Form BackColor
        SkinColors.SkinColor_Update(Me)
        'Top buttons backcolor
        Panel_Top.BackColor = SkinColors.Color_Button
        Button_Help.BackColor = SkinColors.Color_Button
        Button_Help.FlatAppearance.BorderSize = 0
        Button_Setting.BackColor = SkinColors.Color_Button
        Button_Setting.FlatAppearance.BorderSize = 0

        'Set form ListView Color
        ListView_CdTracks.BackColor = SkinColors.Color_FileList
        ListView_CdTracks.ForeColor = SkinColors.Color_FileList_RowTitleColor
        ListView_CdTracks.HideSelection = False
        ListView_CdTracks.GridLines = True
        'Set background color
        Label_AuthorValue.BackColor = SkinColors.Color_FileList_BackColor
        Label_AlbumValue.BackColor = SkinColors.Color_FileList_BackColor
        Label_GenreValue.BackColor = SkinColors.Color_FileList_BackColor
        Label_YearValue.BackColor = SkinColors.Color_FileList_BackColor
        'Set row name forecolor
        Label_AuthorValue.ForeColor = SkinColors.Color_FileList_RowTitleColor
        Label_AlbumValue.ForeColor = SkinColors.Color_FileList_RowTitleColor
        Label_GenreValue.ForeColor = SkinColors.Color_FileList_RowTitleColor
        Label_YearValue.ForeColor = SkinColors.Color_FileList_RowTitleColor

        'Activates App
        App_IsActivated = IsAppActivated()

        Dim WindowsCaptionText As String = My.Resources.GlobalString.frmCDRipper_frmCDRipper_Activated_RipAudioCD
        'Show activated information
        If App_IsActivated <> LicenseReportType.Activated Then
          Me.Text = (String.Concat(WindowsCaptionText, My.Resources.GlobalString.AppNonActivated))
        Else
          Me.Text = WindowsCaptionText
        End If

        'Show admin mode in the caption
        If AdminMode Then
          Me.Text = Me.Text & ""
        End If

        ' Closes the splash screen, then activates this form so it comes to the front.
        My.Forms.SplashScreen.Close()
        Me.Activate()

        'Load Output Path From Settings
        If My.Settings.History_SaveMusicFolder <> "" Then
          TextBox_OutputPath.Text = My.Settings.History_SaveMusicFolder
        Else
          TextBox_OutputPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
        End If
        ' Ensures a trailing backslash, e.g. "D:\Music" becomes "D:\Music\", so file names can be
        ' appended directly.
        If Strings.Right(TextBox_OutputPath.Text, 1) <> "\" Then
          TextBox_OutputPath.Text += "\"
        End If

        'Show CD Info
        ShowDiscInfo(DiscInfoType.Disc_Empty)

        ' The startup timer starts only after the empty-disc state is shown.
        Timer_Startup.Enabled = True
      End If
    Catch ex As Exception
      MainModule.LogsForm_Add(ex.Message, MainModule.LogsSection.ErrorMsg)
    End Try
  End Sub

  Private Sub FrmCDRipper_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Try
      'Teste if an encoding thread is running
      If CD_RippingStatus = RippingStatus.RippingStarted Then
        If MessageBox.Show(My.Resources.GlobalString.ConverterControl_Cancel_ConversionIsNotCompleted & My.Resources.GlobalString.ConverterControl_Cancel_AreYouSureYouWantToTerminateIt, _
                           "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
          e.Cancel = True
          Exit Sub
        End If

        'Clear the recording module
        AudioSoundRecorder1.Dispose()
      End If
      My.Settings.Save()

      'check if need to send Report file
      If My.Settings.SendReport = "True" Then
        SendReport()
      End If

    Catch ex As Exception
      MainModule.LogsForm_Add(ex.Message, MainModule.LogsSection.ErrorMsg)
    End Try
  End Sub

  Private Sub FrmCDRipper_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    ' Show followed by BringToFront also raises a log window that is already open.
    If ((e.KeyCode = Keys.F12) And AdminMode = True) Then
      My.Forms.FrmLogs.Show()
      My.Forms.FrmLogs.BringToFront()
    End If
  End Sub

#End Region

End Class
