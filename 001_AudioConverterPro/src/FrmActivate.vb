''' <summary>
''' Collects an activation code, passes it to Activate.UserActivate and, on success, switches the
''' dialog to a completion view and retitles the window that matches MainModule.AppTypeMode. The
''' Activate, Buy Now and Cancel buttons share one click handler that branches on the sender's
''' control name. Pressing Enter in the code box runs the same activation path as the Activate
''' button. Load applies the skin and fills every caption from localized resources, and spaces are
''' blocked while typing.
''' </summary>
Public Class FrmActivate
    Private Sub FrmActivateKey_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If e.CloseReason = CloseReason.UserClosing Then
            ' Explicit disposal happens only for a user close; closes for other reasons skip this
            ' call.
            MyBase.Dispose()
        End If
    End Sub
    Private Sub FrmActivateKey_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SkinColors.SkinColor_Update(Me)
        Me.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Activation
        Label_ActivationCompleted.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_ActivationCompletedSuccessfully
        Label_Thankyou.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_ThankYouForChoosingAEvlaRixApplication
        Button_Activate.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Activate
        Button_BuyNow.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_BuyNow
        Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
        Label_Activate.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_PleaseEnterYourActivationCode
    End Sub
    Private Sub Button_Activate_Click(sender As Object, e As EventArgs) Handles Button_Activate.Click, Button_BuyNow.Click, Button_Cancel.Click
        ' sender is typed Object, so Name is read through late binding, and renaming a button
        ' makes its case stop matching without any error.
        Select Case sender.Name
            Case "Button_Activate"
                ActivateApp()
            Case "Button_Cancel"
                Me.Close()
            Case "Button_BuyNow"
                System.Diagnostics.Process.Start(My.MySettings.Default.URL_Buy_App)
        End Select
    End Sub
    Private Sub ActivateApp()
        ' Every input is disabled before the check so it cannot be resubmitted or cancelled
        ' midway, and DoEvents lets that disabled state repaint before the call that may block.
        TextBox_Code.Enabled = False
        Button_Activate.Enabled = False
        Button_Cancel.Enabled = False
        Button_BuyNow.Enabled = False
        My.Application.DoEvents()
        ' The first argument is always an empty string, so only the trimmed code differs between
        ' attempts.
        If AudioConverterPro.Activate.UserActivate("", Trim(TextBox_Code.Text)) = True Then
            Label_Activate.Visible = False
            TextBox_Code.Visible = False
            Label_ActivationCompleted.Visible = True
            Label_Thankyou.Visible = True
            Button_Cancel.Text = My.Resources.GlobalString.frmActivate_ActivateApp_Finish
            Button_Cancel.Enabled = True
            Button_Activate.Visible = False
            Button_BuyNow.Visible = False
            PictureBox_Logo.Image = My.Resources.Resources.activated
            ' Converter, downloader and extractor modes share FrmMain, which also hides its
            ' Activate menu item; the other modes only get a new title on their own form.
            If MainModule.AppTypeMode = MainModule.AppType.AppConverter Or MainModule.AppTypeMode = MainModule.AppType.AppDownloader Or MainModule.AppTypeMode = MainModule.AppType.AppExtractor Then
                FrmMain.Text = My.MySettings.Default.App_Activated_Title
                FrmMain.ActivateToolStripMenuItem.Visible = False
            ElseIf MainModule.AppTypeMode = MainModule.AppType.AppRecorder Then
                FrmAudioRecorder.Text = My.MySettings.Default.App_Activated_Title & My.Resources.GlobalString.frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio
            ElseIf MainModule.AppTypeMode = MainModule.AppType.AppBurner Then
                FrmBurnAudioCD.Text = My.MySettings.Default.App_Activated_Title & My.Resources.GlobalString.FrmBurnAudioCD_FrmBurnAudioCD_Activated_BurnAudioCD
            ElseIf MainModule.AppTypeMode = MainModule.AppType.AppCDRipper Then
                FrmCDRipper.Text = My.MySettings.Default.App_Activated_Title & My.Resources.GlobalString.frmCDRipper_frmCDRipper_Activated_RipAudioCD
            End If
        Else
            ' On failure the inputs are re-enabled and the typed code is kept, so the user can
            ' correct it and retry.
            TextBox_Code.Enabled = True
            Button_Activate.Enabled = True
            Button_Cancel.Enabled = True
            Button_BuyNow.Enabled = True
        End If
        ' Both outcomes end here; after success Cancel reads Finish and is the only visible
        ' button.
        Beep()
        Button_Cancel.Focus()
    End Sub
    Private Sub TextBox_Code_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_Code.KeyDown
        ' While a check runs the text box is disabled, so Enter cannot start a second activation.
        If e.KeyCode = Keys.Enter Then
            ActivateApp()
        End If
    End Sub
    Private Sub TextBox_Code_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_Code.KeyPress
        ' Chr(32) is a space. Marking it handled drops it while typing, but pasted text can still
        ' carry spaces, and Trim removes only leading and trailing ones.
        If e.KeyChar = Chr(32) Then
            e.Handled = True
        End If
    End Sub
End Class
