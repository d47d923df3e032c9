Imports AudioConverterPro.MainModule

Partial Module MediaTools



    ''' <summary>
    ''' Rewrites one setting in a preset stored as "Key=Value" lines. Every line whose text contains
    ''' the key anywhere is replaced whole by "Key=" plus NewValue, and all other lines are kept as
    ''' they are. If no line contains the key, nothing is replaced. On any exception the error is
    ''' logged and PresetData is returned as it was passed in.
    ''' </summary>
    Public Function SetPresetInfo(PresetData As String, InfType As PresetValue, NewValue As String) As String
        Try

            Dim Lines() As String = Split(PresetData, vbCrLf)

            For i As Integer = 0 To Lines.Length - 1

                ' InfType does not change inside the loop, so each pass takes the same branch.
                ' Only the lines differ. A PresetValue with no Case here leaves every line
                ' unchanged.
                Select Case InfType

                    Case PresetValue.PRESET_ID
                        If Lines(i).Contains("PresetID=") Then Lines(i) = "PresetID=" + NewValue

                    Case PresetValue.PRESET_DEVICE_TYPE

                        If Lines(i).Contains("DeviceType=") Then Lines(i) = "DeviceType=" + NewValue

                    Case PresetValue.PRESET_FORMAT_TYPE

                        If Lines(i).Contains("FormatType=") Then Lines(i) = "FormatType=" + NewValue

                    Case PresetValue.PRESET_FORMAT

                        If Lines(i).Contains("OutputFormat=") Then Lines(i) = "OutputFormat=" + NewValue

                    Case PresetValue.PRESET_MAKER

                        If Lines(i).Contains("Maker=") Then Lines(i) = "Maker=" + NewValue

                    Case PresetValue.PRESET_TITLE

                        If Lines(i).Contains("Title=") Then Lines(i) = "Title=" + NewValue

                    Case PresetValue.PRESET_IMAGE

                        If Lines(i).Contains("Image=") Then Lines(i) = "Image=" + NewValue

                    Case PresetValue.PRESET_REMOVABLE

                        If Lines(i).Contains("Removable=") Then Lines(i) = "Removable=" + NewValue

                    Case PresetValue.PRESET_EDITABLE

                        If Lines(i).Contains("Editable=") Then Lines(i) = "Editable=" + NewValue

                    Case PresetValue.PRESET_FAVORITE

                        If Lines(i).Contains("Favorite=") Then Lines(i) = "Favorite=" + NewValue

                    Case PresetValue.PRESET_VIDEO_WIDTH

                        If Lines(i).Contains("VideoWidth=") Then Lines(i) = "VideoWidth=" + NewValue

                    Case PresetValue.PRESET_VIDEO_HEIGHT

                        If Lines(i).Contains("VideoHeight=") Then Lines(i) = "VideoHeight=" + NewValue

                    Case PresetValue.PRESET_VIDEO_FPS

                        If Lines(i).Contains("VideoFPS=") Then Lines(i) = "VideoFPS=" + NewValue

                    Case PresetValue.PRESET_VIDEO_CODEC

                        If Lines(i).Contains("VideoCodec=") Then Lines(i) = "VideoCodec=" + NewValue

                    Case PresetValue.PRESET_VIDEO_BITRATE

                        If Lines(i).Contains("VideoBIT=") Then Lines(i) = "VideoBIT=" + NewValue

                    Case PresetValue.PRESET_VIDEO_ASPECT

                        If Lines(i).Contains("VideoAspect=") Then Lines(i) = "VideoAspect=" + NewValue

                    Case PresetValue.PRESET_AUDIO_CODEC

                        If Lines(i).Contains("AudioCodec=") Then Lines(i) = "AudioCodec=" + NewValue

                    Case PresetValue.PRESET_AUDIO_CHANNELS

                        If Lines(i).Contains("AudioChannel=") Then Lines(i) = "AudioChannel=" + NewValue

                    Case PresetValue.PRESET_AUDIO_SAMPLE_RATE

                        If Lines(i).Contains("AudioSampleRate=") Then Lines(i) = "AudioSampleRate=" + NewValue

                    Case PresetValue.PRESET_AUDIO_BITRATE

                        If Lines(i).Contains("AudioBitrate=") Then Lines(i) = "AudioBitrate=" + NewValue

                    Case PresetValue.PRESET_AUDIO_BITSIZE

                        If Lines(i).Contains("AudioBitsize=") Then Lines(i) = "AudioBitsize=" + NewValue

                    Case PresetValue.PRESET_DVD_TITLE

                        If Lines(i).Contains("DVDTitle=") Then Lines(i) = "DVDTitle=" + NewValue

                    Case PresetValue.PRESET_DVD_OUTPUT_TYPE

                        If Lines(i).Contains("DVDOutputType=") Then Lines(i) = "DVDOutputType=" + NewValue

                    Case PresetValue.PRESET_DVD_QUALITY

                        If Lines(i).Contains("DVDQualityType=") Then Lines(i) = "DVDQualityType=" + NewValue

                    Case PresetValue.PRESET_DVD_DISC_SIZE

                        If Lines(i).Contains("DVDDiscSize=") Then Lines(i) = "DVDDiscSize=" + NewValue

                    Case PresetValue.PRESET_DVD_DRIVE_NAME

                        If Lines(i).Contains("DVDDriveName=") Then Lines(i) = "DVDDriveName=" + NewValue

                End Select
            Next

            PresetData = Join(Lines, ","c)

            Return PresetData

        Catch ex As Exception

            LogsForm_Add(ex.Message + ": Fail update preset data=" + PresetData + ", new info type=" & InfType & ", new value=" + CStr(NewValue), LogsSection.ErrorMsg)
            Return PresetData

        End Try

    End Function

    Public Enum ImageSizeStyle

        AutoResize
        AutoCropping
        Stretch
        Center

    End Enum


    ''' <summary>
    ''' Returns the total time in milliseconds. For example, "01:02:03" gives 3600000 + 120000 +
    ''' 3000 = 3723000, plus the millisecond part. An empty string gives 0. A Nothing argument, or
    ''' text that TimeValue cannot parse, also gives 0, because the exception is caught.
    ''' </summary>
    Public Function ConvertTimetoMillisecond(time As String) As Long
        Try

            If time.Length = 0 Then

                Return 0

            ElseIf time.Length = 9 Then

                time = ("00" & ":") & time

            End If

            ' Only the hour, minute, second and millisecond of the parsed value are used. The date
            ' part is ignored.
            Dim hour As DateTime = DateAndTime.TimeValue(time)
            Dim _hour = TimeSpan.FromHours(hour.Hour).TotalMilliseconds

            hour = DateAndTime.TimeValue(time)

            Dim min = TimeSpan.FromMinutes(hour.Minute).TotalMilliseconds

            hour = DateAndTime.TimeValue(time)

            Dim sec = TimeSpan.FromSeconds(hour.Second).TotalMilliseconds

            hour = DateAndTime.TimeValue(time)

            Dim millisec = hour.Millisecond

            Return CLng(_hour + min + sec + millisec)

        Catch

            Return 0

        End Try

    End Function

End Module
