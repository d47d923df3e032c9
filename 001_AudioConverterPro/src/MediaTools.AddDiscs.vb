' Adds the titles of a DVD or Blu-ray source to the shared FileList, one entry per title or clip
' that yields media info. Both routines follow the same path. They probe the disc once through a
' ConverterControl, read a title count from the raw info, and loop from 1 to that count. On each
' pass they fetch that title's info, pick a screenshot position, grab a frame and add a thumbnail
' entry. A modal wait form shows progress and is polled for cancellation, and the converter is
' disposed on every exit path.
Imports BurnAudioLib.CD_DVD_BluRay_Disc
Imports AudioConverterPro.MediaTools
Imports AudioConverterPro.MainModule

Partial Module MediaTools

    ''' <summary>
    ''' Enumerates DVD titles at DVDPath and adds each readable one to FileList, naming entries by
    ''' the volume ID plus a running title number.
    ''' </summary>
    Public Sub AddDVD(ByVal DVDPath As String)
        Dim DVDInfo As String = ""
        Dim dvdCount As Integer
        Dim CurrentDVDTitleName As String
        Dim TotalTracksCount As Integer
        Dim CurrentTrackLen As Double
        Dim LastTrack As Integer
        Dim TrackStartPosition As Integer
        Dim AudioId As String
        Dim AudioName As String
        Dim DVDPicture As Image
        Dim Conv As New ConverterControl
        Dim ScreenshotPosition As Double = 0

        Try
            WaitForm_Show(FrmMain, 0, True)
            ' The first probe passes an empty title argument; its result serves both for the title
            ' count and as the info for title 1, which is why the loop refetches only from title 2
            ' on.
            DVDInfo = Conv.GetMediaInfo_RAW(ConverterControl.InputTypeName.IsDVD, DVDPath, "")
            If DVDInfo = "" Then
                WaitForm_Hide()
                Conv.Dispose()
                Exit Sub
            End If
            If DVDInfo = "" Then
                WaitForm_Hide()
                MessageBox.Show(My.Resources.GlobalString.ConverterControl_GetMediaInfo_RAW_TheDiscMayBeDirtyOrScratchedOrTheDiscManufacturerMayHaveEncodedTheDiscIncorrectly,
                                "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                LogsForm_Add("", LogsSection.ErrorMsg)
                Exit Sub
            End If

            ' Val yields 0 for empty or non-numeric text, so an unreadable count skips the loop
            ' and nothing is added.
            TotalTracksCount = Val(GetMediaInfo(DVDInfo, MediaInfoType.DVD_TOTAL_TITLES, ""))
            WaitForm_Hide()
            ' The wait form is reopened with the title count as its range, so the progress value
            ' passed below (the title number) fills it.
            WaitForm_Show(FrmMain, TotalTracksCount, True)

            ' With a volume ID of "DISC", entries read "DISC - " followed by the title label;
            ' without one, only the label remains.
            CurrentDVDTitleName = GetMediaInfo(DVDInfo, MediaInfoType.DVD_VOLUME_ID, "")
            If CurrentDVDTitleName <> "" Then
                CurrentDVDTitleName = CurrentDVDTitleName & " - "
            Else
                CurrentDVDTitleName = ""
            End If

            '---Add each track into the list
            dvdCount = 0
            LastTrack = TotalTracksCount
            TrackStartPosition = 1
            Do While TrackStartPosition <= LastTrack
                If WaitForm_PushedCancel Then
                    WaitForm_Hide()
                    GoTo ExitThisSub
                End If

                If TrackStartPosition > 1 Then
                    DVDInfo = ""
                    DVDInfo = Conv.GetMediaInfo_RAW(ConverterControl.InputTypeName.IsDVD, DVDPath, TrackStartPosition)
                End If

                ' Titles whose probe returns nothing are skipped without consuming a number, so if
                ' title 2 of 4 fails, titles 1, 3 and 4 are named 1, 2 and 3, while progress still
                ' tracks the real title number.
                If DVDInfo <> "" And DVDInfo <> "" Then
                    CurrentTrackLen = Val(GetMediaInfo(DVDInfo, MediaInfoType.DVD_TITLE_LENGTH, TrackStartPosition.ToString))
                    AudioId = GetMediaInfo(DVDInfo, MediaInfoType.AUDIO_ID, "")
                    AudioName = GetAudioNameList(GetMediaInfo(DVDInfo, MediaInfoType.AUDIO_ID, ""), DVDInfo)

                    '---Update the form
                    dvdCount += 1
                    WaitForm_Update(CurrentDVDTitleName & My.Resources.GlobalString.AddDVD_Title_ & dvdCount.ToString, "", TrackStartPosition)

                    '-- Get screenshot for the DVD
                    If CurrentTrackLen >= DiscScreenShot_Time Then
                        ScreenshotPosition = DiscScreenShot_Time
                    Else
                        ScreenshotPosition = CurrentTrackLen \ 2
                    End If
                    DVDPicture = Conv.GetScreenShot(ConverterControl.InputTypeName.IsDVD, DVDPath, 1, ScreenshotPosition, TrackStartPosition)

                    ' DVD entries pass empty strings where AddBD passes subtitle name and ID, so
                    ' they carry audio streams but no subtitle choice; the raw info string is
                    ' stored with the entry.
                    FileList.Add(CurrentDVDTitleName &
                                 My.Resources.GlobalString.AddDVD_Title_ & dvdCount.ToString,
                                 GetMediaInfo(DVDInfo, MediaInfoType.DVD_TITLE_LENGTH_TIME_FORMAT, TrackStartPosition) &
                                 ", " & GetAudioFileInfo(DVDInfo),
                                 "",
                                 "",
                                 AudioName,
                                 AudioId,
                                 GetThumbnail(m_MediaType.MediaType_DVD, DVDPicture, FileList.ImageWidth, FileList.ImageHeight, ImageSizeStyle.AutoCropping), DVDInfo)

                    ' Pumps pending window messages between titles so the wait form can repaint
                    ' and register a cancel before the next probe.
                    My.Application.DoEvents()
                End If

                TrackStartPosition += 1
            Loop
' Reached both after the last title and on cancel, so the converter is disposed either way.
ExitThisSub:
            WaitForm_Hide()
            Conv.Dispose()

        Catch ex As Security.SecurityException
            ' Each handler disposes the converter and closes the wait form itself, because control
            ' never reaches the shared exit label after an exception.
            Conv.Dispose()
            WaitForm_Hide()
            MessageBox.Show(My.Resources.GlobalString.AddFile_SecurityErrorPleaseContactYourAdministratorForDetails & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace,
                            "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & vbCrLf, LogsSection.ErrorMsg)
        Catch ex As Exception
            Conv.Dispose()
            WaitForm_Hide()
            MessageBox.Show(My.Resources.GlobalString.AddDVD_CannotReadTheFolder & DVDPath & ":" & vbCrLf & ex.Message,
                            "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & vbCrLf, LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Enumerates the clips at BlurayPath and adds each readable one to FileList, numbering entries
    ''' by a running count and including frame size and subtitle streams.
    ''' </summary>
    Public Sub AddBD(ByVal BlurayPath As String)
        Dim TotalTracksCount As Integer
        Dim BluRayPicture As Image
        Dim Conv As New ConverterControl
        Dim ScreenshotPosition As Double = 0

        Try
            Dim mediaInfo As String = Conv.GetMediaInfo_RAW(ConverterControl.InputTypeName.IsBluray, BlurayPath, "")
            ' On an empty first probe the routine returns before any wait form is shown, so only
            ' the converter needs disposing here.
            If mediaInfo = "" Then Conv.Dispose() : Exit Sub

            Dim CurrentClip As Integer
            TotalTracksCount = Val(GetMediaInfo(mediaInfo, MediaInfoType.BLURAY_TOTAL_TITLES, ""))

            '---Add each track into the list
            Dim ClipID As Integer
            Dim LastClip As Integer
            Dim CurrentClipLen As Double
            Dim ClipName As String
            Dim subtitleName As String
            Dim SubtitleId As String
            Dim audioId As String
            Dim audioName As String
            Dim mediaSize As String

            ' Unlike AddDVD, the wait form is opened only once the clip count is known.
            WaitForm_Show(FrmMain, TotalTracksCount, True)
            ClipName = ""
            If ClipName <> "" Then
                ClipName = ClipName & ""
            Else
                ClipName = ""
            End If

            ClipID = 0
            LastClip = TotalTracksCount
            CurrentClip = 1
            ' As with DVD titles, clip 1 reuses the first probe, and later clips are probed
            ' individually; ClipID counts only clips that return info.
            Do While CurrentClip <= LastClip
                If WaitForm_PushedCancel Then
                    WaitForm_Hide()
                    GoTo ExitThisSub
                End If

                If CurrentClip > 1 Then
                    mediaInfo = ""
                    mediaInfo = Conv.GetMediaInfo_RAW(ConverterControl.InputTypeName.IsBluray, BlurayPath, CurrentClip)
                End If

                If mediaInfo <> "" Then
                    CurrentClipLen = Val(GetMediaInfo(mediaInfo, MediaInfoType.BLURAY_TITLE_LENGTH, CurrentClip.ToString))

                    ' Combines width and height into text like "1920x1080".
                    mediaSize = GetMediaInfo(mediaInfo, MediaInfoType.VIDEO_WIDTH, "") & "x" & GetMediaInfo(mediaInfo, MediaInfoType.VIDEO_HEIGHT, "")

                    SubtitleId = GetMediaInfo(mediaInfo, MediaInfoType.SUBTITLE_ID, "")
                    subtitleName = GetSubtitleNameList(GetMediaInfo(mediaInfo, MediaInfoType.SUBTITLE_ID, ""), mediaInfo, True)
                    audioId = GetMediaInfo(mediaInfo, MediaInfoType.AUDIO_ID, "")
                    audioName = GetAudioNameList(GetMediaInfo(mediaInfo, MediaInfoType.AUDIO_ID, ""), mediaInfo)

                    If SubtitleId = "" Then
                        SubtitleId = ""
                    Else
                        SubtitleId &= ""
                    End If

                    '---Update the form
                    ClipID += 1
                    WaitForm_Update(ClipName & "" & ClipID.ToString, "", CurrentClip)

                    ' When both dimensions read as 0, a localized "unknown" label replaces the
                    ' size.
                    If mediaSize = "0x0" Then mediaSize = My.Resources.GlobalString.AddMedia_FrameSize_Unknown

                    ' The same rule as for DVD titles: a fixed capture point for long clips, the
                    ' integer midpoint for shorter ones.
                    If CurrentClipLen >= DiscScreenShot_Time Then
                        ScreenshotPosition = DiscScreenShot_Time
                    Else
                        ScreenshotPosition = CurrentClipLen \ 2
                    End If

                    BluRayPicture = Conv.GetScreenShot(ConverterControl.InputTypeName.IsBluray, BlurayPath, 60, ScreenshotPosition, CurrentClip)

                    ' The entry description joins the formatted clip length with the frame size,
                    ' for example "length, 1920x1080".
                    FileList.Add(ClipName & "" & ClipID.ToString,
                        GetMediaInfo(mediaInfo, MediaInfoType.BLURAY_TITLE_LENGTH_TIME_FORMAT, CurrentClip) & ", " & mediaSize, subtitleName, SubtitleId, audioName, audioId,
                                 GetThumbnail(m_MediaType.MediaType_BD, BluRayPicture, FileList.ImageWidth, FileList.ImageHeight, ImageSizeStyle.AutoCropping), mediaInfo)

                    My.Application.DoEvents()
                End If

                CurrentClip += 1
            Loop
' Cancel and normal completion both end here, releasing the converter after hiding the wait form.
ExitThisSub:
            WaitForm_Hide()
            Conv.Dispose()

        Catch ex As Security.SecurityException
            Conv.Dispose()
            WaitForm_Hide()
            MessageBox.Show(My.Resources.GlobalString.AddFile_SecurityErrorPleaseContactYourAdministratorForDetails & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace,
                            "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & vbCrLf, LogsSection.ErrorMsg)
        Catch ex As Exception
            Conv.Dispose()
            WaitForm_Hide()
            MessageBox.Show(My.Resources.GlobalString.AddDVD_CannotReadTheFolder & BlurayPath & ":" & vbCrLf & ex.Message,
                            "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub

End Module
