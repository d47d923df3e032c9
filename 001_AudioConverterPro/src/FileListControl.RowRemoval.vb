' Removes rows from a panel-based file list, flags rows as edited and reports row count and
' selection state. Each row is a set of parallel per-row control collections (title, info, audio
' and subtitle combos, checkboxes, images and so on), and every removal path must trim all of them
' together so they keep the same count. The host panel's Tag acts as a Busy/Idle flag that makes
' Remove and RemoveAll refuse to run while another removal is in progress. Both removal paths then
' renumber rows with FixRowIndex, reset CurrentSelectedRow to 0 and raise FileRow_Changed.
Partial Public Class FileListControl

    Public Sub Remove(ByVal RowIndex As Integer)

        Dim AudioSelectedItem As Integer, E As MouseEventArgs

        ' Re-entry guard: if a removal is already running, return without touching any collection.
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub
        Try
            HostPanelName.Tag = CanvasStatus.List_Busy
            Me.ShowRenameBox(0, False)
            If RowIndex < Me.FilePanelRow.Count - 1 Then
                ' The rows below RowIndex are shifted up by one, copying contents rather than
                ' moving controls. With Count=4 and RowIndex=1, row 2 is copied into 1 and row 3
                ' into 2, so row 3 becomes a duplicate. When RowIndex is the last row, nothing is
                ' copied.
                For I As Integer = RowIndex To Me.FilePanelRow.Count - 1 - 1
                    If I + 1 <= Me.FilePanelRow.Count - 1 Then
                        Dim SelectedItem As Integer
                        Me.FilePanelScreenShot.Item(I).BackgroundImage = Me.FilePanelScreenShot.Item(I + 1).BackgroundImage
                        Me.FilePanelScreenShot.Item(I).Image = Me.FilePanelScreenShot.Item(I + 1).Image
                        Me.FilePanelTitle.Item(I).Text = Me.FilePanelTitle.Item(I + 1).Text
                        Me.FilePanelInfo.Item(I).Text = Me.FilePanelInfo.Item(I + 1).Text
                        Me.FilePanelData.Item(I).Text = Me.FilePanelData.Item(I + 1).Text
                        ' Selection is carried over from the row below.
                        Me.FilePanelSelect.Item(I).Checked = Me.FilePanelSelect.Item(I + 1).Checked
                        Me.FilePanelStatus.Item(I).Text = Me.FilePanelStatus.Item(I + 1).Text
                        ' Goes through EditedTag rather than setting Visible directly, so the
                        ' overlay image and background are rebuilt for row I.
                        Me.EditedTag(I, Me.FilePanelEditedTag.Item(I + 1).Visible)
                        Me.FilePanelEditButton.Item(I).Text = Me.FilePanelEditButton.Item(I + 1).Text
                        '---------------------------------------------------------
                        'Reordina Subtitle List by new Order
                        '---------------------------------------------------------
                        SelectedItem = Me.FilePanelSubtitle.Item(I + 1).SelectedIndex
                        Me.FilePanelSubtitle.Item(I).Items.Clear()
                        For Each TmpCmObj As MyList In Me.FilePanelSubtitle.Item(I + 1).Items
                            Me.FilePanelSubtitle.Item(I).Items.Add(New MyList(TmpCmObj.Name, TmpCmObj.ItemData))
                        Next
                        Me.FilePanelSubtitle.Item(I).SelectedIndex = SelectedItem
                        '============================================================
                        Me.FilePanelSubtitle.Item(I).Visible = Me.FilePanelSubtitle.Item(I + 1).Visible
                        ' The caption label follows its combo's visibility; the same is done for
                        ' the audio caption below.
                        Me.FilePanelSubtitleTitle.Item(I).Visible = Me.FilePanelSubtitle.Item(I).Visible
                        AudioSelectedItem = Me.FilePanelAudio.Item(I + 1).SelectedIndex
                        Me.FilePanelAudio.Item(I).Items.Clear()
                        For Each TmpCmObj As MyList In Me.FilePanelAudio.Item(I + 1).Items
                            Me.FilePanelAudio.Item(I).Items.Add(New MyList(TmpCmObj.Name, TmpCmObj.ItemData))
                        Next
                        Me.FilePanelAudio.Item(I).SelectedIndex = AudioSelectedItem
                        Me.FilePanelAudio.Item(I).Visible = Me.FilePanelAudio.Item(I + 1).Visible
                        Me.FilePanelAudioTitle.Item(I).Visible = Me.FilePanelAudio.Item(I).Visible
                        Me.FilePanelRow.Item(I).Refresh()
                    End If
                Next
            End If
            ' These calls take no index; by this point the row at RowIndex has been overwritten,
            ' so only the trailing duplicate holds stale data. All twenty-one collections must be
            ' trimmed to keep their counts equal.
            Me.FilePanelTitle.Remove()
            Me.FilePanelTitleTextBox.Remove()
            Me.FilePanelSubtitle.Remove()
            Me.FilePanelSubtitleTitle.Remove()
            Me.FilePanelAudio.Remove()
            Me.FilePanelAudioTitle.Remove()
            Me.FilePanelEditButton.Remove()
            Me.FilePanelInfo.Remove()
            Me.FilePanelMoveUp.Remove()
            Me.FilePanelMoveDown.Remove()
            Me.FilePanelRemove.Remove()
            Me.FilePanelData.Remove()
            Me.FilePanelSelect.Remove()
            Me.FilePanelStatus.Remove()
            Me.FilePanelScreenShot.Remove()
            Me.FilePanelEditedTag.Remove()
            Me.FilePanelEditTitle.Remove()
            Me.FilePanelRightSide.Remove()
            Me.FilePanelLeftSide.Remove()
            Me.FilePanelCenterSide.Remove()
            Me.FilePanelRow.Remove()
            Me.FixRowIndex()
            ' Any previous selection index may now point past the end or at shifted data, so it is
            ' reset.
            Me.CurrentSelectedRow = 0
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Error while removing item row index:" & RowIndex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
        ' The rename box is hidden and listeners are notified only when rows remain. The event
        ' argument is passed unassigned.
        If Me.Count > 0 Then
            ShowRenameBox(-1, False)
            RaiseEvent FileRow_Changed(Me, E)
        End If
        ' This runs outside the Try, so the list returns to Idle even when the removal logged an
        ' exception.
        Me.HostPanelName.Tag = FileListControl.CanvasStatus.List_Idle
        Me.HostPanelName.Refresh()
        E = Nothing
    End Sub

    Public Sub EditedTag(ByVal RowIndex As Integer, ByVal Visibility As Boolean)
        Try
            ' The overlay takes the screenshot's background so the edited marker draws over the
            ' row's thumbnail; hiding it leaves the images in place.
            If Visibility Then
                Me.FilePanelEditedTag.Item(RowIndex).Image = Nothing
                Me.FilePanelEditedTag.Item(RowIndex).BackgroundImage = Me.FilePanelScreenShot.Item(RowIndex).BackgroundImage
                Me.FilePanelEditedTag.Item(RowIndex).Image = My.Resources.row_edited_tag
            End If
            Me.FilePanelEditedTag.Item(RowIndex).Visible = Visibility
            Me.FilePanelEditedTag.Item(RowIndex).Refresh()
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Error while flagging as edited at row index:" & RowIndex.ToString, MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Function IsEdited(ByVal RowIndex As Integer) As Boolean
        ' The edited state is stored only as the tag's visibility; no separate flag exists.
        IsEdited = Me.FilePanelEditedTag.Item(RowIndex).Visible
    End Function

    Public Sub RemoveAll()
        If Me.HostPanelName.Tag = FileListControl.CanvasStatus.List_Busy Then Exit Sub
        ' With nothing to remove, the method returns before raising FileRow_Changed.
        If Me.Count <= 0 Then Exit Sub
        Dim LastRowIndex As Integer
        Try
            HostPanelName.Tag = CanvasStatus.List_Busy
            LastRowIndex = Me.Count - 1
            ' LastRowIndex is just a countdown: the loop runs Count times, and each pass trims one
            ' entry from every collection.
            While (LastRowIndex >= 0)
                Me.FilePanelTitle.Remove()
                Me.FilePanelTitleTextBox.Remove()
                Me.FilePanelSubtitle.Remove()
                Me.FilePanelSubtitleTitle.Remove()
                Me.FilePanelAudio.Remove()
                Me.FilePanelAudioTitle.Remove()
                Me.FilePanelEditButton.Remove()
                Me.FilePanelInfo.Remove()
                Me.FilePanelMoveUp.Remove()
                Me.FilePanelMoveDown.Remove()
                Me.FilePanelRemove.Remove()
                Me.FilePanelData.Remove()
                Me.FilePanelSelect.Remove()
                Me.FilePanelStatus.Remove()
                Me.FilePanelScreenShot.Remove()
                Me.FilePanelEditedTag.Remove()
                Me.FilePanelEditTitle.Remove()
                Me.FilePanelRightSide.Remove()
                Me.FilePanelLeftSide.Remove()
                Me.FilePanelCenterSide.Remove()
                Me.FilePanelRow.Remove()
                LastRowIndex -= 1
            End While
            Me.FixRowIndex()
            Me.CurrentSelectedRow = 0
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Error while removing all items.", MainModule.LogsSection.ErrorMsg)
        End Try
        HostPanelName.Tag = CanvasStatus.List_Idle
        Me.HostPanelName.Refresh()
        ' Unlike Remove, the event fires even when the list is now empty.
        RaiseEvent FileRow_Changed(Me, Nothing)
    End Sub

    Public Sub Enabled(ByVal Value As Boolean)
        Dim BrowseAllRows As Integer, Current As Integer
        Try
            ' The rename box is hidden only when there is more than one row.
            If Me.Count > 1 Then
                ShowRenameBox(-1, False)
            End If
            ' If Count failed and returned -1, the bound is -2 and the loop does not run.
            BrowseAllRows = Me.Count - 1
            Current = 0
            While (Current <= BrowseAllRows)
                Me.FilePanelRow.Item(Current).Enabled = Value
                Current += 1
            End While
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Error while looping rows in order to set Enabled=", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Function Count() As Integer
        Dim Value As Integer
        Try
            Value = Me.FilePanelRow.Count()
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Error while getting number of rows.", MainModule.LogsSection.ErrorMsg)
            ' -1 marks failure, so callers that test Count > 0 treat an error as an empty list.
            Value = -1
        End Try
        Count = Value
    End Function

    Public Function Selected(ByVal RowIndex As Integer) As Boolean
        Try
            Selected = Me.FilePanelSelect.Item(RowIndex).Checked
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Error while getting IsSelected flag at row index:" & RowIndex.ToString, MainModule.LogsSection.ErrorMsg)
            ' Any failure, such as a bad index, is logged and reported as not selected.
            Selected = False
        End Try
    End Function

End Class
