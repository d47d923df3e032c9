Imports System.Windows.Forms.Form
Imports System.Diagnostics.Process

Public Class frmAbout

    Private Sub Label_EULA_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Label_EULA.LinkClicked
        ' Start resolves to Process.Start through the Imports of System.Diagnostics.Process, so
        ' the settings URL opens in the system's default handler.
        Start(My.Settings.URL_Policy)
    End Sub

    Private Sub FrmAbout_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only user-initiated closes dispose the form; other close reasons, such as application
        ' exit or Windows shutdown, skip this explicit Dispose.
        If e.CloseReason = CloseReason.UserClosing Then Call Dispose()
    End Sub

    Private Sub FrmAbout_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Reaches the form only because the designer sets KeyPreview.
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub FrmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_About
        ' Same 30,30,30 as the banner and version labels, so they blend.
        BackColor = Color.FromArgb(255, 30, 30, 30)
        Button_Twitter.BackColor = Color.FromArgb(85, 172, 238)
        Button_FaceBook.BackColor = Color.FromArgb(59, 89, 152)
        Button_Site.BackColor = Color.Green
        Label_Copyright.Text = My.Resources.GlobalString.FrmAbout_Load_2018EvlaRixIncAllRightsReserved
        Label_Version.Text = My.Resources.GlobalString.frmAbout_FrmAbout_Load_Version
        Dim appVersion As Version = My.Application.Info.Version
        Label_Ver.Text = appVersion.ToString(If(appVersion.Revision > 0, 4, If(appVersion.Build > 0, 3, 2)))
        ' A zero border size only shows when the button's FlatStyle is Flat.
        Button_Twitter.FlatAppearance.BorderSize = 0
        Button_FaceBook.FlatAppearance.BorderSize = 0
        Button_Site.FlatAppearance.BorderSize = 0
    End Sub

    ''' <summary>
    ''' Routes by control Name, so renaming a button in the designer sends it to the home URL.
    ''' </summary>
    Private Sub Button_FaceBook_Click(sender As Object, e As EventArgs) Handles Button_FaceBook.Click, Button_Twitter.Click, Button_Site.Click
        ' sender is typed Object, so reading Name is late-bound and compiles only with Option
        ' Strict Off.
        Select Case sender.Name
            Case "Button_FaceBook"
                Start(My.Settings.URL_Facebook)
            Case "Button_Twitter"
                Start(My.Settings.URL_Twitter)
            Case Else
                Start(My.Settings.URL_Home)
        End Select
    End Sub

End Class
