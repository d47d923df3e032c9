Imports System.IO

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

#Region " =>  Path helpers"

    ''' <summary>
    ''' Folder part of a path; "" when there is none.
    ''' </summary>
    Private Function MMpath(ByVal PathStr As String) As String
        If Trim(PathStr) = "" Then Return ""
        Return Path.GetDirectoryName(PathStr)
    End Function

    ''' <summary>
    ''' Joins a folder and a file name.
    ''' </summary>
    Private Function MMfname(ByVal FolderStr As String, ByVal FileName As String) As String
        Return Path.Combine(FolderStr, FileName)
    End Function

    ''' <summary>
    ''' File name without folder and extension.
    ''' </summary>
    Private Function MMfnameTitle(ByVal PathStr As String) As String
        Return Path.GetFileNameWithoutExtension(PathStr)
    End Function

    ''' <summary>
    ''' Extension (with its dot) of the files of an output format, e.g. "MP3" gives ".mp3".
    ''' </summary>
    Private Function MMFileExtension(ByVal FormatStr As String) As String
        Return GetFormatTool(FormatStr)(0)
    End Function

    ''' <summary>
    ''' For an output format: { extension, ffmpeg muxer, default ffmpeg audio encoder }.
    ''' The format may be a title such as "Ogg Vorbis"; its first word decides.
    ''' </summary>
    Private Function GetFormatTool(ByVal FormatStr As String) As String()
        Dim Key As String = UCase(Trim(FormatStr))
        If InStr(Key, " ") > 0 Then Key = Left(Key, InStr(Key, " ") - 1)
        Select Case Key
            Case "MP3" : Return {".mp3", "mp3", "libmp3lame"}
            Case "WAV", "WAVE" : Return {".wav", "wav", "pcm_s16le"}
            Case "OGG", "VORBIS" : Return {".ogg", "ogg", "libvorbis"}
            Case "OPUS" : Return {".opus", "opus", "libopus"}
            Case "WMA" : Return {".wma", "asf", "wmav2"}
            Case "ASF" : Return {".asf", "asf", "wmav2"}
            Case "M4A" : Return {".m4a", "ipod", "aac"}
            Case "M4B" : Return {".m4b", "ipod", "aac"}
            Case "M4R" : Return {".m4r", "ipod", "aac"}
            Case "AAC" : Return {".aac", "adts", "aac"}
            Case "AC3" : Return {".ac3", "ac3", "ac3"}
            Case "AIFF", "AIF" : Return {".aiff", "aiff", "pcm_s16be"}
            Case "AU" : Return {".au", "au", "pcm_s16be"}
            Case "FLAC" : Return {".flac", "flac", "flac"}
            Case "MKA" : Return {".mka", "matroska", "libvorbis"}
            Case "MP2" : Return {".mp2", "mp2", "mp2"}
            Case "AMR" : Return {".amr", "amr", "libopencore_amrnb"}
            Case "RA" : Return {".ra", "rm", "real_144"}
            Case Else
                ' Unknown format: its name is used as extension and ffmpeg picks the rest.
                If Key = "" Then Return {".mp3", "mp3", "libmp3lame"}
                Return {"." & LCase(Key), "", ""}
        End Select
    End Function

    ''' <summary>
    ''' ffmpeg encoder for a codec name of the format table or preset ("mp3", "aac", "pcm", ...).
    ''' "" when the name is not known.
    ''' </summary>
    Private Function GetEncoderName(ByVal CodecStr As String, ByVal DefaultEncoder As String) As String
        Dim BigEndian As Boolean = (DefaultEncoder = "pcm_s16be")
        Select Case LCase(Trim(CodecStr))
            Case "mp3", "libmp3lame", "lame" : Return "libmp3lame"
            Case "aac", "libfdk_aac" : Return "aac"
            Case "vorbis", "libvorbis", "ogg" : Return "libvorbis"
            Case "opus", "libopus" : Return "libopus"
            Case "flac" : Return "flac"
            Case "alac" : Return "alac"
            Case "wma", "wmav2" : Return "wmav2"
            Case "wmav1" : Return "wmav1"
            Case "ac3" : Return "ac3"
            Case "mp2" : Return "mp2"
            Case "amr", "amr_nb", "amrnb", "libopencore_amrnb" : Return "libopencore_amrnb"
            Case "ra", "ra_144", "real_144" : Return "real_144"
            Case "pcm"
                ' Bit size picks the sample format; AIFF/AU store big-endian samples.
                Select Case _Output_AudioBitSize
                    Case 8 : Return "pcm_u8"
                    Case 24 : Return If(BigEndian, "pcm_s24be", "pcm_s24le")
                    Case 32 : Return If(BigEndian, "pcm_s32be", "pcm_s32le")
                    Case Else : Return If(BigEndian, "pcm_s16be", "pcm_s16le")
                End Select
            Case Else
                If LCase(Trim(CodecStr)).StartsWith("pcm_") Then Return LCase(Trim(CodecStr))
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Number as ffmpeg/MEncoder read it (dot as decimal separator).
    ''' </summary>
    Private Function ArgNum(ByVal Value As Double) As String
        Return Value.ToString("0.###", Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#Region " =>  Tool parameters"

    ''' <summary>
    ''' The ffmpeg command line for the current job: source (or the pass-1 file of a disc),
    ''' trim, audio track, encoder settings, audio filters and the quoted Output_FileName.
    ''' ffmpeg reports its progress ("time=") on standard error, which BW_DoWork reads.
    ''' </summary>
    Private Function Get_FFMpegParameter() As String
        Dim Tool As String() = GetFormatTool(_Output_Format)
        Dim Source As String = _Input_FileName
        Dim IsDisc As Boolean = (_Input_FormatType = InputTypeName.IsDVD Or _Input_FormatType = InputTypeName.IsBluray)
        Dim Args As String = "-y -nostdin"

        ' Disc passes after the first read the file MEncoder wrote in pass 1.
        If IsDisc And _ConvertPass1_FileName <> "" Then Source = _ConvertPass1_FileName

        ' Trim (-1 = not set). -ss before -i, so "time=" counts from the trim start.
        If _Edit_Trim_Start > 0 Then Args &= " -ss " & ArgNum(_Edit_Trim_Start)
        Args &= " -i """ & Source & """"
        If _Edit_Trim_Duration > 0 Then Args &= " -t " & ArgNum(_Edit_Trim_Duration)

        Args &= " -vn -sn"

        ' Selected audio track of a file: MPlayer's audio ID is the index among the audio streams.
        If Not IsDisc And IsNumeric(_Edit_Audio_Selected) Then
            Args &= " -map 0:a:" & CInt(Val(_Edit_Audio_Selected)).ToString
        End If

        ' Encoder: the preset codec, "0"/"" = automatic.
        Dim Codec As String = _Output_AudioCodec
        If Trim(Codec) = "" Or Trim(Codec) = "0" Then Codec = Get_AudioAutoCodeName()
        Dim Encoder As String = GetEncoderName(Codec, Tool(2))
        If Encoder = "" Then Encoder = GetEncoderName(Tool(2), Tool(2))
        If Encoder = "" Then Encoder = Tool(2)
        If Encoder <> "" Then Args &= " -c:a " & Encoder

        ' Bitrate only for lossy encoders.
        If _Output_AudioBitrate > 0 And Not (Encoder.StartsWith("pcm_") Or Encoder = "flac" Or Encoder = "alac") Then
            Args &= " -b:a " & _Output_AudioBitrate.ToString & "k"
        End If

        ' Sample rate, e.g. "44100" or "44100 Hz"; 0 = keep.
        Dim SampleRate As Integer = CInt(Val(_Output_AudioSampleRate))
        If Encoder = "libopencore_amrnb" Or Encoder = "real_144" Then SampleRate = 8000
        If SampleRate > 0 Then Args &= " -ar " & SampleRate.ToString

        ' Channels: "1", "2", "5.1" (or Mono/Stereo/Surround); 0 = keep.
        Dim Channels As Integer
        Select Case LCase(Trim(_Output_AudioChannels))
            Case "1", "mono" : Channels = 1
            Case "2", "stereo" : Channels = 2
            Case "5.1", "6", "surround" : Channels = 6
            Case Else : Channels = CInt(Val(_Output_AudioChannels))
        End Select
        If Encoder = "libopencore_amrnb" Or Encoder = "real_144" Then Channels = 1
        If Channels > 0 Then Args &= " -ac " & Channels.ToString

        ' FLAC keeps the bit size through the sample format (24 bit is stored from s32).
        If Encoder = "flac" Then
            If _Output_AudioBitSize = 16 Then Args &= " -sample_fmt s16"
            If _Output_AudioBitSize = 24 Or _Output_AudioBitSize = 32 Then Args &= " -sample_fmt s32"
        End If

        ' Audio filters from the editor: channel mode, volume, 10-band equalizer.
        Dim Filters As New List(Of String)
        Select Case LCase(Trim(_Edit_Audio_Channels))
            Case "mono", "mono (left)" : Filters.Add("pan=stereo|c0=c0|c1=c0")
            Case "karaoke" : Filters.Add("pan=stereo|c0=c0-c1|c1=c1-c0")
            Case "extrastereo", "extra stereo" : Filters.Add("extrastereo")
        End Select
        ' Volume is stored as percent change: -100 (silent) to +500.
        If _Edit_Audio_Volume <> 0 Then
            Filters.Add("volume=" & ArgNum(Math.Max(0, 100 + _Edit_Audio_Volume) / 100))
        End If
        ' Equalizer: ten gains in dB (bands 31.25 Hz to 16 kHz), separated by spaces or commas.
        If Trim(_Edit_AudioEqualizer) <> "" Then
            Dim Bands As Double() = {31.25, 62.5, 125, 250, 500, 1000, 2000, 4000, 8000, 16000}
            Dim Gains As String() = _Edit_AudioEqualizer.Split(New Char() {" "c, ","c, ":"c}, StringSplitOptions.RemoveEmptyEntries)
            For i As Integer = 0 To Math.Min(Gains.Length, Bands.Length) - 1
                Dim Gain As Double = Val(Gains(i))
                If Gain <> 0 Then Filters.Add("equalizer=f=" & ArgNum(Bands(i)) & ":t=o:w=1:g=" & ArgNum(Gain))
            Next
        End If
        If Filters.Count > 0 Then Args &= " -af """ & String.Join(",", Filters) & """"

        If Tool(1) <> "" Then Args &= " -f " & Tool(1)
        Args &= " """ & Output_FileName & """"

        Return Args
    End Function

    ''' <summary>
    ''' The MEncoder command line of disc pass 1: the selected title and audio track, trimmed,
    ''' decoded to PCM in an AVI in the temp folder (kept in _ConvertPass1_FileName for the
    ''' ffmpeg pass). MEncoder reports "(NN%)" on standard output.
    ''' </summary>
    Private Function Get_MEncoderParameter() As String
        If TempFolder = "" Then Create_TempFolder()
        _ConvertPass1_FileName = Path.Combine(TempFolder, MediaTools.MakeRandomeName(20) & ".avi")

        ' Title number: the disc title of the row, else Output_DVD_Title, else 1.
        Dim Title As Integer = _Input_DiscTitle
        If Title < 1 Then Title = CInt(Val(_Output_DVD_Title))
        If Title < 1 Then Title = 1

        ' Device is the disc root, not its VIDEO_TS/BDMV folder.
        Dim Device As String = _Input_FileName.TrimEnd(Path.DirectorySeparatorChar, "/"c, "\"c)
        Dim LastFolder As String = UCase(Path.GetFileName(Device))
        If LastFolder = "VIDEO_TS" Or LastFolder = "BDMV" Then Device = Path.GetDirectoryName(Device)

        Dim Args As String
        If _Input_FormatType = InputTypeName.IsBluray Then
            Args = "-bluray-device """ & Device & """ bluray://" & Title.ToString
        Else
            Args = "-dvd-device """ & Device & """ dvd://" & Title.ToString
        End If

        If IsNumeric(_Edit_Audio_Selected) Then Args &= " -aid " & CInt(Val(_Edit_Audio_Selected)).ToString

        ' With -ss, -endpos is the length to encode.
        If _Edit_Trim_Start > 0 Then Args &= " -ss " & ArgNum(_Edit_Trim_Start)
        If _Edit_Trim_Duration > 0 Then Args &= " -endpos " & ArgNum(_Edit_Trim_Duration)

        Args &= " -ovc frameno -oac pcm -of avi -o """ & _ConvertPass1_FileName & """"

        Return Args
    End Function

#End Region

End Class
