' Declares part of the audio recorder form: its designer-style constructor and disposal, the
' buttons, labels, panels, timers and menu items it handles events from, and class-level state for
' a wave editor and an audio recorder. The constructor must call InitializeComponent before any
' control field is used, because that call creates the controls. The remaining fields hold the
' export target, device and channel indexes, meter window handles, a band buffer and recording
' format settings.
Imports BurnAudioLib.ComboBoxOutput
Imports BurnAudioLib.Condition
Imports BurnAudioLib.VBMath
Imports BurnAudioLib.FileFormats
Imports BurnAudioLib.Player
Imports AudioSoundEditor
Imports AudioSoundRecorder
Imports System.Windows
Imports System.Drawing
Imports System.Threading
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

    Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    End Sub

    'Form remplace la méthode dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), and the field
            ' is Nothing when no component was ever added to the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls when
    ''' InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents Button_Rec As System.Windows.Forms.Button
    Friend WithEvents Label_InputDevices As System.Windows.Forms.Label
    Friend WithEvents Label_ChannelVolume As System.Windows.Forms.Label
    Friend WithEvents CheckBox_DiscardSilence As System.Windows.Forms.CheckBox
    Friend WithEvents Timer_Blink As System.Windows.Forms.Timer
    Friend WithEvents Panel_Top As System.Windows.Forms.Panel
    Friend WithEvents Button_Help As System.Windows.Forms.Button
    Friend WithEvents Button_Setting As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel_Wave As System.Windows.Forms.Panel
    Friend WithEvents Timer_RefreshWave As System.Windows.Forms.Timer
    Friend WithEvents Label_PlaybackPosition As System.Windows.Forms.Label
    Friend WithEvents Button_RemoveSelection As System.Windows.Forms.Button
    Friend WithEvents Button_RemoveSilence As System.Windows.Forms.Button
    Friend WithEvents Button_Amplify As System.Windows.Forms.Button
    Friend WithEvents Button_Delete As System.Windows.Forms.Button
    Friend WithEvents Button_Paste As System.Windows.Forms.Button
    Friend WithEvents Button_Copy As System.Windows.Forms.Button
    Friend WithEvents Button_Rec_Options As System.Windows.Forms.Button
    Friend WithEvents Button_Undo As System.Windows.Forms.Button
    Friend WithEvents Timer_EnDis As System.Windows.Forms.Timer
    Friend WithEvents Timer_SetupRecorder As System.Windows.Forms.Timer
    Friend WithEvents Panel_Black As System.Windows.Forms.Panel
    Friend WithEvents RecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Record_MenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Record_MenuItem2 As System.Windows.Forms.ToolStripMenuItem

#Region "AudioSoundEditor"
    Dim FormIsLoaded As Boolean = False
    Private WaveEditor As WaveEditorControl
    Private WaveEditor_Current As AudioSoundEditor.AudioSoundEditor
    Dim BeforeEditing_BeginViewRangeInMs As Integer = 0
    Dim BeforeEditing_EndViewRangeInMs As Integer = -1
#End Region

#Region "AudioSoundRecorder"

    Dim ExportedFile As String = ""
    Dim ExportedFileDone As Boolean = False

    'Recording variables are defined here :
    Dim AudioRecorder As AudioSoundRecorder.AudioSoundRecorder = New AudioSoundRecorder.AudioSoundRecorder

    'Recording devices
    Dim REC_TotalSoundDevices As Integer = -1
    Dim REC_TotalInputDevices As Integer = 0
    Dim REC_CurrentInputDevice As Integer = 0
    Dim REC_CurrentInputChannel As Integer = 0

    'Recording VUMeters & Spectrum
    Private REC_hWndVuMeterLeft As IntPtr
    Private REC_hWndVuMeterRight As IntPtr
    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds 49 handles, indexes 0 to 48.
    ''' </summary>
    Private REC_hWndSpectrumBands(48) As IntPtr
    ''' <summary>
    ''' Upper bound 63 gives 64 Short slots, indexes 0 to 63, which is more than the 49 band handles
    ''' above.
    ''' </summary>
    Private REC_BandsBuffer(63) As Short

    'Recording controls
    Dim REC_Button_Color As System.Drawing.Color = Color.Red
    Dim BlinkValue As System.Boolean = True

    'Recording files
    Dim _SampleRate As Integer
    Dim _Channels As Short
    Dim _BitDepth As Short
    Dim _FileName As String

    ''' <summary>
    ''' Starts True, so a new form begins with nothing marked as unsaved.
    ''' </summary>
    Private RecordFileIsSaved As Boolean = True

#End Region

End Class
