' Stand-in for the outside AudioSoundRecorder component: its audio-CD members (drives, tracks, disc database, ripping).
Imports System.IO
Imports System.Threading

Namespace AudioSoundRecorder

    ''' <summary>
    ''' The CD drive is a device, so the stand-in offers one drive ("D:") whose disc is a folder of WAV
    ''' tracks (in name order) named by the environment variable AUDIOSOUNDRECORDER_CDDISC; without the
    ''' variable there is no drive. The tray opens and closes (a closed tray reads the folder again).
    ''' The disc id is the freedb id of the track lengths. The disc database (CDDB) is the xmcd-style file
    ''' cddb/cddb.txt next to this assembly, keyed by disc id, with the cover picture cddb/&lt;disc id&gt;.png;
    ''' an unknown disc is "nothing found". Ripping encodes the track with Debian's ffmpeg (libmp3lame,
    ''' about LAME's "standard" preset) at AUDIOSOUNDRECORDER_CDSPEED times real time (default 4), as a
    ''' drive reads. Events are raised on the UI thread, after the call that causes them returns.
    ''' </summary>
    Partial Public Class AudioSoundRecorder

#Region "CD"

        ''' <summary>Environment variables naming the disc folder and the ripping speed.</summary>
        Public Const CdDiscVariable As String = "AUDIOSOUNDRECORDER_CDDISC"
        Public Const CdSpeedVariable As String = "AUDIOSOUNDRECORDER_CDSPEED"

        Private m_TrayOpen As Boolean
        Private m_CddbDiscId As String = ""
        Private m_Cddb As Dictionary(Of String, String)
        Private m_RipProcess As Process
        Private m_RipStopRequested As Boolean
        Private m_RipSync As SynchronizationContext

        Private Class CdTrack
            Public File As String
            Public Seconds As Double
        End Class

        ''' <summary>The tracks in the drive: none while the tray is open or without a disc folder.</summary>
        Private Function DiscTracks() As List(Of CdTrack)
            Dim tracks As New List(Of CdTrack)
            Dim folder As String = Environment.GetEnvironmentVariable(CdDiscVariable)
            If m_TrayOpen OrElse String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then Return tracks
            For Each f As String In Directory.GetFiles(folder).Where(Function(n) n.EndsWith(".wav", StringComparison.OrdinalIgnoreCase)).OrderBy(Function(n) n, StringComparer.Ordinal)
                tracks.Add(New CdTrack With {.File = f, .Seconds = WavSeconds(f)})
            Next
            Return tracks
        End Function

        ''' <summary>Length of a PCM WAV from its header (fmt byte rate and data size).</summary>
        Private Shared Function WavSeconds(fileName As String) As Double
            Try
                Using r As New BinaryReader(File.OpenRead(fileName))
                    r.ReadBytes(12)
                    Dim byteRate As Integer = 0
                    Do While r.BaseStream.Position + 8 <= r.BaseStream.Length
                        Dim id As String = System.Text.Encoding.ASCII.GetString(r.ReadBytes(4))
                        Dim size As Long = r.ReadUInt32()
                        If id = "fmt " Then
                            r.ReadBytes(8)
                            byteRate = r.ReadInt32()
                            r.BaseStream.Seek(size - 12 + (size And 1), SeekOrigin.Current)
                        ElseIf id = "data" Then
                            Return If(byteRate > 0, Math.Min(size, r.BaseStream.Length - r.BaseStream.Position) / byteRate, 0)
                        Else
                            r.BaseStream.Seek(size + (size And 1), SeekOrigin.Current)
                        End If
                    Loop
                End Using
            Catch
            End Try
            Return 0
        End Function

        ''' <summary>freedb disc id: tracks laid out from frame 150 at 75 frames a second.</summary>
        Private Shared Function DiscId(tracks As List(Of CdTrack)) As String
            Dim n As Integer = 0
            Dim offset As Long = 150
            For Each t In tracks
                Dim s As Long = offset \ 75
                Do While s > 0
                    n += CInt(s Mod 10) : s \= 10
                Loop
                offset += CLng(Math.Round(t.Seconds * 75))
            Next
            Dim total As Long = offset \ 75 - 2
            Return ((CLng(n Mod 255) << 24) Or (total << 8) Or tracks.Count).ToString("x8")
        End Function

        ''' <summary>Raises an event later on the caller's (UI) thread, as the drive answers on its own.</summary>
        Private Sub PostCd(action As Action)
            Dim sync As SynchronizationContext = If(SynchronizationContext.Current, New WindowsFormsSynchronizationContext())
            sync.Post(Sub(state) action(), Nothing)
        End Sub

        Private Sub RaiseCdStatusChanged(nDrive As Short)
            If CdDriveMonitoring Then PostCd(Sub() RaiseEvent CdPlayerStatusChanged(Me, New CdPlayerStatusChangedEventArgs(nDrive)))
        End Sub

        Public Sub InitCdPlayer()
        End Sub

        Public ReadOnly Property CDDrivesNumber As Short
            Get
                Return If(String.IsNullOrEmpty(Environment.GetEnvironmentVariable(CdDiscVariable)), 0S, 1S)
            End Get
        End Property

        Public Function GetInputDrive(nDrive As Short) As String
            Return "D:"
        End Function

        Public Function GetCDStatus(nDrive As Short) As enumCdStatus
            If nDrive < 0 OrElse nDrive >= CDDrivesNumber Then Return enumCdStatus.enumStatusNoDriveFound
            If m_TrayOpen Then Return enumCdStatus.enumStatusDiscEjected
            Return If(DiscTracks().Count > 0, enumCdStatus.CD_STATUS_READY, enumCdStatus.CD_STATUS_NOT_READY)
        End Function

        ''' <summary>Opens or closes the tray; with monitoring on, the status change is reported.</summary>
        Public Sub CdDriveUnlock(nDrive As Short, nAction As enumCdActions)
            CdPerformAction(nDrive, nAction)
        End Sub

        Public Sub CdPerformAction(nDrive As Short, nAction As enumCdActions)
            If nDrive < 0 OrElse nDrive >= CDDrivesNumber Then Return
            If nAction = enumCdActions.CD_ACTION_OPEN Then
                m_TrayOpen = True
            ElseIf nAction = enumCdActions.CD_ACTION_CLOSE Then
                m_TrayOpen = False
            End If
            RaiseCdStatusChanged(nDrive)
        End Sub

        Public Function GetCdTracksCount(nDrive As Short) As Short
            If nDrive < 0 OrElse nDrive >= CDDrivesNumber Then Return 0
            Return CShort(DiscTracks().Count)
        End Function

        ''' <summary>Track length in seconds.</summary>
        Public Function GetCdTrackDuration(nDrive As Short, nTrack As Short) As Integer
            Dim tracks = DiscTracks()
            If nTrack < 1 OrElse nTrack > tracks.Count Then Return 0
            Return CInt(Math.Round(tracks(nTrack - 1).Seconds))
        End Function

        Public Function GetCdTrackPathname(nDrive As Short, nTrack As Short) As String
            Dim tracks = DiscTracks()
            If nTrack < 1 OrElse nTrack > tracks.Count Then Return ""
            Return tracks(nTrack - 1).File
        End Function

        Public Function GetFormattedTime(nMs As Integer, bShowHours As Boolean, bShowMs As Boolean) As String
            Return FormatTime(nMs, bShowHours, bShowMs)
        End Function

        Private Shared ReadOnly Property CddbFolder As String
            Get
                Return Path.Combine(Path.GetDirectoryName(GetType(AudioSoundRecorder).Assembly.Location), "cddb")
            End Get
        End Property

        ''' <summary>The local disc database is the one "server".</summary>
        Public Sub CddbGetRemoteServersList()
            Dim count As Integer = If(File.Exists(Path.Combine(CddbFolder, "cddb.txt")), 1, 0)
            PostCd(Sub() RaiseEvent CddbServersListAvailable(Me, New CddbServersListAvailableEventArgs(count)))
        End Sub

        ''' <summary>Looks the disc id up in cddb.txt (an xmcd entry starts at its DISCID line); found
        ''' entries are followed by the 120-pixel cover.</summary>
        Public Sub CddbGetDiscInfo(nDrive As Short, nServer As Integer)
            m_Cddb = Nothing
            m_CddbDiscId = DiscId(DiscTracks())
            Dim entry As Dictionary(Of String, String) = Nothing
            Try
                For Each line As String In File.ReadAllLines(Path.Combine(CddbFolder, "cddb.txt"))
                    Dim i As Integer = line.IndexOf("="c)
                    If line.StartsWith("#") OrElse i < 0 Then Continue For
                    Dim key As String = line.Substring(0, i).Trim().ToUpperInvariant()
                    Dim value As String = line.Substring(i + 1).Trim()
                    If key = "DISCID" Then
                        If entry IsNot Nothing Then Exit For
                        If value.Split(","c).Any(Function(v) v.Trim().Equals(m_CddbDiscId, StringComparison.OrdinalIgnoreCase)) Then entry = New Dictionary(Of String, String)
                    ElseIf entry IsNot Nothing Then
                        entry(key) = If(entry.ContainsKey(key), entry(key), "") & value
                    End If
                Next
            Catch
                entry = Nothing
            End Try
            m_Cddb = entry
            Dim found As Boolean = entry IsNot Nothing AndAlso DiscTracks().Count > 0
            PostCd(Sub()
                       RaiseEvent CddbAlbumInfoAvailable(Me, New CddbInfoEventArgs(nDrive, found))
                       If found Then RaiseEvent CdCoverPictureFileAvailableEx(Me, New CdCoverPictureFileAvailableExEventArgs(nDrive, enumCdCoverSizes.CdCoverSizePixel120))
                   End Sub)
        End Sub

        Private Function CddbValue(key As String) As String
            Dim value As String = ""
            If m_Cddb IsNot Nothing AndAlso m_Cddb.TryGetValue(key, value) Then Return value
            Return ""
        End Function

        ''' <summary>DTITLE is "artist / album".</summary>
        Public Function CddbGetAlbumInfo(nDrive As Short, nInfo As enumCddbAlbumInfo) As String
            Dim title As String = CddbValue("DTITLE")
            Dim i As Integer = title.IndexOf(" / ")
            Select Case nInfo
                Case enumCddbAlbumInfo.CD_ARTIST
                    Return If(i >= 0, title.Substring(0, i), title)
                Case enumCddbAlbumInfo.CD_ALBUM
                    Return If(i >= 0, title.Substring(i + 3), title)
                Case enumCddbAlbumInfo.CD_GENRE
                    Return CddbValue("DGENRE")
                Case Else
                    Return CddbValue("DYEAR")
            End Select
        End Function

        ''' <summary>Title of track nTrack (1-based; TTITLE keys count from 0).</summary>
        Public Function CddbGetTrackTitle(nDrive As Short, nTrack As Short) As String
            Return CddbValue("TTITLE" & (nTrack - 1).ToString())
        End Function

        Public Function CdCoverGetPictureFilename(nDrive As Short, nSize As enumCdCoverSizes) As String
            If m_Cddb Is Nothing Then Return ""
            Dim picture As String = Path.Combine(CddbFolder, m_CddbDiscId & ".png")
            Return If(File.Exists(picture), picture, "")
        End Function

        Public Sub CdRippingSilenceDetectionEnable(bEnable As Boolean)
        End Sub

        Public Sub CdRippingNormalizationEnable(bEnable As Boolean, nValue1 As Integer, nValue2 As Integer, nValue3 As Integer)
        End Sub

        ''' <summary>Rips track nTrack to sFileName (".mp3" added when missing). The MP3 is written under a
        ''' temporary name and gets its own name only when the track is complete.</summary>
        Public Sub CdRippingStart(nDrive As Short, nTrack As Short, sFileName As String)
            Dim tracks = DiscTracks()
            m_RipSync = If(SynchronizationContext.Current, New WindowsFormsSynchronizationContext())
            RaiseEvent CdRippingStarted(Me, New CdRippingEventArgs)
            If nTrack < 1 OrElse nTrack > tracks.Count OrElse m_RipProcess IsNot Nothing Then
                PostCd(Sub() RaiseEvent CdRippingStopped(Me, New CdRippingStoppedEventArgs(False)))
                Return
            End If
            Dim target As String = sFileName.Replace("\"c, Path.DirectorySeparatorChar)
            If Not target.EndsWith(".mp3", StringComparison.OrdinalIgnoreCase) Then target &= ".mp3"
            Dim partFile As String = target & ".part"
            Dim seconds As Double = Math.Max(tracks(nTrack - 1).Seconds, 0.001)
            Dim speed As Double = Val(Environment.GetEnvironmentVariable(CdSpeedVariable))
            If speed <= 0 Then speed = 4
            Dim info As New ProcessStartInfo("/usr/bin/ffmpeg",
                "-v error -nostdin -y -readrate " & speed.ToString(Globalization.CultureInfo.InvariantCulture) &
                " -i """ & tracks(nTrack - 1).File & """ -vn -c:a libmp3lame -q:a 2 -f mp3 -progress pipe:1 -stats_period 0.1 """ & partFile & """") With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .CreateNoWindow = True}
            m_RipStopRequested = False
            Dim p As Process = Process.Start(info)
            m_RipProcess = p
            If Not m_DisposedHooked Then
                AddHandler Disposed, Sub(sender, e) CdRippingStop()
                m_DisposedHooked = True
            End If
            Dim reader As New Thread(
                Sub()
                    Dim line As String = p.StandardOutput.ReadLine()
                    Do While line IsNot Nothing
                        If line.StartsWith("out_time_us=") OrElse line.StartsWith("out_time_ms=") Then
                            Dim perc As Integer = CInt(Math.Max(0, Math.Min(100, Val(line.Substring(12)) / 1000000.0 / seconds * 100)))
                            m_RipSync.Post(Sub(state)
                                               If m_RipProcess IsNot p Then Return
                                               RaiseEvent CdRippingTrackExtractPercentage(Me, New CdRippingPercEventArgs(perc))
                                               RaiseEvent CdRippingEncodePercentage(Me, New CdRippingPercEventArgs(perc))
                                               RaiseEvent CdRippingPercentage(Me, New CdRippingPercEventArgs(perc))
                                           End Sub, Nothing)
                        End If
                        line = p.StandardOutput.ReadLine()
                    Loop
                    p.WaitForExit()
                    Dim completed As Boolean = p.ExitCode = 0 AndAlso Not m_RipStopRequested
                    Try
                        If completed Then
                            If File.Exists(target) Then File.Delete(target)
                            File.Move(partFile, target)
                        ElseIf File.Exists(partFile) Then
                            File.Delete(partFile)
                        End If
                    Catch
                        completed = False
                    End Try
                    m_RipSync.Post(Sub(state)
                                       If m_RipProcess Is p Then m_RipProcess = Nothing
                                       RaiseEvent CdRippingStopped(Me, New CdRippingStoppedEventArgs(completed))
                                   End Sub, Nothing)
                End Sub) With {.IsBackground = True}
            reader.Start()
        End Sub

        Private m_DisposedHooked As Boolean

        ''' <summary>Stops the running rip; its partial file is removed and CdRippingStopped reports it
        ''' as not completed.</summary>
        Public Sub CdRippingStop()
            Dim p As Process = m_RipProcess
            If p Is Nothing Then Return
            m_RipStopRequested = True
            Try
                If Not p.HasExited Then p.Kill()
            Catch
            End Try
        End Sub

#End Region

    End Class

End Namespace
