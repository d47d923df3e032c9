' Runs a feedback dialog that sends the user's comments and a report on the machine to a web
' address. A timer turns the Send button on or off from the two comment boxes. Send checks the
' connection, downloads a settings text over TLS 1.2, decrypts it, and reads tagged lines from it
' with GetTag. If the local send counter and the settings check both pass, it collects processor,
' memory, screen, OS and drive details and sends them with the escaped comments as one GET
' request. Afterwards the user is thanked and the form closes; an error is shown and leaves the
' form open.
Imports System.Net
Imports System.Management

Public Class FrmFeedback
    Private Sub Timer_CheckEmpty_Tick(sender As Object, e As EventArgs) Handles Timer_CheckEmpty.Tick
        ' Trim makes text of only spaces count as empty, so Send needs real text in at least one
        ' of the liked or disliked boxes; the e-mail box is never checked.
        If Trim(TextBox_Like.Text) = "" And Trim(TextBox_Dislike.Text) = "" Then
            Button_Send.Enabled = False
        Else
            Button_Send.Enabled = True
        End If
    End Sub
    Private Sub Button_Send_Click(sender As Object, e As EventArgs) Handles Button_Send.Click
        Try
            ' Ending here on no connection shows a plain warning instead of a download exception.
            If AudioConverterPro.Activate.CheckInternetConnection() = False Then
                MessageBox.Show(My.Resources.GlobalString.FrmDownload_StartDownload_YouNeedToBeConnectedToTheInternet, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            '
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            '
            Dim SettingsData As String
            Using wc As New WebClient
                SettingsData = wc.DownloadString(My.Settings.SendEmailSettingLink)
            End Using
            ' The first 20 characters of the download go in as the second argument and the rest as
            ' the first, so a 100-character reply gives a 20-character prefix and an 80-character
            ' remainder. A reply shorter than 20 characters makes the length negative, which
            ' Strings.Right rejects, so the outer handler reports it.
            SettingsData = AudioConverterPro.Activate.GetDecryptedString(Strings.Right(SettingsData, Len(SettingsData) - 20), Strings.Left(SettingsData, 20))
            '
            If Val(My.Settings.FeedBack_Time) <= 10 And Trim(SettingsData) <> "" And GetTag(SettingsData, "EmailAddress", "") = "feedback@example.com" Then
                ' The counter goes up before the request, so a send that fails afterwards still
                ' counts.
                My.Settings.FeedBack_Time = CStr(Val(My.Settings.FeedBack_Time) + 1)
                sender.Enabled = False
                '
                Dim ProcessorName As String = ""
                Dim ProcessorClockSpeed As String = ""
                Dim ProcessorMaxSpeed As String = ""
                Dim TotalRAMInstalled As String = ""
                Dim ComputerScreenResolution As String = Screen.PrimaryScreen.Bounds.Width.ToString & "x" & Screen.PrimaryScreen.Bounds.Height.ToString
                ' Hardware queries have their own handler, so if they fail the report still goes
                ' out with these fields left empty.
                Try
                    Using mos As New ManagementObjectSearcher("SELECT Name, CurrentClockSpeed, MaxClockSpeed FROM Win32_Processor")
                        For Each objItem As ManagementBaseObject In mos.Get
                            ' Each row overwrites the last, so with several processors the report
                            ' holds the last one returned.
                            ProcessorName = objItem("Name").ToString
                            ProcessorClockSpeed = objItem("CurrentClockSpeed").ToString
                            ProcessorMaxSpeed = objItem("MaxClockSpeed").ToString
                        Next
                    End Using
                    Using mosRam As New ManagementObjectSearcher("SELECT TotalPhysicalMemory FROM Win32_ComputerSystem")
                        For Each objItem As ManagementBaseObject In mosRam.Get
                            TotalRAMInstalled = objItem("TotalPhysicalMemory").ToString
                        Next
                    End Using
                Catch ex As System.Exception
                    LogsForm_Add(ex.Message & My.Resources.GlobalString.ProcessorDetailsFailed, LogsSection.ErrorMsg)
                End Try
                ' The typed fields are escaped with Uri.EscapeDataString so spaces, ampersands and
                ' line breaks in them cannot split the query string, while the fixed lines are
                ' joined with vbNewLine for the replacement that comes next.
                Dim emailtext As String = My.Application.Info.ProductName & ":" & vbNewLine & _
                              My.Resources.GlobalString.ApplicationVersion & " " & My.Application.Info.Version.ToString & vbNewLine & _
                              My.Resources.GlobalString.ApplicationActivated & " " & AudioConverterPro.Activate.IsAppActivated().ToString & vbNewLine & _
                              My.Resources.GlobalString.LicenseInfo & " " & AudioConverterPro.Activate.GetActivationInfo() & vbNewLine & _
                              My.Resources.GlobalString.OperatingSystem & " " & GetOSVersion() & vbNewLine & _
                              My.Resources.GlobalString.OS_Language & " " & Original_OS_Language & vbNewLine & _
                              My.Resources.GlobalString.App_Language & " " & My.Application.Culture.TwoLetterISOLanguageName & vbNewLine & _
                              My.Resources.GlobalString.Antivirus & " " & GetAntivirus() & vbNewLine & _
                              My.Resources.GlobalString.Firewall & " " & GetFirewall() & vbNewLine & _
                              ComputerScreenResolution & vbNewLine & _
                              My.Resources.GlobalString.ScreenColorDepth & " " & Screen.PrimaryScreen.BitsPerPixel.ToString & vbNewLine & _
                              My.Resources.GlobalString.ProcessorName & " " & ProcessorName & " " & ProcessorClockSpeed & vbNewLine & _
                              My.Resources.GlobalString.ProcessorNumCores & " " & Environment.ProcessorCount.ToString & vbNewLine & _
                              My.Resources.GlobalString.ProcessorSpeed & " " & ProcessorSpeed() & " " & ProcessorMaxSpeed & vbNewLine & _
                              My.Resources.GlobalString.TotalRAM & " " & MediaTools.RoundObjectSize(MediaTools.BytesConvert(TotalRAMInstalled)) & vbNewLine & _
                              My.Resources.GlobalString.SystemDrive & " " & IO.Path.GetPathRoot(Environment.SystemDirectory & IO.Path.DirectorySeparatorChar).ToString & GetDriveFreeSize(IO.Path.GetPathRoot(Environment.SystemDirectory & IO.Path.DirectorySeparatorChar).ToString, ShowDiscSize.ConvertedSize) & vbNewLine & _
                              My.Resources.GlobalString.TheyLikedIt & " " & Uri.EscapeDataString(TextBox_Like.Text) & vbNewLine & _
                              My.Resources.GlobalString.TheyDisLikedIt & " " & Uri.EscapeDataString(TextBox_Dislike.Text) & vbNewLine & _
                              My.Resources.GlobalString.EmailAddress & " " & Uri.EscapeDataString(TextBox_Email.Text) & vbNewLine
                '
                Using wc2 As New WebClient
                    ' The base address is the feedback tag's value from the decrypted settings
                    ' with the req resource appended; the report is then added as the query.
                    Dim FeedbackAddress As String = GetTag(SettingsData, My.Resources.GlobalString.LCase_FeedBack, "") & My.Resources.GlobalString.req 'The web address to send emails.
                    FeedbackAddress &= Replace(emailtext, vbNewLine, My.Resources.GlobalString.UrlLineBreak)
                    ' Only the request matters here; the response text is thrown away.
                    wc2.DownloadString(FeedbackAddress)
                End Using
            End If
        Catch ex As System.Exception
            ' A failure is shown and the form stays open with the text; a skipped post is still
            ' thanked below.
            LogsForm_Add(ex.Message & My.Resources.GlobalString.FeedbackSendFailed, LogsSection.ErrorMsg)
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Leaving here skips the thank-you and Close, so the user's text stays in the form.
            Exit Sub
        End Try
        '
        MessageBox.Show(My.Resources.GlobalString.FrmFeedback_Button_Send_Click_ThankYouForTakingTheTimeToSendUsFeedback, "", MessageBoxButtons.OK, MessageBoxIcon.None)
        Close()
    End Sub
    Private Sub FrmFeedback_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposing on close frees the form and its timer, so a fresh instance is needed to show
        ' it again.
        Dispose()
    End Sub
    Private Sub FrmFeedback_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close() 'press the escape button to close the form.
        End If
    End Sub
    Private Sub FrmFeedback_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starting the timer on load makes the Send button follow the boxes from the first tick.
        Timer_CheckEmpty.Enabled = True
        '
        Label_Like.Text = My.Resources.GlobalString.FrmFeedback_FrmFeedback_Load_TellUsWhatYouLiked
        Label_Dislike.Text = My.Resources.GlobalString.FrmFeedback_FrmFeedback_Load_TellUsWhatYouDidnTLikeOrWhatWentWrong
        Label_Email.Text = My.Resources.GlobalString.FrmFeedback_FrmFeedback_Load_EmailAddressOptional
        Button_Send.Text = My.Resources.GlobalString.FrmFeedback_FrmFeedback_Load_Send
        Label_Top.Text = My.Resources.GlobalString.FrmFeedback_FrmFeedback_Load_WeAppreciateYourFeedback
        Me.Text = My.Resources.GlobalString.FrmFeedback_FrmFeedback_Load_Feedback
    End Sub

    'GET TAGS
    Private Function GetTag(ByVal TagsListData As String, ByVal TagName As String, Optional ByVal DefaultValue As String = "-1") As String
        ' Splits the data into lines and looks for the upper-cased tag name followed by the
        ' NameEmail resource; case matters. A matching line, minus every copy of that marker,
        ' becomes the result, and a later match overwrites an earlier one. With marker M, the line
        ' "a" & M & "b" gives "ab".
        Dim TmpArray() As String
        Dim arrayIndex As Integer
        '
        Dim tempRes As String = DefaultValue
        Try
            TmpArray = Split(TagsListData, vbNewLine)
            arrayIndex = 0
            Do
                If arrayIndex >= TmpArray.Length Then
                    Exit Do
                End If
                '
                Dim tempTagData As String = TmpArray(arrayIndex)
                If tempTagData.Contains(UCase(TagName) & My.Resources.GlobalString.NameEmail) Then 'Verify if the tag with the desired Name exists.
                    tempRes = tempTagData.Replace(UCase(TagName) & My.Resources.GlobalString.NameEmail, "")
                End If
                arrayIndex += 1
            Loop
        Catch ex As System.Exception
            ' On any error the default is returned trimmed.
            tempRes = Trim(DefaultValue)
        End Try
        ' A match that leaves only spaces, or no match at all, falls back to the untrimmed
        ' default.
        If Trim(tempRes) = "" Then tempRes = DefaultValue
        GetTag = tempRes
    End Function
End Class
