Imports AudioStartPanel

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Checks the panel as the unactivated program first shows it: the licence state, a title ending in
''' the not-activated tag, a visible Activate button and six labelled app buttons.
''' </summary>
Public Class StartPanelTests

    <Fact>
    Public Sub PanelOpensFromItsStartAsNotActivated()
        Dim panel As FrmMain = ProgramStart.StartMainForm(New AudioStartPanel.My.MyApplication())
        Try
            Assert.Equal(AudioStartPanel.Activate.LicenseReportType.NotActivated, AudioStartPanel.Activate.App_IsActivated)
            Assert.Equal(AudioStartPanel.My.Settings.App_Activated_Title & " [" & GlobalString.AppNonActivated & "]", panel.Text)
            Assert.True(panel.Button_Activate.Visible)
            Assert.Equal(6, {panel.Button_App1, panel.Button_App2, panel.Button_App3, panel.Button_App4, panel.Button_App5, panel.Button_App6}.Count(Function(b) b.Visible And b.Text <> ""))
        Finally
            ' Hide rather than Close, since closing the panel brings up the new-offer window.
            panel.Hide()
        End Try
    End Sub

End Class
