' Collects what a user liked and disliked, adds a report on the app, OS and hardware, and sends it
' as an escaped query parameter to a URL read from a settings text that is downloaded and
' decrypted at send time. On load the form sets its localized captions and starts a timer that
' keeps Send enabled while either feedback box has non-blank text. A send checks connectivity,
' fetches the settings, reads values from them through GetTag, and posts only while a stored
' counter and the email tag allow it. Errors are logged and shown, and the form disposes itself
' once closed.
Imports System.Management
Imports System.Net
Public Class FrmFeedback
    Private Sub Timer_CheckEmpty_Tick(sender As Object, e As EventArgs) Handles Timer_CheckEmpty.Tick
        ' Whitespace-only text counts as empty, and the email box is not considered, so at least
        ' one of the two feedback boxes must have content.
        If Trim(TextBox_Like.Text) = "" And Trim(TextBox_Dislike.Text) = "" Then
            Button_Send.Enabled = False
        Else
            Button_Send.Enabled = True
        End If
    End Sub

    Private Sub Button_Send_Click(sender As Object, e As EventArgs) Handles Button_Send.Click
        Try
            If Not AudioStartPanel.Activate.CheckInternetConnection() Then
                MessageBox.Show(GlobalString.frmDownload_StartDownload_YouNeedToBeConnectedToTheInternet, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim SendEmailSettingLink As String = New WebClient().DownloadString(My.Settings.SendEmailSettingLink)
            ' The first 20 characters of the download are passed as the key and the rest as the
            ' encrypted text; a download shorter than 20 characters gives Strings.Right a negative
            ' length, which throws and lands in the outer Catch.
            SendEmailSettingLink = AudioStartPanel.Activate.GetDecryptedString(Strings.Right(SendEmailSettingLink, Len(SendEmailSettingLink) - 20), Strings.Left(SendEmailSettingLink, 20))

            ' The counter is a string setting, and Val of an empty or non-numeric value gives 0. A
            ' value of "10" still passes and becomes "11", after which sends are skipped, so at
            ' most eleven sends pass. Because And does not short-circuit, GetTag runs even when
            ' the counter check fails.
            If Val(My.Settings.FeedBack_Time) <= 10 And Trim(SendEmailSettingLink) <> "" And GetTag(SendEmailSettingLink, "EmailAddress", "") = "feedback@example.com" Then
                My.Settings.FeedBack_Time = CStr(Val(My.Settings.FeedBack_Time) + 1)
                ' Sender is late-bound here; it is the Send button that raised the click.
                sender.Enabled = False
                Dim ProcessorName As String = ""
                Dim ProcessorCode As String = ""
                Dim ComputerSystemManufacturer As String = ""
                Dim ComputerSystemModel As String = ""

                Dim SystemInformation As String = Screen.PrimaryScreen.Bounds.Width.ToString & "x" & Screen.PrimaryScreen.Bounds.Height.ToString
                Try
                    Using wm As New ManagementObjectSearcher("SELECT * from Win32_Processor")
                        Using results As ManagementObjectCollection = wm.Get()
                            ' With several processors the loop overwrites the fields, so the
                            ' values from the last processor enumerated are kept.
                            For Each Wr As ManagementBaseObject In results
                                ' Name, ProcessorID, Manufacturer and Caption are all read from
                                ' the Win32_Processor object.
                                ProcessorName = Wr.Item("Name").ToString
                                ProcessorCode = Wr.Item("ProcessorID").ToString
                                ComputerSystemManufacturer = Wr.Item("Manufacturer").ToString
                                ComputerSystemModel = Wr.Item("Caption").ToString
                            Next
                        End Using
                    End Using
                Catch ex As Exception
                    ' A WMI failure is logged and leaves the processor fields empty, and the
                    ' report is still built and sent.
                    MainModule.LogsForm_Add(ex.Message & " ", MainModule.LogsSection.ErrorMsg)
                End Try
                ' The text is assembled in plain lines separated by CRLF, with blank lines between
                ' sections. The system drive is found from the root of the system directory path.
                Dim Feedback As String = My.Application.Info.ProductName & vbCrLf &
                                            "Version: " & My.Application.Info.Version.ToString & vbCrLf &
                                           AudioStartPanel.Activate.IsAppActivated().ToString & vbCrLf &
                                           AudioStartPanel.Activate.GetActivationInfo() & vbCrLf & vbCrLf &
                                           MainModule.GetOSVersion() & vbCrLf &
                                           "OS language: " & MainModule.Original_OS_Language & vbCrLf &
                                           "Application language: " & My.Application.Culture.TwoLetterISOLanguageName & vbCrLf &
                                           MainModule.GetAntivirus() & vbCrLf &
                                           "Firewall: " & MainModule.GetFirewall() & vbCrLf & vbCrLf &
                                           SystemInformation & vbCrLf &
                                           "Colour depth: " & Screen.PrimaryScreen.BitsPerPixel.ToString & vbCrLf &
                                           "Processor Manufacturer: " & ProcessorName & vbCrLf &
                                           "Processor ID: " & ProcessorCode & vbCrLf &
                                           "Processor cores: " & Environment.ProcessorCount.ToString & vbCrLf &
                                           "Processor max speed: " & MainModule.ProcessorSpeed() & vbCrLf &
                                           ComputerSystemManufacturer & vbCrLf &
                                           "Total disc space: " & MainModule.RoundObjectSize(New System.IO.DriveInfo(System.IO.Path.GetPathRoot(Environment.SystemDirectory & IO.Path.DirectorySeparatorChar)).TotalSize.ToString) & vbCrLf &
                                           "Free disc space on " & System.IO.Path.GetPathRoot(Environment.SystemDirectory & IO.Path.DirectorySeparatorChar).ToString & MainModule.GetDriveFreeSize(System.IO.Path.GetPathRoot(Environment.SystemDirectory & IO.Path.DirectorySeparatorChar).ToString, MainModule.ShowDiscSize.ConvertedSize) & vbCrLf & vbCrLf &
                                           "Tell us what you liked: " & vbCrLf & TextBox_Like.Text & vbCrLf & vbCrLf &
                                           "Tell us what you didn't like or what went wrong: " & vbCrLf & TextBox_Dislike.Text & vbCrLf & vbCrLf &
                                           "Email address: " & vbCrLf & TextBox_Email.Text & vbCrLf

                ' The feedback is appended with a leading ampersand, so the configured URL is
                ' expected to carry a query string already. EscapeDataString encodes the line
                ' breaks and spaces.
                Dim content As String = GetTag(SendEmailSettingLink, "UrlAddressSendFeedback", "") & "&Feedback=" & Uri.EscapeDataString(Feedback)
                ' The response body is discarded, and a network or HTTP error throws into the
                ' outer Catch.
                Call New WebClient().DownloadString(content)
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " ", MainModule.LogsSection.ErrorMsg)
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Leaving here skips the thank-you message and keeps the form open so the text is not
            ' lost.
            Exit Sub
        End Try
        ' The thanks appear even when the send was skipped by the checks above.
        MessageBox.Show(GlobalString.FrmFeedback_Button_Send_Click_ThankYouForTakingTheTimeToSendUsFeedback, "", MessageBoxButtons.OK, MessageBoxIcon.None)
        Me.Close()
    End Sub

    Private Sub FrmFeedback_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the form's resources as soon as it closes.
        Call MyBase.Dispose()
    End Sub

    Private Sub FrmFeedback_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without sending.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmFeedback_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The timer polls the text boxes rather than reacting to TextChanged, so Send can lag its
        ' content by up to one tick.
        Timer_CheckEmpty.Enabled = True
        Me.Text = GlobalString.FrmFeedback_FrmFeedback_Load_Feedback
        Label_Like.Text = GlobalString.FrmFeedback_FrmFeedback_Load_TellUsWhatYouLiked
        Label_Dislike.Text = GlobalString.FrmFeedback_FrmFeedback_Load_TellUsWhatYouDidnTLikeOrWhatWentWrong
        Label_Top.Text = GlobalString.FrmFeedback_FrmFeedback_Load_WeAppreciateYourFeedback
        Label_Email.Text = GlobalString.FrmFeedback_FrmFeedback_Load_EmailAddressOptional
        Button_Send.Text = GlobalString.FrmFeedback_FrmFeedback_Load_Send
    End Sub

    ''' <summary>
    ''' Splits the data on CRLF and looks for lines containing the upper-cased tag name followed by
    ''' "=". Every matching line overwrites the result, so the last match wins. Each occurrence of
    ''' the tag prefix is removed from that line. For example, "EMAILADDRESS=a" gives "a", while a
    ''' lower-case "emailaddress=a" matches nothing. A blank result falls back to DefaultValue,
    ''' which is "-1" unless a caller passes one.
    ''' </summary>
    Private Function GetTag(ByVal TagsListData As String, ByVal TagName As String, Optional ByVal DefaultValue As String = "-1") As String
        Dim result As String = DefaultValue
        Try
            Dim TagsList() As String = Split(TagsListData, vbCrLf)
            Dim TmpLine As String
            For i As Integer = 0 To TagsList.Length - 1
                TmpLine = TagsList(i)
                If TmpLine.Contains(UCase(TagName) & "=") Then
                    result = TmpLine.Replace(UCase(TagName) & "=", "")
                End If
            Next
        Catch ex As Exception
            result = Trim(DefaultValue)
        End Try
        If Trim(result) = "" Then
            result = DefaultValue
        End If
        Return result
    End Function
End Class
