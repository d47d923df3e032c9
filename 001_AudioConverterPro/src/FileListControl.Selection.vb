' Handles row selection for the file list: mouse clicks, selecting or clearing all rows, keyboard
' navigation, removing checked rows and counting them. Each row's FilePanelSelect checkbox holds
' its selected state, and CurrentSelectedRow remembers the last row touched so that Up and Down
' can move from it. Keyboard moves always clear the selection with SelectAll(-1) first and then
' select one row through SelectRow, which toggles rather than sets. Changes are refused while the
' host panel's Tag is List_Busy, or while the canvas is locked or the rename box is shown. Errors
' are passed to MainModule.LogsForm_Add instead of being thrown.
Partial Public Class FileListControl

    'Title Rename

    'Row color

#Region "ListViewRow Header"

    'Row is clicked
    Public Sub SelectRow(ByVal [Index] As Integer, ByVal MultiSelect As Boolean)

        'if its busy don't let the listview be modified
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub

        Try

            ' In single-select mode every checked row is first unchecked, given back RowBackColor,
            ' has its move arrows cleared and gets the remove image again, so only the row toggled
            ' below stays checked.
            If Not MultiSelect Then
                'unselect all rows and reset backcolor
                For i = 0 To FilePanelRow.Count - 1
                    'checkbox
                    If FilePanelSelect(i).Checked = True Then
                        FilePanelSelect(i).Checked = False
                        FilePanelRow(i).BackColor = RowBackColor
                        'cross
                        FilePanelMoveDown(i).Image = Nothing
                        FilePanelMoveUp(i).Image = Nothing
                        FilePanelRemove(i).Image = My.Resources.row_remove
                        FilePanelRow(i).Refresh()
                    End If
                Next i

                CurrentSelectedRow = 0
            End If

            ' An Index of -1 only clears the rows, and SelectAll(-1) depends on this. An index
            ' past the last row is ignored without any message.
            If [Index] = -1 Then Exit Sub

            If [Index] > FilePanelRow.Count - 1 Then Exit Sub

            ' This toggles the row instead of setting it. In multi-select mode a second click on a
            ' checked row unchecks it. In single-select mode the loop above has already unchecked
            ' it, so it always ends up checked.
            If FilePanelSelect([Index]).Checked = True Then
                FilePanelSelect([Index]).Checked = False
            Else
                FilePanelSelect([Index]).Checked = True
            End If

            FilePanelRow([Index]).Refresh()

            'cross
            FilePanelMoveDown([Index]).Image = Nothing
            FilePanelMoveUp([Index]).Image = Nothing
            FilePanelRemove([Index]).Image = My.Resources.row_remove

            ' The row is recorded here even when the toggle has just unchecked it.
            CurrentSelectedRow = [Index]

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " [Index: " & [Index].ToString & ", MultiSelect: " & MultiSelect.ToString & " , Total: " & FilePanelRow.Count.ToString & "]", LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Sub SelectAll(ByVal [index] As Integer)
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub

        If Count() > 1 Then ShowRenameBox(-1, False)

        Try

            If [index] = -1 Then

                'Unselect all and reset backcolor
                SelectRow(-1, False)

            Else
                Dim totalrows As Integer
                Dim counter1 As Integer

                'total rows
                totalrows = FilePanelRow.Count
                counter1 = 0

                ' Rows that are already checked are skipped, because calling SelectRow on them
                ' would toggle them off. Passing True keeps the rows that were checked earlier.
                While counter1 < totalrows

                    If Not FilePanelSelect(counter1).Checked Then SelectRow(counter1, True)

                    counter1 += 1
                End While

            End If
            'Current selected row
            CurrentSelectedRow = 0

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " [Index: " & index.ToString & "]", LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Sub WhenKeyPressed(ByVal KeyCode As System.Windows.Forms.KeyEventArgs)
        If CanvasIsLock Or RenameTitleVisible Then Exit Sub

        Try

            'multiple select?
            MultiSelect = KeyCode.Control

            'press up keyboard
            Dim currentrow As Integer
            Dim up_point2 As Point

            'press down keyboard
            Dim down_currentrow As Integer
            Dim down_point2 As Point

            'press home / end keyboard
            Dim home_point As Point
            Dim totalrows As Integer
            Dim end_point As Point

            If KeyCode.KeyCode = Keys.Escape Then
                SelectAll(-1)
                ShowRenameBox(-1, False)
            End If

            ' The current row is read before SelectAll(-1), because that call resets
            ' CurrentSelectedRow to 0. At row 0 the same row is selected again.
            If KeyCode.KeyCode = Keys.Up And FilePanelRow.Count > 1 Then

                currentrow = CurrentSelectedRow

                SelectAll(-1)

                If currentrow <= FilePanelRow.Count - 1 And currentrow > 0 Then
                    Me.SelectRow(currentrow - 1, False)
                Else
                    'we are already at the first row
                    Me.SelectRow(currentrow, False)
                End If

                'GET ROW HEIGHT AND ADD ROW DISTANCE AND MULTIPLY BY CURRENT ROW
                up_point2.Y = ((Me.FilePanelRow(currentrow).Height + RowDistance) * (currentrow - 1))
                HostPanelName.AutoScrollPosition = up_point2 'panel y offset from screen
                HostPanelName.Refresh()

            End If

            If KeyCode.KeyCode = Keys.Down And FilePanelRow.Count > 1 Then

                down_currentrow = CurrentSelectedRow

                'do not move down again if we are already at the last row
                If down_currentrow < FilePanelRow.Count - 1 Then
                    SelectAll(-1)
                    Me.SelectRow(down_currentrow + 1, False)
                End If

                'GET ROW HEIGHT AND ADD ROW DISTANCE AND MULTIPLY BY CURRENT ROW
                down_point2.Y = ((Me.FilePanelRow(down_currentrow).Height + RowDistance) * (down_currentrow + 1))
                HostPanelName.AutoScrollPosition = down_point2 'panel y offset from screen
                HostPanelName.Refresh()

            End If

            If KeyCode.KeyCode = Keys.Home And FilePanelRow.Count > 1 Then
                SelectAll(-1)
                SelectRow(0, False)

                home_point.Y = 0
                HostPanelName.AutoScrollPosition = home_point
            End If

            If KeyCode.KeyCode = Keys.End And FilePanelRow.Count > 1 Then
                totalrows = FilePanelRow.Count - 1

                SelectAll(-1)
                SelectRow(FilePanelRow.Count - 1, False)

                ' For example, with 10 rows, totalrows is 9, so with a row height of 40 and a
                ' RowDistance of 5 the result is 45*10 = 450.
                end_point.Y = ((Me.FilePanelRow(totalrows).Height + RowDistance) * (totalrows + 1))
                HostPanelName.AutoScrollPosition = end_point
            End If

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " [KeyCode: " & KeyCode.ToString & "]", LogsSection.ErrorMsg)
        End Try
    End Sub

    'Remove selected row
    Public Sub RemoveSelected()
        Try

            Dim currentrow As Integer

            currentrow = FilePanelRow.Count - 1

            ' The loop runs from the last index down to 0. This way the indices still to be
            ' checked stay the same if Remove shortens the list.
            For [indexrow] = currentrow To 0 Step -1

                If Selected([indexrow]) = True Then
                    Remove(FilePanelRow([indexrow]).Tag)
                    ' DoEvents lets the window handle its pending messages between removals.
                    My.Application.DoEvents()
                End If

            Next

            ' Afterwards the selection is cleared and CurrentSelectedRow goes back to 0.
            SelectAll(-1)

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " (RaiseClickInternal)", LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Function GetTotalSelected() As Integer
        Try
            Dim counter, listcount, counterselected As Integer

            counter = 0

            ' The count walks indices 0 to Count()-1 through Selected, and any failure is logged
            ' and gives 0.
            listcount = Count() - 1

            For counterselected = 0 To listcount
                If Selected(counterselected) Then
                    counter += 1
                End If
            Next

            Return counter

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " (GetTotalSelected)", LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function
#End Region

End Class
