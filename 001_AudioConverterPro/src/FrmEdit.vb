' Declares an edit form's controls (tab buttons and panels, audio mode and EQ preset buttons, a
' dataset) and holds fields describing the media item being edited. The constructor builds the
' designer controls first, then clears the state flags and media fields. It copies the file index
' from FileList_SelectedItemIndex, so that value must be set before the form is created. Dispose
' releases the designer container and then the Player and Trim controls, which are held outside
' it.
Imports AudioConverterPro.MediaTools

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button_AudioApplyToAll As Button
    Friend WithEvents Label_EQ_Preset As Label
    Friend WithEvents ComboBox_EQ_Preset As ComboBox
    Friend WithEvents Button_Audio_ExtraStereo As Button
    Friend WithEvents Button_Audio_Karaoke As Button
    Friend WithEvents Button_Audio_Mono As Button
    Friend WithEvents Button_Audio_Stereo As Button
    Friend WithEvents DataSet As AudioConverterPro.DataSet
    Friend WithEvents Button_RemoveEQPreset As Button
    Friend WithEvents Button_AddEQPreset As Button
    Friend WithEvents Panel_TabTrim As Panel
    Friend WithEvents Panel_TabAudio As Panel
    Friend WithEvents Button_TabTrim As Button
    Friend WithEvents Button_TabAudio As Button
    Friend WithEvents Panel_TabButtons As Panel
    Friend WithEvents Panel1 As Panel

#Region " BasePanel   Player   Trim   Audio "
    Private Player As PlayerControl
    Private Trim As TrimControl
#End Region


#Region " Start "

    Private FormIsLoaded As Boolean
    Private FormIsLoading As Boolean
    Private SomethingIsChanges As Boolean
    Private Play_TempPos As Double
    Private TrackPosIsDown As Boolean
    Private PlayOnlyTrimmed As Boolean

    Private MediaFileIndex As Integer
    Private MediaData As String
    Private MediaWidth As Integer
    Private MediaHeight As Integer
    Private MediaType As m_MediaType
    Private MediaTrim_Start As String
    Private MediaTrim_End As String

    Public Sub New()
        InitializeComponent()

        SomethingIsChanges = False
        Play_TempPos = 0
        TrackPosIsDown = False
        PlayOnlyTrimmed = False

        ' The index is read only once, here, when the form is built, and CInt turns the selection
        ' value into an Integer.
        MediaFileIndex = CInt(FileList_SelectedItemIndex)
        MediaData = ""
        MediaWidth = 0 : MediaHeight = 0
        MediaType = m_MediaType.MediaType_Unkown
        MediaTrim_Start = "" : MediaTrim_End = ""
    End Sub

#End Region

#Region " Dispose "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The Finally makes sure the base Dispose still runs even if disposing the container,
        ' Player or Trim throws.
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
                ' Player and Trim are not in components, so they are disposed here by hand. Either
                ' may still be Nothing, because the constructor leaves them Nothing until loading
                ' assigns them.
                If Me.Player IsNot Nothing Then Me.Player.Dispose()
                If Me.Trim IsNot Nothing Then Me.Trim.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

End Class
