Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

#Region "Media Info Translation"

    ''' <summary>
    ''' Translates the specified total media information into friendly information.
    ''' </summary>
    Private Function Translate_FFProbe_Tags(Data As String, DataType As String) As String
        Try
            ' Work on a copy so Data stays unchanged for the error path.
            Dim Translated As String = Data
            Dim FpsParts() As String

            ' Blank or whitespace-only input is returned as given.
            If Trim(Translated) = "" Then Return Translated

            'Replace explanation warnings with nothing
            Translated = Replace(Translated, "(From `fps' option, `r' is preferred To `fps' option form `r' (more accurate))", "")

            'Replace tags based on the type of information being converted
            Select Case DataType
                Case "FFProbe_Format"
                    Translated = Replace(Translated, "start_time=", "Start=")
                    Translated = Replace(Translated, "duration=", "Length=")
                    Translated = Replace(Translated, "", "")

                    If MediaTools.GetMediaInfo(Translated, MediaTools.MediaInfoType.START_TIME, "") = "" Then
                        ' Set only when the lookup comes back empty, so an existing start time is
                        ' kept.
                        Translated = MediaTools.SetMediaInfo(Translated, MediaTools.MediaInfoType.START_TIME, "")
                    End If

                    If MediaTools.GetMediaInfo(Translated, MediaTools.MediaInfoType.LENGTH, "") = "" Then
                        Translated = MediaTools.SetMediaInfo(Translated, MediaTools.MediaInfoType.LENGTH, "")
                    End If

                Case "FFProbe_Streams"
                    ' The keys MediaTools.GetMediaInfo reads for the audio stream.
                    Translated = Replace(Translated, "codec_name=", "ACodec=")
                    Translated = Replace(Translated, "codec_long_name=", "AFormat=")
                    Translated = Replace(Translated, "sample_rate=", "ARate=")
                    Translated = Replace(Translated, "channels=", "NCh=")
                    Translated = Replace(Translated, "bit_rate=", "ABitrate=")

                Case "starttime"
                    ' Replacements run in order, so each one sees the output of the ones above it.
                    Translated = Replace(Translated, "r_frame_rate", "Video_FPS")
                    Translated = Replace(Translated, "up saved", "UTC")
                    Translated = Replace(Translated, "PTS_TIME", "Media_Position")
                    Translated = Replace(Translated, "", "")
                    Translated = Replace(Translated, "", "")

                    'For starttime tags, add the start suffix to the end of the result
                    Translated = Translated & " Start(s)"
                    Translated = Replace(Translated, "", "")

                Case "label"
                    Translated = Replace(Translated, "", "")
                    Translated = Replace(Translated, "File_Duration", "Runtime")
                    Translated = Replace(Translated, "Creation_Time", "Encoded_On")
                    Translated = Replace(Translated, "Original_Tape_Medium", "Medium")
                    Translated = Replace(Translated, "File_Size", "Size")
                    Translated = Replace(Translated, "Avg_Frame_Rate", "Average_Speed")
                    Translated = Replace(Translated, "Nb_Programs", "Programs")
            End Select

            'Convert a fractional frame rate into a decimal value
            If InStr(MediaTools.GetMediaInfo(Translated, MediaTools.MediaInfoType.VIDEO_FPS, ""), "", CompareMethod.Text) <> 0 Then
                FpsParts = Split(MediaTools.GetMediaInfo(Translated, MediaTools.MediaInfoType.VIDEO_FPS, ""), "", -1, CompareMethod.Text)
                ' Division of Doubles does not throw on a zero denominator. It yields Infinity or
                ' NaN, so a zero denominator keeps the original value instead.
                If CDbl(FpsParts(1)) <> 0 Then
                    Translated = MediaTools.SetMediaInfo(Translated, MediaTools.MediaInfoType.VIDEO_FPS, (CDbl(FpsParts(0)) / CDbl(FpsParts(1))).ToString())
                End If
            End If

            'When the end is reached, send back the translated version
            Return Translated
        Catch ex As Exception
            ' Any exception returns the untouched input, not the partly translated text. This
            ' includes a frame rate part that CDbl cannot parse, or a value with no second part.
            Return Data
        End Try
    End Function

#End Region

End Class
