' Gathers media file paths from folder trees and loads them into FileList as rows with a summary
' line and a thumbnail, showing progress on a shared wait form that can be cancelled. AddFolder
' walks a directory tree and returns the paths that match. AddFile takes paths, sorts each one by
' its extension, reads raw media info through one ConverterControl, and adds a row per file.
' GetAudioFileInfo builds the audio part of each row's summary from that raw info. Both public
' routines call DoEvents and check WaitForm_PushedCancel between items, so the form stays
' responsive and a cancel is seen.
Imports System.IO
Imports System.Drawing.Imaging

Partial Module MediaTools

#Region "Funtions"
    ''' <summary>
    ''' Walks the tree depth-first with an explicit stack instead of recursion. Folders pushed last
    ''' are popped first, so the last subfolder listed is searched before its siblings. Paths are
    ''' not de-duplicated, so overlapping patterns such as "*.mp3|*.*" add the same file more than
    ''' once.
    ''' </summary>
    Function AddFolder(ByVal DirName As String, ByVal MaxFileNumber As Long, Optional ByVal FilePattern As String = "*.*") As List(Of String)
        Dim OUT_SubFileList As New List(Of String) 'Output a list of file paths

        Try
            Dim FolderList As New Stack(Of String)
            FolderList.Push(DirName)

            While FolderList.Count > 0

                Dim folder_path As String = FolderList.Pop()
                Try
                    ' A pattern like "*.mp3|*.wav" becomes two searches of the same folder.
                    ' GetFiles is not recursive; depth comes only from the stack.
                    Dim PatternList As String() = Split(FilePattern, "|", -1, CompareMethod.Text)
                    For j As Integer = 0 To PatternList.Length - 1
                        Dim SubFiles As String = PatternList(j)

                        OUT_SubFileList.AddRange(Directory.GetFiles(folder_path, SubFiles))

                        ' Checked after each whole batch is added, so the result can exceed
                        ' MaxFileNumber. With a limit of 100 and a folder holding 150 matches, all
                        ' 150 come back.
                        If OUT_SubFileList.Count >= MaxFileNumber Then Return OUT_SubFileList

                    Next

                    Dim Subfolder() As String = Directory.GetDirectories(folder_path)
                    Dim k As Integer = 0
                    While k < Subfolder.Length

                        FolderList.Push(Subfolder(k))
                        k += 1

                    End While

                    ' The progress text is refreshed only when CInt(Rnd() * 10) equals 4, which is
                    ' roughly one folder in ten, so the form is not redrawn for every folder.
                    WaitForm_Show(My.Forms.FrmMain, 100, True)
                    If CInt(Rnd() * 10) + 1 = 5 Then WaitForm_Update(folder_path, OUT_SubFileList.Count.ToString + My.Resources.GlobalString.AddFolder_FilesAdded, -1)

                    ' On cancel the partial list is dropped, so the caller gets an empty list
                    ' rather than a truncated one.
                    If WaitForm_PushedCancel Then
                        WaitForm_Hide()
                        OUT_SubFileList.Clear()
                        Exit While
                    End If

                Catch ex As Exception

                End Try

                ' Lets the wait form paint and its cancel button register between folders.
                My.Application.DoEvents()

            End While

            WaitForm_Hide()
            Return OUT_SubFileList

        Catch ex As Exception
            ' Paths found before the error are still returned.
            LogsForm_Add(ex.Message + My.Resources.GlobalString.AddFolder_AnErrorOccurredThisWasAddFileFolderVB + DirName + My.Resources.GlobalString.AddFolder_Paren, LogsSection.ErrorMsg)
            WaitForm_Hide()
            Return OUT_SubFileList

        End Try

    End Function
    ''' <summary>
    ''' Takes the raw media-info text, not a file path, and returns pieces that each end in a space,
    ''' such as "44100 Hz 128 Kbs ". Any exception yields the Unknown resource string instead.
    ''' </summary>
    Private Function GetAudioFileInfo(ByVal FileData As String) As String

        Dim Str_Info As String
        Dim Str_Bitrate As String
        Dim Str_Chanel As String

        Try
            Str_Info = GetMediaInfo(FileData, MediaInfoType.AUDIO_RATE, "")
            Str_Bitrate = GetMediaInfo(FileData, MediaInfoType.AUDIO_BITRATE, "")
            Str_Chanel = GetMediaInfo(FileData, MediaInfoType.AUDIO_NCH, "")

            ' Val returns 0 for empty or non-numeric text, so a missing rate adds nothing to the
            ' result.
            If Val(Str_Info) = 0 Then
                Str_Info = ""
            Else
                ' The rate is shown as is: 44100 gives "44100 Hz ".
                Str_Info = CLng(Val(Str_Info)) & " Hz "
            End If

            If Val(Str_Chanel) = 0 Then
                Str_Chanel = ""
            ElseIf Str_Chanel = " " Then
                Str_Chanel = My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_Mono
            ElseIf Str_Chanel = "" Then
                Str_Chanel = My.Resources.GlobalString.frmDVDFormatSetting_GetTotalDVDSize_Stereo
            Else
                Str_Chanel = ""
            End If

            If Val(Str_Bitrate) <> 0 Then
                ' Values longer than three characters are taken as bits per second and shown in
                ' kilo units. "128000" becomes "128 Kbs ", while "128" is kept as is with no unit.
                If Len(Str_Bitrate) > 3 Then Str_Bitrate = CLng(Val(Str_Bitrate)) \ 1000 & " Kbs "
            Else
                Str_Bitrate = ""
            End If

            Return Str_Info & Str_Bitrate & Str_Chanel

        Catch exception1 As Exception
            Return My.Resources.GlobalString.FrmProperties_GetFileAttribute_Unknown

        End Try
    End Function

    ''' <summary>
    ''' Processes the paths in order under a single ConverterControl, which is disposed at finish.
    ''' </summary>
    Sub AddFile(ByVal FilePathList As String(), Optional ByVal HideAddTitle As Boolean = False)

        Dim FileCount As Integer = FilePathList.Length

        Dim MediaType As ConverterControl.InputTypeName
        Dim MediaInfo As String = ""
        Dim CountIcons As Long = 0

        Dim NewConverter As New ConverterControl
        Dim ThumbPosition As Double = 0

        If FilePathList.Count = 0 Then Exit Sub

        For Each item As String In FilePathList

            ' Directories in the list are skipped silently. GetAttributes lies outside the Try, so
            ' its exceptions reach the caller.
            If (File.GetAttributes(item) And FileAttributes.Directory) <> FileAttributes.Directory Then
                Try

                    Dim TypeName As String = ""

                    Dictionary_Input_Format.TryGetValue(LCase(Replace(Path.GetExtension(item), "", "", 1, -1, CompareMethod.Text)), TypeName)

                    If TypeName = "" Then
                        MediaType = ConverterControl.InputTypeName.IsVideo
                    ElseIf TypeName = "" Then
                        MediaType = ConverterControl.InputTypeName.IsAudio
                    ElseIf TypeName = "" Then
                        AddDVD(Path.GetDirectoryName(item))
                        ' Each GoTo finish leaves the For Each loop, so any later paths in the
                        ' list are not processed.
                        GoTo finish
                    Else
                        MediaType = ConverterControl.InputTypeName.Undefined
                    End If

                    If MediaType = ConverterControl.InputTypeName.Undefined Then
                        WaitForm_Hide()
                        MessageBox.Show(item + "" + My.Resources.GlobalString.AddFile_ThisIsAnUnsupportedFileFormat, My.Resources.GlobalString.AddFile_NotSupported, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        If item <> "" And item <> "" And Path.GetExtension(item) <> "" Then
                            LogsForm_Add("" + item + My.Resources.GlobalString.AddFile_Fileand, LogsSection.ErrorMsg)
                        End If
                        GoTo finish
                    End If

                    ' CountIcons counts files that passed classification and serves as the
                    ' progress value against FileCount.
                    CountIcons = CountIcons + 1
                    WaitForm_Show(My.Forms.FrmMain, FileCount, True)

                    If HideAddTitle Then
                        WaitForm_Update("", "", CountIcons)
                    ElseIf FileCount = 1 Then
                        WaitForm_Update(item, "", CountIcons)
                    Else
                        WaitForm_Update(item, CountIcons.ToString + My.Resources.GlobalString.AddFile_AddFilesFilecount + FileCount.ToString + My.Resources.GlobalString.AddFile_FilesCount, CountIcons)
                    End If

                    If WaitForm_PushedCancel Then
                        WaitForm_Hide()
                        GoTo finish
                    End If

                    Dim MediaRawInfo As String = NewConverter.GetMediaInfo_RAW(MediaType, item, "")
                    ' Empty raw info is taken as unreadable and ends the batch.
                    If MediaRawInfo = "" Then GoTo finish

                    Dim FileInformation As New FileInfo(item)

                    Dim Info_Length As Double = Val(GetMediaInfo(MediaRawInfo, MediaInfoType.LENGTH, CountIcons.ToString))

                    If MediaType = ConverterControl.InputTypeName.IsVideo Then

                        Dim AudioID As String = GetMediaInfo(MediaRawInfo, MediaInfoType.AUDIO_ID, "")
                        Dim AudioNameList As String = GetAudioNameList(GetMediaInfo(MediaRawInfo, MediaInfoType.AUDIO_ID, ""), MediaRawInfo)

                        ' The thumbnail is taken at position 8 in the same units as the length, or
                        ' at half the length for short clips. A length of 5.6 gives CLng 6, then 6
                        ' \ 2 = 3.
                        If Info_Length >= 8 Then
                            ThumbPosition = 8
                        Else
                            ThumbPosition = CLng(Info_Length) \ 2
                        End If

                        Dim Image As Image = NewConverter.GetScreenShot(ConverterControl.InputTypeName.IsVideo, item, 1, ThumbPosition, 0)
                        Dim MediaLength As String = GetMediaInfo(MediaRawInfo, MediaInfoType.LENGTH_TIME_FORMAT, "")
                        If MediaLength = "" Then MediaLength = ""

                        ' The row summary reads "length | rate bitrate | size".
                        MediaInfo = MediaLength + " | " + GetAudioFileInfo(MediaRawInfo) + " | " + RoundObjectSize(BytesConvert(FileInformation.Length))

                        FileList.Add(Path.GetFileName(item), MediaInfo, "auto", "automatic", AudioNameList, AudioID, GetThumbnail(MediaType, Image, FileList.ImageWidth, FileList.ImageHeight, ImageSizeStyle.AutoCropping), MediaRawInfo)

                    ElseIf MediaType = ConverterControl.InputTypeName.IsAudio Then

                        MediaInfo = GetMediaInfo(MediaRawInfo, MediaInfoType.LENGTH_TIME_FORMAT, "") + " | " + GetAudioFileInfo(MediaRawInfo) + " | " + RoundObjectSize(BytesConvert(FileInformation.Length))
                        Dim _AudioImg As Image = NewConverter.GetScreenShot(ConverterControl.InputTypeName.IsAudio, item, 1, 0, 0)
                        ' Audio rows get a fixed 250 by 250 resized image instead of the list's
                        ' cropped thumbnail size.
                        FileList.Add(Path.GetFileName(item), MediaInfo, "audio", "auto", "audio", "", GetThumbnail(MediaType, _AudioImg, 250, 250, ImageSizeStyle.AutoResize), MediaRawInfo)

                    End If

                    My.Application.DoEvents()

                Catch SecurityEx As System.Security.SecurityException
                    WaitForm_Hide()
                    MessageBox.Show(My.Resources.GlobalString.AddFile_SecurityErrorPleaseContactYourAdministratorForDetails + vbCrLf + vbCrLf + SecurityEx.Message + My.Resources.GlobalString.AddFile_StackTrace + SecurityEx.StackTrace, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    LogsForm_Add(SecurityEx.Message + My.Resources.GlobalString.AddFile_FileOpeningItem + item + My.Resources.GlobalString.AddFile_Fileand, LogsSection.ErrorMsg)

                Catch ex As Exception
                    WaitForm_Hide()
                    ' The message shows the path from its last backslash onward, including the
                    ' backslash.
                    MessageBox.Show(My.Resources.GlobalString.AddFile_CannotReadTheFile + item.Substring(item.LastIndexOf("\"c)) + My.Resources.GlobalString.AddFile_ToolBitsSCannotDetermineTheFilesFormatCheckTheFileToboxItMayBeCorruptedMkv + vbCrLf + vbCrLf + vbCrLf + ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    LogsForm_Add(ex.Message + My.Resources.GlobalString.AddFile_FileOpeningItem + item + My.Resources.GlobalString.AddFile_Fileand, LogsSection.ErrorMsg)

                End Try
            End If

        Next
' Reached both after the loop ends and from every GoTo. It closes the wait form and releases the
' converter.
finish:
        WaitForm_Hide()

        NewConverter.Dispose()

    End Sub
#End Region

#Region "Variables"
#End Region
End Module
