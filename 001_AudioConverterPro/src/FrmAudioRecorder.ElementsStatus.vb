' Sets which recording controls can be used, based on the state AudioRecorder.GetStates reports:
' the input device and channel combo boxes plus the setting, control panel and options buttons.
' With no state (rsNone) they are all enabled, while rsOpen and rsPlay disable them all. Errors go
' to the log form instead of propagating.
Option Strict On

Partial Public Class FrmAudioRecorder
    Inherits Form

    'AudioRecorder Instance

#Region "Buttons Group"
#End Region

#Region "ComboBoxes Collection"
#End Region

#Region "Timers"
#End Region

#Region "PictureBoxes And Panels"
#End Region

#Region "Main Menu"
#End Region

#Region "Handle Form Elements Status"

    Private Sub Form_ElementsStatus()
        Try

            ' With no device text, only the channel box is disabled and the method returns before
            ' querying the recorder, so every other control keeps its current setting.
            If ComboBox_InputDevices.Text = "" Then
                ComboBox_InputChannels.Enabled = False
                Return
            End If

            Dim st As AudioSoundRecorder.enumRecorderStates = AudioRecorder.GetStates

            'Input Devices, Channels, Settings, Record and Options Buttons
            Select Case st
                Case AudioSoundRecorder.enumRecorderStates.rsNone
                    ComboBox_InputDevices.Enabled = True
                    ComboBox_InputChannels.Enabled = True
                    Button_Setting.Enabled = True
                    Button_Open_Recording_ControlPanel.Enabled = True
                    Button_Rec_Options.Enabled = True
                Case AudioSoundRecorder.enumRecorderStates.rsOpen
                    ComboBox_InputDevices.Enabled = False
                    ComboBox_InputChannels.Enabled = False
                    Button_Setting.Enabled = False
                    Button_Open_Recording_ControlPanel.Enabled = False
                    Button_Rec_Options.Enabled = False
                ' Paused or recording leaves every control as it already was.
                Case AudioSoundRecorder.enumRecorderStates.rsPause, AudioSoundRecorder.enumRecorderStates.rsRecord
                Case AudioSoundRecorder.enumRecorderStates.rsPlay
                    ComboBox_InputDevices.Enabled = False
                    ComboBox_InputChannels.Enabled = False
                    Button_Setting.Enabled = False
                    Button_Open_Recording_ControlPanel.Enabled = False
                    Button_Rec_Options.Enabled = False
            End Select

        Catch er As Exception

            ' The method name prefixes the message so the log shows where the error arose.
            LogsForm_Add("Form_ElementsStatus: " & ExceptionToString(er), LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

End Class
