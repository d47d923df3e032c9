' Shows a downloaded promotional offer in a dialog and reports what the user did back to the offer
' server. On load it checks that the server is reachable and downloads a list of "KEY=value"
' lines. It finds the offer whose name matches APP_NAME, then uses GetTag to read that offer's
' image URL, link and button settings for the user's language. Both buttons share one click
' handler: the link button opens the offer and sends a report once, and the close button closes
' the form. Closing sends a report unless the link already sent one, and stores the don't-show
' choice in the registry, which the next load reads.
Imports System.Net
Public Class FrmNewOffer
    ''' <summary>
    ''' Load fills these offer fields from the tag list, and the click and closing handlers read
    ''' them. OffersViewed records that a report was already sent, so it is not sent twice.
    ''' </summary>
    Dim APP_NAME As String = "APP_NAME"
    Dim APP_ID_NO As Integer = 0
    Dim APP_BG As String = ""
    Dim APP_LINK As String = ""
    Dim APP_DONTSHOW As String = ""
    Dim APP_Button_Link_Text As String = ""
    Dim APP_Button_Close_Text As String = ""
    Dim OffersViewed As Boolean = False
    ''' <summary>
    ''' This is captured when the form is created, before Load switches the thread culture to en-US,
    ''' so offer keys keep the user's language code; for example, a German system gives keys ending
    ''' in _DE=.
    ''' </summary>
    Dim OffersLng As String = UCase(My.Application.Culture.TwoLetterISOLanguageName)
    Dim ReportStr As String = ""
    Dim ActivateStatus As String = ""

    Private Sub FrmNewOffer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The stored "0" is what Load later compares against to skip the offer when the
            ' don't-show checkbox is offered.
            If CheckBox_DontShow.Checked = True Then
                My.Computer.Registry.SetValue(My.Settings.RegistryPath, "APP_ID", "0")
            End If

            If AudioStartPanel.Activate.App_IsActivated = AudioStartPanel.Activate.LicenseReportType.Activated Then
                ActivateStatus = "Activated"
            Else
                ActivateStatus = "Free Oferta Viewed"
            End If

            ' This is skipped once the link button has reported, so each showing sends at most one
            ' report; errors from the request are swallowed, so closing still goes ahead.
            If OffersViewed = False Then
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ReportStr = String.Concat(AudioStartPanel.Activate.App_Sign, "<BR>User CHOICE:  Don't Show", ActivateStatus, "<BR>OS:  ", MainModule.Original_OS_Language, "<BR>DATA:  ", (Replace(Replace(APP_LINK, vbCrLf, ""), vbCrLf & vbCrLf, "")))
                Call New System.Net.WebClient().DownloadString(My.Settings.URL_NewOffer & "REPORT_ID.php?DATA=" & ReportStr)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FrmNewOffer_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Text = GlobalString.frmNewOffer_frmNewOffer_Load_TrialReminder

            ' The language code was already taken into OffersLng at construction, so this culture
            ' change does not alter which offer keys are read.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
            ' Every early Close here leaves the offer unshown; an unreachable server or an empty
            ' tag list ends loading at this point.
            If Not CheckInternetConnection() Then
                Me.Close()
                Exit Sub
            End If

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim WebClientHandling As New System.Net.WebClient()
            WebClientHandling.Encoding = System.Text.Encoding.UTF8

            Dim GetTagsData As String = WebClientHandling.DownloadString(My.Settings.URL_NewOffer & "IDOFFER_DATA.php")
            If Trim(GetTagsData) = "" Then
                Me.Close()
                Exit Sub
            End If

            Dim iloop As Integer
            ' Scans offer indexes 0 to 100 for the first whose NAME equals APP_NAME; if none
            ' matches, APP_ID_NO stays 0 and offer 0 is used.
            For iloop = 0 To 100
                If GetTag(GetTagsData, "IDOFFER_" & iloop.ToString & "_NAME=", "") = APP_NAME Then
                    APP_ID_NO = iloop
                    Exit For
                End If
            Next

            ' If this offer has no image for the language, the form closes before any other
            ' download.
            If AudioStartPanel.Activate.App_IsActivated <> AudioStartPanel.Activate.LicenseReportType.Activated Then
                APP_BG = GetTag(GetTagsData, "IDOFFER_" & APP_ID_NO.ToString & "_IMG_" & OffersLng & "=", "")
                If APP_BG = "" Then
                    Close()
                    Exit Sub
                End If
                APP_LINK = GetTag(GetTagsData, "IDOFFER_" & APP_ID_NO.ToString & "_LINK_" & OffersLng & "=", "")
                APP_DONTSHOW = GetTag(GetTagsData, "IDOFFER_" & APP_ID_NO.ToString & "_DONTSHOW_" & OffersLng & "=", "")
                APP_Button_Link_Text = GetTag(GetTagsData, "IDOFFER_" & APP_ID_NO.ToString & "_BUTTON_LINK_CLOSE_" & OffersLng & "=", "")
                APP_Button_Close_Text = GetTag(GetTagsData, "IDOFFER_" & APP_ID_NO.ToString & "_BUTTON_CLOSE_" & OffersLng & "=", "")
            Else
                APP_BG = GetTag(GetTagsData, "IDOFFER_" & APP_ID_NO.ToString & "_IMG_" & OffersLng & "=", "")
                If APP_BG = "" Then
                    Close()
                    Exit Sub
                End If
                APP_LINK = GetTag(GetTagsData, "IDOFFER_" & APP_ID_NO.ToString & "_LINK_" & OffersLng & "=", "")
                APP_DONTSHOW = GetTag(GetTagsData, "IDOFFER_" & APP_ID_NO.ToString & "_DONTSHOW_" & OffersLng & "=", "")
                APP_Button_Link_Text = GetTag(GetTagsData, "IDOFFER_" & APP_ID_NO.ToString & "_BUTTON_LINK_CLOSE_" & OffersLng & "=", "")
                APP_Button_Close_Text = GetTag(GetTagsData, "IDOFFER_" & APP_ID_NO.ToString & "_BUTTON_CLOSE_" & OffersLng & "=", "")
            End If

            ' APP_BG holds a URL whose bytes are downloaded and decoded into the picture; a bad
            ' URL or unreadable image throws into the catch that closes the form.
            Dim imageBitmap As Bitmap = Image.FromStream(New IO.MemoryStream(WebClientHandling.DownloadData(APP_BG)))
            PictureBox_Ads.Image = imageBitmap

            ' Each button and checkbox setting is one line split on "|". Each needs text, fore
            ' colour and third part; fewer parts throw and the catch closes the form.
            Dim BUTTON_LINK() As String = Split(APP_Button_Link_Text, "|")

            Me.Button_Link.Text = BUTTON_LINK(0)
            Me.Button_Link.ForeColor = System.Drawing.ColorTranslator.FromHtml(BUTTON_LINK(1))
            Me.Button_Link.BackColor = System.Drawing.ColorTranslator.FromHtml(BUTTON_LINK(2))

            Dim BUTTON_CLOSE() As String = Split(APP_Button_Close_Text, "|")

            Me.Button_Close.Text = BUTTON_CLOSE(0)
            Me.Button_Close.ForeColor = ColorTranslator.FromHtml(BUTTON_CLOSE(1))
            Me.Button_Close.BackColor = ColorTranslator.FromHtml(BUTTON_CLOSE(2))

            Dim BUTTON_DONTSHOW() As String = Split(APP_DONTSHOW, "|")

            CheckBox_DontShow.Text = BUTTON_DONTSHOW(0)
            CheckBox_DontShow.ForeColor = System.Drawing.ColorTranslator.FromHtml(BUTTON_DONTSHOW(1))
            ' The third part must convert to a Boolean, such as "True", and decides whether the
            ' user is offered the opt-out.
            CheckBox_DontShow.Visible = CBool(BUTTON_DONTSHOW(2))

            ' A missing registry value reads as "Activated", so the offer shows; it is skipped
            ' only when an earlier close stored "0" and the checkbox is visible again.
            If My.Computer.Registry.GetValue(My.Settings.RegistryPath, "APP_ID", "Activated") = "0" And CheckBox_DontShow.Visible Then
                Close()
            End If

            Opacity = 100
            CenterToParent()
        Catch ex As Exception
            Close()
        End Try
    End Sub
    ''' <summary>
    ''' Only a WebException counts as offline; any other error propagates to Load's catch, which
    ''' also closes the form.
    ''' </summary>
    Private Function CheckInternetConnection() As Boolean

        Try
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            WebRequest.Create(My.Settings.URL_NewOffer).GetResponse().Close()
        Catch ex As WebException
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Splits the data on LF and returns the text of the last line containing the upper-cased tag,
    ''' with the tag removed; for example, the line "IDOFFER_3_NAME=Foo" with tag "IDOFFER_3_NAME="
    ''' gives "Foo". Matching is case-sensitive against the upper-cased tag, and a blank result or
    ''' an error gives the default.
    ''' </summary>
    Private Function GetTag(TagsListData As String, TagName As String, Optional DefaultValue As String = "-1") As String
        Dim TAGS_V() As String
        Dim TAGS_Val As String
        Dim iloop As Integer
        GetTag = DefaultValue
        Try
            TAGS_V = TagsListData.Split(vbLf)

            For iloop = 0 To TAGS_V.Length - 1

                TAGS_Val = TAGS_V(iloop)
                If TAGS_Val.Contains(UCase(TagName)) = True Then

                    GetTag = TAGS_Val.Replace(UCase(TagName), "")
                End If
            Next
        Catch ex As Exception
            GetTag = Trim(DefaultValue)
        End Try
        If Trim(GetTag) = "" Then GetTag = DefaultValue
    End Function

    ''' <summary>
    ''' Serves both buttons, telling them apart by the sender's control name.
    ''' </summary>
    Private Sub Button_Close_Click(sender As Object, e As EventArgs) Handles Button_Link.Click, Button_Close.Click
        Try
            If AudioStartPanel.Activate.App_IsActivated = AudioStartPanel.Activate.LicenseReportType.Activated Then
                ActivateStatus = "Activated"
            Else
                ActivateStatus = "Free Oferta Viewed"
            End If

            Select Case sender.Name
                Case "Button_Link"
                    Dim LinkUri As Uri = Nothing
                    ' Only absolute http or https links are opened; Trim also drops surrounding
                    ' whitespace, such as a carriage return left when lines end in CRLF.
                    If Uri.TryCreate(APP_LINK.Trim(), UriKind.Absolute, LinkUri) AndAlso (LinkUri.Scheme = Uri.UriSchemeHttp OrElse LinkUri.Scheme = Uri.UriSchemeHttps) Then
                        Process.Start(LinkUri.AbsoluteUri)
                    End If
                    ' The report is sent on the first link click only; setting OffersViewed stops
                    ' the closing handler from sending another.
                    If OffersViewed = False Then
                        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                        ReportStr = String.Concat(AudioStartPanel.Activate.App_Sign, "|", ActivateStatus, "<BR>OS:  ", MainModule.Original_OS_Language, "<BR>DATA:  ", (Replace(Replace(APP_LINK, vbCrLf, ""), vbCrLf & vbCrLf, "")))
                        Call New System.Net.WebClient().DownloadString(My.Settings.URL_NewOffer & "REPORT_ID.php?DATA=" & ReportStr)
                    End If
                    OffersViewed = True
                Case "Button_Close"
                    Me.Close()
            End Select
        Catch ex As Exception
        End Try
    End Sub
End Class
