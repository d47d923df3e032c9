' Grabs one still image from a video, audio, DVD or Blu-ray source by running FFmpeg or MPlayer,
' removes temporary and failed-output files, and joins two media files with FFmpeg. Each external
' tool goes through Run_PS2 and writes into the shared TempFolder or a file beside the output, and
' the code then checks for the expected file. GetScreenShot calls Create_TempFolder before using
' TempFolder, while Clear_Temp can delete that folder and reset the name. The pass file names,
' Output_FileName and TempFolder are shared with the rest of the class and module.
Imports System.IO
Imports BurnAudioLib
Imports System.Text
Imports System.Math
Imports AudioConverterPro.MediaTools
Imports AudioConverterPro.MediaTagInfo
Imports System.Management

Partial Public Class ConverterControl
    Inherits System.EventArgs
    Implements IDisposable

    ''' <summary>
    ''' *** Get ScreenShot From A Video ***
    ''' </summary>
    ''' <param name="PathStr"> Input File FullPath </param>
    ''' <param name="TotalFrame"> Total Frames For Video File </param>
    ''' <param name="FrameSecond"> Frame Second Calculated From Video Total Frame And Duration </param>
    ''' <returns> Return A Screenshot </returns>
    Public Function GetScreenShot(ByVal InputType As InputTypeName,
                                  ByVal PathStr As String,
                                  ByVal TotalFrame As Long,
                                  ByVal FrameSecond As Double,
                                  Optional ByVal TitleNo As Int32 = 0) As Image

        ' The tool's output file decides the result: the image when the file appears, otherwise
        ' Nothing, so callers must handle Nothing.
        Try

            ' The temp folder is created first because every branch below writes its frame into
            ' it.
            Create_TempFolder() : Dim tmpstring As String = "" & Replace(TempFolder, "", "", 1, -1, CompareMethod.Text) & ""

            Dim FileName, NewPath As String
            Dim PathName As InputTypeName

            Dim B1, B2 As Bitmap

            Dim I As Integer

            FileName = ""
            NewPath = PathStr
            If Right(NewPath, 1) = "" Then NewPath = Left(NewPath, Len(NewPath) - 1)
            ' NewPath carries the quoted path for the MPlayer command lines, while the FFmpeg
            ' branches quote PathStr themselves.
            NewPath = """" & NewPath & """" : PathName = InputType

            Select Case PathName
                Case InputTypeName.IsVideo
                    ' For video, FFmpeg seeks to FrameSecond converted to HH:MM:SS and writes to a
                    ' randomly named jpg, so repeated calls do not collide.
                    FileName = IO.Path.Combine(TempFolder, MakeRandomeName(10) & ".jpg")
                    Run_PS2(FFmpeg, "-y" & " -i " & """" & PathStr & """ -ss " & Convert_TimeSecToHHMMSS(FrameSecond, False) & " -vframes " & TotalFrame.ToString & " """ & FileName & """", ProcessReadLineMethod.ReadLine, False, True)

                Case InputTypeName.IsAudio
                    ' For audio, FFmpeg takes a single frame from whatever video stream the file
                    ' carries and does no seek.
                    FileName = IO.Path.Combine(TempFolder, MakeRandomeName(10) & ".jpg")
                    Run_PS2(FFmpeg, "-y" & " -i " & """" & PathStr & """" & " -vframes" & " 1 " & """" & FileName & """", ProcessReadLineMethod.ReadLine, False, True)

                Case InputTypeName.IsDVD
                    ' MPlayer's jpeg output gives each frame an eight-digit name, and the code
                    ' reads the one matching TotalFrame, so a TotalFrame of 5 means 00000005.JPG.
                    Run_PS2(MPlayer, "-vo jpeg " & NewPath & " -nosound" & " -ao null" & " -sid " & TitleNo.ToString & " -frames " & TotalFrame.ToString & " -ss " & FrameSecond.ToString & " -framedrop " & tmpstring, ProcessReadLineMethod.ReadLine, False, True)
                    FileName = IO.Path.Combine(TempFolder, String.Format("{0:00000000}", TotalFrame) & ".JPG")

                Case InputTypeName.IsBluray
                    ' The Blu-ray branch passes FrameSecond as -endpos rather than -ss, so here it
                    ' bounds where playback stops instead of where it starts.
                    Run_PS2(MPlayerBD, "-vo jpeg:quality=100 " & NewPath & " -nosound -framedrop -sid " & TitleNo.ToString & " -frames " & TotalFrame.ToString & " -endpos " & FrameSecond.ToString & " " & tmpstring, ProcessReadLineMethod.ReadLine, False, True)
                    FileName = IO.Path.Combine(TempFolder, String.Format("{0:00000000}", TotalFrame) & ".JPG")

            End Select

            ' When the expected file is missing, control falls past this block and returns
            ' Nothing.
            If My.Computer.FileSystem.FileExists(FileName) Then
                B1 = New Bitmap(FileName)
                ' The image is copied into a fresh bitmap because GDI+ keeps a file locked while a
                ' Bitmap loaded from it is alive, and disposing B1 releases that lock so the
                ' deletes below can succeed.
                B2 = New Bitmap(B1.Width, B1.Height)
                Using G As Graphics = Graphics.FromImage(B2)
                    G.DrawImage(B1, 0, 0)
                End Using
                B1.Dispose()

                If InputType = InputTypeName.IsDVD Or InputType = InputTypeName.IsBluray Then
                    ' Disc sources leave one numbered file per frame, 00000001 through TotalFrame,
                    ' and each is removed. A TotalFrame too large for CInt throws, and the Catch
                    ' below turns that into Nothing.
                    For I = 1 To CInt(TotalFrame)
                        If My.Computer.FileSystem.FileExists(IO.Path.Combine(TempFolder, String.Format("{0:00000000}", I) & ".jpg")) Then
                            My.Computer.FileSystem.DeleteFile(IO.Path.Combine(TempFolder, String.Format("{0:00000000}", I) & ".JPG"))
                        End If
                    Next
                Else
                    If My.Computer.FileSystem.FileExists(FileName) Then My.Computer.FileSystem.DeleteFile(FileName)
                End If

                Return B2
            End If

            GetScreenShot = Nothing
            Exit Function
        Catch ex As Exception
            ' The failing path is logged along with the message, and the function returns Nothing.
            LogsForm_Add(ex.Message & " : " & PathStr & " : ", LogsSection.ErrorMsg)
            GetScreenShot = Nothing
        End Try
    End Function

#Region "Clear Temp Files"
    '' Clear temp and delete temp files
    Public Sub Clear_Temp(ByVal ClearPart As ClearTempPart)
        ' Because the Catch is empty, an exception at any step ends the sub quietly and the
        ' remaining steps do not run.
        Try
            If ClearPart = ClearTempPart.File Or ClearPart = ClearTempPart.All Then
                If My.Computer.FileSystem.FileExists(_ConvertPass1_FileName) Then My.Computer.FileSystem.DeleteFile(_ConvertPass1_FileName) ' Convert pass 1
                If My.Computer.FileSystem.FileExists(_ConvertPass2_FileName) Then My.Computer.FileSystem.DeleteFile(_ConvertPass2_FileName) ' Convert pass 2
                If My.Computer.FileSystem.FileExists(_ConvertPass3_FileName) Then My.Computer.FileSystem.DeleteFile(_ConvertPass3_FileName) ' Convert pass 3
                ' The names are cleared so a later call does not try to delete the same pass files
                ' again.
                _ConvertPass1_FileName = "" : _ConvertPass2_FileName = "" : _ConvertPass3_FileName = ""
            End If

            If ClearPart = ClearTempPart.Folder Or ClearPart = ClearTempPart.All Then
                If My.Computer.FileSystem.DirectoryExists(MainModule.TempFolder) Then
                    My.Computer.FileSystem.DeleteDirectory(MainModule.TempFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
                ' Once this name is cleared, screenshot capture again depends on Create_TempFolder
                ' before it can write frames.
                MainModule.TempFolder = ""
            End If

            If ClearPart = ClearTempPart.UnSuccessful Or ClearPart = ClearTempPart.All Then
                ' This removes a failed conversion's output. When outputs are being merged, it
                ' also removes the file the class's indexer returns for that key.
                If My.Computer.FileSystem.FileExists(Output_FileName) Then My.Computer.FileSystem.DeleteFile(Output_FileName)

                If MainModule.MergeOutputFiles = True Then
                    If My.Computer.FileSystem.FileExists(Me(0L, "Output_FileName")) Then My.Computer.FileSystem.DeleteFile(Me(0L, "Output_FileName"))
                End If
            End If

            ' Wipe is tested on its own value, so All never triggers it. It empties the
            ' settings-named subfolder of the system temp path, first its files and then its
            ' subfolders, but leaves the folder itself in place.
            If ClearPart = ClearTempPart.Wipe Then
                Dim TmpFolder As String = IO.Path.Combine(Path.GetTempPath(), My.Settings.TempFolder)
                If My.Computer.FileSystem.DirectoryExists(TmpFolder) Then
                    Dim files() As String = Directory.GetFiles(TmpFolder) : Dim i As Integer = 0
                    Dim File As String
                    Do While i < files.Length
                        File = files(i)

                        '' Delete files in temp folder
                        My.Computer.FileSystem.DeleteFile(File)

                        i = i + 1
                    Loop

                    Dim folders() As String = Directory.GetDirectories(TmpFolder) : Dim j As Integer = 0
                    Dim Folder As String
                    Do While j < folders.Length
                        Folder = folders(j)

                        '' Delete folders in temp folder
                        My.Computer.FileSystem.DeleteDirectory(Folder, FileIO.DeleteDirectoryOption.DeleteAllContents)

                        j = j + 1
                    Loop

                    If MainModule.IsUnicode(Path.GetTempPath) Then
                        ' When IsUnicode reports the system temp path, a folder with the same
                        ' settings name at the root of the application's drive is deleted as well.
                        My.Computer.FileSystem.DeleteDirectory(IO.Path.Combine(IO.Path.GetPathRoot(Application.StartupPath), My.Settings.TempFolder), FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

    Public Function MergeMedia(ByVal InputFile_1 As String,
                               ByVal InputFile_2 As String,
                               ByVal OutputFileName As String,
                               Optional ByVal DeleteInputFile As Boolean = False) As String

        ' An empty string means success. Any other return is a readable error message for the
        ' caller.
        Try
            ' The merge first writes to a sibling name, so C:\out\song.mp3 goes to
            ' C:\out\song.merge.mp3, which keeps an existing output untouched until the join
            ' succeeds.
            Dim TempOutputFile As String = IO.Path.Combine(IO.Path.GetDirectoryName(OutputFileName), IO.Path.GetFileNameWithoutExtension(OutputFileName) & ".merge" & IO.Path.GetExtension(OutputFileName))

            ' The list file sits in the same temp subfolder that Clear_Temp's Wipe empties.
            Dim ListFile As String = IO.Path.Combine(IO.Path.GetTempPath(), My.Settings.TempFolder & IO.Path.DirectorySeparatorChar & MakeRandomeName(10).ToString & ".txt")

            ' ffmpeg's list must not start with a byte-order mark (Mono's Encoding.Default writes one).
            ' The writer below opens in append mode, so any file of the same name is removed first
            ' to keep stale lines out of the list.
            If My.Computer.FileSystem.FileExists(ListFile) Then My.Computer.FileSystem.DeleteFile(ListFile)

            Dim Writer As IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(ListFile, True, New UTF8Encoding(False))
            Writer.WriteLine("file '" & InputFile_1 & "'")
            Writer.WriteLine("file '" & InputFile_2 & "'")
            Writer.Close()

            ' The concat demuxer with -safe 0 accepts the absolute paths in the list, and -c copy
            ' joins the streams without re-encoding, so both inputs need matching codecs.
            Run_PS2(FFmpeg, "-y -nostats -loglevel error -f concat -safe 0 -i """ & ListFile & """ -c copy """ & TempOutputFile & """", ProcessReadLineMethod.ReadLine, False, True)

            ' With DeleteInputFile set, the inputs are removed only when the merged output exists.
            If DeleteInputFile AndAlso My.Computer.FileSystem.FileExists(TempOutputFile) Then
                If My.Computer.FileSystem.FileExists(InputFile_1) Then My.Computer.FileSystem.DeleteFile(InputFile_1)
                If My.Computer.FileSystem.FileExists(InputFile_2) Then My.Computer.FileSystem.DeleteFile(InputFile_2)
            End If

            If My.Computer.FileSystem.FileExists(TempOutputFile) Then
                ' RenameFile takes only a file name, so the result stays in the output's folder.
                ' If that name already exists the call throws, and the Catch returns the message.
                My.Computer.FileSystem.RenameFile(TempOutputFile, IO.Path.GetFileName(OutputFileName))
                Return ""
            End If

            ' No merged file appeared, so the exit code of the last tool run is logged for
            ' diagnosis.
            LogsForm_Add("" & PS2.ExitCode.ToString, LogsSection.ErrorMsg)
            MergeMedia = My.Resources.GlobalString.ConverterControl_MergeMedia_UnableToMergeVideoFiles & "" & My.Resources.GlobalString.ConverterControl_MergeMedia_AnUnexpectedErrorOccurred
        Catch ex As Exception
            LogsForm_Add(ex.Message & "", LogsSection.ErrorMsg)
            MergeMedia = My.Resources.GlobalString.ConverterControl_MergeMedia_UnableToMergeVideoFiles & "" & ex.Message
        End Try
    End Function

End Class
