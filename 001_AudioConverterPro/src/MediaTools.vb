' Keeps program-wide shared state: four string-keyed dictionaries, a cancel flag and form
' reference for a wait dialog, private time constants, and default output and input filter strings
' that are set when the module is first used.
Imports BurnAudioLib
Imports BurnAudioLib.CDAudioConvert
Imports BurnAudioLib.CDRead
Imports BurnAudioLib.DiscInformation
Imports BurnAudioLib.ISOTools
Imports BurnAudioLib.FileFolderTools
Imports Microsoft.VisualBasic.FileIO
Imports BurnAudioLib.IsoBuffer
Imports AudioConverterPro.XMedia_Recode
Imports System.Management

Partial Module MediaTools

    Public Dictionary_LngCultureName As New Dictionary(Of String, String)

    Public Dictionary_Input_Format As New Dictionary(Of String, String)

    Public Dictionary_ID3Tag As New Dictionary(Of String, String)

    Public Dictionary_FilterValue As New Dictionary(Of String, String)

    ''' <summary>
    ''' Public module fields, so any code can set or read them; the flag starts as False.
    ''' </summary>
    Public WaitForm_PushedCancel As Boolean
    Public WaitForm_ShowedForm As Form

    Private Const AudioScreenShot_Time As Double = 0
    Private Const VideoScreenShot_Time As Double = 8
    Private Const DiscScreenShot_Time As Double = 60

    Public AudioFormat_Output As String = Module1.bh(Of String)(1456825320UI)
    ''' <summary>
    ''' Each filter string is built by Slot from a localized resource label and a second value.
    ''' </summary>
    Public AudioTrack_Input As String = Slot(My.Resources.GlobalString.AudioFiles, Module1.bf(Of String)(794424812UI))
    Public BurnAudioCD_Input As String = Slot(My.Resources.GlobalString.AudioFiles, Module1.bh(Of String)(2086229019UI))
    Public Format_Input As String = Slot(My.Resources.GlobalString.AllSupportedVideoFiles, Module1.bf(Of String)(3654627856UI))

End Module
