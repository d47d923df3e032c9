Public Class frmAbout
    Private Sub Label_EULA_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Label_EULA.LinkClicked
        Process.Start(My.Settings.URL_Policy) 'Пользовательское соглашение
    End Sub

    Private Sub FrmAbout_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only a close started by the user disposes the form here; closes for other reasons, such
        ' as application exit, skip this explicit Dispose.
        If e.CloseReason = CloseReason.UserClosing Then 'Если закрывается пользователем , тогда
            Me.Dispose() 'Закрыть ("очистить заимствованные ресурсы")
        End If
    End Sub

    Private Sub FrmAbout_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then 'Если нажата клавиша "Esc" , тогда
            Me.Close() 'Закрыть
        End If
    End Sub

    Private Sub FrmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = GlobalString.frmMain_frmMain_Load_About
        Me.BackColor = Color.FromArgb(255, 30, 30, 30) 'Фоновый цвет
        Button_Twitter.BackColor = Color.FromArgb(85, 172, 238)
        Button_FaceBook.BackColor = Color.FromArgb(59, 89, 152)
        Button_Site.BackColor = Color.Green
        Label_Copyright.Text = GlobalString.FrmAbout_Load_2018EvlaRixIncAllRightsReserved
        Label_Version.Text = GlobalString.frmAbout_FrmAbout_Load_Version
        Label_Ver.Text = Replace(My.Application.Info.Version.ToString(), "4.", "")

        Button_Twitter.FlatAppearance.BorderSize = 0 'Толщина границы установить 0
        Button_FaceBook.FlatAppearance.BorderSize = 0 'Толщина границы установить 0
        Button_Site.FlatAppearance.BorderSize = 0 'Толщина границы установить 0
    End Sub

    Private Sub Button_FaceBook_Click(sender As Object, e As EventArgs) Handles Button_Site.Click, Button_FaceBook.Click, Button_Twitter.Click
        ' One handler serves all three buttons and picks the address by the late-bound control
        ' Name, so a renamed button matches no case and opens nothing.
        Select Case sender.name
            Case "Button_FaceBook" : Process.Start(My.Settings.URL_Facebook)
            Case "Button_Twitter" : Process.Start(My.Settings.URL_Twitter)
            Case "Button_Site" : Process.Start(My.Settings.URL_Home)
        End Select
    End Sub

End Class
