' Handles the file list on the main form: row clicks, context menu commands, bulk renaming,
' removal and a pulsing highlight on one row. A row click stores its row index in
' FileList_SelectedItemIndex, then shows a context menu on right-click. The menu handlers read
' that shared index, or the Tag of the control the menu was opened from, to find the row they act
' on. Row and list operations all go through the FileList control and MediaTools. Each handler
' catches its own exceptions and writes them to the log form rather than letting them escape.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "FileList"

    Private Sub FileList_Row_Click(sender As Object, e As MouseEventArgs)

        Try

            ' The row control's Tag holds its row index, and the menu handlers read it later from
            ' FileList_SelectedItemIndex. A Tag that CInt cannot convert throws here and is only
            ' logged.
            FileList_SelectedItemIndex = CInt(sender.Tag)

            Dim ImportFile As String = FileList.GetFileData(FileList_SelectedItemIndex)

            Dim ContextMenuStripFile As String = MediaTools.GetMediaInfo(ImportFile, MediaTools.MediaInfoType.ORIGINAL_MEDIA_PATH, "")

            Dim MouseBtnState As MouseButtons = e.Button

            If MouseBtnState = MouseButtons.Right Then

                ' The Properties item is offered only for DVD and Blu-ray media types.
                If If((MediaTools.GetMediaType(ImportFile) = MediaTools.m_MediaType.MediaType_DVD Or MediaTools.GetMediaType(ImportFile) = MediaTools.m_MediaType.MediaType_BD), True, False) Then
                    ContextMenu_FileList.Items("Properties_MenuItem").Visible = True
                Else
                    ContextMenu_FileList.Items("Properties_MenuItem").Visible = False
                End If

                ' Play is hidden when the original media path equals the startup path joined with
                ' the TempFolder setting. LCase on both sides makes the comparison ignore case.
                If LCase(ContextMenuStripFile) = LCase(Application.StartupPath + My.Settings.TempFolder) Then
                    ContextMenu_FileList.Items("Play_MenuItem").Visible = False
                Else
                    ContextMenu_FileList.Items("Play_MenuItem").Visible = True
                End If

                ' The location is the click point relative to the row control, so the menu opens
                ' where the row was clicked.
                ContextMenu_FileList.Show(sender, e.Location)

            End If

            ' Runs for every mouse button, not only right-clicks, so each click on a row logs that
            ' file's data.
            LogsForm_Add(FileList.GetFileData(FileList_SelectedItemIndex), LogsSection.FileInfo)

        Catch ex As Exception
            LogsForm_Add(ex.Message + vbNewLine, LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub FileList_Row_Changed(sender As Object, e As MouseEventArgs)
        ' A change of row refreshes the enabled state of the form's controls.
        Form_ElementsStatus()
    End Sub

    Private Sub Panel_FileListMain_Click(sender As Object, e As EventArgs) Handles Panel_FileListMain.Click
        ' Clicking the empty area of the panel clears the selection.
        FileList.SelectAll(-1)
    End Sub

    Private Sub Panel_FileListMain_MouseLeave(sender As Object, e As EventArgs) Handles Panel_FileListMain.MouseLeave
        FileList.ShowMouseHover(-1)
    End Sub

    Private Sub Panel_FileListMain_MouseEnter(sender As Object, e As EventArgs) Handles Panel_FileListMain.MouseEnter

        ' The panel takes focus as soon as the pointer enters it.
        Panel_FileListMain.Focus()

        FileList.ShowMouseHover(-1)

    End Sub

#Region "FileList_RowPulseColor"

    Private Sub Timer_RowPulse_Tick(sender As Object, e As EventArgs) Handles Timer_RowPulse.Tick

        Try

            ' The row at Converter_FileIndex is painted with one pixel from the top line of the
            ' colour strip image. The index is then stepped back and forth, so the colour sweeps
            ' along the strip and back.
            FileList.SetRowBackColor(Converter_FileIndex, FileList.RowPulseColorImage.GetPixel(FileList.PulseColorIndex, 0))

            If Not FileList.PulseColorDirection Then FileList.PulseColorIndex += 1

            If FileList.PulseColorDirection Then FileList.PulseColorIndex -= 1

            ' This ping-pongs the index between 1 and width-1. With width 5 and index 3, the tick
            ' paints 3 and steps to 4, which reverses the direction. Later ticks paint 4, 3 and 2,
            ' reach 1 and turn forward again.
            If FileList.PulseColorIndex >= FileList.RowPulseColorWidth - 1 Then FileList.PulseColorDirection = True

            If FileList.PulseColorIndex <= 1 Then FileList.PulseColorDirection = False

        Catch ex As Exception
            ' The timer is stopped on error, so a bad index or image does not log a new error on
            ' every tick.
            Timer_RowPulse.Enabled = False
            LogsForm_Add(ex.Message + vbNewLine, LogsSection.ErrorMsg)
        End Try

    End Sub

#End Region

    Private Sub StripMenu_Properties_Click(sender As Object, e As EventArgs) Handles StripMenu_Play.Click, StripMenu_Edit.Click, StripMenu_Remove.Click, StripMenu_OpenFileLocation.Click, StripMenu_Properties.Click, StripMenu_Duplicate.Click, StripMenu_Rename.Click

        Try

            ' The row comes from the Tag of the control that opened the menu, so the action
            ' applies to the row that was right-clicked.
            ' Mono leaves SourceControl unset for Show(control, point); FileList_Row_Click stored the same Tag just before showing.
            Dim FileListFocusedItemRow As String = If(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl?.Tag, FileList_SelectedItemIndex)

            ' The resolved row is written back to the shared index before any dialog opens. The
            ' rest of the form then sees the same row this menu acted on.
            FileList_SelectedItemIndex = FileListFocusedItemRow

            ' Menu item Name must match these keys exactly (the Text is translated). Any other name does nothing.
            Select Case sender.Name

                Case "Play_MenuItem"

                    FrmPlayer.ShowDialog(Me)

                Case "AddOriginalFile_MenuItem"

                    ' The original media path can hold several paths joined by "|". Split with
                    ' limit -1 keeps every part, so "a.mp3|b.mp3" becomes two entries for AddFile.
                    MediaTools.AddFile(Split(MediaTools.GetMediaInfo(FileList.GetFileData(CInt(FileListFocusedItemRow)), MediaTools.MediaInfoType.ORIGINAL_MEDIA_PATH, ""), "|", -1, CompareMethod.Text), False)

                Case "Properties_MenuItem"

                    FrmProperties.ShowDialog(Me)

                Case "Windows_Explorer_MenuItem"

                    Dim FilePath As String = MediaTools.GetMediaInfo(FileList.GetFileData(CInt(FileListFocusedItemRow)), MediaTools.MediaInfoType.ORIGINAL_MEDIA_PATH, "")
                    ' The /select switch opens the containing folder with the file highlighted.
                    ' The quotes keep a path with spaces as a single argument.
                    Process.Start("explorer.exe", "/select, """ + FilePath + """")

                Case "Edit_MenuItem"

                    FrmEdit.ShowDialog(Me)

                Case "Remove_MenuItem"

                    FileList.Remove(CInt(FileListFocusedItemRow))

                Case "NewFolder_MenuItem"

                    FileList.ShowRenameBox(CInt(FileListFocusedItemRow), True)

            End Select

        Catch ex As Exception
            LogsForm_Add(ex.Message + vbNewLine, LogsSection.ErrorMsg)
        End Try

    End Sub

#Region "ContextMenu-FileList"

    Private Sub PlayMenuItem_Click(sender As Object, e As EventArgs) Handles PlayMenuItem.Click, EditMenuItem.Click, DuplicateMenuItem.Click, RemoveMenuItem.Click, RemoveAllMenuItem.Click, SelectAllMenuItem.Click, SelectNoneMenuItem.Click, RenameMenuItem.Click

        Try

            ' On an empty list nothing runs, which also keeps GetFileData and Remove from being
            ' called without rows.
            If FileList.Count() < 1 Then Exit Sub

            ' Unlike the strip-menu handler, this one uses only the index stored by the last row
            ' click.
            Dim FileListFocusedItemRow As String = FileList_SelectedItemIndex

            Select Case sender.Name

                Case "Play_MenuItem"

                    FrmPlayer.ShowDialog(Me)

                Case "Edit_MenuItem"

                    FrmEdit.ShowDialog(Me)

                Case "AddOriginalFile_MenuItem"

                    Dim ImportFile As String = FileList.GetFileData(CInt(FileListFocusedItemRow))

                    ' Original files are re-added only when the media is neither Blu-ray nor DVD.
                    If Not MediaTools.GetMediaType(ImportFile) = MediaTools.m_MediaType.MediaType_BD And Not MediaTools.GetMediaType(ImportFile) = MediaTools.m_MediaType.MediaType_DVD Then
                        MediaTools.AddFile(Split(MediaTools.GetMediaInfo(ImportFile, MediaTools.MediaInfoType.ORIGINAL_MEDIA_PATH, ""), "|", -1, CompareMethod.Text), False)
                    End If

                Case "Remove_MenuItem"

                    ' Selected rows are removed when there are any. Otherwise the last row goes:
                    ' with 5 rows and none selected, row 4 is removed.
                    If FileList.GetTotalSelected() > 0 Then
                        FileList.RemoveSelected()
                    Else
                        FileList.Remove(FileList.Count() - 1)
                    End If

                Case "RemoveAll_MenuItem"

                    FileList.RemoveAll()

                Case "DeSelectAll_MenuItem"

                    FileList.SelectAll(-1)

                Case "SelectAll_MenuItem"

                    ' SelectAll(-1) clears the selection (as a click on the empty list does); any other index selects every row.
                    FileList.SelectAll(0)

                Case "NewFolder_MenuItem"

                    FileList.ShowRenameBox(CInt(FileListFocusedItemRow), True)

            End Select

        Catch ex As Exception
            ' sender.Text is appended so the log shows which menu command failed.
            LogsForm_Add(ex.Message + vbNewLine + "Error at : " + sender.Text, LogsSection.ErrorMsg)
        End Try

    End Sub

#End Region

#Region "ContextMenu-FileList_CaseSensitive"

    Private Sub StripMenu_CapitalizeEachWord_Click(sender As Object, e As EventArgs) Handles StripMenu_CapitalizeEachWord.Click, StripMenu_SentenceCase.Click, StripMenu_Lowercase.Click, StripMenu_UPPERCASE.Click, StripMenu_Numbers123.Click, StripMenu_AddBeforeName.Click, StripMenu_AddAfterName.Click, StripMenu_Replace.Click, StripMenu_ResetAll.Click

        Try

            Select Case sender.Name

                Case "CapitalizeEachWord"

                    ' The two text arguments are empty for the case commands; only the numbering,
                    ' add-before, add-after and replace commands pass input.
                    FileList.RenameAll(FileListControl.Rename_All.CapitalizeEachWord, "", "")

                Case "SentenceCase"

                    FileList.RenameAll(FileListControl.Rename_All.SentenceCase, "", "")

                Case "LowerCase"

                    FileList.RenameAll(FileListControl.Rename_All.LowerCase, "", "")

                Case "UpperCase"

                    FileList.RenameAll(FileListControl.Rename_All.UpperCase, "", "")

                Case "RenameToNumber"

                    ' A new dialog is created for each use, and its input style picks which prompt
                    ' it shows. Forms shown with ShowDialog are not disposed on close, hence the
                    ' Dispose after it.
                    Dim Rename_Frm As New FrmRename : Rename_Frm.Rename_FormInputStyle = FrmRename.RenameFormInputStyle.RenameToNumber

                    If Rename_Frm.ShowDialog(Me) = DialogResult.OK Then

                        ' The typed text is trimmed and stripped of line breaks before it reaches
                        ' RenameAll.
                        FileList.RenameAll(FileListControl.Rename_All.Numbers, CleanInput(Trim(Rename_Frm.Txt_Input.Text)), "")

                    End If

                    Rename_Frm.Dispose()

                Case "AddBeforeName"

                    Dim Rename_Frm As New FrmRename : Rename_Frm.Rename_FormInputStyle = FrmRename.RenameFormInputStyle.AddBeforeName

                    If Rename_Frm.ShowDialog(Me) = DialogResult.OK Then

                        FileList.RenameAll(FileListControl.Rename_All.AddBeforeName, CleanInput(Trim(Rename_Frm.Txt_Input.Text)), "")

                    End If

                    Rename_Frm.Dispose()

                Case "AddAfterName"

                    Dim Rename_Frm As New FrmRename : Rename_Frm.Rename_FormInputStyle = FrmRename.RenameFormInputStyle.AddAfterName

                    If Rename_Frm.ShowDialog(Me) = DialogResult.OK Then

                        Dim NewFileTitle As String = CleanInput(Trim(Rename_Frm.Txt_Input.Text))

                        FileList.RenameAll(FileListControl.Rename_All.AddAfterName, NewFileTitle, "")

                    End If

                    Rename_Frm.Dispose()

                Case "ReplaceText"

                    Dim Replace_Frm As New FrmReplace()

                    If Replace_Frm.ShowDialog(Me) = DialogResult.OK Then

                        ' Both the find text and the replacement text get the same trimming and
                        ' line-break removal.
                        Dim OldText As String = CleanInput(Trim(Replace_Frm.Txt_Find.Text))
                        Dim NewText As String = CleanInput(Trim(Replace_Frm.Txt_Replace.Text))

                        FileList.RenameAll(FileListControl.Rename_All.Replace, OldText, NewText)

                    End If

                    Replace_Frm.Dispose()

                Case "RenameToFileName"

                    Dim TotalFiles As Integer = FileList.Count() - 1

                    Dim Index As Integer = 0

                    ' The If yields 1, which converts to True, once Index passes the last row.
                    ' With 3 rows, TotalFiles is 2 and rows 0, 1 and 2 are retitled. On an empty
                    ' list TotalFiles is -1 and the loop body never runs.
                    Do Until If(Index > TotalFiles, 1, 0)

                        ' GetFileNameWithoutExtension drops the folder and extension, so
                        ' "C:\Music\song.mp3" yields the title "song".
                        Dim MediaInfo$ = IO.Path.GetFileNameWithoutExtension(MediaTools.GetMediaInfo(FileList.GetFileData(Index), MediaTools.MediaInfoType.FILENAME_ID, ""))
                        FileList.SetTitle(Index, MediaInfo)

                        Index += 1

                    Loop

            End Select

        Catch ex As Exception

            LogsForm_Add(ex.Message + " " + sender.Text, LogsSection.ErrorMsg)

        End Try

    End Sub

    ''' <summary>
    ''' Removes only CR+LF pairs (vbNewLine), so a lone CR or LF stays in the text. If Replace
    ''' throws, the error is logged and the input is returned unchanged.
    ''' </summary>
    Private Function CleanInput(StrIn$) As String

        Dim ReturnStr$

        Try

            ReturnStr = StrIn.Replace(vbNewLine, "")

        Catch ex As Exception

            LogsForm_Add(ex.Message + " " + StrIn, LogsSection.ErrorMsg)

            Return StrIn

        End Try

        Return ReturnStr

    End Function

#End Region

#Region "Button_Remove-All"

    Private Sub Button_FileListRemoveAll_Click(sender As Object, e As EventArgs) Handles Button_FileListRemoveAll.Click

        ' An empty list skips RemoveAll.
        If FileList.Count() < 1 Then Exit Sub

        FileList.RemoveAll()

    End Sub

#End Region

#End Region

End Class
