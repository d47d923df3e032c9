' Handles mouse activity on the rows of a file list: move-up and move-down buttons, hover
' highlighting, border painting, and clicks on a row's info, image, title and body. Every handler
' reads the row index from the sender's Tag and uses it to index parallel per-row control
' collections such as FilePanelRow, FilePanelMoveUp and FilePanelStatus. Most handlers exit at
' once while CanvasIsLock is True. Hover state goes through ShowMouseHover, which resets every
' other row and then highlights one row, or clears all rows when given -1. Exceptions are caught
' and passed to LogsForm_Add under ErrorMsg.
Partial Public Class FileListControl

#Region "Row Appearance"

#End Region

#Region " Mouse Click Control"
    ''' <summary>
    ''' The row index comes from the button's Tag through Val, so a Tag of "3" moves row 3 to
    ''' position 4 and then selects row 4.
    ''' </summary>
    Private Sub FilePanelMoveDown_Click(sender As Object, e As EventArgs)

        If CanvasIsLock = True Then Exit Sub

        Try


            ' The order is SelectAll(-1), then Move, then SelectRow on the destination index, so
            ' the selection is set only after the move.
            SelectAll(-1)

            Move(CInt(Val(sender.Tag)), CInt(Val(sender.Tag) + 1))
            SelectRow(CInt(Val(sender.Tag) + 1), False)

        Catch ex As Exception
            ' The empty-string joins add no separators, so the message, Tag and Count run together
            ' in the log.
            LogsForm_Add(ex.Message & "" & sender.Tag & "" & Count.ToString & "", LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' With more than one row, this re-highlights the row through ShowMouseHover and then swaps in
    ''' the hover image. With a single row, only the background is made transparent.
    ''' </summary>
    Private Sub FilePanelMoveUp_MouseEnter(sender As Object, e As EventArgs)
        If CanvasIsLock = True Then Exit Sub
        Try
            If FilePanelRow.Count > 1 Then
                Me.ShowMouseHover(sender.Tag)
                FilePanelMoveUp.Item(sender.Tag).Image = My.Resources.row_move_up_hover
            Else
                FilePanelMoveUp.Item(sender.Tag).BackColor = Color.Transparent
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "" & sender.Tag & "" & Count.ToString & "", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the plain move-up image but does not call ShowMouseHover, so the row keeps its
    ''' highlight.
    ''' </summary>
    Private Sub FilePanelMoveUp_MouseLeave(sender As Object, e As EventArgs)
        If CanvasIsLock = True Then Exit Sub
        Try
            If FilePanelRow.Count > 1 Then
                FilePanelMoveUp.Item(sender.Tag).Image = My.Resources.row_move_up
            Else
                FilePanelMoveUp.Item(sender.Tag).BackColor = Color.Transparent
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "" & sender.Tag & "" & Count.ToString & "", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the move-down handler: a Tag of "3" moves row 3 to position 2 and then selects row
    ''' 2.
    ''' </summary>
    Private Sub FilePanelMoveUp_Click(sender As Object, e As EventArgs)

        If CanvasIsLock = True Then Exit Sub

        Try


            SelectAll(-1)

            Move(CInt(Val(sender.Tag)), CInt(Val(sender.Tag) - 1))
            SelectRow(CInt(Val(sender.Tag) - 1), False)

        Catch ex As Exception
            LogsForm_Add(ex.Message & "" & sender.Tag & "" & Count.ToString & "", LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region

#Region " Mouse Over Row"
    Public Sub ShowMouseHover(RowIndex As Integer)
        ' VB's Or does not short-circuit, so all three conditions are evaluated even when the
        ' canvas is locked.
        If CanvasIsLock Or HostPanelName.Tag = CanvasStatus.List_Busy Or Me.Count() = 0 Then Exit Sub
        ' Only the upper bound is checked, so -1 gets through and clears every row.
        If RowIndex > Me.Count - 1 Then Exit Sub

        'Remove background from all rows
        Dim RowCount, i As Integer
        Dim RowStatus As String
        Try
            ' The loop is bounded by FilePanelRow.Count, while the guard above uses Me.Count.
            ' Every parallel collection indexed by i must hold at least this many items.
            RowCount = FilePanelRow.Count - 1
            For i = 0 To RowCount

                If RowIndex <> i Then

                    ' Checked rows keep their background, so the hover reset does not wipe out the
                    ' selection colour.
                    If FilePanelSelect.Item(i).Checked = False Then
                        FilePanelRow.Item(i).BackColor = RowBackColor
                    End If

                    RowStatus = FilePanelStatus.Item(i).Text

                    ' The first status text that matches wins. A status matching none of the four
                    ' CellStyle entries leaves the row's image unchanged.
                    Select Case True
                        Case RowStatus = CellStyle(0) 'Hold
                            FilePanelScreenShot.Item(i).Image = Nothing
                        Case RowStatus = CellStyle(2) 'Done
                            FilePanelScreenShot.Item(i).Image = My.Resources.row_status_done
                        Case RowStatus = CellStyle(3) 'Error
                            FilePanelScreenShot.Item(i).Image = My.Resources.row_status_error
                        Case RowStatus = CellStyle(1) 'Running
                            FilePanelScreenShot.Item(i).Image = Nothing
                    End Select

                    ' Rows that are not hovered lose their move and edit icons but keep the remove
                    ' icon.
                    FilePanelMoveDown.Item(i).Image = Nothing
                    FilePanelMoveUp.Item(i).Image = Nothing

                    FilePanelRemove.Item(i).Image = My.Resources.row_remove

                    FilePanelEditTitle.Item(i).Image = Nothing

                End If
            Next
            'Add background for row == rowIndex
            If RowIndex <> -1 Then
                ' The hovered row shows the play sign whatever its status. The loop restores the
                ' status image once another row is hovered or -1 is passed.
                FilePanelRow.Item(RowIndex).BackColor = RowBackColorHover
                FilePanelScreenShot.Item(RowIndex).Image = My.Resources.row_play_sign
                FilePanelRemove.Item(RowIndex).Image = My.Resources.row_remove

                ' Move buttons are shown only when there is more than one row.
                If FilePanelRow.Count > 1 Then
                    FilePanelMoveDown.Item(RowIndex).BackColor = Color.Transparent
                    FilePanelMoveUp.Item(RowIndex).BackColor = Color.Transparent
                    FilePanelMoveDown.Item(RowIndex).Image = My.Resources.row_move_down
                    FilePanelMoveUp.Item(RowIndex).Image = My.Resources.row_move_up
                End If
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "" & RowIndex.ToString & "", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Row_MouseEnter(sender As Object, e As EventArgs)
        If CanvasIsLock Or HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub
        ShowMouseHover(CInt(Val(sender.Tag)))
    End Sub

    ''' <summary>
    ''' MouseLeave also fires when the pointer moves from the row onto one of its child controls.
    ''' The cursor is converted to the row's client coordinates to tell a real exit from that case.
    ''' </summary>
    Private Sub Row_MouseLeave(sender As Object, e As EventArgs)
        If CanvasIsLock = True Then Exit Sub
        Try
            Dim RowRectangle As Rectangle
            RowRectangle = FilePanelRow.Item(CInt(Val(sender.Tag))).ClientRectangle


            ' For a 200x40 row, a cursor at client point (50,10) keeps the highlight, while one at
            ' (-5,10) clears every row.
            If Not RowRectangle.Contains(FilePanelRow.Item(CInt(Val(sender.Tag))).PointToClient(Control.MousePosition)) Then
                Me.ShowMouseHover(-1)
            Else
                '(0) It mean the main panel still have mouse on it
                Me.ShowMouseHover(CInt(Val(sender.Tag)))
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "" & sender.Tag & "" & Count.ToString & "", LogsSection.ErrorMsg)
        End Try

    End Sub

#End Region

#Region "Row Paint"

    Public Sub Row_Paint(sender As Object, e As PaintEventArgs)
        Try


            ' A border is drawn only when RowBorderSize is positive and the host panel is idle.
            If RowBorderSize > 0 And HostPanelName.Tag = CanvasStatus.List_Idle Then

                If FilePanelSelect.Item(sender.Tag).Checked = False Then

                    Using BorderPen As New SolidBrush(RowBorderColor), RowPen As New Pen(BorderPen, RowBorderSize)
                        ' The pen stroke is centred on the rectangle edge, so it is inset by half
                        ' the width and shrunk by the full width. With width 4 on a 200x40 row,
                        ' the rectangle is at (2,2) and 196x36, and the stroke spans 0 to 200.
                        e.Graphics.DrawRectangle(RowPen, RowBorderSize \ 2, RowBorderSize \ 2, sender.Width - RowBorderSize, sender.height - RowBorderSize)
                    End Using
                Else

                    ' Checked rows draw their border in RowBackColorSelected instead of
                    ' RowBorderColor.
                    Using BorderPen As New SolidBrush(RowBackColorSelected), RowPen As New Pen(BorderPen, RowBorderSize)
                        e.Graphics.DrawRectangle(RowPen, RowBorderSize \ 2, RowBorderSize \ 2, sender.Width - RowBorderSize, sender.height - RowBorderSize)
                    End Using

                End If
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "" & sender.Tag & "" & Count.ToString & "", LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

#Region " Information Row"

    Private Sub FilePanelInfo_Click(sender As Object, e As EventArgs)
        If CanvasIsLock = True Then Exit Sub
        ' The event is raised even when there is only one row; only the ShowRenameBox(-1, False)
        ' call depends on the count.
        If Me.Count > 1 Then ShowRenameBox(-1, False)
        RaiseEvent FileInfo_Click(sender, e)
    End Sub

    Private Sub FilePanelInfo_MouseEnter(sender As Object, e As EventArgs)
        If CanvasIsLock = True Then Exit Sub
    End Sub

    Private Sub FilePanelInfo_MouseLeave(sender As Object, e As EventArgs)
        If CanvasIsLock = True Then Exit Sub
        ' Resets the info text colour to RowInfo. The matching MouseEnter handler changes nothing.
        FilePanelInfo.Item(sender.Tag).ForeColor = RowInfo
    End Sub
#End Region


    Private Sub FilePanelRow_Click(sender As Object, e As MouseEventArgs)

        If CanvasIsLock = True Then Exit Sub
        Try

            ' If this row's title textbox is open, the label is shown again and ShowRenameBox is
            ' called before the row is selected.
            If Me.FilePanelTitleTextBox(sender.Tag).Visible = True Then
                RenameTitleVisible = True
                FilePanelTitle.Item(sender.Tag).Visible = True
                FilePanelTitleTextBox.Item(sender.Tag).Visible = False
                ShowRenameBox(sender.Tag, False)
            End If

            SelectRow(sender.Tag, MultiSelect)

            ' MultiSelect is cleared right after use, so it affects this one click only.
            MultiSelect = False

            RaiseEvent FileRow_Click(sender, e)
        Catch ex As Exception
            LogsForm_Add(ex.Message & "" & sender.Tag & "" & Count.ToString & "", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FilePanelScreenShot_Click(sender As Object, e As EventArgs)
        If CanvasIsLock = True Then Exit Sub
        If Me.Count > 1 Then ShowRenameBox(-1, False)
        RaiseEvent FileImage_Click(sender, e)
    End Sub

    Private Sub FilePanelTitle_Click(sender As Object, e As EventArgs)
        If CanvasIsLock = True Then Exit Sub
        ' Unlike the info and image clicks, this passes the row's own index with True.
        ShowRenameBox(sender.Tag, True)
    End Sub

End Class
