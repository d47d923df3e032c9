' Reads one field out of a preset stored as a single string of "KEY:value" segments joined by the
' "≥" character. GetPresetInfo splits that string and checks every segment for the key that
' matches the requested PresetValue. It returns the text left once the key is removed. Failures
' are written to the error section of MainModule's log form. A missing field, a blank value and a
' failed lookup all come back as the literal text "NULL", so callers must test for that string
' rather than for Nothing or an empty string.
Imports System
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Reflection
Imports Microsoft.Win32

Partial Module MediaTools

#Region "Functions"

#Region "Advanced Functions"

#Region "Presets"

    ''' <summary>
    ''' The loop never exits early, so if the key appears in more than one segment, the last one
    ''' wins. For example, "PRESET_ID:7≥PRESET_FORMAT:mp3" asked for PRESET_FORMAT splits into
    ''' "PRESET_ID:7" and "PRESET_FORMAT:mp3", and only the second matches, giving "mp3".
    ''' </summary>
    Public Function GetPresetInfo(ByVal PresetData As String, ByVal ValueFrom As PresetValue) As String
        ' This default stands when no segment carries the requested key, and also when ValueFrom
        ' has no Case below.
        Dim Results As String = ("NULL")
        Try
            ' A preset with no "≥" yields one segment, so a single-field string still works. Empty
            ' segments from doubled separators simply match no key.
            Dim PresetList As String() = Split(PresetData, "≥")
            For Each Argument As String In PresetList
                ' Every Case has the same shape and differs only in its key text, so adding a
                ' field means adding a PresetValue member and a matching Case with its exact key.
                Select Case ValueFrom
                    Case PresetValue.PRESET_ID
                        ' Contains finds the key anywhere in the segment, not only at its start.
                        ' Replace then deletes every occurrence of the key text, so any copy of it
                        ' inside the value is removed as well.
                        If Argument.Contains("PRESET_ID:") Then
                            Results = Argument.Replace("PRESET_ID:", "")
                        End If
                    Case PresetValue.PRESET_DEVICE_TYPE
                        If Argument.Contains("PRESET_DEVICE_TYPE:") Then
                            Results = Argument.Replace("PRESET_DEVICE_TYPE:", "")
                        End If
                    Case PresetValue.PRESET_FORMAT_TYPE
                        If Argument.Contains("PRESET_FORMAT_TYPE:") Then
                            Results = Argument.Replace("PRESET_FORMAT_TYPE:", "")
                        End If
                    ' The colon is part of the key, so "PRESET_FORMAT:" is not found in a
                    ' "PRESET_FORMAT_TYPE:" segment, because an underscore follows FORMAT there.
                    Case PresetValue.PRESET_FORMAT
                        If Argument.Contains("PRESET_FORMAT:") Then
                            Results = Argument.Replace("PRESET_FORMAT:", "")
                        End If
                    Case PresetValue.PRESET_MAKER
                        If Argument.Contains("PRESET_MAKER:") Then
                            Results = Argument.Replace("PRESET_MAKER:", "")
                        End If
                    Case PresetValue.PRESET_TITLE
                        If Argument.Contains("PRESET_TITLE:") Then
                            Results = Argument.Replace("PRESET_TITLE:", "")
                        End If
                    Case PresetValue.PRESET_IMAGE
                        If Argument.Contains("PRESET_IMAGE:") Then
                            Results = Argument.Replace("PRESET_IMAGE:", "")
                        End If
                    Case PresetValue.PRESET_REMOVABLE
                        If Argument.Contains("PRESET_REMOVABLE:") Then
                            Results = Argument.Replace("PRESET_REMOVABLE:", "")
                        End If
                    Case PresetValue.PRESET_EDITABLE
                        If Argument.Contains("PRESET_EDITABLE:") Then
                            Results = Argument.Replace("PRESET_EDITABLE:", "")
                        End If
                    Case PresetValue.PRESET_FAVORITE
                        If Argument.Contains("PRESET_FAVORITE:") Then
                            Results = Argument.Replace("PRESET_FAVORITE:", "")
                        End If
                    ' Numeric fields such as width, height, frame rate and bitrates are returned
                    ' as raw text, and any conversion is left to the caller.
                    Case PresetValue.PRESET_VIDEO_WIDTH
                        If Argument.Contains("PRESET_VIDEO_WIDTH:") Then
                            Results = Argument.Replace("PRESET_VIDEO_WIDTH:", "")
                        End If
                    Case PresetValue.PRESET_VIDEO_HEIGHT
                        If Argument.Contains("PRESET_VIDEO_HEIGHT:") Then
                            Results = Argument.Replace("PRESET_VIDEO_HEIGHT:", "")
                        End If
                    Case PresetValue.PRESET_VIDEO_FPS
                        If Argument.Contains("PRESET_VIDEO_FPS:") Then
                            Results = Argument.Replace("PRESET_VIDEO_FPS:", "")
                        End If
                    Case PresetValue.PRESET_VIDEO_CODEC
                        If Argument.Contains("PRESET_VIDEO_CODEC:") Then
                            Results = Argument.Replace("PRESET_VIDEO_CODEC:", "")
                        End If
                    Case PresetValue.PRESET_VIDEO_BITRATE
                        If Argument.Contains("PRESET_VIDEO_BITRATE:") Then
                            Results = Argument.Replace("PRESET_VIDEO_BITRATE:", "")
                        End If
                    Case PresetValue.PRESET_VIDEO_ASPECT
                        If Argument.Contains("PRESET_VIDEO_ASPECT:") Then
                            Results = Argument.Replace("PRESET_VIDEO_ASPECT:", "")
                        End If
                    Case PresetValue.PRESET_AUDIO_CODEC
                        If Argument.Contains("PRESET_AUDIO_CODEC:") Then
                            Results = Argument.Replace("PRESET_AUDIO_CODEC:", "")
                        End If
                    Case PresetValue.PRESET_AUDIO_CHANNELS
                        If Argument.Contains("PRESET_AUDIO_CHANNELS:") Then
                            Results = Argument.Replace("PRESET_AUDIO_CHANNELS:", "")
                        End If
                    Case PresetValue.PRESET_AUDIO_SAMPLE_RATE
                        If Argument.Contains("PRESET_AUDIO_SAMPLE_RATE:") Then
                            Results = Argument.Replace("PRESET_AUDIO_SAMPLE_RATE:", "")
                        End If
                    Case PresetValue.PRESET_AUDIO_BITRATE
                        If Argument.Contains("PRESET_AUDIO_BITRATE:") Then
                            Results = Argument.Replace("PRESET_AUDIO_BITRATE:", "")
                        End If
                    Case PresetValue.PRESET_AUDIO_BITSIZE
                        If Argument.Contains("PRESET_AUDIO_BITSIZE:") Then
                            Results = Argument.Replace("PRESET_AUDIO_BITSIZE:", "")
                        End If
                    Case PresetValue.PRESET_DVD_TITLE
                        If Argument.Contains("PRESET_DVD_TITLE:") Then
                            Results = Argument.Replace("PRESET_DVD_TITLE:", "")
                        End If
                    Case PresetValue.PRESET_DVD_OUTPUT_TYPE
                        If Argument.Contains("PRESET_DVD_OUTPUT_TYPE:") Then
                            Results = Argument.Replace("PRESET_DVD_OUTPUT_TYPE:", "")
                        End If
                    Case PresetValue.PRESET_DVD_QUALITY
                        If Argument.Contains("PRESET_DVD_QUALITY:") Then
                            Results = Argument.Replace("PRESET_DVD_QUALITY:", "")
                        End If
                    Case PresetValue.PRESET_DVD_DISC_SIZE
                        If Argument.Contains("PRESET_DVD_DISC_SIZE:") Then
                            Results = Argument.Replace("PRESET_DVD_DISC_SIZE:", "")
                        End If
                    Case PresetValue.PRESET_DVD_DRIVE_NAME
                        If Argument.Contains("PRESET_DVD_DRIVE_NAME:") Then
                            Results = Argument.Replace("PRESET_DVD_DRIVE_NAME:", "")
                        End If
                End Select
            Next
        Catch ex As Exception
            ' CStr on the enum writes its numeric value, not its member name. The whole preset
            ' string is logged alongside the exception message.
            MainModule.LogsForm_Add(ex.Message & " : " & " : " & PresetData & " : " & CStr(ValueFrom) & " : ", MainModule.LogsSection.ErrorMsg)
            ' This reset discards any value a matching segment may have stored before the
            ' exception was thrown.
            Results = ("NULL")
        End Try
        ' Trim is used only for this test. A value like " mp3" is returned with its spaces intact,
        ' while "   " or an empty value after the key becomes "NULL".
        If Trim(Results) = "" Then
            Results = ("NULL")
        End If
        ' This is the single exit, so the normal path, the no-match path and the error path all
        ' pass through the blank check above.
        Return Results
    End Function

#End Region

#End Region

#End Region

End Module
