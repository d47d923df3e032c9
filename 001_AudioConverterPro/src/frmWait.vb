''' <summary>
''' Shows a wait dialog whose title and cancel-button text come from localized resources. Cancelling
''' by button or Escape sets the shared WaitForm_PushedCancel flag and updates the dialog with a
''' cancelling message through WaitForm_Update.
''' </summary>
Public Class FrmWait

    Private Sub Cmd_Cancel_Click(sender As Object, e As EventArgs) Handles Cmd_Cancel.Click
        WaitForm_PushedCancel = True
        WaitForm_Update(My.Resources.GlobalString.FrmWait_Cmd_Cancel_Click_CancelingProcess, "", -1L)
    End Sub

    Private Sub FrmWait_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape only cancels while the cancel button is enabled, so a disabled button also blocks
        ' the keyboard route.
        If e.KeyCode = Keys.Escape And Cmd_Cancel.Enabled Then
            WaitForm_PushedCancel = True
            WaitForm_Update(My.Resources.GlobalString.FrmWait_Cmd_Cancel_Click_CancelingProcess, "", -1L)
        End If
    End Sub

    Private Sub FrmWait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.GlobalString.FrmWait_FrmWait_Load_PleaseWait + " - " + PrgName
        Cmd_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
    End Sub

End Class
