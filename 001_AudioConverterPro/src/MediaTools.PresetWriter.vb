' Edits and builds preset strings made of "KEY:value" entries joined by "≥", and turns clock-style
' time text into milliseconds. SetPresetInfo rewrites matching entries of an existing string in
' place, and PresetKey supplies the "KEY:" prefix for a table column so callers can build entries
' themselves. ReadablePreset calls GetPresetInfo to decide whether a string is usable and
' otherwise builds a minimal preset from a maker and device type. ConvertTimetoMillisecond parses
' text with TimeValue and adds up its hour, minute, second and millisecond parts.
Imports AudioConverterPro.MainModule

Partial Module MediaTools



    ''' <summary>
    ''' Rewrites one setting in a preset stored as "KEY:value" entries joined by "≥", the form
    ''' GetPresetInfo reads. Every entry whose text contains the key anywhere is replaced whole by
    ''' "KEY:" plus NewValue, and all other entries are kept as they are. If no entry contains the
    ''' key, nothing is replaced. On any exception the error is logged and PresetData is returned as
    ''' it was passed in.
    ''' </summary>
    Public Function SetPresetInfo(PresetData As String, InfType As PresetValue, NewValue As String) As String
        Try

            ' An empty PresetData splits into one empty entry, so the loop runs once, nothing
            ' matches, and Join gives back an empty string.
            Dim Lines() As String = Split(PresetData, "≥")

            ' The Select runs per entry but always picks the same branch, because InfType does not
            ' change inside the loop. Entries are never added or removed, so a key missing from
            ' the input stays missing.
            For i As Integer = 0 To Lines.Length - 1

                Select Case InfType

                    ' Example: "PRESET_MAKER:A≥PRESET_TITLE:Old" with PRESET_TITLE and NewValue
                    ' "New" becomes "PRESET_MAKER:A≥PRESET_TITLE:New", and the maker entry is kept
                    ' as it was.
                    Case PresetValue.PRESET_ID
                        If Lines(i).Contains("PRESET_ID:") Then Lines(i) = "PRESET_ID:" + NewValue

                    Case PresetValue.PRESET_DEVICE_TYPE

                        If Lines(i).Contains("PRESET_DEVICE_TYPE:") Then Lines(i) = "PRESET_DEVICE_TYPE:" + NewValue

                    Case PresetValue.PRESET_FORMAT_TYPE

                        If Lines(i).Contains("PRESET_FORMAT_TYPE:") Then Lines(i) = "PRESET_FORMAT_TYPE:" + NewValue

                    Case PresetValue.PRESET_FORMAT

                        ' The trailing colon keeps this key from matching "PRESET_FORMAT_TYPE:"
                        ' entries, because that text has "_" after FORMAT and not ":".
                        If Lines(i).Contains("PRESET_FORMAT:") Then Lines(i) = "PRESET_FORMAT:" + NewValue

                    Case PresetValue.PRESET_MAKER

                        If Lines(i).Contains("PRESET_MAKER:") Then Lines(i) = "PRESET_MAKER:" + NewValue

                    Case PresetValue.PRESET_TITLE

                        If Lines(i).Contains("PRESET_TITLE:") Then Lines(i) = "PRESET_TITLE:" + NewValue

                    Case PresetValue.PRESET_IMAGE

                        If Lines(i).Contains("PRESET_IMAGE:") Then Lines(i) = "PRESET_IMAGE:" + NewValue

                    Case PresetValue.PRESET_REMOVABLE

                        If Lines(i).Contains("PRESET_REMOVABLE:") Then Lines(i) = "PRESET_REMOVABLE:" + NewValue

                    Case PresetValue.PRESET_EDITABLE

                        If Lines(i).Contains("PRESET_EDITABLE:") Then Lines(i) = "PRESET_EDITABLE:" + NewValue

                    Case PresetValue.PRESET_FAVORITE

                        If Lines(i).Contains("PRESET_FAVORITE:") Then Lines(i) = "PRESET_FAVORITE:" + NewValue

                    Case PresetValue.PRESET_VIDEO_WIDTH

                        If Lines(i).Contains("PRESET_VIDEO_WIDTH:") Then Lines(i) = "PRESET_VIDEO_WIDTH:" + NewValue

                    Case PresetValue.PRESET_VIDEO_HEIGHT

                        If Lines(i).Contains("PRESET_VIDEO_HEIGHT:") Then Lines(i) = "PRESET_VIDEO_HEIGHT:" + NewValue

                    Case PresetValue.PRESET_VIDEO_FPS

                        If Lines(i).Contains("PRESET_VIDEO_FPS:") Then Lines(i) = "PRESET_VIDEO_FPS:" + NewValue

                    Case PresetValue.PRESET_VIDEO_CODEC

                        If Lines(i).Contains("PRESET_VIDEO_CODEC:") Then Lines(i) = "PRESET_VIDEO_CODEC:" + NewValue

                    Case PresetValue.PRESET_VIDEO_BITRATE

                        If Lines(i).Contains("PRESET_VIDEO_BITRATE:") Then Lines(i) = "PRESET_VIDEO_BITRATE:" + NewValue

                    Case PresetValue.PRESET_VIDEO_ASPECT

                        If Lines(i).Contains("PRESET_VIDEO_ASPECT:") Then Lines(i) = "PRESET_VIDEO_ASPECT:" + NewValue

                    Case PresetValue.PRESET_AUDIO_CODEC

                        If Lines(i).Contains("PRESET_AUDIO_CODEC:") Then Lines(i) = "PRESET_AUDIO_CODEC:" + NewValue

                    Case PresetValue.PRESET_AUDIO_CHANNELS

                        If Lines(i).Contains("PRESET_AUDIO_CHANNELS:") Then Lines(i) = "PRESET_AUDIO_CHANNELS:" + NewValue

                    Case PresetValue.PRESET_AUDIO_SAMPLE_RATE

                        If Lines(i).Contains("PRESET_AUDIO_SAMPLE_RATE:") Then Lines(i) = "PRESET_AUDIO_SAMPLE_RATE:" + NewValue

                    Case PresetValue.PRESET_AUDIO_BITRATE

                        If Lines(i).Contains("PRESET_AUDIO_BITRATE:") Then Lines(i) = "PRESET_AUDIO_BITRATE:" + NewValue

                    Case PresetValue.PRESET_AUDIO_BITSIZE

                        If Lines(i).Contains("PRESET_AUDIO_BITSIZE:") Then Lines(i) = "PRESET_AUDIO_BITSIZE:" + NewValue

                    Case PresetValue.PRESET_DVD_TITLE

                        If Lines(i).Contains("PRESET_DVD_TITLE:") Then Lines(i) = "PRESET_DVD_TITLE:" + NewValue

                    Case PresetValue.PRESET_DVD_OUTPUT_TYPE

                        If Lines(i).Contains("PRESET_DVD_OUTPUT_TYPE:") Then Lines(i) = "PRESET_DVD_OUTPUT_TYPE:" + NewValue

                    Case PresetValue.PRESET_DVD_QUALITY

                        If Lines(i).Contains("PRESET_DVD_QUALITY:") Then Lines(i) = "PRESET_DVD_QUALITY:" + NewValue

                    Case PresetValue.PRESET_DVD_DISC_SIZE

                        If Lines(i).Contains("PRESET_DVD_DISC_SIZE:") Then Lines(i) = "PRESET_DVD_DISC_SIZE:" + NewValue

                    Case PresetValue.PRESET_DVD_DRIVE_NAME

                        If Lines(i).Contains("PRESET_DVD_DRIVE_NAME:") Then Lines(i) = "PRESET_DVD_DRIVE_NAME:" + NewValue

                End Select
            Next

            ' Joining with the same separator keeps the entry order and count of the input, so
            ' only the text of the matched entries differs.
            PresetData = Join(Lines, "≥")

            Return PresetData

        Catch ex As Exception

            LogsForm_Add(ex.Message + ": Fail update preset data=" + PresetData + ", new info type=" & InfType & ", new value=" + CStr(NewValue), LogsSection.ErrorMsg)
            Return PresetData

        End Try

    End Function

    ''' <summary>
    ''' The GetPresetInfo key ("PRESET_X:") under which a column of the Preset or DeviceList table
    ''' is passed on in a preset string, as FrmFormatSetting reads a new preset's columns back
    ''' (Title = PRESET_TITLE, FormatImage = PRESET_FORMAT, ...). Other columns keep their own name.
    ''' </summary>
    Public Function PresetKey(ColumnName As String) As String
        ' Column names from both tables can map to one key, such as "ID" and "DeviceID", because
        ' the two tables name the same setting differently.
        Select Case ColumnName
            Case "ID", "DeviceID" : Return "PRESET_ID:"
            Case "Title", "Name" : Return "PRESET_TITLE:"
            ' FormatImage goes under PRESET_FORMAT and not PRESET_IMAGE, which "Image" and
            ' "DeviceIcon" use.
            Case "FormatImage" : Return "PRESET_FORMAT:"
            Case "Maker" : Return "PRESET_MAKER:"
            Case "DeviceType" : Return "PRESET_DEVICE_TYPE:"
            Case "FileExtension" : Return "PRESET_FORMAT_TYPE:"
            Case "Codec" : Return "PRESET_AUDIO_CODEC:"
            Case "Channel" : Return "PRESET_AUDIO_CHANNELS:"
            Case "SampleRate" : Return "PRESET_AUDIO_SAMPLE_RATE:"
            Case "BitRateAmplifier" : Return "PRESET_AUDIO_BITRATE:"
            Case "BitSize" : Return "PRESET_AUDIO_BITSIZE:"
            Case "Image", "DeviceIcon" : Return "PRESET_IMAGE:"
            Case "Width" : Return "PRESET_VIDEO_WIDTH:"
            Case "Height" : Return "PRESET_VIDEO_HEIGHT:"
            Case "fps" : Return "PRESET_VIDEO_FPS:"
            Case "Vidcodec" : Return "PRESET_VIDEO_CODEC:"
            Case "BitRate" : Return "PRESET_VIDEO_BITRATE:"
            ' Example: an unlisted column "Quality" yields "Quality:". Every result ends in a
            ' colon, so a value can be appended directly to form an entry.
            Case Else : Return ColumnName & ":"
        End Select
    End Function

    ''' <summary>
    ''' A format button's stored preset or, while it holds none that GetPresetInfo can read (the
    ''' first values are hidden strings), the button's own maker and device type, so that
    ''' FrmFormatSetting opens at that maker with its first preset chosen.
    ''' </summary>
    Public Function ReadablePreset(PresetData As String, Maker As String, Optional DeviceType As String = "Normal") As String
        ' Any result other than "NULL" counts as a readable maker, and the data passes through
        ' unchanged.
        If GetPresetInfo(PresetData, PresetValue.PRESET_MAKER) <> "NULL" Then Return PresetData
        ' Example: Maker "M" with the default DeviceType gives
        ' "PRESET_DEVICE_TYPE:Normal≥PRESET_MAKER:M≥PRESET_TITLE:Default".
        Return "PRESET_DEVICE_TYPE:" & DeviceType & "≥PRESET_MAKER:" & Maker & "≥PRESET_TITLE:Default"
    End Function

    ''' <summary>
    ''' No values are given explicitly, so the members take 0 to 3 in the order declared.
    ''' </summary>
    Public Enum ImageSizeStyle

        AutoResize
        AutoCropping
        Stretch
        Center

    End Enum


    Public Function ConvertTimetoMillisecond(time As String) As Long
        Try

            ' Empty text is treated as zero duration. A Nothing argument fails on Length instead
            ' and reaches the Catch, which also returns 0.
            If time.Length = 0 Then

                Return 0

            ElseIf time.Length = 9 Then

                ' A 9-character value such as "01:02.345" is taken to start at minutes, and the
                ' "00:" prefix supplies the missing hour field, giving "00:01:02.345".
                time = ("00" & ":") & time

            End If

            ' TimeValue keeps only the time of day, so a component sum below 24 hours is all this
            ' can return. Text it cannot parse, such as "25:00:00", throws and returns 0.
            Dim hour As DateTime = DateAndTime.TimeValue(time)
            Dim _hour = TimeSpan.FromHours(hour.Hour).TotalMilliseconds

            hour = DateAndTime.TimeValue(time)

            Dim min = TimeSpan.FromMinutes(hour.Minute).TotalMilliseconds

            hour = DateAndTime.TimeValue(time)

            Dim sec = TimeSpan.FromSeconds(hour.Second).TotalMilliseconds

            hour = DateAndTime.TimeValue(time)

            Dim millisec = hour.Millisecond

            ' Example: "12:34:56" gives 12 × 3,600,000 + 34 × 60,000 + 56 × 1,000 + 0 =
            ' 45,296,000. The sum is a Double until CLng converts it.
            Return CLng(_hour + min + sec + millisec)

        Catch

            ' A parse failure returns the same 0 as empty input, so callers cannot tell bad text
            ' from a zero duration.
            Return 0

        End Try

    End Function

End Module
