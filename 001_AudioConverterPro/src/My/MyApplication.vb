' Chooses the application's mode and startup form from command-line switches when the program
' starts. The Startup handler sets the shared MainModule.AppTypeMode for each argument and, for
' the ripper, burner and recorder switches, replaces MainForm before it is shown. Errors are shown
' to the user and logged.
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

Partial Class MyApplication
    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        ' With no arguments, AppTypeMode and MainForm keep whatever values they already hold.
        If e.CommandLine.Count > 0 Then
            Try
                ' Each argument overwrites the mode, so the last one decides: "-audioburner extra"
                ' ends in converter mode while MainForm stays FrmBurnAudioCD.
                For Each i As String In e.CommandLine
                    Dim Cmd As String = i
                    If Cmd = "-audioripper" Then
                        MainModule.AppTypeMode = MainModule.AppType.AppCDRipper
                        Me.MainForm = FrmCDRipper
                    ElseIf Cmd = "-audioburner" Then
                        MainModule.AppTypeMode = MainModule.AppType.AppBurner
                        Me.MainForm = FrmBurnAudioCD
                    ElseIf Cmd = "-audiorecorder" Then
                        MainModule.AppTypeMode = MainModule.AppType.AppRecorder
                        Me.MainForm = FrmAudioRecorder
                    ElseIf Cmd = "-audiodownloader" Then
                        ' The downloader and extractor switches set only the mode and leave
                        ' MainForm as it was.
                        MainModule.AppTypeMode = MainModule.AppType.AppDownloader
                    ElseIf Cmd = "-audioextractor" Then
                        MainModule.AppTypeMode = MainModule.AppType.AppExtractor
                    Else
                        MainModule.AppTypeMode = MainModule.AppType.AppConverter
                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                MainModule.LogsForm_Add(ex.Message & Module1.bf(Of String)(537796599), MainModule.LogsSection.ErrorMsg)
            End Try
        End If
    End Sub

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
     
    End Sub

    Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
        
    End Sub
End Class
End Namespace
