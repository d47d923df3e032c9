' Start panel for a suite of audio tools, all run through one sibling executable. Loading reads
' the screen DPI, applies skin colours and fills in localized texts. Buttons either open
' configured URLs, show dialogs, or hide the panel and run the executable with a mode switch,
' blocking until it exits and then showing the panel again. SetFormCtrlText sets the thread
' culture from a registry value and refreshes every text and the activation state; it runs on
' load, after Preferences closes and after each launched tool returns. The first activation may
' arm a one-shot update timer, and closing shows an offer dialog and may send a report.
Imports System.IO

Public Class FrmMain
    ''' <summary>
    ''' Activated fires every time the form regains focus, including when RunApp shows it again, so
    ''' this flag lets the update-check setup run on the first activation only.
    ''' </summary>
    Dim FormIsLoaded As Boolean = False
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub FrmMain_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            'Check for update when launching the program
            '################################################################################
            If Not FormIsLoaded Then
                FormIsLoaded = True
                ' The setting is stored as text and compared to "True", so any other stored value
                ' leaves the automatic check off.
                If My.Settings.Setting_AutomaticallyCheckUpdate = "True" Then
                    ' Enabling the timer moves the check to its first tick instead of running it
                    ' inside the Activated event; the Tick handler disables the timer again, so
                    ' the check runs once.
                    Timer_CheckUpdate.Enabled = True
                Else
                End If
            Else
            End If
        Catch ex As Exception
            ' Errors here are only logged, with a tag naming the handler; nothing is shown to the
            ' user.
            LogsForm_Add(ex.Message & " (frmMainActivated)", LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    Private Sub FrmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The offer dialog is modal and owned by this form, so closing waits until it is
            ' dismissed; Using disposes it afterwards.
            Using NewOffers_Form = New FrmNewOffer
                NewOffers_Form.ShowDialog(Me)
            End Using

            'Send log files
            '################################################################################
            If My.Settings.SendReport = "1" Then
                ' The report is sent only when the setting is exactly "1", and only after the
                ' offer dialog has closed. Exceptions are logged and e.Cancel is never set, so the
                ' form still closes.
                SendReport()
            End If


        Catch ex As Exception
            LogsForm_Add(ex.Message & " (frmMainClosing)", LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    Private Sub FrmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 opens and focuses the log window only while AdminMode is on; in any other case the
        ' key is ignored.
        If e.KeyCode = Keys.F12 And AdminMode Then
            FrmLogs.Show()
            FrmLogs.Focus()
        End If
    End Sub

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Set window scale
            '##################################################
            Using g As Graphics = CreateGraphics()
                ' The DPI is read once from a short-lived Graphics object and kept in
                ' screen_dpi_size; Using releases the Graphics handle.
                screen_dpi_size = CInt(g.DpiX)
            End Using
            'Set window color
            '##################################################
            SkinColor_Update(Me)

            'Set control colors
            '##################################################
            Button_Twitter.BackColor = Color.FromArgb(85, 172, 238)
            Button_FaceBook.BackColor = Color.FromArgb(59, 89, 152)
            ' These colours are read after SkinColor_Update has run on this form.
            Button_CompanyLogo.BackColor = SkinColors.Color_Button
            Panel_Bottom.BackColor = SkinColors.Color_Button
            ' Button_Activate is set to transparent here but gets Color_Form further down, so
            ' Color_Form is the colour that remains.
            Button_Activate.BackColor = Color.Transparent
            Button_Activate.FlatStyle = FlatStyle.Flat
            Button_Activate.FlatAppearance.BorderSize = 0
            Button_Help.BackColor = SkinColors.Color_Form
            Button_Help.FlatAppearance.BorderSize = 0
            Button_Setting.BackColor = SkinColors.Color_Form
            Button_Setting.FlatAppearance.BorderSize = 0
            'Set activate button color
            Button_Activate.BackColor = SkinColors.Color_Form
            Button_Activate.FlatAppearance.BorderSize = 0

            'Set default forms controls text
            '################################################################################
            SetFormCtrlText()

        Catch ex As Exception
            ' Unlike the Activated and Closing handlers, load errors are shown in a message box as
            ' well as logged.
            MessageBox.Show(ex.Message, "",
                               CType(MessageBoxButtons.OK,
                                     MessageBoxButtons),
                               CType(MessageBoxIcon.Error,
                                     MessageBoxIcon)
                               )
            LogsForm_Add(ex.Message & " (frmMainLoad)", LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all of these buttons and dispatches on the sender's Name, which is
    ''' compared with each button's Name in order.
    ''' </summary>
    Private Sub Buttons_Click(sender As Object, e As EventArgs) Handles Button_App1.Click, Button_App2.Click, Button_App3.Click, Button_App4.Click, Button_App5.Click, Button_App6.Click,
                                                                    Button_CompanyLogo.Click, Button_Twitter.Click, Button_FaceBook.Click, Button_Activate.Click, Button_Setting.Click
        Try
            ' sender is typed Object, so .Name is resolved late at run time.
            Select Case sender.Name
                Case Button_CompanyLogo.Name
                    Process.Start(My.Settings.URL_Home)
                Case Button_Twitter.Name
                    Process.Start(My.Settings.URL_Twitter)
                Case Button_FaceBook.Name
                    Process.Start(My.Settings.URL_Facebook)
                Case Button_App6.Name
                    ' Each tool button maps to one mode switch for the same executable; for
                    ' example, Button_App1 becomes RunApp("-audioconverter").
                    Call RunApp("-audiodownloader")
                Case Button_App5.Name
                    Call RunApp("-audioburner")
                Case Button_App4.Name
                    Call RunApp("-audioextractor")
                Case Button_App3.Name
                    Call RunApp("-audioripper")
                Case Button_App2.Name
                    Call RunApp("-audiorecorder")
                Case Button_App1.Name
                    Call RunApp("-audioconverter")
                Case Button_Activate.Name
                    FrmActivate.ShowDialog(Me)
                Case Button_Setting.Name
                    ' Once Preferences is closed, SetFormCtrlText runs again, so the texts follow
                    ' whatever language value the registry now holds.
                    FrmPreferences.ShowDialog()
                    SetFormCtrlText()
                Case Else
                    Exit Sub
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "",
                               CType(MessageBoxButtons.OK,
                                     MessageBoxButtons),
                               CType(MessageBoxIcon.Error,
                                     MessageBoxIcon)
                               )
            ' The log entry includes the sender's name, so a failure can be traced to the button
            ' that caused it.
            LogsForm_Add(ex.Message & " (btnClick: " & sender.Name, LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Hides the panel, runs AudioConverterPro.exe with the given switch, blocks the UI thread
    ''' until that process exits, then refreshes the texts and shows the panel again.
    ''' </summary>
    Private Sub RunApp(arg As String)
        Try
            Me.Hide()
            ' WaitForExit blocks the message loop, so the hide is handed to the window system first.
            My.Application.DoEvents()
            Using ps As New Process
                With ps.StartInfo
                    'Set program directory/name
                    .FileName = Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location.ToString), "AudioConverterPro.exe")
                    'Set command parameters
                    .Arguments = arg
                    .CreateNoWindow = True
                    ' With UseShellExecute False the file is started directly as a process, and
                    ' CreateNoWindow suppresses a console window only.
                    .UseShellExecute = False
                End With
                ps.Start()
                ' This call returns only when the child exits, so the hidden panel handles no
                ' messages until then.
                ps.WaitForExit()
            End Using
            ' The language and activation state are read again before the panel reappears.
            SetFormCtrlText()
            Me.Show()
        Catch ex As Exception
            ' The panel is shown again first, so a failed start (for example, a missing
            ' executable) does not leave it hidden with no window on screen.
            Me.Show()
            MessageBox.Show(GlobalString.frmMain_RunApp_SomeFilesAreMissingPleaseReinstallProgram, "",
                               CType(MessageBoxButtons.OK,
                                     MessageBoxButtons),
                               CType(MessageBoxIcon.Error,
                                     MessageBoxIcon)
                               )
            ' The log records the exception message together with the switch that was passed.
            LogsForm_Add(ex.Message & "cmd: " & arg, LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    Private Sub Timer_CheckUpdate_Tick(sender As Object, e As EventArgs) Handles Timer_CheckUpdate.Tick
        ' The timer is disabled before the check so the tick cannot repeat while CheckUpdate is
        ' running.
        Timer_CheckUpdate.Enabled = False
        ' The automatic check passes False, whereas the Check for Updates menu item passes True.
        CheckUpdate(False)
    End Sub

    Private Sub Button_Help_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_Help.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                ' Clearing OwnerItem detaches the drop-down from its menu strip so it can be
                ' opened on its own; the point (0, Height) places it at the button's bottom-left
                ' corner.
                HelpToolStripMenuItem.DropDown.OwnerItem = Nothing
                HelpToolStripMenuItem.DropDown.Show(Button_Help, New Point(0, Button_Help.Height))
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (openMainMenu)", LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' This uses the same name-based dispatch as Buttons_Click, here for the help menu items.
    ''' </summary>
    Private Sub HelpMenu_Click(sender As Object, e As EventArgs) Handles HelpMenu.Click, ContactSupportMenu.Click, EvlaRixMoreProductMenu.Click, FeedbackMenu.Click,
                                                                            CheckForUpdatesMenu.Click, AboutMenu.Click
        Try
            Select Case sender.Name
                Case HelpMenu.Name
                    Process.Start(My.Settings.URL_Help)
                Case ContactSupportMenu.Name
                    Process.Start(My.Settings.URL_Support)
                Case EvlaRixMoreProductMenu.Name
                    Process.Start(My.Settings.URL_MoreProduct)
                Case FeedbackMenu.Name
                    FrmFeedback.ShowDialog()
                Case CheckForUpdatesMenu.Name
                    CheckUpdate(True)
                Case AboutMenu.Name
                    frmAbout.ShowDialog()
                Case Else
                    Exit Sub
            End Select
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (reportMenuItMain: " & sender.Name, LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    Private Sub SetFormCtrlText()
        Try
            ' The operating system culture is stored in shared fields before the application
            ' culture is changed below.
            Original_OS_Language = My.Application.Culture.TwoLetterISOLanguageName

            'Set app language
            Original_OS_LanguageName = Replace(My.Application.Culture.EnglishName, "", "")
            Dim CultureName As String = ""
            ' Trim turns a missing registry value (Nothing) into an empty string, so the Select
            ' below never receives Nothing.
            Dim RegName As String = Trim(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "LANGUAGE", ""))
            ' Only these thirteen exact culture names are accepted; any other registry value
            ' leaves CultureName as the empty string.
            Select Case RegName
                Case "ro-RO"
                    CultureName = "ro-RO"
                Case "it-IT"
                    CultureName = "it-IT"
                Case "fr-FR"
                    CultureName = "fr-FR"
                Case "pt-BR"
                    CultureName = "pt-BR"
                Case "de-DE"
                    CultureName = "de-DE"
                Case "uk-UA"
                    CultureName = "uk-UA"
                Case "ar-DZ"
                    CultureName = "ar-DZ"
                Case "en-CA"
                    CultureName = "en-CA"
                Case "es-AR"
                    CultureName = "es-AR"
                Case "zh-CN"
                    CultureName = "zh-CN"
                Case "pt-PT"
                    CultureName = "pt-PT"
                Case "en-ZA"
                    CultureName = "en-ZA"
                Case "ru-RU"
                    CultureName = "ru-RU"
            End Select
            ' Both the culture and the UI culture of the current UI thread are set, so the text
            ' assignments below run under the chosen culture.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(CultureName)
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(CultureName)

            'Set app title
            Label_Title.Text = GlobalString.frmMain_SetFormCtrlText_WhereWouldYouLikeToStart
            Button_App1.Text = GlobalString.frmMain_frmMain_Activated_ConvertAudio
            Button_App2.Text = GlobalString.frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio
            Button_App3.Text = GlobalString.frmCDRipper_frmCDRipper_Activated_RipAudioCD
            Button_App4.Text = GlobalString.frmMain_frmMain_Activated_ExtractAudio
            Button_App5.Text = GlobalString.frmBurnAudioCD_frmBurnAudioCD_Activated_BurnAudioCD
            Button_App6.Text = GlobalString.frmMain_frmMain_Activated_DownloadAudio

            'Set tooltip text
            ToolTip1.SetToolTip(Button_Activate, GlobalString.frmMain_frmMain_Load_Activate)
            ToolTip1.SetToolTip(Button_Setting, GlobalString.FrmPreferences_FrmPreferences_Load_Preferences)
            ToolTip1.SetToolTip(Button_Help, GlobalString.frmMain_frmMain_Load_Help)
            ToolTip1.SetToolTip(Button_FaceBook, GlobalString.frmMain_frmMain_Load_Facebook)
            ToolTip1.SetToolTip(Button_Twitter, GlobalString.frmMain_frmMain_Load_Twitter)
            ToolTip1.SetToolTip(Button_CompanyLogo, GlobalString.frmMain_frmMain_Load_WwwEvlarixCom)

            'Set menu text
            HelpMenu.Text = GlobalString.frmMain_frmMain_Load_Help
            ContactSupportMenu.Text = GlobalString.frmMain_frmMain_Load_ContactSupport
            EvlaRixMoreProductMenu.Text = GlobalString.frmMain_frmMain_Load_GetMoreEvlaRixSoftware
            FeedbackMenu.Text = GlobalString.frmMain_frmMain_Load_Feedback
            CheckForUpdatesMenu.Text = GlobalString.frmMain_frmMain_Load_CheckForUpdates
            AboutMenu.Text = GlobalString.frmMain_frmMain_Load_About

            'Set activation text
            If App_IsActivated <> LicenseReportType.Activated Then
                App_IsActivated = IsAppActivated()
            End If
            If App_IsActivated = LicenseReportType.Activated Then
                Me.Text = My.Settings.App_Activated_Title
                Button_Activate.Visible = False
            Else
                ' An inactive copy gets a title such as "<title> [<not-activated text>]" and keeps
                ' the Activate button visible.
                Me.Text = My.Settings.App_Activated_Title + " [" + GlobalString.AppNonActivated + "]"
                Button_Activate.Visible = True
            End If
            ' DoEvents lets pending repaints of the new texts run before the method returns.
            My.Application.DoEvents()
            If AdminMode Then
                Me.Text = Me.Text & ""
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (frmMainLoad_SetFormCtrlText)", LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    Private Sub PS_Exited(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Show()
    End Sub
End Class
