Imports AudioConverterPro

Public Class ConverterStartTests

    <Theory>
    <InlineData("-audioconverter", "AppConverter")>
    <InlineData("-audioextractor", "AppExtractor")>
    <InlineData("-audiodownloader", "AppDownloader")>
    Public Sub SwitchSelectsTheModeOfFrmMain(switch As String, mode As String)
        ' Starts with a new application object, as the burner tests do with -audioburner.
        Dim main As Form = ProgramStart.StartMainForm(New AudioConverterPro.My.MyApplication(), switch)
        Try
            Assert.IsType(Of FrmMain)(main)
            Assert.Equal(mode, MainModule.AppTypeMode.ToString())
            ' The tests run without activation, so each mode's title ends with the not-activated
            ' text.
            Assert.EndsWith(AudioConverterPro.My.Resources.GlobalString.AppNonActivated, main.Text)
        Finally
            main.Close()
        End Try
    End Sub

End Class
