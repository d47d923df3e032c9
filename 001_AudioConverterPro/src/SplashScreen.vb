''' <summary>
''' Paints the splash form's background with a resource image chosen by the application mode,
''' stretched to the form's full width and height.
''' </summary>
Public NotInheritable Class SplashScreen

    Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
        Try
            Dim imgBack As Image = Nothing
            ' The CD ripper and burner modes share the same background key.
            Select Case AppTypeMode
                Case AppType.AppCDRipper
                    imgBack = My.Resources.ResourceManager.GetObject("bg")
                Case AppType.AppDownloader
                    imgBack = My.Resources.ResourceManager.GetObject("bd")
                Case AppType.AppBurner
                    imgBack = My.Resources.ResourceManager.GetObject("bg")
                Case AppType.AppRecorder
                    imgBack = My.Resources.ResourceManager.GetObject("bs")
                Case AppType.AppExtractor
                    imgBack = My.Resources.ResourceManager.GetObject("bge")
            End Select
            ' An unmatched mode leaves imgBack as Nothing, so drawing throws and the catch logs
            ' it.
            pevent.Graphics.DrawImage(imgBack, New Rectangle(0, 0, Me.Width, Me.Height))
            imgBack.Dispose()
        Catch ex As Exception
            ' Paint errors are only logged, never rethrown.
            LogsForm_Add(ex.Message + Environment.NewLine, LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
