' Licence, update check, feedback, error report and new offer, each run from the programs' own windows
' against the stand-in web service.
Public Class WebServiceJobsTests

    Private Shared ReadOnly Service As WebService.Server = Web ' started before any window asks for it

    ''' <summary>
    ''' Counts the recorded requests whose path and query begin with start, under a lock on the
    ''' requests list itself.
    ''' </summary>
    Private Shared Function Count(start As String) As Integer
        SyncLock Web.Requests
            Return Web.Requests.Where(Function(r) r.StartsWith(start)).Count()
        End SyncLock
    End Function

    ''' <summary>
    ''' Each program sends its typed code to /activate once and shows the refusal. Answering No to
    ''' the support question leaves both programs not activated.
    ''' </summary>
    <Fact>
    Public Sub ActivationCodeIsRefusedAndBothProgramsStayNotActivated()
        Dim panel As AudioStartPanel.FrmMain = ProgramStart.StartMainForm(New AudioStartPanel.My.MyApplication())
        Dim shown As List(Of String) = Answering(Sub() panel.Button_Activate.PerformClick(),
            Sub(f)
                If TypeOf f Is AudioStartPanel.FrmActivate Then
                    Dim activate As AudioStartPanel.FrmActivate = f
                    activate.TextBox_Code.Text = "PANEL-CODE-1"
                    ' Activate sends the code, and the refusal box appears and is answered within
                    ' this click. Cancel then closes the activation window.
                    activate.Button_Activate.PerformClick()
                    activate.Button_Cancel.PerformClick()
                Else
                    ' Any other window here is the refusal message box, and No declines contacting
                    ' support.
                    f.DialogResult = DialogResult.No
                End If
            End Sub)
        ' Exactly one message is shown: the incorrect-key line, then the support question on a new
        ' line.
        Assert.Equal({AudioStartPanel.GlobalString.UserActivate_TheActivationKeyIsIncorrect & vbNewLine & AudioStartPanel.GlobalString.UserActivate_DoYouWantToContactEvlaRixSupportTeamForFurtherAssistance}, shown)
        Assert.Equal(1, Count("/activate?product=AudioStartPanel&key=PANEL-CODE-1"))
        Assert.Equal(AudioStartPanel.Activate.LicenseReportType.NotActivated, AudioStartPanel.Activate.App_IsActivated)
        Assert.EndsWith(AudioStartPanel.GlobalString.AppNonActivated & "]", panel.Text)
        panel.Hide()

        Dim converter As AudioConverterPro.FrmMain = ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication())
        shown = Answering(Sub() converter.ActivateToolStripMenuItem.PerformClick(),
            Sub(f)
                If TypeOf f Is AudioConverterPro.FrmActivate Then
                    Dim activate As AudioConverterPro.FrmActivate = f
                    activate.TextBox_Code.Text = "CONVERTER-CODE-1"
                    activate.Button_Activate.PerformClick()
                    activate.Button_Cancel.PerformClick()
                Else
                    f.DialogResult = DialogResult.No
                End If
            End Sub)
        ' Only the count of converter messages is checked, not their text.
        Assert.Single(shown)
        Assert.Equal(1, Count("/activate?product=AudioConverterPro&key=CONVERTER-CODE-1"))
        Assert.Equal(AudioConverterPro.Activate.LicenseReportType.NotActivated, AudioConverterPro.Activate.App_IsActivated)
        ' The converter's title ends with the bare not-activated text, without the panel's closing
        ' bracket.
        Assert.EndsWith(AudioConverterPro.My.Resources.GlobalString.AppNonActivated, converter.Text)
        converter.Close()
    End Sub

    ''' <summary>
    ''' Continue closes the reminder with Retry and Activate closes it with OK, so a caller can tell
    ''' staying in trial from going to activation.
    ''' </summary>
    <Fact>
    Public Sub TrialReminderContinuesInTrialOrLeadsToActivation()
        Dim result As DialogResult
        For Each choice As String In {"Button_Continue", "Button_Activate"}
            Answering(Sub() result = New AudioConverterPro.FrmTrialReminder().ShowDialog(),
                      Sub(f) DirectCast(f.Controls.Find(choice, True)(0), Button).PerformClick())
            Assert.Equal(If(choice = "Button_Continue", DialogResult.Retry, DialogResult.OK), result)
        Next
    End Sub

    <Fact>
    Public Sub UpdateCheckRunsAtStartOnlyWhenTheSettingAllowsAndOffersANewerVersion()
        ' The condition is never true, so this is a plain two-second pause.
        WaitFor(Function() False, 2000) ' lets checks that windows of earlier tests started run first
        Dim before As Integer = Count("/update?product=AudioStartPanel")
        ' The setting is stored as text. With "False" the three-second wait below runs out and the
        ' count stays at before; with "True" it rises by exactly one.
        For Each allowed As String In {"False", "True"}
            AudioStartPanel.My.Settings.Setting_AutomaticallyCheckUpdate = allowed
            Dim panel As New AudioStartPanel.FrmMain()
            ProgramStart.ShowActivated(panel)
            WaitFor(Function() Count("/update?product=AudioStartPanel") > before, 3000)
            Assert.Equal(If(allowed = "True", before + 1, before), Count("/update?product=AudioStartPanel"))
            panel.Hide()
        Next

        Dim converter As AudioConverterPro.FrmMain = ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication(), "-audioconverter")
        ' A version well above the installed one makes the menu check offer a download. No answers
        ' the offer.
        Web.Updates("AudioConverterPro") = "99.0.0.0 http://127.0.0.1:8787/download/AudioConverterPro"
        Try
            Dim shown As List(Of String) = Answering(Sub() converter.CheckForUpdatesMenu.PerformClick(), Sub(f) f.DialogResult = DialogResult.No)
            Assert.Equal({AudioConverterPro.My.Resources.GlobalString.CheckUpdate_ThereIsANewVersionOfAudioConverterProAvailable & vbNewLine &
                          AudioConverterPro.My.Resources.GlobalString.CheckUpdate_WouldYouLikeToDownloadItNow}, shown)
        Finally
            ' Put back the service's usual version so later tests and starts find no newer
            ' version.
            Web.Updates("AudioConverterPro") = "4.1.0.0 http://127.0.0.1:8787/download/AudioConverterPro"
            converter.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Both programs send feedback through their FrmFeedback window, and the receiver must log each
    ''' text.
    ''' </summary>
    <Fact>
    Public Sub FeedbackFromEitherProgramReachesTheReceiver()
        ' Each program sends at most 11 feedbacks (a count kept in the user's settings); the test starts from none.
        AudioStartPanel.My.Settings.FeedBack_Time = "0" : AudioConverterPro.My.MySettings.Default.FeedBack_Time = "0"
        Dim panel As AudioStartPanel.FrmMain = ProgramStart.StartMainForm(New AudioStartPanel.My.MyApplication())
        Dim converter As AudioConverterPro.FrmMain = ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication())
        For Each menu As ToolStripMenuItem In {panel.FeedbackMenu, converter.FeedbackMenu}
            Dim liked As String = "liked " & If(menu Is panel.FeedbackMenu, "the panel", "the converter")
            Answering(Sub() menu.PerformClick(),
                Sub(f)
                    If f.GetType().Name = "FrmFeedback" Then
                        f.Controls.Find("TextBox_Like", True)(0).Text = liked
                        f.Controls.Find("TextBox_Dislike", True)(0).Text = "nothing"
                        Dim send As Button = f.Controls.Find("Button_Send", True)(0)
                        ' Send is not enabled at once, so the click waits for it.
                        WaitFor(Function() send.Enabled)
                        send.PerformClick()
                    Else
                        ' Windows other than the feedback form, such as a confirmation, are
                        ' dismissed with OK.
                        f.DialogResult = DialogResult.OK
                    End If
                End Sub)
            Assert.Contains(Web.Received, Function(r) r.StartsWith("/feedback") AndAlso r.Contains(liked) AndAlso r.Contains("nothing"))
        Next
        panel.Hide()
        converter.Close()
    End Sub

    ''' <summary>
    ''' With reporting on and an error logged, closing the panel shows the offer window and sends
    ''' the logged error to /report.
    ''' </summary>
    <Fact>
    Public Sub ClosingThePanelShowsTheOfferAndSendsTheErrorReport()
        AudioStartPanel.My.Settings.SendReport = "1"
        AudioStartPanel.MainModule.LogsForm_Add("disk write refused 42", AudioStartPanel.MainModule.LogsSection.ErrorMsg)
        Dim panel As New AudioStartPanel.FrmMain()
        panel.Show()
        Dim offer As String = ""
        Answering(Sub() panel.Close(),
            Sub(f)
                ' The cast assumes every window raised by Close is the offer; any other window
                ' would fail the test here.
                Dim frm As AudioStartPanel.FrmNewOffer = f
                offer = frm.Button_Link.Text
                Assert.NotNull(frm.PictureBox_Ads.Image)
                frm.Button_Close.PerformClick()
            End Sub)
        Assert.Equal("See the offer", offer)
        Assert.Contains(Web.Received, Function(r) r.StartsWith("/report") AndAlso r.Contains("disk write refused 42"))
    End Sub

End Class
