' Swaps the contents of two rows in a file list built from parallel per-row control collections,
' and handles hover and click on each row's remove and move-down buttons. Move saves every shown
' property of the target row, copies the source row into the target, then writes the saved values
' back into the source. The row controls stay where they are; only their content moves.
' HostPanelName.Tag marks the list busy during a swap, and CanvasIsLock is raised while combo
' selections and tags change; every mouse handler here returns at once while that lock is set.
Imports AudioConverterPro.MainModule

Partial Public Class FileListControl

    ''' <summary>
    ''' FromIndex must be a valid row index. Only ToIndex is checked, so with three rows a ToIndex
    ''' of 3 or -1 changes nothing and the list returns to idle.
    ''' </summary>
    Public Sub Move(FromIndex As Integer, ToIndex As Integer)
        ' Re-entrancy guard: a call made while another swap is running returns without doing
        ' anything.
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub

        If Count() > 1 Then ShowRenameBox(-1, False)

        Dim ToScreenShot As Image, ToScreenShotImage As Image
        Dim ToTitleText As String
        Dim ToInfoText As String
        Dim ToData As String
        Dim FromRow As Integer
        Dim ToRow As Integer
        Dim ToSelected As Boolean
        Dim ToEditedTag As Boolean
        Dim ToStatusText As String
        Dim ToEditImage As Image

        Try
            ' The busy flag is set before the first change. Both the normal path and the Catch set
            ' it back to List_Idle, so a failed swap does not leave the list blocked.
            HostPanelName.Tag = CanvasStatus.List_Busy

            If ToIndex < FilePanelRow.Count And ToIndex >= 0 Then
                ToScreenShot = FilePanelScreenShot(ToIndex).BackgroundImage
                ToScreenShotImage = FilePanelScreenShot(ToIndex).Image
                ToTitleText = FilePanelTitle(ToIndex).Text
                ToInfoText = FilePanelInfo(ToIndex).Text
                ToData = FilePanelData(ToIndex).Text
                FromRow = FilePanelRow(FromIndex).Top
                ToRow = FilePanelRow(ToIndex).Top
                ToStatusText = FilePanelStatus(ToIndex).Text
                ToEditedTag = FilePanelEditedTag(ToIndex).Tag
                ToEditImage = FilePanelEditButton(ToIndex).Image
                ToSelected = FilePanelSelect(ToIndex).Checked

                ' The target's combo contents are cleared before the source row's items are copied
                ' in, so its items, selection and Tag are first copied into these throwaway
                ' ComboBoxes. Each item is rebuilt as a new MyList, so no MyList is added to two
                ' combos.
                Dim SubtitleFocusList As New ComboBox
                Dim AudioFocusList As New ComboBox
                For Each t As MyList In FilePanelSubtitle(ToIndex).Items
                    SubtitleFocusList.Items.Add(New MyList(t.Name, t.ItemData))
                Next
                ' SelectedIndex is copied only after the items are added, so the index refers to
                ' an existing entry.
                SubtitleFocusList.SelectedIndex = FilePanelSubtitle(ToIndex).SelectedIndex
                SubtitleFocusList.Tag = FilePanelSubtitle(ToIndex).Tag
                For Each t As MyList In FilePanelAudio(ToIndex).Items
                    AudioFocusList.Items.Add(New MyList(t.Name, t.ItemData))
                Next
                AudioFocusList.SelectedIndex = FilePanelAudio(ToIndex).SelectedIndex

                AudioFocusList.Tag = FilePanelAudio(ToIndex).Tag
                FilePanelScreenShot(ToIndex).BackgroundImage = FilePanelScreenShot(FromIndex).BackgroundImage
                FilePanelScreenShot(ToIndex).Image = FilePanelScreenShot(FromIndex).Image
                FilePanelTitle(ToIndex).Text = FilePanelTitle(FromIndex).Text
                FilePanelInfo(ToIndex).Text = FilePanelInfo(FromIndex).Text
                FilePanelData(ToIndex).Text = FilePanelData(FromIndex).Text
                FilePanelSelect(ToIndex).Checked = FilePanelSelect(FromIndex).Checked
                FilePanelStatus(ToIndex).Text = FilePanelStatus(FromIndex).Text
                EditedTag(ToIndex, FilePanelEditedTag(FromIndex).Tag)
                FilePanelEditButton(ToIndex).Image = FilePanelEditButton(FromIndex).Image

                ' Clearing first stops the source items from being appended after the target's old
                ' items.
                FilePanelSubtitle(ToIndex).Items.Clear()
                For Each t As MyList In FilePanelSubtitle(FromIndex).Items
                    FilePanelSubtitle(ToIndex).Items.Add(New MyList(t.Name, t.ItemData))
                Next

                FilePanelAudio(ToIndex).Items.Clear()
                For Each t As MyList In FilePanelAudio(FromIndex).Items
                    FilePanelAudio(ToIndex).Items.Add(New MyList(t.Name, t.ItemData))
                Next

                ' Setting SelectedIndex and Tag can raise control events. The lock makes this
                ' file's handlers ignore anything fired during the copy.
                CanvasIsLock = True

                FilePanelSubtitle(ToIndex).SelectedIndex = FilePanelSubtitle(FromIndex).SelectedIndex
                FilePanelAudio(ToIndex).SelectedIndex = FilePanelAudio(FromIndex).SelectedIndex
                FilePanelSubtitle(ToIndex).Tag = FilePanelSubtitle(FromIndex).Tag
                ' The title control's Tag is kept equal to its combo's Tag in both rows.
                FilePanelSubtitleTitle(ToIndex).Tag = FilePanelSubtitle(FromIndex).Tag
                FilePanelAudio(ToIndex).Tag = FilePanelAudio(FromIndex).Tag
                FilePanelAudioTitle(ToIndex).Tag = FilePanelAudio(FromIndex).Tag
                CanvasIsLock = False

                ' Second half of the swap: the values saved from the target row now go into the
                ' source row.
                FilePanelScreenShot(FromIndex).BackgroundImage = ToScreenShot
                FilePanelScreenShot(FromIndex).Image = ToScreenShotImage
                FilePanelTitle(FromIndex).Text = ToTitleText
                FilePanelInfo(FromIndex).Text = ToInfoText
                FilePanelData(FromIndex).Text = ToData
                FilePanelSelect(FromIndex).Checked = ToSelected
                FilePanelStatus(FromIndex).Text = ToStatusText
                EditedTag(FromIndex, ToEditedTag)
                FilePanelEditButton(FromIndex).Image = ToEditImage

                FilePanelSubtitle(FromIndex).Items.Clear()
                For Each t As MyList In SubtitleFocusList.Items
                    FilePanelSubtitle(FromIndex).Items.Add(New MyList(t.Name, t.ItemData))
                Next

                FilePanelAudio(FromIndex).Items.Clear()
                For Each t As MyList In AudioFocusList.Items
                    FilePanelAudio(FromIndex).Items.Add(New MyList(t.Name, t.ItemData))
                Next

                CanvasIsLock = True

                FilePanelSubtitle(FromIndex).SelectedIndex = SubtitleFocusList.SelectedIndex
                FilePanelAudio(FromIndex).SelectedIndex = AudioFocusList.SelectedIndex
                FilePanelSubtitle(FromIndex).Tag = SubtitleFocusList.Tag
                FilePanelSubtitleTitle(FromIndex).Tag = SubtitleFocusList.Tag
                FilePanelAudio(FromIndex).Tag = AudioFocusList.Tag
                FilePanelAudioTitle(FromIndex).Tag = AudioFocusList.Tag
                ' Both rows are repainted while the lock is still held, before FixRowIndex runs.
                ' FixRowIndex is reached only when the swap completed.
                FilePanelRow(FromIndex).Refresh()
                FilePanelRow(ToIndex).Refresh()
                CanvasIsLock = False

                FixRowIndex()
            End If

            HostPanelName.Tag = CanvasStatus.List_Idle
        Catch ex As Exception
            ' The log text puts the exception message directly before "Move(2,5) failed!", with no
            ' separator, for a swap of rows 2 and 5.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & "Move(" & FromIndex.ToString & "," & ToIndex.ToString & ") failed!", LogsSection.ErrorMsg)
            HostPanelName.Tag = CanvasStatus.List_Idle
        End Try
    End Sub

    Private Sub FilePanelRemove_MouseEnter(sender As System.Object, e As System.EventArgs)
        ' The Tag is range-tested with Val but indexed with CInt. With 4 rows, a stale button
        ' tagged "4" exits here before any indexing.
        If CanvasIsLock Or Count() = 0 Or Val(CStr(sender.Tag)) > (Count() - 1) Then Exit Sub
        Try
            ShowMouseHover(CInt(sender.Tag))
            FilePanelRemove(CInt(sender.Tag)).Image = My.Resources.row_remove_hover
        Catch ex As Exception
            LogsForm_Add(ex.Message & "FilePanelRemove_MouseEnter(" & sender.Tag & "), count=" & Count().ToString() & " failed!", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FilePanelRemove_MouseLeave(sender As System.Object, e As System.EventArgs)
        If CanvasIsLock Then Exit Sub
        Try
            ' The tag is checked against the remove-button collection's own size, so the plain
            ' image is restored only if that button still exists.
            If (FilePanelRemove.Count - 1) >= Val(CStr(sender.Tag)) Then
                FilePanelRemove(CInt(sender.Tag)).Image = My.Resources.row_remove
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "FilePanelRemove_MouseLeave(" & sender.tag & "), count=" & Count().ToString() & " failed!", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FilePanelRemove_Click(sender As System.Object, e As System.EventArgs)
        If CanvasIsLock Then Exit Sub
        ' The tag is passed straight to Remove, with no range test in this handler.
        Remove(CInt(sender.tag))
    End Sub

    Private Sub FilePanelMoveDown_MouseEnter(sender As System.Object, e As System.EventArgs)
        If CanvasIsLock Then Exit Sub
        Try
            ' With one row or none there is nowhere to move, so the button gets the default cursor
            ' and no hover image. Otherwise it shows a hand cursor and the hover image.
            If FilePanelRow.Count <= 1 Then
                FilePanelMoveDown(CInt(sender.Tag)).Cursor = Cursors.Default
                Exit Sub
            End If

            ShowMouseHover(CInt(sender.Tag))
            FilePanelMoveDown(CInt(sender.Tag)).Cursor = Cursors.Hand
            FilePanelMoveDown(CInt(sender.Tag)).Image = My.Resources.row_move_down_hover
        Catch ex As Exception
            LogsForm_Add(ex.Message & "FilePanelMoveDown_MouseEnter(" & sender.Tag & "), count=" & Count().ToString() & " failed!", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FilePanelMoveDown_MouseLeave(sender As System.Object, e As System.EventArgs)
        If CanvasIsLock Then Exit Sub
        Try
            ' The same one-row rule applies on leave: the cursor is reset, and the plain image is
            ' restored only when there are at least two rows.
            If FilePanelRow.Count <= 1 Then
                FilePanelMoveDown(CInt(sender.Tag)).Cursor = Cursors.Default
                Exit Sub
            End If

            FilePanelMoveDown(CInt(sender.Tag)).Image = My.Resources.row_move_down
        Catch ex As Exception
            LogsForm_Add(ex.Message & "FilePanelMoveDown_MouseLeave(" & sender.tag & "), count=" & Count().ToString() & " failed!", LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
