''' <summary>
''' Dialog that collects a find string and a replace string, filters each keystroke, and allows
''' confirming only when both boxes hold non-blank text; the caller reads the choice from
''' DialogResult.
''' </summary>
Public Class FrmReplace

    Private Sub FrmRename_Replace_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Only a close started by the user disposes the form here; other close reasons leave it
        ' undisposed.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If
    End Sub
    Private Sub FrmRename_Replace_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub
    Private Sub FrmRename_Replace_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ReplaceMenu
        Cmd_Replace.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ReplaceMenu
        Cmd_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel

        Label_Find.Text = My.Resources.GlobalString.FrmReplace_FrmRename_Replace_Load_FindWhat & ":"
        Label_Replace.Text = My.Resources.GlobalString.FrmReplace_FrmRename_Replace_Load_ReplaceWith & ":"

        Timer_CheckEmptyTxt.Enabled = True
    End Sub
    Private Sub Cmd_Cancel_Click(sender As Object, e As EventArgs) Handles Cmd_Cancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub Txt_Find_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_Find.KeyPress

        ' A typed character is blocked when CleanInput strips it to "". For example, '*' is
        ' blocked while 'a' or '.' gets through. Backspace is exempt so deleting still works.
        If e.KeyChar <> ControlChars.Back AndAlso CleanInput(CStr(e.KeyChar)) = "" Then
            e.Handled = True
        End If
    End Sub
    Private Sub Txt_Replace_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_Replace.KeyPress

        If e.KeyChar <> ControlChars.Back AndAlso CleanInput(CStr(e.KeyChar)) = "" Then
            e.Handled = True
        End If
    End Sub


    Private Sub Cmd_Replace_Click(sender As Object, e As EventArgs) Handles Cmd_Replace.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Timer_CheckEmptyTxt_Tick(sender As Object, e As EventArgs) Handles Timer_CheckEmptyTxt.Tick

        ' Trim makes whitespace-only text count as empty, so "  " in either box keeps Replace
        ' disabled.
        If Trim(Txt_Find.Text) <> "" And Trim(Txt_Replace.Text) <> "" Then
            Cmd_Replace.Enabled = True
        Else
            Cmd_Replace.Enabled = False
        End If
    End Sub

    Private Function CleanInput(StrIn As String) As String
        ' \x2D-\x2F covers hyphen, period and slash; anything else that is not a word character is
        ' removed.
        Return System.Text.RegularExpressions.Regex.Replace(StrIn, "[^\w\x2D-\x2F]", "")
    End Function
End Class
