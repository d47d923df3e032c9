' Builds a text report of a video file, audio file, DVD folder or Blu-ray folder by running
' MPlayer (MPlayerBD for Blu-ray) through Run_PS2 and reading its whole output. For video and
' audio, FFProbe is run instead when MPlayer's output gives no usable size or length, and its tags
' are translated into readable names. The text is then checked by input type for existence, audio,
' DRM, title length and start time. A failed check returns an empty string, and most failed checks
' also hide the wait window and show a message. Between external runs the shared flag
' MediaTools.WaitForm_PushedCancel is checked, and a passing result is cleaned by
' Fix_InputFileDataIssue and wrapped in InputHeader report markers.
Imports System.IO

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable


    ''' <summary>
    ''' Returns the finished report, or an empty string on any rejection. ExParam is used only by
    ''' the DVD and Blu-ray branches, where it is inserted into the command after the playlist part.
    ''' </summary>
    Public Function GetMediaInfo_RAW(ByVal InputType As InputTypeName, ByVal PathStr As String, Optional ByVal ExParam As String = "") As String
        '------Get detailed media info for a specified video file, audio file or disc folder

        Dim Output As String
        ' Starts empty, so an InputType with no probing case leaves it empty and ends at the
        ' empty-output check below without showing a message.
        Dim MediaInfo As String = ""

        '--MPlayer Info Extraction--
        Select Case InputType
            Case InputTypeName.IsVideo
                ' Cancelling with Exit Select skips only the remaining probes, not the checks
                ' below, so whatever MediaInfo already holds is still validated.
                MediaInfo = Run_PS2(MPlayer, InputHeader.ID_DVDNAV_TITLE & PathStr & InputHeader.IsFormat_End, ConverterControl.ProcessReadLineMethod.ReadToEnd, False, False)

                '------Wait Window Check & Cancel Sub Begin
                If MediaTools.WaitForm_PushedCancel = True Then Exit Select
                '------Wait Window Check & Cancel Sub End

                If Val(MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.VIDEO_WIDTH, "")) <= 0 Or Val(MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.VIDEO_HEIGHT, "")) <= 0 Then
                    ' Val of a missing or non-numeric value is 0, so a missing width or height
                    ' triggers the fallback. Clearing MediaInfo makes the FFProbe text replace
                    ' MPlayer's output instead of being appended to it.
                    MediaInfo = ""

                    '--FFProbe Info Extraction—
                    Dim Output_FFProbe_Format As String = Run_PS2(FFProbe, InputHeader.IsFormat & PathStr & InputHeader.IsFormat_End, ConverterControl.ProcessReadLineMethod.ReadToEnd, False, False)

                    '------Wait Window Check & Cancel Sub Begin
                    If MediaTools.WaitForm_PushedCancel = True Then Exit Select
                    '------Wait Window Check & Cancel Sub End

                    Dim Output_FFProbe_Chapters As String = Run_PS2(FFProbe, InputHeader.IsChapters & PathStr & InputHeader.IsStreams_End, ConverterControl.ProcessReadLineMethod.ReadToEnd, False, False)

                    '------Wait Window Check & Cancel Sub Begin
                    If MediaTools.WaitForm_PushedCancel = True Then Exit Select
                    '------Wait Window Check & Cancel Sub End

                    Dim Output_FFProbe_Streams As String = Run_PS2(FFProbe, InputHeader.IsStreams & PathStr & InputHeader.IsStreams_End, ConverterControl.ProcessReadLineMethod.ReadToEnd, False, False)

                    '----Convert FFProbe Tags To Something More Humanly Readable ----
                    Output_FFProbe_Format = Translate_FFProbe_Tags(Output_FFProbe_Format, "FFProbe_Format")
                    ' Each section is translated separately, with a section name telling
                    ' Translate_FFProbe_Tags which output it is handling.
                    Output_FFProbe_Chapters = Translate_FFProbe_Tags(Output_FFProbe_Chapters, "FFProbe_Chapters")
                    Output_FFProbe_Streams = Translate_FFProbe_Tags(Output_FFProbe_Streams, "FFProbe_Streams")

                    ' Because MediaInfo was cleared, the result holds format, chapters and streams
                    ' in that order and nothing from MPlayer.
                    MediaInfo = MediaInfo & Output_FFProbe_Format
                    MediaInfo = MediaInfo & Output_FFProbe_Chapters
                    MediaInfo = MediaInfo & Output_FFProbe_Streams
                End If

            Case InputTypeName.IsAudio
                ' Audio files are judged by their length instead of by frame size; a length of 0
                ' or less, including a missing one, falls back to FFProbe.
                MediaInfo = Run_PS2(MPlayer, InputHeader.ID_AUDIO_TITLE & PathStr & InputHeader.IsAudio_End, ConverterControl.ProcessReadLineMethod.ReadToEnd, False, False)

                '------Wait Window Check & Cancel Sub Begin
                If MediaTools.WaitForm_PushedCancel = True Then Exit Select
                '------Wait Window Check & Cancel Sub End

                If Val(MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.LENGTH, "")) <= 0 Then
                    ' Cleared for the same reason as in the video branch, so only the FFProbe
                    ' format and stream text is kept.
                    MediaInfo = ""

                    '--FFProbe Info Extraction—
                    Dim Output_FFProbe_Format As String = Run_PS2(FFProbe, InputHeader.IsAudioFormat & PathStr & InputHeader.IsAudio_End, ConverterControl.ProcessReadLineMethod.ReadToEnd, False, False)

                    '------Wait Window Check & Cancel Sub Begin
                    If MediaTools.WaitForm_PushedCancel = True Then Exit Select
                    '------Wait Window Check & Cancel Sub End

                    Dim Output_FFProbe_Streams As String = Run_PS2(FFProbe, InputHeader.IsAudioStreams & PathStr & InputHeader.IsAudioStreams_End, ConverterControl.ProcessReadLineMethod.ReadToEnd, False, False)

                    '----Convert FFProbe Tags To Something More Humanly Readable ----
                    Output_FFProbe_Format = Translate_FFProbe_Tags(Output_FFProbe_Format, "FFProbe_Format")
                    Output_FFProbe_Streams = Translate_FFProbe_Tags(Output_FFProbe_Streams, "FFProbe_Streams")

                    MediaInfo = MediaInfo & Output_FFProbe_Format
                    MediaInfo = MediaInfo & Output_FFProbe_Streams
                End If

            Case InputTypeName.IsDVD
                ' Replace with Count -1 and CompareMethod.Text swaps every occurrence of the
                ' title-root marker regardless of case, before the playlist part, ExParam and the
                ' title end are appended.
                MediaInfo = Run_PS2(MPlayer, InputHeader.ID_CDROM_MEDIA_DVD & Replace(PathStr, InputHeader.ID_DVD_TITLE_1_ROOT, Addresses.DVD_Root_End, 1, -1, CompareMethod.Text) & Addresses.DVD_Playlists & ExParam & Addresses.DVD_Title_End, ConverterControl.ProcessReadLineMethod.ReadToEnd, False, False)
                ' MPlayer prints its ID_ lines on standard output (read when standard error is not
                ' redirected); here they get the names MediaTools.GetMediaInfo reads.
                MediaInfo = Text.RegularExpressions.Regex.Replace(MediaInfo, "ID_DVD_TITLE_(\d+)_LENGTH=", "#Title=$1, Length=")
                ' Even entries are MPlayer tags and the following odd entry is their replacement,
                ' for example "ID_AUDIO_RATE=48000" becomes "ARate=48000". The regex above runs
                ' first, so per-title lengths are already rewritten before "ID_LENGTH=" is
                ' replaced.
                Dim Tags() As String = {"ID_DVD_TITLES=", "DVD_Titles=", "ID_DVD_CURRENT_TITLE=", "DVD_Title=", "ID_DVD_VOLUME_ID=", "DVD_VOLUME_ID=", "ID_AUDIO_FORMAT=", "AFormat=", "ID_AUDIO_CODEC=", "ACodec=",
                                        "ID_AUDIO_BITRATE=", "ABitrate=", "ID_AUDIO_RATE=", "ARate=", "ID_AUDIO_NCH=", "NCh=", "ID_START_TIME=", "Start=", "ID_LENGTH=", "Length="}
                ' Steps by 2 and reads Tags(i + 1), so the array must keep an even count or the
                ' last pair throws. Replace here compares binary, so the tags must match case
                ' exactly.
                For i As Integer = 0 To Tags.Length - 1 Step 2
                    MediaInfo = Replace(MediaInfo, Tags(i), Tags(i + 1))
                Next

            Case InputTypeName.IsBluray
                ' Unlike every other Run_PS2 call in this method, the final argument is True here.
                MediaInfo = Run_PS2(MPlayerBD, InputHeader.ID_CDROM_MEDIA_BD & Replace(PathStr, InputHeader.ID_BD_TITLE_1_ROOT, Addresses.BD_Root_End, 1, -1, CompareMethod.Text) & Addresses.BD_StreamMagic_Playlists & ExParam & Addresses.BD_StreamMagic_playlist_00000, ConverterControl.ProcessReadLineMethod.ReadToEnd, False, True)
        End Select

        'Nothing could be read from the source
        If MediaInfo = VersionCode.NoInfo Or MediaInfo = "" Then
            ' The wait window is hidden before each message box in the failure paths that show
            ' one.
            MediaTools.WaitForm_Hide()
            Select Case InputType
                Case InputTypeName.IsVideo, InputTypeName.IsAudio
                    MessageBox.Show(My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_CanNotOpenThisFile & vbCrLf & vbCrLf & PathStr, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Case InputTypeName.IsDVD, InputTypeName.IsBluray
                    ' Disc failures prefix the application title to the message and leave the
                    ' caption empty, while file failures show the path and use the title as
                    ' caption.
                    MessageBox.Show(My.Application.Info.Title & My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_CannotReadTheDisc, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Select
            Return ""
        End If

        'Making sure that the file or folder exists and can be used.
        Select Case InputType
            Case InputTypeName.Undefined
                MessageBox.Show(My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_CanNotOpenThisFile & vbCrLf & vbCrLf & PathStr, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return ""

            Case InputTypeName.IsVideo
                ' The existence check follows probing, so the external tools have already run on
                ' the path even when it is missing.
                If My.Computer.FileSystem.FileExists(PathStr) = False Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_TheFileOrFolderDoesNotExist & vbCrLf & vbCrLf & PathStr, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Return ""
                End If

                ' Both an audio format and an audio rate are required, so a video without sound is
                ' rejected with the no-audio message.
                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.AUDIO_FORMAT, "") = "" Or MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.AUDIO_RATE, "") = "" Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(Path.GetFileName(PathStr) & vbCrLf & vbCrLf & My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_ThisFileHasNoAudioStream, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return ""
                End If

                '----------Check for DRM------------
                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.DRM_Protected, "") = VersionCode.DRM_Protected Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(Path.GetFileName(PathStr) & vbCrLf & vbCrLf & My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_ThisFileHasBeenEncumberedWithDRMEncryptionItWillNotPlayEditOrConvertInThisProgram, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return ""
                End If

            Case InputTypeName.IsAudio
                If My.Computer.FileSystem.FileExists(PathStr) = False Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_TheFileOrFolderDoesNotExist & vbCrLf & vbCrLf & PathStr, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Return ""
                End If

                ' Repeats the length test on the final text, so even FFProbe output must give a
                ' positive length.
                If Val(MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.LENGTH, "")) <= 0 Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(Path.GetFileName(PathStr) & vbCrLf & vbCrLf & My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_TheFileCouldnTBeOpenedBecauseItIsnTInTheCorrectFormat, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return ""
                End If

                '----------Check for DRM------------
                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.DRM_Protected, "") = VersionCode.DRM_Audio Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(Path.GetFileName(PathStr) & vbCrLf & vbCrLf & My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_ThisFileHasBeenEncumberedWithDRMEncryptionItWillNotPlayEditOrConvertInThisProgram, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return ""
                End If

                ' For audio the format is compared with VersionCode.Unknown instead of an empty
                ' string, while the rate must still be present.
                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.AUDIO_FORMAT, "") = VersionCode.Unknown Or MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.AUDIO_RATE, "") = "" Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(Path.GetFileName(PathStr) & vbCrLf & vbCrLf & My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_ThisFileHasNoAudioStream, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return ""
                End If

            Case InputTypeName.IsDVD
                ' The DVD is rejected when no title count could be read at all.
                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.DVD_TOTAL_TITLES, "") = "" Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_AValidDVDFolderCouldNotBeFound, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return ""
                End If

                '----------Check for DRM------------
                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.DRM_Protected, "") = VersionCode.DRM_Protected Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(PathStr & vbCrLf & vbCrLf & My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_ThisDVDHasBeenEncumberedWithDRMEncryptionItWillNotPlayEditOrConvertInThisProgram, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return ""
                End If

                ' The current title number is passed as the key for the title-length lookup. A
                ' value of 5 or less, for example "4.8", returns an empty string without a message
                ' and without hiding the wait window.
                If Val(MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.DVD_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.DVD_CURRENT_TITLE, ""))) <= 5 Then
                    Return ""
                End If

                ' Also returns silently, like the title-length check above.
                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.START_TIME, "") = VersionCode.NoStartTime Then
                    Return ""
                End If

                ' The message shows Path.GetFileName of the folder path, so only its last segment
                ' is shown.
                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.AUDIO_FORMAT, "") = "" Or MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.AUDIO_RATE, "") = "" Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(Path.GetFileName(PathStr) & vbCrLf & vbCrLf & My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_ThisFileHasNoAudioStream, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return ""
                End If

            Case InputTypeName.IsBluray
                ' Blu-ray is rejected only when the title count equals VersionCode.NoTitles, not
                ' when it is empty.
                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.BLURAY_TOTAL_TITLES, "") = VersionCode.NoTitles Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_AValidBlurayFolderCouldNotBeFound, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return ""
                End If

                ' Zero or missing length returns silently, with no message and the wait window
                ' left as it is.
                If Val(MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.LENGTH, "")) <= 0 Then
                    Return ""
                End If

                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.START_TIME, "") = VersionCode.NoStartTime Then
                    Return ""
                End If

                '----------Check for DRM------------
                If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.START_TIME, "") = "" Then
                    MediaTools.WaitForm_Hide()
                    MessageBox.Show(PathStr & vbCrLf & vbCrLf & My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_ThisBlurayHasBeenEncumberedWithDRMEncryptionItWillNotPlayEditOrConvertInThisProgram, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return ""
                End If
        End Select

        ' Runs only after every check has passed, so the checks above see the text before this
        ' adjustment.
        MediaInfo = Fix_InputFileDataIssue(MediaInfo, InputType)
        Output = ""

        ' PathStr appears twice, once after the header marker and once after the path marker.
        Output = InputHeader.Report_Header & PathStr & InputHeader.Report_Path & PathStr & InputHeader.Report_Header_End
        Output = Output & vbCrLf & vbCrLf & MediaInfo & InputHeader.Report_Body_End

        ' The language note is added after the body end marker only when the first audio ID equals
        ' VersionCode.FirstAudioID and the language looked up with that ID is VersionCode.Unknown.
        If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.AUDIO_ID, "") = VersionCode.FirstAudioID Then
            If MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.AUDIO_ID_LANG, MediaTools.GetMediaInfo(MediaInfo, MediaTools.MediaInfoType.AUDIO_ID, "")) = VersionCode.Unknown Then
                Output = Output & InputHeader.Report_NoAudioLanguage
            End If
        End If

        ' A non-empty return always begins with InputHeader.Report_Header, so callers can tell a
        ' report from a rejection by checking for an empty string.
        Return Output

    End Function

End Class
