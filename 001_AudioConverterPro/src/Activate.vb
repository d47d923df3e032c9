Imports System.Net
#If STARTPANEL Then
Imports Texts = AudioStartPanel.GlobalString
#Else
Imports Texts = AudioConverterPro.My.Resources.GlobalString
#End If

' Licence state, activation, update check and the small web helpers both programs share.
' A licence counts only when the licence server named by My.Settings.URL_Activation confirms it.
Module Activate

    Public Enum LicenseReportType
        NotActivated
        Activated
        Disabled
    End Enum

    ''' <summary>
    ''' Starts as NotActivated. In this module only UserActivate changes it, to Activated after an
    ''' OK answer, and ConverterControl.Start compares it with Activated to decide whether the trial
    ''' cut applies.
    ''' </summary>
    Public App_IsActivated As LicenseReportType = LicenseReportType.NotActivated

    Public ReadOnly Property App_Sign As String
        Get
            Return My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString()
        End Get
    End Property

    Private Function StoredKey() As String
        ' GetValue returns the default "" when the value is missing and Nothing when the key path
        ' is missing, and Trim turns both into "", which callers read as no key.
        Return Trim(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "LicenseKey", ""))
    End Function

    ' Asks the licence server about a key: it answers OK, INVALID or DISABLED.
    Private Function AskLicenseServer(key As String) As String
        ' Both query values are escaped, so spaces or & in a key cannot break the URL, and the
        ' reply is trimmed, so a trailing newline still matches "OK".
        Return Trim(New WebClient().DownloadString(My.Settings.URL_Activation & "?product=" & Uri.EscapeDataString(My.Application.Info.ProductName) &
                                                   "&key=" & Uri.EscapeDataString(key)))
    End Function

    Public Function IsAppActivated() As LicenseReportType
        ' An empty key never reaches the server, and any registry or network exception ends as
        ' NotActivated, as do DISABLED and INVALID answers.
        Try
            Dim key As String = StoredKey()
            If key <> "" AndAlso AskLicenseServer(key) = "OK" Then Return LicenseReportType.Activated
        Catch
        End Try
        Return LicenseReportType.NotActivated
    End Function

    Public Function UserActivate(appId As String, code As String) As Boolean
        ' Reachability of URL_Home is tested first, so an offline user gets the connection message
        ' rather than a failed licence query.
        If Not CheckInternetConnection() Then
            MessageBox.Show(Texts.UserActivate_YouNeedToBeConnectedToTheInternetToActivateYourKey, Texts.UserActivate_Attention, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Dim answer As String
        Try
            answer = AskLicenseServer(code)
        Catch
            MessageBox.Show(Texts.UserActivate_YourInternetConnectionIsNotValid, Texts.UserActivate_Attention, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
        ' INVALID and any unexpected reply both fall to Case Else and are treated as an incorrect
        ' key.
        Select Case answer
            Case "OK"
                ' The key is written only after an OK answer, so IsAppActivated later rechecks
                ' exactly what the server accepted.
                My.Computer.Registry.SetValue(My.Settings.RegistryPath, "LicenseKey", code)
                App_IsActivated = LicenseReportType.Activated
                Return True
            Case "DISABLED"
                MessageBox.Show(Texts.UserActivate_YourActivationKeyHasBeenDisabledDueToSecurityReasonsSomeoneMightHaveAttemptedToUseTheSameActivationKey, Texts.UserActivate_Attention, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case Else
                If MessageBox.Show(Texts.UserActivate_TheActivationKeyIsIncorrect & vbNewLine & Texts.UserActivate_DoYouWantToContactEvlaRixSupportTeamForFurtherAssistance,
                                   Texts.UserActivate_Attention, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                    Process.Start(My.Settings.URL_Support)
                End If
        End Select
        Return False
    End Function

    Public Function GetActivationInfo() As String
        Dim key As String = StoredKey()
        ' Shows the stored key itself, not a masked form.
        Return If(key = "", "Key: none", "Key: " & key)
    End Function

    Public Function CheckInternetConnection() As Boolean
        Try
            Dim request As WebRequest = WebRequest.Create(My.Settings.URL_Home)
            ' The timeout is in milliseconds. A timeout, an error status or a failed lookup all
            ' throw and end as False, and Close releases the connection.
            request.Timeout = 5000
            request.GetResponse().Close()
            Return True
        Catch
            Return False
        End Try
    End Function

    ' The data is Base64 text whose bytes were XORed with the key's characters in turn.
    Public Function GetDecryptedString(data As String, key As String) As String
        ' Padding spaces are trimmed first. Invalid Base64 throws FormatException to the caller,
        ' because nothing here catches it.
        Dim bytes() As Byte = Convert.FromBase64String(Trim(data))
        For i As Integer = 0 To bytes.Length - 1
            ' And 255 keeps only the low byte of each character, and an empty key makes i Mod 0
            ' throw.
            bytes(i) = bytes(i) Xor CByte(AscW(key(i Mod key.Length)) And 255)
        Next
        Return System.Text.Encoding.UTF8.GetString(bytes)
    End Function

    ' The update server answers with the newest version on its first line and the download link on its second.
    Public Sub CheckUpdate(manual As Boolean)
        Try
            ' Split on vbLf leaves a trailing vbCr on CRLF replies, which the Trim calls below
            ' remove.
            Dim answer() As String = Split(New WebClient().DownloadString(My.Settings.URL_CheckUpdate & "?product=" & Uri.EscapeDataString(My.Application.Info.ProductName)), vbLf)
            If New Version(Trim(answer(0))) > My.Application.Info.Version Then
#If STARTPANEL Then
                Dim newVersion As String = Texts.CheckUpdate_ThereIsANewVersionOfAudioStartPanelAvailable
#Else
                Dim newVersion As String = Texts.CheckUpdate_ThereIsANewVersionOfAudioConverterProAvailable
#End If
                If MessageBox.Show(newVersion & vbNewLine & Texts.CheckUpdate_WouldYouLikeToDownloadItNow, Texts.CheckUpdate_CheckForUpdates, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    Process.Start(Trim(answer(1)))
                End If
            ElseIf manual Then
                MessageBox.Show(Texts.CheckUpdate_YourSoftwareIsUpToDate, Texts.CheckUpdate_CheckForUpdates, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Automatic checks fail silently, and only a manual check reports an unreadable or
            ' unreachable update answer.
            If manual Then MessageBox.Show(Texts.UserActivate_YourInternetConnectionIsNotValid, Texts.CheckUpdate_CheckForUpdates, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Module
