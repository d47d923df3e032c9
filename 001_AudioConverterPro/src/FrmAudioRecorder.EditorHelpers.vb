Imports System.Management

Partial Public Class FrmAudioRecorder
    Inherits Form

    Private Function MsgBoxE(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(Me, text, caption, buttons, icon)
    End Function

    Private Function ExceptionToString(ex As Exception) As String
        Return ex.ToString()
    End Function

#Region "Sound devices (WMI)"

    Private Function WMI_CreateQuery(className As String) As ManagementObjectSearcher
        Return New ManagementObjectSearcher("SELECT * FROM " & className)
    End Function

    Private Function WMI_GetObjects(query As ManagementObjectSearcher) As ManagementObjectCollection
        Return query.Get()
    End Function

    Private Function WMI_CountObjects(objects As ManagementObjectCollection) As Integer
        Return objects.Count
    End Function

#End Region

#Region "Wave editor state and export"

    ''' <summary>False while the recorder records or is paused; the editor is then busy with nothing to edit.</summary>
    Private Function RecorderIsStopped(editor As AudioSoundEditor.AudioSoundEditor) As Boolean
        Dim st As AudioSoundRecorder.enumRecorderStates = AudioRecorder.GetStates
        Return Not (st = AudioSoundRecorder.enumRecorderStates.rsRecord OrElse st = AudioSoundRecorder.enumRecorderStates.rsPause)
    End Function

    ''' <summary>Undo is offered once the loaded sound has been changed.</summary>
    Private Function UndoIsAvailable(editor As AudioSoundEditor.AudioSoundEditor) As Boolean
        Return editor.IsChanged > 0
    End Function

    Private Function ClipBoardIsEmpty(editor As AudioSoundEditor.AudioSoundEditor) As Boolean
        Return editor.Wave_ClipboardIsEmpty
    End Function

    ''' <summary>Length of the loaded sound in milliseconds; 0 or less when nothing is loaded.</summary>
    Private Function ENC_GetSampleLength(editor As AudioSoundEditor.AudioSoundEditor) As Integer
        Return editor.GetSoundDuration()
    End Function

    Private Function ReadFromRegistry(editor As AudioSoundEditor.AudioSoundEditor, info As AudioSoundEditor.enumSoundFileInfo) As Integer
        Return editor.GetSoundInfo(info)
    End Function

    Private Function ENC_GetChannelsNum(editor As AudioSoundEditor.AudioSoundEditor) As Short
        Return CShort(editor.GetSoundInfo(AudioSoundEditor.enumSoundFileInfo.Channels))
    End Function

    ' Output format of the export, then the settings of that format (editor.EncodeFormats and its
    ' WAV/MP3/FLAC/AIFF/OGG parts).
    Private Sub EncoderSetValue(formats As AudioSoundEditor.EncodeFormatsSettings, format As AudioSoundEditor.enumEncodingFormats)
        formats.ForSaving = format
    End Sub

    Private Sub EncoderSetValue(wav As AudioSoundEditor.WavEncoder, mode As AudioSoundEditor.enumWavEncodeModes)
        wav.EncodeMode = mode
    End Sub

    Private Sub EncoderSetValue(mp3 As AudioSoundEditor.Mp3Encoder, mode As AudioSoundEditor.enumMp3EncodeModes)
        mp3.EncodeMode = mode
    End Sub

    Private Sub EncoderSetValue(mp3 As AudioSoundEditor.Mp3Encoder, bitrate As Integer)
        mp3.Bitrate = bitrate
    End Sub

    Private Sub EncoderSetValue(mp3 As AudioSoundEditor.Mp3Encoder, preset As AudioSoundEditor.enumMp3EncodePresets)
        mp3.Preset = preset
    End Sub

    Private Sub EncoderSetValue(flac As AudioSoundEditor.FlacEncoder, mode As AudioSoundEditor.enumFLACEncodeModes)
        flac.EncodeMode = mode
    End Sub

    Private Sub EncoderSetValue(aiff As AudioSoundEditor.AiffEncoder, mode As AudioSoundEditor.enumAIFFEncodeModes)
        aiff.EncodeMode = mode
    End Sub

    Private Sub EncoderSetValue(ogg As AudioSoundEditor.OggEncoder, mode As AudioSoundEditor.enumOggEncodeModes)
        ogg.EncodeMode = mode
    End Sub

    Private Sub EncoderSetValue(ogg As AudioSoundEditor.OggEncoder, quality As Single)
        ogg.Quality = quality
    End Sub

    ''' <summary>
    ''' Exports startMs..endMs with the format set through EncoderSetValue. The editor raises
    ''' SoundExportDone when the file is written. The caller always passes 0 as the fourth value,
    ''' which is not handed on.
    ''' </summary>
    Private Function AudioRecorder_SaveFile(editor As AudioSoundEditor.AudioSoundEditor, sampleRate As Integer, channels As Short, reserved As Integer, startMs As Integer, endMs As Integer, fileName As String) As AudioSoundEditor.enumErrorCodes
        Return editor.ExportToFile(fileName, sampleRate, channels, startMs, endMs)
    End Function

#End Region

End Class
