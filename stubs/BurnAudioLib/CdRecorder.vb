Imports System.IO
Imports System.Globalization

' Stand-in for the outside BurnAudioLib component: the audio-CD recorder drive. There is no real
' recorder here; the "disc" is the folder named by the environment variable BURNAUDIOLIB_DISC.
' Without the variable there is no recorder; without the folder there is no writable disc.
' Each track is written as CD audio (44.1 kHz, 16-bit, stereo WAV, Debian's ffmpeg) with a CUE sheet.
Namespace BurnAudioLib

    Public Class CdRecorder

        Public Const DiscFolderVariable As String = "BURNAUDIOLIB_DISC"

        Public ReadOnly Property Name As String
        Public ReadOnly Property DiscFolder As String

        Private Sub New(folder As String)
            DiscFolder = folder
            Name = "BurnAudioLib CD-R (" & folder & ")"
        End Sub

        ''' <summary>The recorder drives: one when the variable names a disc folder, none otherwise.</summary>
        Public Shared Function GetRecorders() As CdRecorder()
            Dim folder As String = Environment.GetEnvironmentVariable(DiscFolderVariable)
            If String.IsNullOrEmpty(folder) Then Return New CdRecorder() {}
            Return New CdRecorder() {New CdRecorder(folder)}
        End Function

        Public Overrides Function ToString() As String
            Return Name
        End Function

        ''' <summary>A writable disc is in the drive when the disc folder exists.</summary>
        Public Function MediaIsWritable() As Boolean
            Return Directory.Exists(DiscFolder)
        End Function

        ''' <summary>Length of an audio file in seconds (0 when it cannot be read).</summary>
        Public Shared Function GetTrackDuration(fileName As String) As Double
            Using p As Process = Start("ffprobe", "-v error -show_entries format=duration -of default=nw=1:nk=1 """ & fileName & """")
                Dim text As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Dim seconds As Double
                Double.TryParse(text.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, seconds)
                Return seconds
            End Using
        End Function

        ''' <summary>A blank disc: removes the tracks and CUE sheet of an earlier burn.</summary>
        Public Sub PrepareDisc()
            For Each f As String In Directory.GetFiles(DiscFolder, "Track??.wav")
                File.Delete(f)
            Next
            File.Delete(Path.Combine(DiscFolder, "disc.cue"))
        End Sub

        ''' <summary>Writes track number (1..99) from an audio file; stops and returns False when cancel() turns True.</summary>
        Public Function WriteTrack(number As Integer, fileName As String, cancel As Func(Of Boolean)) As Boolean
            Dim target As String = Path.Combine(DiscFolder, String.Format("Track{0:00}.wav", number))
            Using p As Process = Start("ffmpeg", "-v error -y -i """ & fileName & """ -vn -ar 44100 -ac 2 -c:a pcm_s16le -f wav """ & target & """")
                Dim errors = p.StandardError.ReadToEndAsync()
                Do Until p.WaitForExit(50)
                    If cancel() Then
                        p.Kill()
                        p.WaitForExit()
                        File.Delete(target)
                        Return False
                    End If
                Loop
                p.WaitForExit()
                If p.ExitCode <> 0 Then
                    File.Delete(target)
                    Throw New IOException(Path.GetFileName(fileName) & ": " & errors.Result.Trim())
                End If
            End Using
            Return True
        End Function

        ''' <summary>Closes the disc: a CUE sheet listing the written tracks with their titles.</summary>
        Public Sub WriteCueSheet(titles As String())
            Using w As New StreamWriter(Path.Combine(DiscFolder, "disc.cue"))
                For i As Integer = 1 To titles.Length
                    w.WriteLine(String.Format("FILE ""Track{0:00}.wav"" WAVE", i))
                    w.WriteLine(String.Format("  TRACK {0:00} AUDIO", i))
                    w.WriteLine("    TITLE """ & titles(i - 1).Replace("""", "'") & """")
                    w.WriteLine("    INDEX 01 00:00:00")
                Next
            End Using
        End Sub

        ' Debian's tools (/usr/bin/ffmpeg, /usr/bin/ffprobe).
        Private Shared Function Start(tool As String, arguments As String) As Process
            Return Process.Start(New ProcessStartInfo("/usr/bin/" & tool, arguments) With {
                .UseShellExecute = False, .CreateNoWindow = True, .RedirectStandardOutput = True, .RedirectStandardError = True})
        End Function

    End Class

End Namespace
