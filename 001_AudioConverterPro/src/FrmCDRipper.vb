' Declares a Windows Forms dialog for ripping audio CD tracks. It releases its designer components
' on dispose and declares progress, track-name and album-detail (author, album, year, genre)
' controls plus a startup timer. It also holds the ripping state: an AudioSoundRecorder instance,
' the CD status, the ripping status, a stop flag, track counters and an overall progress
' percentage.
Imports System.ComponentModel
Imports System.Threading
Imports BurnAudioLib
Imports AudioSoundRecorder.JobManager
Imports AudioSoundRecorder

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if releasing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, when disposing is True, and not
            ' on the finalizer path.
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel_Progress As System.Windows.Forms.Panel
    Friend WithEvents Button_Stop As System.Windows.Forms.Button
    Friend WithEvents Label_ProgressPercent As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_Rip As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_TrackName As System.Windows.Forms.Label
    Friend WithEvents Timer_Startup As System.Windows.Forms.Timer
    Friend WithEvents Label_Author As System.Windows.Forms.Label
    Friend WithEvents Label_Album As System.Windows.Forms.Label
    Friend WithEvents Label_Year As System.Windows.Forms.Label
    Friend WithEvents Label_Genre As System.Windows.Forms.Label
    Friend WithEvents Label_YearValue As System.Windows.Forms.Label
    Friend WithEvents Label_GenreValue As System.Windows.Forms.Label
    Friend WithEvents Label_AlbumValue As System.Windows.Forms.Label
    Friend WithEvents Label_AuthorValue As System.Windows.Forms.Label

#Region "Members"

    Dim FormIsLoaded As Boolean = False
    ''' <summary>
    ''' The recorder is created by the field initializer, so it exists before InitializeComponent
    ''' runs in the constructor.
    ''' </summary>
    Dim AudioSoundRecorder1 As New AudioSoundRecorder.AudioSoundRecorder
    Dim CD_Status As AudioSoundRecorder.enumCdStatus = enumCdStatus.CdNone


    Dim m_bCddbInfoAvailable As Boolean = False

    ''' <summary>
    ''' Ripping starts idle, not stopped, with zero tracks, an empty track list and 0 percent
    ''' progress.
    ''' </summary>
    Dim CD_RippingStatus As RippingStatus = RippingStatus.RippingIdle
    Dim CD_RippingStopped As Boolean = False
    Dim TotalTrackSelected As Integer = 0
    Dim CurrentTrackRipping As Integer = 0

    Dim TotalTrackSelectedList As String = ""
    Dim TotalProgressPercent As Integer = 0

#End Region

#Region "New_Forms"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#End Region

End Class
