Public Class FrmRename

    Public Enum RenameFormInputStyle
        AddAfterName
        AddBeforeName
        RenameToNumber
    End Enum

    ''' <summary>
    ''' Must be set before the form loads. Load uses it to pick the captions, and the KeyPress
    ''' handler uses it to decide which characters are allowed; unset it defaults to AddAfterName,
    ''' the enum's zero value.
    ''' </summary>
    Public Rename_FormInputStyle As RenameFormInputStyle

    Private Sub FrmRename_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only a user-initiated close disposes the form; a close caused by setting DialogResult
        ' leaves it alive, so the caller can still read Txt_Input after ShowDialog returns.
        If e.CloseReason = CloseReason.UserClosing Then Me.Dispose()
    End Sub

    Private Sub FrmRename_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmRename_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both Add styles use the same button and label text and differ only in the window title.
        Select Case Rename_FormInputStyle
            Case RenameFormInputStyle.AddAfterName
                Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddAfterNameMenu
                Cmd_OK.Text = My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_Load_Add
                Label_Title.Text = My.Resources.GlobalString.FrmRename_FrmRename_Load_Text & "Add"
            Case RenameFormInputStyle.AddBeforeName
                Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_AddBeforeNameMenu
                Cmd_OK.Text = My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_Load_Add
                Label_Title.Text = My.Resources.GlobalString.FrmRename_FrmRename_Load_Text & "Add"
            Case RenameFormInputStyle.RenameToNumber
                Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Numbers123Menu
                Cmd_OK.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_RenameMenu
                Label_Title.Text = My.Resources.GlobalString.FrmRename_FrmRename_Load_StartAt & "Add"
        End Select

        Cmd_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
        ' The timer keeps polling the input and toggles the OK button on each tick.
        Timer_CheckEmptyTxt.Enabled = True
    End Sub

    Private Sub Txt_Input_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Input.KeyPress
        Try
            Select Case Rename_FormInputStyle
                Case RenameFormInputStyle.RenameToNumber
                    ' Enter, Backspace and other control characters pass this filter. For example
                    ' "5" is accepted and "a" is swallowed.
                    If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then e.Handled = True
                    ' Enter closes the dialog with OK only when the text is not blank, matching
                    ' the rule the timer applies to the OK button.
                    If e.KeyChar = ChrW(Keys.Enter) AndAlso Trim(Txt_Input.Text) <> "" Then
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    End If
                Case Else
                    ' Only ASCII letters and digits survive CleanInput, so any other character
                    ' except Backspace is blocked.
                    If CleanInput(e.KeyChar) = "" AndAlso e.KeyChar <> ControlChars.Back Then
                        e.Handled = True
                    End If
            End Select
        Catch ex As Exception
            ' Any exception is logged and swallowed, so a keystroke never raises an error out of
            ' the handler.
            LogsForm_Add(ex.Message & ".", LogsSection.ErrorMsg)
            Exit Sub
        End Try
    End Sub

    Private Sub Cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_OK.Click
        ' On a modal form, setting DialogResult closes it and becomes the return value of
        ' ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Timer_CheckEmptyTxt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_CheckEmptyTxt.Tick
        ' Whitespace-only input counts as empty, so "   " keeps OK disabled.
        If Trim(Txt_Input.Text) = "" Then
            Cmd_OK.Enabled = False
        Else
            Cmd_OK.Enabled = True
        End If
    End Sub

    Private Function CleanInput(ByVal StrIn As String) As String
        ' Removes every character that is not an ASCII letter or digit, so "a-b_1" becomes "ab1".
        ' A single keystroke comes back either unchanged or as an empty string.
        Return System.Text.RegularExpressions.Regex.Replace(StrIn, "[^A-Za-z0-9]", "")
    End Function

End Class
