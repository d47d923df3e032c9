Imports System.IO

Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Output folder for ripping: the one in the text box (chosen or typed), else the one saved last
    ''' time, else the user's music folder.
    ''' </summary>
    Private Function MySaveDirectoryToAppPath(savedFolder As String, currentFolder As String) As String
        If Trim(currentFolder) <> "" Then Return currentFolder
        If Trim(savedFolder) <> "" Then Return savedFolder
        Return My.Computer.FileSystem.SpecialDirectories.MyMusic
    End Function

    ''' <summary>File-name part of a track: its disc-database title, without characters a file name cannot hold.</summary>
    Private Function Track_Info(recorder As AudioSoundRecorder.AudioSoundRecorder, nDrive As Short, nTrack As Short) As String
        Dim title As String = Trim(recorder.CddbGetTrackTitle(nDrive, nTrack))
        For Each c As Char In Path.GetInvalidFileNameChars()
            title = title.Replace(c, "_"c)
        Next
        Return title
    End Function

End Class
