' Shows a trial reminder for a copy that is not activated and turns the user's choice into a
' DialogResult that AllowsJob reads. Load fills every label and button from the localized string
' resources. The three buttons share one click handler that branches on the sender's name:
' Activate returns OK, Continue returns Retry, and Buy Now opens the purchase link while the
' dialog stays open. A title-bar close with no result yet becomes Cancel, which is the only result
' that stops the job.
Imports AudioConverterPro.MainModule

Public Class FrmTrialReminder
    Private Sub FrmTrialReminder_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only a user close, such as the title bar button, maps to Cancel; other close reasons
        ' leave DialogResult unchanged. Mono reports a close through DialogResult as UserClosing too,
        ' so a result already chosen by a button is kept.
        If e.CloseReason = CloseReason.UserClosing And Me.DialogResult = Windows.Forms.DialogResult.None Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The gate before a rip or a burn while not activated: only Cancel from the reminder stops the
    ''' job; OK shows activation first, and the job then goes on either way, as does any other result.
    ''' </summary>
    Public Shared Function AllowsJob(owner As Form) As Boolean
        ' An activated licence returns before any reminder form is created, so activated users
        ' never see the dialog.
        If AudioConverterPro.Activate.App_IsActivated = AudioConverterPro.Activate.LicenseReportType.Activated Then Return True
        ' ShowDialog blocks until a button or the close handler sets DialogResult. For example,
        ' Continue yields Retry, which is not Cancel, so the job is allowed.
        Dim result As DialogResult = New FrmTrialReminder().ShowDialog(owner)
        ' The activation dialog's own result is ignored, so the return below depends only on the
        ' reminder's result.
        If result = DialogResult.OK Then FrmActivate.ShowDialog(owner)
        Return result <> DialogResult.Cancel
    End Function

    Private Sub Button_Activate_Click(sender As Object, e As EventArgs) Handles Button_BuyNow.Click, Button_Activate.Click, Button_Continue.Click
        ' Because sender is typed Object, Name is resolved at run time. A button renamed in the
        ' designer without changing these strings would make its click do nothing.
        Select Case sender.Name
            Case "Button_Activate"
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Dispose()
            Case "Button_Continue"
                Me.DialogResult = Windows.Forms.DialogResult.Retry
                Me.Dispose()
            Case "Button_BuyNow"
                ' No DialogResult is set here, so the modal dialog remains open after the purchase
                ' link is launched.
                Process.Start(My.Settings.URL_Buy_App)
        End Select
    End Sub

    Private Sub FrmTrialReminder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' All the assignments share one Try, so if one resource lookup throws, the remaining
        ' labels keep their designer text.
        Try
            Me.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_TrialReminder
            Me.Button_Activate.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Activate
            Me.Button_BuyNow.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_BuyNow
            Me.Button_Continue.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Continue

            Me.Label_MainFeature.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_MainFeature
            Me.Label_Trial.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Trial
            Me.Label_Activated.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_Activated
            Me.Label_1.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ThisIsANonActivatedVersion
            Me.Label_2.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_AtMost30OfEveryFileWillBeConverted
            ' The trailing period is added here and is not part of the resource string.
            Me.Label_3.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_BenefitsForActivatedUsersInclude & "."

            Me.Label_Feature_1.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ConvertAudioBetweenPopularFormats
            Me.Label_Feature_2.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_DownloadVideosFrom1000OnlineVideoSites
            Me.Label_Feature_3.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_RecordMusicVoicesAndOtherAudioSources
            Me.Label_Feature_4.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ExtractAudioFromUnprotectedDVDsAndVideo
            Me.Label_Feature_5.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_BurnAudioCDsForCDPlayersAndMusicCenters
            Me.Label_Feature_6.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_RipUnprotectedAudioCDs
            Me.Label_Feature_7.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_ConvertFileWithHighSpeedConversion
            Me.Label_Feature_8.Text = My.Resources.GlobalString.FrmTrialReminder_FrmTrialReminder_Load_FreeTechnicalSupport

        Catch ex As Exception
            ' Only the exception message, with "@" appended, goes to the error log, and the form
            ' still opens.
            LogsForm_Add(ex.Message & "@", LogsSection.ErrorMsg)
        End Try
    End Sub
End Class
