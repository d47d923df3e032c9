Public NotInheritable Class SplashScreen

    Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
        Try
            ' The base background fill is skipped, and the picture is stretched over the whole
            ' borderless form.
            Using splashImage As Image = My.Resources.Splash
                pevent.Graphics.DrawImage(splashImage, New Rectangle(0, 0, Width, Height))
            End Using
        Catch ex As Exception
            ' A failed draw is logged as an error, with frmAbout appended to the message without a
            ' separator.
            LogsForm_Add(ex.Message & "frmAbout", LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub SplashScreen_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            Label_Info.Text = String.Concat(GlobalString.frmAbout_FrmAbout_Load_Version, "", Replace(My.Application.Info.Version.ToString(), ".", ""), vbCrLf, GlobalString.SplashScreen_SplashScreen_Load_Copyright)
            Label_Info.BackColor = Color.Transparent
            Label_Info.ForeColor = Color.FromArgb(255, 219, 219, 219)

        Catch ex As Exception
        End Try

    End Sub

End Class
