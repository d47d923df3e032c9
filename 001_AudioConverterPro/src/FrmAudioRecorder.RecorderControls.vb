' Declares the recorder form's labels, combo boxes, stop button, volume track bar and Windows
' Forms timers as WithEvents fields, so that methods of this partial class can attach to their
' events with Handles clauses.
#Region "Imports"

Imports AudioSoundEditorF4
Imports System.Threading
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

    Private WithEvents labelVuMeterRight As System.Windows.Forms.Label
    Private WithEvents labelVuMeterLeft As System.Windows.Forms.Label
    Private WithEvents ComboBox_InputChannels As System.Windows.Forms.ComboBox
    Private WithEvents ComboBox_InputDevices As System.Windows.Forms.ComboBox
    Private WithEvents Button_Stop As System.Windows.Forms.Button


    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update these
    ''' controls directly without marshalling calls.
    ''' </summary>
    Private WithEvents Timer_GetStatus As System.Windows.Forms.Timer
    Private WithEvents Timer_RecorderReady As System.Windows.Forms.Timer

    Private WithEvents TrackBar_Volume As TrackBar

    Private WithEvents Timer_CheckInputDevices As System.Windows.Forms.Timer
    Private WithEvents Label_Spectrum As Label
    Private WithEvents Label_Back2 As Label
    Private WithEvents Label_Back3 As Label


    Private WithEvents Timer_PlaybackPosition As System.Windows.Forms.Timer
    Private WithEvents Timer_Reload As System.Windows.Forms.Timer
End Class
