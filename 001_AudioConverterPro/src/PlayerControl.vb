' Hosts an external mplayer.exe process as an embedded player. The caller passes a PictureBox to
' the constructor. Load turns a media-info string into a process definition, a media length, a
' source path and a placeholder image, and Play builds the command line and starts the process
' drawing into that PictureBox's window. While it runs, property setters, Seek and Pause write
' slave commands to its standard input through SendCommand, and GetCurrentPos polls its standard
' output for the position. The tracked Status is shared state: SendCommand drops commands while it
' is Stopped, so Load must come before Play, and live settings changed before Play are stored and
' then reapplied once Play marks the player as Playing.
#Region "Imports"

Imports System.Drawing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

#End Region

''' <summary>
''' Each instance keeps one player Process in ps; Load replaces it and Dispose releases it.
''' </summary>
Public Class PlayerControl
    Implements IDisposable


    ''' <summary>
    ''' Executable used for every media type except Blu-ray; Load chooses between this and MPlayerBD
    ''' by the detected type.
    ''' </summary>
    Dim MPlayer As String
    Dim MPlayerBD As String
    ''' <summary>
    ''' Nothing until Load runs; most members that use it guard with a Nothing check or a Try block.
    ''' </summary>
    Dim ps As Process
    Private PlayCanvas As PictureBox


    ''' <summary>
    ''' Media-info record passed to MediaTools.GetMediaInfo for every lookup; set by Load and read
    ''' again by Play for DVD and Blu-ray sources.
    ''' </summary>
    Dim MediaInfo_Data As String
    Dim MediaInfo_Type As MediaTools.m_MediaType
    ''' <summary>
    ''' Parsed with Val from the media info; 0 for unknown media or when -1 is reported.
    ''' </summary>
    Dim MediaInfo_Length As Double
    ''' <summary>
    ''' Last position parsed by GetCurrentPos. Play resumes from it when restarting an active player
    ''' and StopPlayer resets it to 0, so it is only as recent as the last poll.
    ''' </summary>
    Dim MediaInfo_PlayCurrentPosition As Double
    Dim MediaInfo_ImageSizeMode As ImageSize


    ''' <summary>
    ''' The -wid switch carrying the PictureBox window handle, built by Load, which makes the player
    ''' render into that control.
    ''' </summary>
    Dim CanvasWnd As String


    Dim _Volume As Integer
    ''' <summary>
    ''' -1 means no -loop switch is passed to the player.
    ''' </summary>
    Dim _PlayLoop As Integer
    Dim _Mute As Boolean
    Dim _AudioFilter As String

    Dim _Channels As ChannelsType
    Dim _Speed As SpeedMode
    ''' <summary>
    ''' Gates SendCommand: commands are written only while this is not Stopped.
    ''' </summary>
    Dim _Status As PlayStatus
    Dim _SelectAudio As String
    Dim _VolumeFilter As Integer

    Dim _VideoOutputDriver As VideoDrivers
    Dim _AudioOutputDriver As AudioDrivers
    Dim _AudioEqualizer As String
    Dim _CPUThreads As Integer
    Dim _MediaFile As String


#Region "Play Properties"

    Public Enum VideoDrivers
        'MPlayer
        ''' <summary>Windows OpenGL video output and rendering</summary>
        OpenGL
        ''' <summary>Windows DirectX video output and rendering</summary>
        DirectX
        ''' <summary>Windows Direct3D video output and rendering</summary>
        Direct3D
        ''' <summary>Save frames to PNG files</summary>
        PNG_File
        ''' <summary>Save frames to JPEG files</summary>
        JPEG_File
        ''' <summary>Save frames to uncompressed Targa (.tga) files</summary>
        TGA_File
        ''' <summary>Save frames to uncompressed PPM/PGM/PGM (.pnm) files</summary>
        PNM_File
        ''' <summary>Save frames to GIF89a (.gif) files. Every new frame is appended to the same file.</summary>
        GIF89a_File
        ''' <summary>No output video driver. (MPlayer bug: This is needed for MPlayer to determine the video parameters of some formats.)</summary>
        Null = -1
    End Enum

    Public Enum AudioDrivers
        ''' <summary>Windows waveOut audio output driver.</summary>
        Win32
        ''' <summary>DirectX sound driver.</summary>
        DSound
        ''' <summary>Sound output in a .wav file. Only samples are dumped, the headers are not written.</summary>
        PCM
        ''' <summary>No output audio driver</summary>
        Null = -1
    End Enum


    ''' <summary>Enumerated list of player status values.</summary>
    Public Enum PlayStatus
        ''' <summary>Status playing</summary>
        Playing
        ''' <summary>Status paused</summary>
        Paused
        ''' <summary>Status stopped</summary>
        Stopped
        ''' <summary>No media open</summary>
        Closed
    End Enum


    ''' <summary>Enumerated list of player speed modes.</summary>
    Public Enum SpeedMode
        'MPlayer
        ''' <summary>Speed mode low</summary>
        Low
        ''' <summary>Speed mode normal</summary>
        Normal
        ''' <summary>Speed mode fast</summary>
        Fast
    End Enum


    ''' <summary>Enumerated list of player channels types.</summary>
    Public Enum ChannelsType
        'MPlayer
        ''' <summary>Channels type Stereo</summary>
        Stereo
        ''' <summary>Channels type Mono</summary>
        Mono
        ''' <summary>Channels type Karaoke</summary>
        Karaoke
        ''' <summary>Channels type ExtraStereo</summary>
        ExtraStereo
    End Enum


    ''' <summary>Enumerated list of player Image size modes.</summary>
    Public Enum ImageSize
        'MPlayer
        ''' <summary>ImageSize mode ActualSize</summary>
        ActualSize
        ''' <summary>ImageSize mode FitToWindow</summary>
        FitToWindow
    End Enum


    ''' <summary>Player volume filter.</summary>
    Public Property VolumeFilter As Integer
        Get
            Return _VolumeFilter
        End Get
        Set(ByVal value As Integer)
            ' The filter is sent first without arguments and then with the scaled value. Both are
            ' dropped while the player is stopped, and Play does not reapply this property, so the
            ' stored value only reaches a running player.
            SendCommand("af volume")
            ' The stored value is divided by ten with floating division, so 25 sends "af volume
            ' 2.5 1". The decimal separator is always a period.
            SendCommand("af volume " & (value / 10).ToString(System.Globalization.CultureInfo.InvariantCulture) & " 1")

            _VolumeFilter = value
        End Set
    End Property


    ''' <summary>Player selected audio.</summary>
    Public Property SelectAudio As String
        Get
            Return _SelectAudio
        End Get
        Set(ByVal value As String)
            _SelectAudio = value
            ' Sent only while the player runs; Play reassigns this property after starting, so a
            ' track chosen earlier is applied then.
            SendCommand("switch_audio " & value)
        End Set
    End Property


    ''' <summary>Player volume.</summary>
    Public Property Volume As Integer
        Get
            Return _Volume
        End Get
        Set(value As Integer)
            ' Takes effect live only while playing; otherwise the stored value reaches the player
            ' through the -volume switch that Play builds.
            SendCommand("volume " & value.ToString)
            _Volume = value
        End Set
    End Property


    ''' <summary>Player loop.</summary>
    Public Property PlayLoop As Integer
        Get
            Return _PlayLoop
        End Get
        Set(ByVal value As Integer)
            ' Only stored; Play turns it into a -loop switch, so a change applies on the next
            ' Play.
            _PlayLoop = value
        End Set
    End Property


    ''' <summary>Player mute.</summary>
    Public Property Mute As Boolean
        Get
            Return _Mute
        End Get
        Set(ByVal value As Boolean)
            ' The command carries no on/off argument, so it is sent only when the requested value
            ' differs from the tracked one; assigning True twice sends it once.
            If value <> _Mute Then SendCommand("mute")

            ' Play also reads this, passing -mute 1 instead of -volume when it is set.
            _Mute = value
        End Set
    End Property


    ''' <summary>Player audio equalizer.</summary>
    Public Property AudioEqualizer As String
        Get
            Return _AudioEqualizer
        End Get
        Set(ByVal value As String)
            ' An empty value sends the filter command with no arguments; any other value is
            ' appended as the filter's parameter string.
            If value = "" Then : SendCommand("af equalizer") : Else : SendCommand("af equalizer " & value.ToString) : End If
            _AudioEqualizer = value
        End Set
    End Property


    ''' <summary>Player audio filter.</summary>
    Public Property AudioFilter As String
        Get
            Return _AudioFilter
        End Get
        Set(ByVal value As String)
            ' Only stored; Play appends it to the command line with its last character removed.
            _AudioFilter = value
        End Set
    End Property


    ''' <summary>Player channels type.</summary>
    Public Property Channels As ChannelsType
        Get
            Return _Channels
        End Get
        Set(ByVal value As ChannelsType)
            SendCommand("channels")
            ' Each mode maps to a numeric channels argument: Stereo 2, Mono 1, Karaoke 4,
            ' ExtraStereo 5. Play reassigns this property after starting, which replays the
            ' mapping to the new process.
            Select Case value
                Case ChannelsType.Stereo : SendCommand("channels 2")
                Case ChannelsType.Mono : SendCommand("channels 1")
                Case ChannelsType.Karaoke : SendCommand("channels 4")
                Case ChannelsType.ExtraStereo : SendCommand("channels 5")
            End Select
            _Channels = value
        End Set
    End Property


    ''' <summary>Player speed mode.</summary>
    Public Property Speed As SpeedMode
        Get
            Return _Speed
        End Get
        Set(ByVal value As SpeedMode)
            ' Low, Normal and Fast map to rates 0.5, 1 and 2; nothing is sent while stopped, and
            ' Play reapplies the stored mode after starting.
            Select Case value
                Case SpeedMode.Low : SendCommand("speed 0.5")
                Case SpeedMode.Normal : SendCommand("speed 1")
                Case SpeedMode.Fast : SendCommand("speed 2")
            End Select
            _Speed = value
        End Set
    End Property


    ''' <summary>Player status.</summary>
    Public Property Status As PlayStatus
        Get
            Return _Status
        End Get
        Set(ByVal value As PlayStatus)
            ' Assigning Status sends nothing to the player; it only changes what SendCommand, Play
            ' and Pause take the state to be.
            _Status = value
        End Set
    End Property


    ''' <summary>Player video output driver.</summary>
    Public Property VideoOutputDriver As VideoDrivers
        Get
            Return _VideoOutputDriver
        End Get
        Set(ByVal value As VideoDrivers)
            ' Play maps this to the -vo switch; Load resets it to OpenGL on every load.
            _VideoOutputDriver = value
        End Set
    End Property


    ''' <summary>Player audio output driver.</summary>
    Public Property AudioOutputDriver As AudioDrivers
        Get
            Return _AudioOutputDriver
        End Get
        Set(ByVal value As AudioDrivers)
            ' Play maps this to the -ao switch; Load resets it to Win32 on every load.
            _AudioOutputDriver = value
        End Set
    End Property


    ''' <summary>Player CPU threads.</summary>
    Public Property CPUThreads As Integer
        Get
            Return _CPUThreads
        End Get
        Set(ByVal value As Integer)
            ' Only stored; Load sets it to 4.
            _CPUThreads = value
        End Set
    End Property


    ''' <summary>Player media file.</summary>
    Public Property MediaFile As String
        Get
            Return _MediaFile
        End Get
        Set(ByVal value As String)
            ' Set by Load: the source path for audio, video and unknown media, and the file-name
            ' id for DVD and Blu-ray.
            _MediaFile = value
        End Set
    End Property

#End Region

#Region "Play Methods"

    ''' <summary>
    ''' Sets defaults and keeps the canvas; no process exists yet, so Load must run before Play or
    ''' any command.
    ''' </summary>
    Public Sub New(ByVal PlayCanvasControl As PictureBox)
        ' Both executables are resolved under the Tools folder beside the application.
        MPlayer = Path.Combine(My.Application.Info.DirectoryPath, "Tools", "mplayer.exe")
        MPlayerBD = Path.Combine(My.Application.Info.DirectoryPath, "Tools", "mplayer.exe")
        ps = Nothing

        ' With Status still at its zero value these setters only store; no command can be sent
        ' yet.
        VideoOutputDriver = VideoDrivers.OpenGL
        AudioOutputDriver = AudioDrivers.Win32

        MediaInfo_Data = ""
        MediaInfo_Type = MediaTools.m_MediaType.MediaType_Unkown
        MediaInfo_Length = 0
        MediaInfo_PlayCurrentPosition = 0
        MediaInfo_ImageSizeMode = ImageSize.FitToWindow

        CanvasWnd = ""
        ' Defaults are volume 100, no looping, unmuted, stereo, normal speed and Stopped, so
        ' SendCommand stays silent until Play.
        _Volume = 100
        _PlayLoop = -1
        _Mute = False
        _AudioEqualizer = ""
        _AudioFilter = ""
        _Channels = ChannelsType.Stereo
        _Speed = SpeedMode.Normal
        _Status = PlayStatus.Stopped
        _SelectAudio = ""
        _VolumeFilter = 0
        _CPUThreads = 0
        _MediaFile = ""
        Try
            PlayCanvas = PlayCanvasControl

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " - Play - New", LogsSection.ErrorMsg)
        End Try
    End Sub


    ''' <summary>
    ''' Play stops an active player and resumes from the last polled position, so this restarts the
    ''' process with the current settings.
    ''' </summary>
    Public Sub Refresh()
        Play()
    End Sub


    Public Sub Seek(ByVal TimePos As String)
        Try
            ' The trailing 2 selects an absolute seek in mplayer's slave command, so TimePos is a
            ' target time, not an offset.
            SendCommand("seek " & TimePos & " 2")
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Play - Seek", LogsSection.ErrorMsg)
        End Try
    End Sub


    Public Function Length() As Double
        Try
            ' Returns the value Load computed; the running player is not queried.
            Return MediaInfo_Length
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Play - Length", LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function


    Public Function GetParameters() As String
        Try
            ' Arguments of the most recent Play; with no process the exception is logged and an
            ' empty string returned.
            Return ps.StartInfo.Arguments
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Play - GetParameters", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function


    Public Function GetProcessOutputLine() As String
        Try
            ' Blocks until the player writes a line or closes its output; any failure, including
            ' no process, yields an empty string.
            Return ps.StandardOutput.ReadLine
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Play - GetProcessOutputLine", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function


    Public Function GetCurrentPos() As Double
        Try
            ' Exactly one output line is consumed per call, so polling speed must keep up with the
            ' player's output.
            Dim LineSTD As String = GetProcessOutputLine()
            Dim ValIni As Double = 0
            Dim ValFin As Double = 0


            ' For 'ANS_time_pos=45.67' the text after the marker is '45.67'; splitting on the
            ' period leaves '45', which Val turns into 45, so only whole seconds are kept.
            If InStr(LineSTD, "ANS_time_pos=") <> 0 Then
                ValIni = Val(Split(Trim(LineSTD.Substring(LineSTD.IndexOf("ANS_time_pos=") + Len("ANS_time_pos="))), ".", -1, CompareMethod.Text)(0))
            End If


            ' For 'A:  12.3 V:  12.3' the trimmed text after the marker splits on the period to
            ' '12', giving 12.
            If InStr(LineSTD, "A:") <> 0 Then
                ValFin = Val(Split(Trim(LineSTD.Substring(LineSTD.IndexOf("A:") + 2)), ".", -1, CompareMethod.Text)(0))
            End If


            ' The larger value wins and is stored for Play; a line with neither marker stores and
            ' returns 0, replacing the last good position.
            If ValIni > ValFin Then
                MediaInfo_PlayCurrentPosition = ValIni
                Return ValIni
            Else
                MediaInfo_PlayCurrentPosition = ValFin
                Return ValFin
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Play - GetCurrentPos", LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Reports True when there is no process or it was never started, because reading HasExited
    ''' then throws.
    ''' </summary>
    Public Function HasExited() As Boolean
        Try
            Return ps.HasExited
        Catch
            Return True
        End Try
    End Function


    ''' <summary>
    ''' Each command is written as one CRLF-terminated line on the player's input. It is silently
    ''' dropped while Status is Stopped, without a process, or after the process has exited, so
    ''' callers get no sign that it was not delivered.
    ''' </summary>
    Public Sub SendCommand(ByVal cmd As String)
        If Status <> PlayStatus.Stopped Then
            Try
                If Not (ps Is Nothing) Then

                    If ps.HasExited = False Then
                        ps.StandardInput.Write(cmd & vbCrLf)
                    End If

                End If
            Catch ex As Exception
                LogsForm_Add(ex.Message & " - Play - SendCommand", LogsSection.ErrorMsg)
            End Try


        End If
    End Sub


    ''' <summary>
    ''' Prepares but does not start the process: redirected input and output, no window, no shell.
    ''' Returns False after a message and a log entry when the path check fails, the media type is
    ''' unknown, or anything throws.
    ''' </summary>
    Public Function Load(ByVal FileData As String) As Boolean
        Try
            ps = New Process
            ps.StartInfo.ErrorDialog = False
            ps.StartInfo.UseShellExecute = False
            ps.StartInfo.RedirectStandardInput = True
            ps.StartInfo.RedirectStandardOutput = True
            ps.StartInfo.CreateNoWindow = True
            MediaInfo_Data = FileData

            ' The media type decides the executable, the length and file lookups, the path check
            ' and the argument layout Play uses.
            MediaInfo_Type = MediaTools.GetMediaType(MediaInfo_Data)

            If MediaInfo_Type = MediaTools.m_MediaType.MediaType_BD Then
                ps.StartInfo.FileName = MPlayerBD
            Else
                ps.StartInfo.FileName = MPlayer
            End If

            ' Reading Handle makes the PictureBox create its window if it has none yet.
            CanvasWnd = " -wid " & CStr(PlayCanvas.Handle.ToInt32())

            ' These per-load defaults overwrite whatever the caller set earlier, so settings for a
            ' given file must be assigned after Load.
            VideoOutputDriver = VideoDrivers.OpenGL
            AudioOutputDriver = AudioDrivers.Win32
            CPUThreads = 4
            AudioFilter = ""
            Speed = SpeedMode.Normal
            ' While the player is stopped this only stores the equalizer; Play sends it after the
            ' process starts.
            AudioEqualizer = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_VALUE, "")

            Dim AudioChannels As String
            AudioChannels = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.EDIT_AUDIO_CHANNELS, "")
            ' A value other than the four listed leaves the previous Channels value in place.
            Select Case AudioChannels
                Case "" : Channels = ChannelsType.Stereo
                Case "Mono" : Channels = ChannelsType.Mono
                Case "Karaoke" : Channels = ChannelsType.Karaoke
                Case "ExtraStereo" : Channels = ChannelsType.ExtraStereo
            End Select

            Select Case MediaInfo_Type
                '--- Unkown ---
                Case MediaTools.m_MediaType.MediaType_Unkown
                    MediaInfo_Length = 0
                    PlayCanvas.BackColor = Color.Black

                    MediaFile = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, "")

                '--- Video ---
                Case MediaTools.m_MediaType.MediaType_VIDEO
                    MediaInfo_Length = Val(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.LENGTH, ""))

                    MediaFile = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, "")
                    PlayCanvas.BackColor = Color.Black
                    PlayCanvas.Image = My.Resources.player_sign_video

                '--- Audio ---
                Case MediaTools.m_MediaType.MediaType_AUDIO
                    MediaInfo_Length = Val(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.LENGTH, ""))

                    MediaFile = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, "")
                    PlayCanvas.BackColor = Color.Black
                    PlayCanvas.Image = My.Resources.player_sign_audio

                '--- DVD ---
                Case MediaTools.m_MediaType.MediaType_DVD
                    ' The current title, read from the media info, is passed as the extra argument
                    ' of the length lookup.
                    MediaInfo_Length = Val(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.DVD_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.DVD_CURRENT_TITLE, "")))

                    MediaFile = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.FILENAME_ID, "")
                    PlayCanvas.BackColor = Color.Black
                    PlayCanvas.Image = My.Resources.player_sign_dvd

                '--- BD ---
                Case MediaTools.m_MediaType.MediaType_BD
                    MediaInfo_Length = Val(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.BLURAY_TITLE_LENGTH, MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.BLURAY_CURRENT_TITLE, "")))

                    MediaFile = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.FILENAME_ID, "")
                    PlayCanvas.BackColor = Color.Black
                    PlayCanvas.Image = My.Resources.player_sign_bluray
            End Select

            ' A reported -1 is normalised to 0, the same as unknown media.
            If MediaInfo_Length = -1 Then
                MediaInfo_Length = 0
            End If

            Dim Path As String
            ' Existence is checked on the original media path, not on MediaFile.
            Path = MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.ORIGINAL_MEDIA_PATH, "")

            Select Case MediaInfo_Type
                ' DVD and Blu-ray sources may be a file or a folder; the branch taken decides
                ' which existence check applies.
                Case MediaTools.m_MediaType.MediaType_DVD, MediaTools.m_MediaType.MediaType_BD
                    If UCase(Right(Path, 3)) = "" Then
                        If Not My.Computer.FileSystem.FileExists(Path) Then
                            MessageBox.Show(Path & "" & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFileSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            LogsForm_Add("" & Path, LogsSection.ErrorMsg)
                            Return False
                        End If
                    Else
                        If Not My.Computer.FileSystem.DirectoryExists(Path) Then
                            MessageBox.Show(Path & "" & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFolderSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            LogsForm_Add("" & Path, LogsSection.ErrorMsg)
                            Return False
                        End If
                    End If

                Case Else
                    If Not My.Computer.FileSystem.FileExists(Path) Then
                        MessageBox.Show(Path & "" & My.Resources.GlobalString.FrmMain_StartConversion_ThePathOfFileSpecifiedIsNotValid, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        LogsForm_Add("" & Path, LogsSection.ErrorMsg)
                        Return False
                    End If
            End Select

            ' Unknown media passes the path check first, so its MediaFile is already set and can
            ' be named in the message.
            If MediaInfo_Type = MediaTools.m_MediaType.MediaType_Unkown Then
                MessageBox.Show(My.Resources.GlobalString.PlayerControl_Load_CanNotPlayThisFile & "" & MediaFile.ToString & "" & My.Resources.GlobalString.PlayerControl_Load_TryPlayingSomethingElseThisItemSFileFormatMayBeUnsupportedTheFileExtensionMayBeIncorrectOrTheFileMayBeCorrupted, My.Resources.GlobalString.PlayerControl_Load_Play, MessageBoxButtons.OK, MessageBoxIcon.Error)
                LogsForm_Add("" & Path, LogsSection.ErrorMsg)
                Return False
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " - Play - Load", LogsSection.ErrorMsg)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Builds the command line from the stored settings and starts the Process that Load created;
    ''' StartTime and DurationTime are passed as text to -ss and -endpos.
    ''' </summary>
    Public Sub Play(Optional ByVal StartTime As String = "", Optional ByVal DurationTime As String = "")
        Try
            ' When restarting, the start time is taken from the last polled position before the
            ' old process is killed, because StopPlayer resets that position to 0.
            If Status = PlayStatus.Playing Or Status = PlayStatus.Paused Then

                StartTime = CStr(MediaInfo_PlayCurrentPosition)
                StopPlayer()

            End If

            Dim OutputDriver As String = ""
            ' Each enum value maps to a -vo driver name; a value outside the enum leaves
            ' OutputDriver empty and adds no -vo switch.
            Select Case VideoOutputDriver
                Case VideoDrivers.Null : OutputDriver = "null" '"Null"
                Case VideoDrivers.OpenGL : OutputDriver = "OpenGl" '"OpenGL"
                Case VideoDrivers.DirectX : OutputDriver = "Directx" '"DirectX"
                Case VideoDrivers.Direct3D : OutputDriver = "Direct3D" '"Direct3D"
                Case VideoDrivers.PNG_File : OutputDriver = "png" '"File .PNG"
                Case VideoDrivers.JPEG_File : OutputDriver = "jpeg" '"File .JPEG"
                Case VideoDrivers.TGA_File : OutputDriver = "tga" '"File .TGA"
                Case VideoDrivers.PNM_File : OutputDriver = "pnm" '"File .PNM"
                Case VideoDrivers.GIF89a_File : OutputDriver = "gif89a" '"File .GIF89a"
            End Select
            If OutputDriver <> "" Then : OutputDriver = " -vo " & OutputDriver : End If

            Dim OutputSound As String = ""
            ' Same scheme for the -ao switch: an unmapped value adds no switch.
            Select Case AudioOutputDriver
                Case AudioDrivers.Null : OutputSound = "null" '"Null"
                Case AudioDrivers.Win32 : OutputSound = "winmm" '"Win32"
                Case AudioDrivers.DSound : OutputSound = "dsound" '"DSound"
                Case AudioDrivers.PCM : OutputSound = "pcm" '"PCM"
            End Select
            If OutputSound <> "" Then : OutputSound = " -ao " & OutputSound : End If

            ' SendCommand and GetCurrentPos talk to the player in slave mode. Debian's mplayer writes the
            ' "A:" status lines GetCurrentPos reads into a pipe only with statusline messages on.
            Dim p As String = " -slave -msglevel statusline=6"
            Dim para_options As String = ""

            ' Mute and volume are exclusive on the command line: a muted start passes -mute 1,
            ' otherwise the tracked Volume, ' -volume 100' by default.
            If Mute Then : para_options = para_options & " -mute 1" : End If
            If Not Mute Then : para_options = para_options & " -volume " & Volume.ToString & "" : End If

            If StartTime <> "" Then
                ' A start later than the duration is dropped, compared with Val; for StartTime
                ' '90' and DurationTime '60' only ' -endpos 60' is added.
                If DurationTime <> "" AndAlso Val(StartTime) > Val(DurationTime) Then : StartTime = "" : End If
                If StartTime <> "" Then : para_options = para_options & " -ss " & StartTime : End If
            End If
            If DurationTime <> "" Then : para_options = para_options & " -endpos " & DurationTime : End If

            ' Only a PlayLoop other than -1 adds the switch; 0 gives ' -loop 0'.
            If PlayLoop = -1 Then : Else : para_options = para_options & " -loop " & PlayLoop.ToString : End If

            para_options = para_options & ""

            Dim AudioFilters As String = ""
            If AudioFilter = "" Then
            Else : AudioFilters = AudioFilters & AudioFilter & "" : End If
            ' A non-blank filter string loses its last character, so 'abc,' is appended as 'abc'.
            If Trim(AudioFilters) <> "" Then : AudioFilters = Left(AudioFilters, AudioFilters.Length - 1) : End If

            Dim Parameters As String = ""
            Dim MediaType As MediaTools.m_MediaType = MediaInfo_Type

            ' Audio and video put the switches first and the quoted MediaFile last; DVD and
            ' Blu-ray put the source path and MediaFile first, followed by the switches. Any other
            ' type leaves Parameters empty.
            Select Case MediaType
                '--- Video and Audio ---
                Case MediaTools.m_MediaType.MediaType_VIDEO, MediaTools.m_MediaType.MediaType_AUDIO
                    Parameters = "" & OutputDriver & OutputSound & p & CanvasWnd & para_options & AudioFilters & " """ & MediaFile & """"

                '--- DVD ---
                Case MediaTools.m_MediaType.MediaType_DVD
                    Parameters = "" & Replace(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, ""), "", "", 1, -1, CompareMethod.Text) & "" & MediaFile & "" & OutputDriver & OutputSound & p & CanvasWnd & para_options & AudioFilters

                '--- BD ---
                Case MediaTools.m_MediaType.MediaType_BD
                    Parameters = "" & Replace(MediaTools.GetMediaInfo(MediaInfo_Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, ""), "", "", 1, -1, CompareMethod.Text) & "" & MediaFile & "" & OutputDriver & OutputSound & CanvasWnd & para_options & AudioFilters
            End Select

            ' The full argument string is written to the conversion log before launch.
            LogsForm_Add("" & Parameters, LogsSection.ConversionLog)

            ps.StartInfo.Arguments = Parameters
            ps.Start()

            ' Status must become Playing before the reassignments below, otherwise SendCommand
            ' would drop them.
            Status = PlayStatus.Playing

            ' Assigning each property its own backing field replays the stored track, equalizer,
            ' channel and speed settings to the new process.
            SelectAudio = _SelectAudio
            AudioEqualizer = _AudioEqualizer
            Channels = _Channels
            Speed = _Speed

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " [ Play: " & StartTime.ToString & " Duration: " & DurationTime.ToString & " Comand: " & ps.StartInfo.Arguments & "]", LogsSection.ErrorMsg)
        End Try
    End Sub


    ''' <summary>
    ''' Kills the player and waits for it to exit. A missing or unstarted process throws inside the
    ''' inner Try, which is ignored, so the state below is still reset.
    ''' </summary>
    Public Sub StopPlayer()
        Try
            Try
                If ps.HasExited = False Then
                    ps.Kill()
                    ps.WaitForExit()
                End If
            Catch
            End Try

            Status = PlayStatus.Stopped
            ' Callers that need the position to resume from must read it before this point, as
            ' Play does.
            MediaInfo_PlayCurrentPosition = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " - Play - StopPlayer", LogsSection.ErrorMsg)
        End Try
    End Sub


    ''' <summary>
    ''' The pause command is sent whatever the state, and the tracked status flips: Playing becomes
    ''' Paused, and any other status becomes Playing.
    ''' </summary>
    Public Sub Pause()
        SendCommand("pause")
        If Status = PlayStatus.Playing Then
            Status = PlayStatus.Paused 'Ponemos en Pausa
        Else
            Status = PlayStatus.Playing 'Ponemos en Reanudar
        End If
    End Sub


    ''' <summary>
    ''' Only changes the PictureBox layout and records the mode; the running player is not told.
    ''' </summary>
    Public Sub SetImageSizeMode(ByVal SizeMode As ImageSize)
        Select Case SizeMode
            Case ImageSize.ActualSize
                PlayCanvas.Dock = DockStyle.None
                PlayCanvas.SizeMode = PictureBoxSizeMode.CenterImage

            Case ImageSize.FitToWindow
                PlayCanvas.Dock = DockStyle.Fill
                PlayCanvas.SizeMode = PictureBoxSizeMode.Zoom
        End Select

        MediaInfo_ImageSizeMode = SizeMode
    End Sub


    ''' <summary>
    ''' Returns the shared folder kept in MainModule.TempFolder, creating it on the first call;
    ''' later calls return the stored path unchanged.
    ''' </summary>
    Public Function Create_TempFolder() As String
        Dim path As String
        path = System.IO.Path.GetTempPath

        ' A temp path that IsUnicode accepts is replaced by the root of the system drive, and the
        ' loop tests that root again.
        While IsUnicode(path)

            path = System.IO.Path.GetPathRoot(Environment.SystemDirectory)
        End While
        Try
            If MainModule.TempFolder = "" Then
                MainModule.TempFolder = System.IO.Path.Combine(path, My.Settings.TempFolder)
                ' If the base folder already exists, a hidden subfolder with a random 20-character
                ' lower-case name is created inside it and used; otherwise the base folder itself
                ' is created and marked hidden.
                If My.Computer.FileSystem.DirectoryExists(MainModule.TempFolder) = True Then
                    MainModule.TempFolder = System.IO.Path.Combine(MainModule.TempFolder, LCase(MediaTools.MakeRandomeName(20)))
                    System.IO.Directory.CreateDirectory(MainModule.TempFolder).Attributes = FileAttributes.Hidden Or FileAttributes.Directory
                Else
                    Dim di As System.IO.DirectoryInfo
                    di = New System.IO.DirectoryInfo(MainModule.TempFolder)
                    di.Create()
                    di.Attributes = di.Attributes Or FileAttributes.Hidden
                End If
            End If
            Return MainModule.TempFolder

        Catch ex As Exception
            LogsForm_Add(ex.Message & "En: " & MainModule.TempFolder & "Verify PATH.", LogsSection.ErrorMsg)
            ' On failure the plain temp or root path is stored and returned, so later calls reuse
            ' it without retrying creation.
            MainModule.TempFolder = path
            Return MainModule.TempFolder
        End Try
    End Function


#Region "IDisposable Support"
    Private disposedValue As Boolean ' Para detectar llamadas redundantes

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' disposedValue makes repeated calls do nothing more; the Process object is released only
        ' when called with disposing True, as Dispose() does.
        If Not Me.disposedValue Then
            If disposing Then
                If ps IsNot Nothing Then ps.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Código agregado por Visual Basic para implementar el modelo Disposable correctamente.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region
End Class
