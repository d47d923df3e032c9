' Command-line pieces and report texts used by ConverterControl.GetMediaInfo_RAW.

''' <summary>
''' Pieces of the MPlayer/FFProbe command lines that come before and after the quoted source
''' path, and the lines that open and close the media report.
''' </summary>
Friend NotInheritable Class InputHeader

    ' MPlayer: print the ID_ lines, decode nothing and open no output device.
    Public Const ID_DVDNAV_TITLE As String = "-identify -frames 0 -vo null -ao null -nolirc """
    Public Const ID_AUDIO_TITLE As String = "-identify -frames 0 -vo null -ao null -novideo -nolirc """
    Public Const ID_CDROM_MEDIA_DVD As String = "-identify -frames 0 -vo null -ao null -nolirc -dvd-device """
    Public Const ID_CDROM_MEDIA_BD As String = "-identify -frames 0 -vo null -ao null -nolirc -bluray-device """

    ' Folder names cut from a disc path, so the device path is the disc root.
    Public Const ID_DVD_TITLE_1_ROOT As String = "VIDEO_TS"
    Public Const ID_BD_TITLE_1_ROOT As String = "BDMV"

    ' FFProbe: one key=value pair a line, without the [FORMAT]/[STREAM] wrappers.
    Public Const IsFormat As String = "-v quiet -show_format -of default=noprint_wrappers=1 """
    Public Const IsChapters As String = "-v quiet -show_chapters -of default=noprint_wrappers=1 """
    Public Const IsStreams As String = "-v quiet -show_streams -of default=noprint_wrappers=1 """
    Public Const IsAudioFormat As String = "-v quiet -show_entries format=format_name,format_long_name,start_time,duration,size,bit_rate:format_tags -of default=noprint_wrappers=1 """
    Public Const IsAudioStreams As String = "-v quiet -select_streams a -show_streams -of default=noprint_wrappers=1 """

    ' Closing quote of the path (shared by the MPlayer and FFProbe lines).
    Public Const IsFormat_End As String = """"
    Public Const IsAudio_End As String = """"
    Public Const IsStreams_End As String = """"
    Public Const IsAudioStreams_End As String = """"

    ' Report: the source path is kept twice, as OriginalMediaPath= and MediaPath= lines
    ' (MediaTools.GetMediaInfo ORIGINAL_MEDIA_PATH / SOURCE_MEDIA_PATH).
    Public Const Report_Header As String = "OriginalMediaPath="
    Public Const Report_Path As String = vbCrLf & "MediaPath="
    Public Const Report_Header_End As String = ""
    ' The report ends with the edit keys, empty (no edit), which FrmEdit's SetMediaInfo fills, after
    ' Seek=True: MPlayer and FFMpeg seek in every source they could read, so it can be trimmed.
    Public Const Report_Body_End As String = vbCrLf & "Seek=True" & vbCrLf & "Trim=" & vbCrLf & "Duration=" & vbCrLf & "EQ=" & vbCrLf & "Eq''=" & vbCrLf &
        "MapChannel=" & vbCrLf & "Volume=" & vbCrLf & "AddAudio=" & vbCrLf
    ' Added when the first audio track has no known language: names it "und" (undetermined).
    Public Const Report_NoAudioLanguage As String = "ID_AID_0_LANG=und" & vbCrLf

End Class

''' <summary>
''' Disc address pieces for MPlayer: what replaces the stripped folder name, and the stream URL
''' around the title number.
''' </summary>
Friend NotInheritable Class Addresses

    Public Const DVD_Root_End As String = ""
    Public Const DVD_Playlists As String = """ dvd://"
    Public Const DVD_Title_End As String = ""

    Public Const BD_Root_End As String = ""
    Public Const BD_StreamMagic_Playlists As String = """ bluray://"
    Public Const BD_StreamMagic_playlist_00000 As String = ""

End Class

''' <summary>
''' Values compared with the tool output and with MediaTools.GetMediaInfo results.
''' </summary>
Friend NotInheritable Class VersionCode

    ' Whole tool output when nothing could be read.
    Public Const NoInfo As String = "N/A"
    ' MediaTools.GetMediaInfo(..., DRM_Protected) gives "DRM" for a protected source.
    Public Const DRM_Protected As String = "DRM"
    Public Const DRM_Audio As String = "DRM"
    Public Const Unknown As String = "Unknown"
    ' FFProbe prints N/A for a missing start time.
    Public Const NoStartTime As String = "N/A"
    Public Const NoTitles As String = "0"
    ' MPlayer numbers the first audio track 0.
    Public Const FirstAudioID As String = "0"

End Class

''' <summary>
''' File-dialog filter text.
''' </summary>
Module FilterText

    ''' <summary>
    ''' Returns "description|pattern" for a FileDialog.Filter.
    ''' </summary>
    Public Function Slot(description As String, pattern As String) As String
        Return description & "|" & pattern
    End Function

End Module
