''' <summary>
''' Modal dialog that asks for a preset name and reports the outcome through DialogResult. Loading
''' sets localized captions and starts a timer that keeps OK enabled only while the trimmed name is
''' non-blank. Enter in the text box applies the same check before accepting, and Escape closes the
''' form.
''' </summary>
Public Class FrmNewPreset

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Cancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub FrmNewPreset_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only a close with reason UserClosing disposes the form here; any other close reason
        ' leaves it undisposed.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub

    Private Sub FrmNewPreset_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmNewPreset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_NewPreset
        Me.Label_Name.Text = My.Resources.GlobalString.FrmNewPreset_FrmNewPreset_Load_Name
        Me.Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
        Me.Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel


        ' Polling starts only here, so until the first tick OK keeps whatever enabled state it had
        ' at load.
        Timer_CheckEmptyTxt.Enabled = True
    End Sub

    Private Sub Timer_CheckEmptyTxt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_CheckEmptyTxt.Tick
        ' Trim makes whitespace-only names count as blank, e.g. "   " disables OK while " a "
        ' enables it.
        If Trim(TextBox_Name.Text) <> "" Then
            Me.Button_OK.Enabled = True
            Exit Sub
        End If

        Me.Button_OK.Enabled = False
    End Sub

    Private Sub TextBox_Name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Name.KeyPress
        ' Enter sets the result directly when the name is not blank; setting
        ' DialogResult closes a modally shown dialog.
        If e.KeyChar = Chr(Keys.Enter) AndAlso Trim(TextBox_Name.Text) <> "" Then
            Me.DialogResult = DialogResult.OK
        End If

    End Sub
End Class
