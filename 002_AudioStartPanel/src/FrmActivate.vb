''' <summary>
''' Runs an activation dialog: on load it applies the skin and fills captions from GlobalString,
''' then the Activate button or Enter sends the trimmed code to
''' AudioStartPanel.Activate.UserActivate. All inputs stay disabled during that call. A failed call
''' re-enables them, while success switches the form to its completed view, retitles FrmMain and
''' hides its Activate button.
''' </summary>
Public Class FrmActivate

    Private Sub FrmActivateKey_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only a close by the user disposes the form; other close reasons leave the instance
        ' alive.
        If e.CloseReason = CloseReason.UserClosing Then
            Dispose()
        End If
    End Sub

    Private Sub FrmActivateKey_Load(sender As Object, e As EventArgs) Handles Me.Load

        SkinColor_Update(Me)

        Me.Text = GlobalString.FrmActivate_FrmActivateKey_Load_Activation

        Button_Activate.Text = GlobalString.frmMain_frmMain_Load_Activate
        Button_BuyNow.Text = GlobalString.FrmActivate_FrmActivateKey_Load_BuyNow
        Button_Cancel.Text = GlobalString.FrmActivate_FrmActivateKey_Load_Cancel

        Label_ActivationCompleted.Text = GlobalString.FrmActivate_FrmActivateKey_Load_ActivationCompletedSuccessfully
        Label_Thankyou.Text = GlobalString.FrmActivate_FrmActivateKey_Load_ThankYouForChoosingAEvlaRixApplication
        Label_Activate.Text = GlobalString.FrmActivate_FrmActivateKey_Load_PleaseEnterYourActivationCode

    End Sub

    Private Sub Button_Activate_Click(sender As Object, e As EventArgs) Handles _
        Button_Activate.Click, Button_Cancel.Click, Button_BuyNow.Click

        ' Button.ToString includes the button's text, so this dispatch relies on the three
        ' captions set in Load all differing.
        Select Case sender.ToString
            Case Button_Activate.ToString
                ActivateApp()
            Case Button_Cancel.ToString
                Me.Close()
            Case Button_BuyNow.ToString
                Process.Start(My.Settings.URL_Buy_App)
        End Select

    End Sub

    Private Sub ActivateApp()


        TextBox_Code.Enabled = False

        Button_Activate.Enabled = False

        Button_Cancel.Enabled = False
        Button_BuyNow.Enabled = False
        ' Lets the disabled controls repaint before the activation call blocks the UI thread.
        My.Application.DoEvents()

        ' The body runs only when UserActivate returns False and then exits, so this is a single
        ' check, not a retry.
        Do Until AudioStartPanel.Activate.UserActivate("", Trim(TextBox_Code.Text))

            TextBox_Code.Enabled = True
            Button_Activate.Enabled = True
            Button_Cancel.Enabled = True
            Button_BuyNow.Enabled = True
            Exit Sub
        Loop

        ' After success Cancel becomes the Finish button, the one control left for closing.
        Button_Cancel.Text = GlobalString.FrmActivate_ActivateApp_Finish
        Button_Cancel.Enabled = True
        Button_Activate.Visible = False
        Button_BuyNow.Visible = False
        PictureBox_Logo.Image = My.Resources.activated
        TextBox_Code.Visible = False
        Label_Activate.Visible = False
        Label_ActivationCompleted.Visible = True
        Label_Thankyou.Visible = True
        With FrmMain
            .Text = My.Settings.App_Activated_Title
            .Button_Activate.Visible = False

            Beep()
        End With
        Button_Cancel.Focus()
    End Sub

    Private Sub TextBox_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_Code.KeyDown
        If e.KeyCode = Keys.Enter Then
            ActivateApp()
        End If
    End Sub

    Private Sub TextBox_Code_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_Code.KeyPress
        ' Swallows typed spaces so they never enter the code box.
        If e.KeyChar = Chr(Keys.Space) Then
            e.Handled = True
        End If
    End Sub

End Class
