' Helpers for a media-info text block made of CRLF-separated "key=value" or "KEY:value" lines,
' plus display helpers built on it. SetMediaInfo rewrites the value of one chosen key in that
' block. The name-list functions read track languages back out of it through GetMediaInfo.
' Convert_TimeSecToHHMMSS formats durations, and GetThumbnail supplies a row image. On an
' exception, the functions log through LogsForm_Add where they do and return a fallback value
' instead of throwing.
Imports AudioConverterPro.MainModule

Partial Module MediaTools
    Public Function SetMediaInfo(DataStr As String, InfType As MediaInfoType, Optional NewValue As String = "") As String
        Try
            ' Every line that starts with the chosen prefix is replaced, not just the first one; a
            ' block with no matching line comes back unchanged apart from being re-joined. For
            ' example, "Volume=100" CRLF "EQ=0" with EDIT_AUDIO_VOLUME and "150" becomes
            ' "Volume=150" CRLF "EQ=0".
            Dim values() As String = Split(DataStr, vbCrLf)
            ' For Each hands out copies of the strings, so this counter is what lets a matching
            ' line be written back into the array; it must advance on every line to stay aligned.
            Dim i As Integer = 0

            For Each line As String In values
                ' Each case matches the whole prefix including its separator, which is "=" for
                ' some keys and ":" for others, and writes that same prefix back. An InfType with
                ' no case here leaves the text untouched, and leaving NewValue at its default
                ' empties the value.
                Select Case InfType
                    Case MediaInfoType.EDIT_AUDIO_VOLUME
                        If line.StartsWith("Volume=") Then
                            values(i) = "Volume=" & NewValue
                        End If
                    Case MediaInfoType.EDIT_AUDIO_EQ_PRESET
                        If line.StartsWith("EQ=") Then
                            values(i) = "EQ=" & NewValue
                        End If
                    Case MediaInfoType.EDIT_AUDIO_EQ_VALUE
                        If line.StartsWith("Eq''=") Then
                            values(i) = "Eq''=" & NewValue
                        End If
                    Case MediaInfoType.EDIT_AUDIO_CHANNELS
                        If line.StartsWith("MapChannel=") Then
                            values(i) = "MapChannel=" & NewValue
                        End If
                    Case MediaInfoType.EDIT_DEINTERLACE
                        If line.StartsWith("EDIT_DEINTERLACE:") Then
                            values(i) = "EDIT_DEINTERLACE:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_ASPECT_RATIO
                        If line.StartsWith("EDIT_ASPECT_RATIO:") Then
                            values(i) = "EDIT_ASPECT_RATIO:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_ROTATION
                        If line.StartsWith("EDIT_ROTATION:") Then
                            values(i) = "EDIT_ROTATION:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_ADJUST_BRIGHTNESS
                        If line.StartsWith("EDIT_BRIGHTNESS:") Then
                            values(i) = "EDIT_BRIGHTNESS:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_ADJUST_CONTRAST
                        If line.StartsWith("EDIT_CONTRAST:") Then
                            values(i) = "EDIT_CONTRAST:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_ADJUST_SATURATION
                        If line.StartsWith("EDIT_SATURATION:") Then
                            values(i) = "EDIT_SATURATION:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_ADJUST_HUE
                        If line.StartsWith("EDIT_HUE:") Then
                            values(i) = "EDIT_HUE:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_ADJUST_GAMMA
                        If line.StartsWith("EDIT_GAMMA:") Then
                            values(i) = "EDIT_GAMMA:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_VIDEO_FILTER
                        If line.StartsWith("EDIT_VIDEO_FILTER:") Then
                            values(i) = "EDIT_VIDEO_FILTER:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_AUDIO_ADD
                        ' The edit keys are the ones GetMediaInfo reads (the report holds them
                        ' empty). The trailing colon keeps EDIT_SUBTITLE from matching the
                        ' EDIT_SUBTITLE_FONT keys.
                        If line.StartsWith("AddAudio=") Then
                            values(i) = "AddAudio=" & NewValue
                        End If
                    Case MediaInfoType.EDIT_SUBTITLE_ADD
                        If line.StartsWith("EDIT_SUBTITLE:") Then
                            values(i) = "EDIT_SUBTITLE:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_SUBTITLE_FONT_FILE
                        If line.StartsWith("EDIT_SUBTITLE_FONT_FILE:") Then
                            values(i) = "EDIT_SUBTITLE_FONT_FILE:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_SUBTITLE_FONT_NAME
                        If line.StartsWith("EDIT_SUBTITLE_FONT_NAME:") Then
                            values(i) = "EDIT_SUBTITLE_FONT_NAME:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_SUBTITLE_FONT_POS
                        If line.StartsWith("EDIT_SUBTITLE_POSITION:") Then
                            values(i) = "EDIT_SUBTITLE_POSITION:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_SUBTITLE_FONT_SIZE
                        If line.StartsWith("EDIT_SUBTITLE_FONT_SIZE:") Then
                            values(i) = "EDIT_SUBTITLE_FONT_SIZE:" & NewValue
                        End If
                    Case MediaInfoType.VIDEO_FPS
                        If line.StartsWith("VIDEO_FPS:") Then
                            values(i) = "VIDEO_FPS:" & NewValue
                        End If
                    Case MediaInfoType.EDIT_TRIM_START
                        If line.StartsWith("Trim=") Then
                            values(i) = "Trim=" & NewValue
                        End If
                    Case MediaInfoType.EDIT_TRIM_DURATION
                        If line.StartsWith("Duration=") Then
                            values(i) = "Duration=" & NewValue
                        End If
                    Case MediaInfoType.START_TIME
                        If line.StartsWith("INPUT_FILE_START_TIME:") Then
                            values(i) = "INPUT_FILE_START_TIME:" & NewValue
                        End If
                End Select
                i += 1
            Next

            ' Splitting on vbCrLf and joining with vbCrLf keeps the original line order and
            ' separators.
            Return Join(values, vbCrLf)
        Catch ex As Exception
            ' On any failure the caller gets its original text back, so the worst outcome is that
            ' nothing is edited.
            Return DataStr
        End Try
    End Function

    ''' <summary>Get Time in HH:MM:SS string</summary>
    ''' <param name="TimeInSeconds">Time in seconds</param>
    ''' <returns>time in HH:MM:SS string</returns>
    Public Function Convert_TimeSecToHHMMSS(TimeInSeconds As Double, Optional ShowMilisecound As Boolean = False) As String
        ' Both branches start the result as empty, so negative input and caught errors return "".
        If ShowMilisecound = False Then
            Convert_TimeSecToHHMMSS = ""
        Else
            Convert_TimeSecToHHMMSS = ""
        End If

        Try
            ' NaN fails this test and also returns "" without raising an exception.
            If TimeInSeconds >= 0 Then
                Dim tmpTime As TimeSpan = TimeSpan.FromSeconds(TimeInSeconds)
                If ShowMilisecound = True Then
                    Dim newTime As TimeSpan = TimeSpan.FromSeconds(TimeInSeconds)
                    ' The "f" specifier gives tenths of a second and truncates, so 3725.46 becomes
                    ' "01:02:05.4".
                    Convert_TimeSecToHHMMSS = newTime.ToString("hh\:mm\:ss\.f")
                Else
                    ' The "hh" specifier is the TimeSpan hours component, so whole days are
                    ' dropped: 90000 seconds (1 day 1 hour) formats as "01:00:00".
                    Convert_TimeSecToHHMMSS = tmpTime.ToString("hh\:mm\:ss")
                End If
            End If
        Catch ex As Exception
            ' Values too large for a TimeSpan, such as infinity, make FromSeconds throw. They end
            ' up here and return "".
            LogsForm_Add(ex.Message & vbNewLine & "TimeInSeconds=%" & TimeInSeconds.ToString & "%", LogsSection.ErrorMsg)
        End Try
    End Function

    ''' <summary>Generate Video Thumbnail</summary>
    ''' <returns>Rendered Thumbnail in The preferred format</returns>
    Public Function GetThumbnail(MediaType As m_MediaType, Image As Image, ThumbWidth As Integer, ThumbHeight As Integer, ResizeType As ImageSizeStyle) As Image
        Try
            ' With no source image, a placeholder icon for the media type is returned, and unknown
            ' types fall back to the video icon.
            If Image Is Nothing Then
                Select Case MediaType
                    Case m_MediaType.MediaType_AUDIO
                        Return My.Resources.row_audio_sign
                    Case m_MediaType.MediaType_VIDEO
                        Return My.Resources.row_video_sign
                    Case m_MediaType.MediaType_DVD
                        Return My.Resources.row_dvd_sign
                    Case m_MediaType.MediaType_BD
                        Return My.Resources.row_bluray_sign
                    Case Else
                        Return My.Resources.row_video_sign
                End Select
            Else
                ' Sizing and scaling are left entirely to ResizeImage with the requested box and
                ' style.
                Return ResizeImage(Image, New Size(ThumbWidth, ThumbHeight), ResizeType)
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " #91", LogsSection.ErrorMsg)
            ' A failed resize still yields an image, so callers never receive Nothing from this
            ' path.
            Return My.Resources.row_video_sign
        End Try
    End Function


    ''' <summary>Returns Audio Names</summary>
    Public Function GetAudioNameList(AudioIDList As String, FileInfoStr As String) As String
        Try
            ' The IDs are expected one per line, and each is looked up on its own in FileInfoStr.
            Dim s() As String = Split(AudioIDList, vbNewLine, -1, CompareMethod.Text)
            Dim A = ""
            Dim B As String
            For i As Integer = 0 To s.Length - 1 Step 1
                B = s(i)
                ' The "." goes in before the current ID's language is checked, so it depends only
                ' on whether earlier text exists. For example, languages "eng" and "fre" give
                ' "eng.fre".
                If A <> "" Then
                    A &= "."
                End If

                ' Tracks whose language is "und" contribute no text. The lookup runs twice for
                ' every accepted ID.
                If GetMediaInfo(FileInfoStr, MediaInfoType.AUDIO_ID_LANG, B) <> "und" Then
                    A &= GetMediaInfo(FileInfoStr, MediaInfoType.AUDIO_ID_LANG, B)
                End If
            Next

            ' If no track had a usable language, this fixed label is returned.
            If A = "" Then
                A = "Audio Unknown"
            End If

            Return A
        Catch ex As Exception
            LogsForm_Add(ex.ToString & " %933%", LogsSection.ErrorMsg)
            Return "Audio Unknown"
        End Try
    End Function

    ''' <summary>Returns Subtitle Names</summary>
    Public Function GetSubtitleNameList(SubtitleIDList As String, FileInfoStr As String, Optional AddNoneItem As Boolean = True) As String
        Try
            ' Same ID-per-line input as GetAudioNameList, but the languages are joined with line
            ' breaks rather than dots.
            Dim s() As String = Split(SubtitleIDList, vbNewLine, -1, CompareMethod.Text)
            Dim A = ""
            Dim B As String
            Dim C As String

            For i As Integer = 0 To s.Length - 1 Step 1
                B = s(i)
                ' The separator is added before the "und" check, just as in the audio version.
                If A <> "" Then
                    A = A & vbNewLine
                End If

                C = GetMediaInfo(FileInfoStr, MediaInfoType.SUBTITLE_ID_LANG, B)
                ' Operator precedence reads this as (C = "und") = False, which means C is kept
                ' whenever it is not "und".
                If C = "und" = False Then
                    A = A & C
                End If
            Next

            ' Unlike the audio version, an empty result stays empty here, and an exception also
            ' returns "".
            Return A
        Catch ex As Exception
            LogsForm_Add(ex.ToString & " %934%", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function
End Module
