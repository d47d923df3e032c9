' Row-level handlers and accessors for the thumbnailed file list, where each row is a set of
' parallel control arrays indexed by row number and event senders carry that index in their Tag.
' Hover handlers place an edit icon just after the title text. The rename text box filters typed
' characters and, on Enter, writes the new title while keeping the old file extension. The row
' status is kept as text in a status label and read back as a RowStatus. HostPanelName.Tag acts as
' a shared busy flag: it is set while a row reports progress, and it blocks audio and subtitle
' change events until a later status clears it.
Imports AudioConverterPro.FileListControl
Imports System.IO
Imports System.Text.RegularExpressions
Imports AudioConverterPro.MainModule

Partial Public Class FileListControl

#Region "Events"

    '========================================================
    'Thumbnailed list
    '========================================================


#Region "FilePanel_Code"
    '----------------------------------------------------------

#End Region

    '----------------------------------------------------------


    '---------Mouse over----------
    Private Sub FilePanelTitle_MouseEnter(sender As Object, e As EventArgs)
        If CanvasIsLock Then Return

        Try
            ' The Tag holds the row index, so the same handler serves every row's title label.
            ShowMouseHover(CInt(sender.Tag))

            ' Places the icon before showing it, so it never appears at a stale position.
            Refresh(CInt(sender.Tag))
            FilePanelEditTitle(CInt(sender.Tag)).Visible = True
            FilePanelEditTitle(CInt(sender.Tag)).BackgroundImage = My.Resources.row_edit_title

        Catch ex As Exception
            LogsForm_Add(ex.Message & " FilePanelName_MouseEnter " & sender.Tag & " error: " & Count.ToString() & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub

    '---------Mouse leave----------
    Private Sub FilePanelTitle_MouseLeave(sender As Object, e As EventArgs)
        If CanvasIsLock Then Return
        ' Only the image is cleared; the edit control stays visible and keeps its place for the
        ' next hover.
        FilePanelEditTitle(CInt(sender.Tag)).BackgroundImage = Nothing
    End Sub

    Private Sub FilePanelTitle_SizeChanged(sender As Object, e As EventArgs)

        ' Runs even while the canvas is locked, so the icon follows title resizes at any time.
        Refresh(CInt(sender.Tag))
    End Sub

    Public Sub Refresh(RowIndex As Integer)

        Try
            ' Measures the title text in its own font, so the icon sits right after the visible
            ' text and not at the label's right edge.
            Dim size As Size = TextRenderer.MeasureText(FilePanelTitle(RowIndex).Text, FilePanelTitle(RowIndex).Font)

            FilePanelEditTitle(RowIndex).Left = FilePanelTitle(RowIndex).Left + size.Width

            ' Clamps the icon inside the centre panel. Example: title at 10, text 400 wide and
            ' panel 300 wide gives Left 410, which becomes 300 minus the icon width.
            If FilePanelEditTitle(RowIndex).Left > FilePanelCenterSide(RowIndex).Width Then FilePanelEditTitle(RowIndex).Left = FilePanelCenterSide(RowIndex).Width - FilePanelEditTitle(RowIndex).Width

        Catch ex As Exception
            LogsForm_Add(ex.Message & " SizeChanged " & RowIndex.ToString() & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps letters, digits, space, hyphen, parentheses, slash, period, comma, semicolon and
    ''' control characters; control characters are allowed so editing keys such as Backspace still
    ''' reach the text box.
    ''' </summary>
    Private Function CleanInput(StrIn As [String]) As [String]
        ' Replace invalid characters with empty strings.
        Return Regex.Replace(StrIn, "[^A-Za-z0-9 \-()/.,;\p{Cc}]", "")
    End Function

    ''' <summary>
    ''' Setting Handled drops the typed character, so any character that CleanInput strips entirely
    ''' never enters the box.
    ''' </summary>
    Private Sub FilePanelTitleTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)

        Try
            'Small regex test
            If CleanInput(e.KeyChar) = "" Then e.Handled = True

        Catch ex As Exception
            LogsForm_Add(ex.Message & " FilePanelTitleTextBox_KeyPress" & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub


    '--------------KeyDown----------
    Private Sub FilePanelTitleTextBox_KeyDown(sender As Object, e As KeyEventArgs)
        If CanvasIsLock Then Return
        Try
            Dim key As System.Windows.Forms.Keys = e.KeyCode

            'Main key cut off in text box
            Select Case key

                Case Keys.Enter
                    ' Blank or whitespace-only input leaves the rename box open and the title
                    ' unchanged.
                    If Trim(FilePanelTitleTextBox(CInt(sender.Tag)).Text) <> "" Then
                        ' Only the user's text is edited, and the extension is taken from the
                        ' current title and appended again. Example: "clip.mp3" renamed to "intro"
                        ' becomes "intro.mp3".
                        Dim NewTitle As String = Path.GetExtension(FilePanelTitle(CInt(sender.Tag)).Text)
                        FilePanelTitle(CInt(sender.Tag)).Text = FilePanelTitleTextBox(CInt(sender.Tag)).Text & NewTitle
                        ' Enter key pressed, remove the textbox and show label
                        ShowRenameBox(CInt(sender.Tag), False)
                    End If

            End Select

            e.SuppressKeyPress = False

        Catch ex As Exception
            LogsForm_Add(ex.Message & " FilePanelTitleTextBox_KeyDown" & sender.Tag & " error: " & Count.ToString() & vbCrLf, LogsSection.ErrorMsg)

        End Try

    End Sub


    Private Sub FilePanelTitleTextBox_LostFocus(sender As Object, e As EventArgs)

    End Sub


    Private Sub FilePanelEditButton_Click(sender As Object, e As EventArgs)
        If CanvasIsLock Then Return

        ' With more than one row, ShowRenameBox is called with -1 and False before the event is
        ' raised, to reset the rename box as the inline comment says.
        If Count() > 1 Then
            ShowRenameBox(-1, False) 'reset on title
        End If

        ' The original sender is passed on, so handlers can read the row index from its Tag.
        RaiseEvent FileEdit_Click(sender, e)

    End Sub

    Private Sub FilePanelEditButton_MouseEnter(sender As Object, e As EventArgs)
        If CanvasIsLock Then Return
        'Button hover 
        Try
            ShowMouseHover(CInt(sender.Tag))
        Catch ex As Exception
            LogsForm_Add(ex.Message & " FilePanelEditButton_MouseEnter " & sender.Tag & " error: " & Count.ToString() & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub


    Private Sub FilePanelAudio_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Selection changes are swallowed while any row reports progress, because SetStatus marks
        ' the whole list busy then.
        If CanvasIsLock Or HostPanelName.Tag = CanvasStatus.List_Busy Then Return
        RaiseEvent FileRow_Audio_SelectedIndexChanged(sender, e)

    End Sub

    Private Sub FilePanelSubtitle_SelectedIndexChanged(sender As Object, e As EventArgs)
        If CanvasIsLock Or HostPanelName.Tag = CanvasStatus.List_Busy Then Return
        RaiseEvent FileRow_Subtitles_SelectedIndexChanged(sender, e)

    End Sub

    '---------Set state row----------
    Public Sub SetStatus(RowIndex As Integer, Status As RowStatus)
        Try


            Select Case Status


                ' Every status except InProgress sets the list back to idle, which re-enables the
                ' audio and subtitle events.
                Case RowStatus.List_Ready
                    'ready encoding 
                    FilePanelScreenShot(RowIndex).BackgroundImage = Nothing
                    HostPanelName.Tag = FileListControl.CanvasStatus.List_Idle

                Case RowStatus.List_Error
                    'item error
                    FilePanelScreenShot(RowIndex).BackgroundImage = My.Resources.row_status_error
                    HostPanelName.Tag = FileListControl.CanvasStatus.List_Idle

                Case RowStatus.List_Done
                    'item ready
                    FilePanelScreenShot(RowIndex).BackgroundImage = My.Resources.row_status_done
                    HostPanelName.Tag = FileListControl.CanvasStatus.List_Idle

                ' The screenshot is left as is, because Progress draws the circle on it.
                Case RowStatus.List_InProgress
                    'progress
                    HostPanelName.Tag = FileListControl.CanvasStatus.List_Busy
            End Select

            ' Assigning the enum to Text stores its numeric value as a string, and GetStatus
            ' converts that string back.
            FilePanelStatus(RowIndex).Text = Status


        Catch ex As Exception
            LogsForm_Add(ex.Message & " SetStatus " & RowIndex.ToString() & " error: " & Status.ToString() & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub

    '---------Get state row----------
    Public Function GetStatus(RowIndex As Integer) As FileListControl.RowStatus
        Try

            ' Converts the stored numeric text back to RowStatus; empty or non-numeric text throws
            ' and falls through to the default below.
            Dim EnumVariable = CType(FilePanelStatus(RowIndex).Text, FileListControl.RowStatus)

            Return EnumVariable

        Catch ex As Exception
            LogsForm_Add(ex.Message & " GetStatus " & RowIndex.ToString() & vbCrLf, LogsSection.ErrorMsg)
        End Try
        ' Reached only after a failed read, so a row whose status cannot be read counts as ready.
        Return FileListControl.RowStatus.List_Ready

    End Function

    '---------Get file data----------
    Public Function GetFileData(RowIndex As Integer) As String

        Try
            ' An index outside the arrays is logged and returns an empty string rather than
            ' throwing to the caller.
            Return FilePanelData(RowIndex).Text
        Catch ex As Exception
            LogsForm_Add(ex.Message & " GetFileData " & RowIndex.ToString() & vbCrLf, LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function


    '---------Update file data info----------
    Public Sub SetFileData(RowIndex As Integer, NewData As String)
        Try

            FilePanelData(RowIndex).Text = NewData
            ' Forces an immediate repaint so the new text shows even while the UI thread is busy,
            ' for example during encoding.
            FilePanelData(RowIndex).Refresh()
        Catch ex As Exception
            LogsForm_Add(ex.Message & " SetFileData " & RowIndex.ToString() & " - no fille data yet! " & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub

    '---------Set Info by Mediatools----------
    Public Sub SetInfo(RowIndex As Integer, NewData As String)
        Try

            FilePanelInfo(RowIndex).Text = NewData
            ' Repaints at once for the same reason as SetFileData.
            FilePanelInfo(RowIndex).Refresh()
        Catch ex As Exception
            LogsForm_Add(ex.Message & " SetInfo " & RowIndex.ToString() & vbCrLf, LogsSection.ErrorMsg)
        End Try

    End Sub

    '---------Get file title----------
    Public Function GetTitle(RowIndex As Integer) As String
        Try

            Return FilePanelTitle(RowIndex).Text
        Catch ex As Exception
            LogsForm_Add(ex.Message & " GetTitle " & RowIndex.ToString() & " error: " & Count.ToString() & vbCrLf, LogsSection.ErrorMsg)
            Return ""
        End Try

    End Function

    '---------Get file screenshot----------
    Public Function GetScreenShot(RowIndex As Integer) As Image
        Try
            Return FilePanelScreenShot(RowIndex).BackgroundImage
        Catch ex As Exception
            LogsForm_Add(ex.Message & " GetScreenShot " & RowIndex.ToString() & " error: " & Count.ToString() & vbCrLf, LogsSection.ErrorMsg)
            Return Nothing
        End Try
    End Function

    '---------Set file screenshot----------
    Public Sub SetScreenShot(RowIndex As Integer, Image As Image, Optional ResizeStyle As ImageSizeStyle = ImageSizeStyle.AutoResize)

        Try

            ' Every thumbnail is scaled to the list's shared ImageWidth and ImageHeight, using
            ' AutoResize unless the caller passes another style.
            FilePanelScreenShot(RowIndex).BackgroundImage = MediaTools.ResizeImage(Image, New Size(FileList.ImageWidth, FileList.ImageHeight), ResizeStyle)

        Catch ex As Exception
            LogsForm_Add(ex.Message & " SetScreenShot " & RowIndex.ToString() & " error: " & Count.ToString() & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub

    '---------Set file Title----------
    Public Sub SetTitle(RowIndex As Integer, Title As String)
        Try
            ' As with the edit button, the rename box is reset before the title is replaced.
            If Count() > 1 Then
                'Need check, becouse EditBox create to first visible selected 'SmartSearch' when no records found+++++++++++++++++++++
                ShowRenameBox(-1, False)
            End If
            FilePanelTitle(RowIndex).Text = Title

        Catch ex As Exception
            LogsForm_Add(ex.Message & " SetTitle " & RowIndex.ToString() & " error: " & Count.ToString() & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub

    '----------------Progress circle----------
    Public Sub Progress(RowIndex As Integer, Percent As Single)
        'circle progress
        Dim val As Integer = FilePanelScreenShot(RowIndex).Height - 30
        Try
            ' Draws a square circle centred on the thumbnail with a side 30 pixels less than its
            ' height. Example: a 120 by 90 thumbnail gives side 60 at position 30,15.
            CircleProgress(FilePanelScreenShot(RowIndex), New Rectangle(FilePanelScreenShot(RowIndex).Width \ 2 - val \ 2, FilePanelScreenShot(RowIndex).Height \ 2 - val \ 2, val, val), Percent, 10, "Arial", FontStyle.Bold, 14, True, RowProgress_TextColor, RowProgress_Current, RowProgress_Remain)

            ' Each progress update marks the row InProgress, which keeps the list busy until a
            ' final status is set.
            SetStatus(RowIndex, RowStatus.List_InProgress)
        Catch ex As Exception
            LogsForm_Add(ex.Message & " Progress " & RowIndex.ToString() & " error: " & Count.ToString() & " - no fille data yet! " & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

End Class
