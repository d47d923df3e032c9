' Classifies a media entry from file-name tokens first, then by whether its source path is a file,
' and for directories through the input-format dictionary.
Partial Module MediaTools

    ''' <summary>
    ''' Get Media Type
    ''' </summary>
    Function GetMediaType(ByVal DataInfo As String) As m_MediaType
        Dim Path As String
        Dim tmp As String
        Dim Ext As String
        Try
            ' Defaults to unknown so every exit that sets nothing reports unknown.
            GetMediaType = m_MediaType.MediaType_Unkown
            tmp = UCaseTxt(GetMediaInfo(DataInfo, MediaInfoType.FILENAME_ID, ""))
            If (InStr(tmp, "DVD", CompareMethod.Text) <> 0) Then
                GetMediaType = m_MediaType.MediaType_DVD
            End If
            ' Runs after the DVD test, so a name holding both tokens, like MY_DVD_BD, yields BD.
            If (InStr(tmp, "BD", CompareMethod.Text) <> 0) Then
                GetMediaType = m_MediaType.MediaType_BD
            End If
            If (GetMediaType <> m_MediaType.MediaType_Unkown) Then
                Exit Function
            End If
            Path = GetMediaInfo(DataInfo, MediaInfoType.SOURCE_MEDIA_PATH, "")
            If Not (My.Computer.FileSystem.DirectoryExists(Path)) Then
                ' A file is converted as AddFile listed it: video unless the input-format table names it.
                GetMediaType = If(My.Computer.FileSystem.FileExists(Path), m_MediaType.MediaType_VIDEO, m_MediaType.MediaType_Unkown)
                Exit Function
            End If
            Ext = ""
            ' Any \VIDEO_TS segment is dropped first, so C:\MOVIE\VIDEO_TS keys as C:\MOVIE; a
            ' missing key leaves Ext empty and the result unknown.
            Dictionary_Input_Format.TryGetValue(UCaseTxt(Replace(UCase(Path), "\VIDEO_TS", "", 1, -1, CompareMethod.Text)), Ext)
            If (Ext = ".media-video") Then
                GetMediaType = m_MediaType.MediaType_VIDEO
            ElseIf (Ext = ".audio") Then
                GetMediaType = m_MediaType.MediaType_AUDIO
            End If
        Catch ex As Exception
            ' Errors are logged and reported as unknown rather than thrown.
            LogsForm_Add(ex.ToString & " MediaTools.GetMediaType()", LogsSection.ErrorMsg)
            GetMediaType = m_MediaType.MediaType_Unkown
        End Try
    End Function

End Module
