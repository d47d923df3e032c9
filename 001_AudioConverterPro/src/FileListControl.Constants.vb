Partial Public Class FileListControl
    ' Track lists handed to Add. Audio and subtitle IDs come from GetMediaInfo joined with ",";
    ' audio names come from GetAudioNameList joined with ".". Add splits audio IDs on
    ' ArraySeparator and audio names on ArraySeparatorID, so names and IDs pair up.
    Public Const ArraySeparator As String = ","
    Public Const ArraySeparatorID As String = "."
    ''' <summary>
    ''' Track ID meaning "no track choice for this file": an audio file is added with
    ''' SubtitleListID "auto", which hides its subtitle chooser.
    ''' </summary>
    Public Const ItemNA As String = "auto"

    ' ItemData of the entries that are not tracks of the file itself. Track IDs are numbers, so
    ' these words cannot clash with them.
    ''' <summary>An audio file added by the user (AddAudioTrack).</summary>
    Public Const AudioTrack_Audio As String = "Audio"
    ''' <summary>The entry that removes the audio; added tracks go before it.</summary>
    Public Const AudioTrack_Remove As String = "Remove"
    ''' <summary>A subtitle file added by the user (AddSubtitle).</summary>
    Public Const SubtitleTrack_Subtitle As String = "Subtitle"
    ''' <summary>The "no subtitle" entry; added subtitles go before it.</summary>
    Public Const SubtitleTrack_None As String = "None"

    ''' <summary>
    ''' Status label texts by index: 0 Hold, 1 Running, 2 Done, 3 Error. SetStatus writes the
    ''' RowStatus number into the label, so each entry is that number as text.
    ''' </summary>
    Private Shared ReadOnly CellStyle() As String = {CInt(RowStatus.List_Ready).ToString, CInt(RowStatus.List_InProgress).ToString,
                                                      CInt(RowStatus.List_Done).ToString, CInt(RowStatus.List_Error).ToString}
End Class
