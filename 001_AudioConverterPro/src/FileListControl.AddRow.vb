' Builds one new row of the file list: a bordered row panel split into a docked thumbnail column,
' a filling centre column and a docked button column, plus the title, info, subtitle and audio
' pickers, hidden data and status boxes, and move, remove and edit buttons. Every per-row
' collection gets exactly one new element per call, and all are indexed by the same Row taken from
' FilePanelRow. The collections therefore have to stay equal in length. Each control's Tag holds
' that index, so the shared handlers can map a sender back to its row. HostPanelName.Tag is the
' busy flag for the whole list, and FileRow_Changed is raised once the row exists.
Imports System.IO

Partial Public Class FileListControl
    Public Sub Add(ByVal Title As String, ByVal FileInfo As String, ByVal SubtitleList As String, ByVal SubtitleListID As String, _
                   ByVal AudioList As String, ByVal AudioListID As String, ByVal ThumbnailImage As Image, ByVal FileData As String)
        ' Stays Nothing and is passed as the event args of FileRow_Changed at the end.
        Dim e As MouseEventArgs
        ' A call made while another Add holds the busy flag returns at once, adds nothing and
        ' raises no event. This includes a call coming from the DoEvents below.
        If HostPanelName.Tag = CanvasStatus.List_Busy Then Exit Sub

        Try
            ' Set before any collection grows. Both the normal end and the Catch set it back to
            ' List_Idle.
            HostPanelName.Tag = CanvasStatus.List_Busy
            Dim Row As Integer = 0
            FilePanelRow.Add()
            ' The new row is the last element, so the first file is Row 0. Every sibling
            ' collection below is indexed with this same value.
            Row = FilePanelRow.Count - 1
            With FilePanelRow(Row)
                ' Rows are stacked by hand: row 0 sits at RowDistance, and each later row sits
                ' RowHeight + RowDistance below the previous one. With RowHeight 100 and
                ' RowDistance 5 the tops are 5, 110, 215.
                If Row <> 0 Then
                    .Top = ((FilePanelRow(Row - 1).Top) + RowHeight) + RowDistance
                Else
                    .Top = RowDistance
                End If
                .Left = RowLeft
                ' The row fills the host minus RowLeft on both sides, and keeps another 17 pixels
                ' clear while the vertical scrollbar shows. An 800-wide host with RowLeft 10 gives
                ' 780, or 763 with the scrollbar.
                If Not HostPanelName.VerticalScroll.Visible Then
                    .Width = HostPanelName.Width - (RowLeft * 2)
                Else
                    .Width = HostPanelName.Width - (RowLeft * 2) - 17
                End If
                .Height = RowHeight
                .Tag = Row
                .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                .BackColor = RowBackColor
                ' Every part is built hidden. Only the three columns and the row are made visible
                ' at the end, after the children are in place.
                .Visible = False
                .Padding = New Padding(RowBorderSize)
                AddHandler .Click, AddressOf FilePanelRow_Click
                .BorderStyle = BorderStyle.None
                AddHandler .MouseEnter, AddressOf Row_MouseEnter : AddHandler .MouseLeave, AddressOf Row_MouseLeave
                AddHandler .Paint, AddressOf Row_Paint
            End With

            ' The thumbnail column; its width ImageWidth matches the screenshot box docked inside
            ' it.
            FilePanelLeftSide.Add()
            With FilePanelLeftSide(Row)
                .Visible = False
                .BackColor = Color.Black
                .Width = ImageWidth
                .Tag = Row
                .BorderStyle = BorderStyle.None
                AddHandler .MouseEnter, AddressOf Row_MouseEnter : AddHandler .MouseLeave, AddressOf Row_MouseLeave
                AddHandler .Click, AddressOf FilePanelRow_Click
            End With
            FilePanelRow(Row).Controls.Add(FilePanelLeftSide(Row))
            FilePanelLeftSide(Row).Dock = DockStyle.Left

            FilePanelRightSide.Add()
            With FilePanelRightSide(Row)
                .Visible = False
                ' The button column is 150 wide. The edit button docks into its left 110 pixels,
                ' and the 40-pixel move and remove buttons sit at Left 150 - 40 = 110.
                .Width = 150
                .Tag = Row
                .BorderStyle = BorderStyle.None
                .BackColor = Color.Transparent
                AddHandler .Click, AddressOf FilePanelRow_Click
                AddHandler .MouseEnter, AddressOf Row_MouseEnter : AddHandler .MouseLeave, AddressOf Row_MouseLeave
            End With
            FilePanelRow(Row).Controls.Add(FilePanelRightSide(Row))
            FilePanelRightSide(Row).Dock = DockStyle.Right

            FilePanelCenterSide.Add()
            With FilePanelCenterSide(Row)
                .BorderStyle = BorderStyle.None
                .Tag = Row
                .BackColor = Color.Transparent
                .Left = FilePanelLeftSide(Row).Width
                Dim CenterPadding As New Padding
                CenterPadding.Left = 7
                .Padding = CenterPadding
                AddHandler .Click, AddressOf FilePanelRow_Click
                .BringToFront()
                .Dock = DockStyle.Fill
                AddHandler .MouseEnter, AddressOf Row_MouseEnter : AddHandler .MouseLeave, AddressOf Row_MouseLeave
                .Visible = False
            End With
            FilePanelRow(Row).Controls.Add(FilePanelCenterSide(Row))
            ' In front once it has a parent, so the fill is laid out after the docked sides.
            FilePanelCenterSide(Row).BringToFront()

            ' A hidden multiline box that keeps this row's FileData string alongside the visible
            ' controls.
            FilePanelData.Add()
            With FilePanelData(Row)
                .WordWrap = False
                .ScrollBars = ScrollBars.Both
                .Multiline = True
                .Visible = False
                .Left = 0
                .Width = 150
                .Height = RowHeight
                .Top = RowHeight - 5
                .Tag = Row
                .Text = FileData
            End With
            FilePanelRow(Row).Controls.Add(FilePanelData(Row))

            ' A hidden 13x13 check control in the row's corner, created unchecked.
            FilePanelSelect.Add()
            With FilePanelSelect(Row)
                .Height = 13
                .Top = 0
                .Left = 0
                .Width = 13
                .Tag = Row
                .Checked = False
                .Visible = False
            End With
            FilePanelRow(Row).Controls.Add(FilePanelSelect(Row))

            ' A hidden status box for this row, created with the text 0.
            FilePanelStatus.Add()
            With FilePanelStatus(Row)
                .Width = 13
                .Height = 13
                .Top = 10
                .Left = 0
                .Tag = Row
                .Text = 0
                .Visible = False
            End With
            FilePanelRow(Row).Controls.Add(FilePanelStatus(Row))

            FilePanelScreenShot.Add()
            FilePanelScreenShot(Row).Height = ImageHeight
            FilePanelScreenShot(Row).Tag = Row
            FilePanelScreenShot(Row).Width = ImageWidth
            FilePanelScreenShot(Row).Top = ImageTop
            FilePanelScreenShot(Row).Left = ImageLeft
            FilePanelScreenShot(Row).SizeMode = PictureBoxSizeMode.CenterImage
            FilePanelScreenShot(Row).BorderStyle = BorderStyle.None
            FilePanelScreenShot(Row).Image = Nothing
            FilePanelScreenShot(Row).BackColor = Color.Black
            FilePanelScreenShot(Row).BackgroundImageLayout = ImageLayout.Zoom
            ' The thumbnail is drawn as a zoomed background image, with no foreground image set.
            FilePanelScreenShot(Row).BackgroundImage = ThumbnailImage
            FilePanelScreenShot(Row).Dock = DockStyle.Fill
            ' Clicking the thumbnail goes to its own handler rather than the row click handler
            ' that the other parts share.
            AddHandler FilePanelScreenShot(Row).Click, AddressOf FilePanelScreenShot_Click
            FilePanelScreenShot(Row).Cursor = Cursors.Hand
            AddHandler FilePanelScreenShot(Row).MouseEnter, AddressOf Row_MouseEnter
            FilePanelLeftSide(Row).Controls.Add(FilePanelScreenShot(Row))

            ' A hidden marker image in the thumbnail column's top-left corner that also carries
            ' the thumbnail as its background.
            FilePanelEditedTag.Add()
            With FilePanelEditedTag(Row)
                .Top = 0
                .Left = 0
                .Visible = False
                .SizeMode = PictureBoxSizeMode.AutoSize
                .Image = My.Resources.row_edited_tag
                .BorderStyle = BorderStyle.None
                .BackColor = Color.Transparent
                .BackgroundImageLayout = ImageLayout.Center
                .BackgroundImage = ThumbnailImage
                .Tag = Row
                .BringToFront()
                ' Pending window messages are handled here mid-build; the busy flag set above
                ' turns any nested Add away.
                My.Application.DoEvents()
            End With
            FilePanelLeftSide(Row).Controls.Add(FilePanelEditedTag(Row))

            FilePanelTitle.Add()
            With FilePanelTitle(Row)
                ' Shows only the file name with a lower-cased extension, so clips\Movie.MKV
                ' becomes Movie.mkv.
                .Text = Path.GetFileNameWithoutExtension(Title) & LCase(Path.GetExtension(Title))
                .AutoEllipsis = True
                .Tag = Row
                .Height = 25 ' Enough to show letter "p" or "g" and avoid automatinc font collipsing of ellipsis "..."
                .Font = New System.Drawing.Font("Segoe UI ", 12, FontStyle.Regular)
                .ForeColor = RowTitleColor
                Dim TitlePadding As New Padding
                TitlePadding.Right = 15
                .Padding = TitlePadding
                AddHandler .DoubleClick, AddressOf FilePanelTitle_Click
                AddHandler .MouseEnter, AddressOf FilePanelTitle_MouseEnter
                AddHandler .MouseLeave, AddressOf FilePanelTitle_MouseLeave
                AddHandler .SizeChanged, AddressOf FilePanelTitle_SizeChanged
                .Dock = DockStyle.Top
                .SendToBack()
            End With
            FilePanelCenterSide(Row).Controls.Add(FilePanelTitle(Row))

            FilePanelEditTitle.Add()
            With FilePanelEditTitle(Row)
                .BorderStyle = BorderStyle.None
                .Width = 25
                .Height = 24
                .Cursor = Cursors.Hand
                .BackColor = Color.Transparent
                .Visible = False
                .Tag = Row
                .SizeMode = PictureBoxSizeMode.CenterImage
                .Image = Nothing
                .Top = FilePanelTitle(Row).Top
                ' Placed at the centre column's right edge as measured now, level with the title.
                .Left = FilePanelCenterSide(Row).Width
                AddHandler .Click, AddressOf FilePanelTitle_Click
                AddHandler .MouseEnter, AddressOf FilePanelTitle_MouseEnter
            End With
            FilePanelCenterSide(Row).Controls.Add(FilePanelEditTitle(Row))

            ' The info label is docked to the top and sized to its text, under the same Dock Top
            ' scheme as the title.
            FilePanelInfo.Add()
            With FilePanelInfo(Row)
                .Text = FileInfo
                .Font = New System.Drawing.Font("Verdana", 8, FontStyle.Regular)
                .AutoSize = True
                .Tag = Row
                Dim InfoPadding As New Padding()
                InfoPadding.Left = 3
                InfoPadding.Top = 3
                .Padding = InfoPadding
                .Cursor = Cursors.Hand
                .Dock = DockStyle.Top
                AddHandler .Click, AddressOf FilePanelInfo_Click
                AddHandler .MouseEnter, AddressOf FilePanelInfo_MouseEnter
                AddHandler .MouseLeave, AddressOf FilePanelInfo_MouseLeave
            End With
            FilePanelCenterSide(Row).Controls.Add(FilePanelInfo(Row))
            FilePanelInfo(Row).ForeColor = RowInfo

            ' The name and id lists arrive as delimited strings and are split into parallel
            ' arrays, where item i pairs with id i.
            Dim SubtitleNames() As String, SubtitleIDs() As String
            Dim AudioNames() As String, AudioIDs() As String
            FilePanelSubtitle.Add()
            With FilePanelSubtitle(Row)
                .Tag = Row
                .FlatStyle = FlatStyle.Flat
                .Left = 12
                .Font = New System.Drawing.Font("Verdana", 9, FontStyle.Regular)
                .Width = 100
                .Visible = False ' Showed depending on activiy
                ' The bottom of the combo sits 10 pixels above the screenshot's bottom edge. With
                ' ImageTop 5, ImageHeight 90 and a 21-high combo, Top is 64, and its caption goes
                ' 16 higher at 48.
                .Top = FilePanelScreenShot(Row).Top + FilePanelScreenShot(Row).Height - .Height - 10
                .DropDownStyle = ComboBoxStyle.DropDownList
                .BackColor = RowSubtitle_BackColor
                .ForeColor = RowSubtitle_ForeColor
                ' Pickers created while the canvas is locked start disabled.
                .Enabled = Not CanvasIsLock
                .TabStop = False
                AddHandler .SelectedIndexChanged, AddressOf FilePanelSubtitle_SelectedIndexChanged
                FilePanelCenterSide(Row).Controls.Add(FilePanelSubtitle(Row))
                .Items.Clear()
                ' The audio names are split here too and read only in the audio loop below.
                SubtitleNames = Split(SubtitleList, ArraySeparator, -1, CompareMethod.Text)
                AudioNames = Split(AudioList, ArraySeparatorID, -1, CompareMethod.Text)
                SubtitleIDs = Split(SubtitleListID, ArraySeparatorID, -1, CompareMethod.Text)
                Dim SelectedSubtitle As Integer = 0
                For Each Item As String In SubtitleNames
                    If Trim(Item) <> "" Then
                        ' Items.Count before the Add equals the new item's index, which keeps each
                        ' name paired with the id at the same position. If there are fewer ids
                        ' than names, the index throws and the Catch logs the error.
                        .Items.Add(New MyList(Item, SubtitleIDs(.Items.Count).ToString))
                        ' When the id after the one just used equals ItemNA, the next item's index
                        ' becomes the selection. For names A|B| with IDs(2) = ItemNA: after B the
                        ' count is 2, so SelectedSubtitle is 2. The trailing blank then becomes
                        ' item 2 and is selected.
                        If .Items.Count < SubtitleIDs.Length AndAlso SubtitleIDs(.Items.Count).ToString = ItemNA Then
                            SelectedSubtitle = .Items.Count
                        End If
                    ' A blank name is kept as an empty entry only once two or more items exist.
                    ' Blanks in the first two places are dropped.
                    ElseIf .Items.Count > 1 Then
                        .Items.Add(New MyList("", SubtitleIDs(.Items.Count).ToString))
                    End If
                Next
                ' An index that lies past the end falls back to the first item. With no items at
                ' all (a DVD title without subtitles), nothing is selected.
                If SelectedSubtitle <= .Items.Count - 1 Then
                    ' SelectedIndexChanged is already attached at this point, so making this
                    ' selection raises it.
                    .SelectedIndex = SelectedSubtitle
                ElseIf .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With

            FilePanelSubtitleTitle.Add()
            With FilePanelSubtitleTitle(Row)
                .Text = My.Resources.GlobalString.FileListControl_Add_Subtitles
                .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
                .Top = FilePanelSubtitle(Row).Top - 16
                .Left = FilePanelSubtitle(Row).Left - 2
                .AutoSize = True
                .Tag = Row
                .ForeColor = RowSubtitleTitle_ForeColor
                .Visible = False
            End With
            FilePanelCenterSide(Row).Controls.Add(FilePanelSubtitleTitle(Row))

            FilePanelAudio.Add()
            With FilePanelAudio(Row)
                .Items.Clear()
                ' Audio ids are matched to non-blank names by the current item count, the same way
                ' as the subtitle ids.
                AudioIDs = Split(AudioListID, ArraySeparator, -1, CompareMethod.Text)
                For Each Item As String In AudioNames
                    If Trim(Item) <> "" Then
                        ' Only non-blank audio names are added. With none, the "Browse..." entry
                        ' below is item 0.
                        .Items.Add(New MyList(Item, AudioIDs(.Items.Count).ToString))
                    End If
                Next
                ' The entry FrmMain's audio handler opens its file picker for; added tracks go before it.
                .Items.Add(New MyList("Browse...", AudioTrack_Remove))
                ' Picks the first track, or "Browse..." when no track was added. This happens
                ' before SelectedIndexChanged is attached, so no event fires.
                .SelectedIndex = 0
                .DropDownStyle = ComboBoxStyle.DropDownList
                .Tag = Row
                .FlatStyle = FlatStyle.Flat
                .Top = FilePanelScreenShot(Row).Top + FilePanelScreenShot(Row).Height - .Height - 10
                ' The audio picker starts 35 pixels past the subtitle picker's width, at 135. It
                ' moves under the subtitle slot when there are no subtitle ids.
                .Left = FilePanelSubtitle(Row).Width + 35
                .Font = New System.Drawing.Font("Microsoft Sans Serif", 9, FontStyle.Regular)
                .Width = 100
                .ForeColor = RowAudio_ForeColor
                .Enabled = Not CanvasIsLock
                .TabStop = False
                .BackColor = RowAudio_BackColor
                AddHandler .SelectedIndexChanged, AddressOf FilePanelAudio_SelectedIndexChanged
                FilePanelCenterSide(Row).Controls.Add(FilePanelAudio(Row))
                ' Hides the audio picker for this ItemNA case; the visibility step near the end
                ' decides again from AudioListID.
                If AudioListID = ItemNA Then
                    .Visible = False
                End If
            End With

            FilePanelAudioTitle.Add()
            With FilePanelAudioTitle(Row)
                .Text = My.Resources.GlobalString.FileListControl_Add_Audio
                .Font = New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Regular)
                .Top = FilePanelAudio(Row).Top - 16
                .Left = FilePanelAudio(Row).Left - 2
                .AutoSize = True
                .Tag = Row
                .ForeColor = RowAudioTitle_ForeColor
            End With
            FilePanelCenterSide(Row).Controls.Add(FilePanelAudioTitle(Row))
            FilePanelAudioTitle(Row).Visible = False

            FilePanelTitleTextBox.Add()
            With FilePanelTitleTextBox(Row)
                .Visible = False
                .Top = 0
                .Left = 0
                ' Sized to the centre column now, then anchored left and right so it keeps
                ' stretching with the column.
                .Width = FilePanelCenterSide(Row).Width
                .ForeColor = RowTitleTextBox_ForeColor
                .BorderStyle = BorderStyle.FixedSingle
                .BackColor = RowTitleTextBox_BackColor
                .Text = ""
                .Font = New System.Drawing.Font("Verdana", 12, FontStyle.Regular)
                .Tag = Row
                AddHandler .KeyDown, AddressOf FilePanelTitleTextBox_KeyDown : AddHandler .KeyPress, AddressOf FilePanelTitleTextBox_KeyPress
                AddHandler .LostFocus, AddressOf FilePanelTitleTextBox_LostFocus
            End With
            FilePanelCenterSide(Row).Controls.Add(FilePanelTitleTextBox(Row))
            FilePanelTitleTextBox(Row).Anchor = AnchorStyles.Left Or AnchorStyles.Right

            ' FilePanelRightSide Children
            FilePanelMoveDown.Add()
            With FilePanelMoveDown(Row)
                .Width = 40
                .Height = 30
                ' Sits 3 pixels above the column's bottom and stays there through the Bottom/Right
                ' anchor. With a 100-high column, Top is 67.
                .Top = FilePanelRightSide(Row).Height - FilePanelMoveDown(Row).Height - 3
                .Left = FilePanelRightSide(Row).Width - FilePanelMoveDown(Row).Width
                .Tag = Row
                .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
                AddHandler .MouseEnter, AddressOf FilePanelMoveDown_MouseEnter
                AddHandler .MouseLeave, AddressOf FilePanelMoveDown_MouseLeave
                .SizeMode = PictureBoxSizeMode.CenterImage
                .Image = Nothing
                .Cursor = Cursors.Hand
                AddHandler .Click, AddressOf FilePanelMoveDown_Click
            End With
            FilePanelRightSide(Row).Controls.Add(FilePanelMoveDown(Row))

            FilePanelMoveUp.Add()
            With FilePanelMoveUp(Row)
                .Width = 40
                .Height = 30
                ' Placed 25 pixels higher than the move-down button. With a 100-high column, Top
                ' is 45.
                .Top = FilePanelRightSide(Row).Height - FilePanelMoveDown(Row).Height - 25
                .Left = FilePanelRightSide(Row).Width - FilePanelMoveUp(Row).Width
                .Tag = Row
                AddHandler .MouseEnter, AddressOf FilePanelMoveUp_MouseEnter
                AddHandler .MouseLeave, AddressOf FilePanelMoveUp_MouseLeave
                .Cursor = Cursors.Hand
                AddHandler .Click, AddressOf FilePanelMoveUp_Click
                .Image = Nothing
                .SizeMode = PictureBoxSizeMode.CenterImage
            End With
            FilePanelRightSide(Row).Controls.Add(FilePanelMoveUp(Row))
            FilePanelMoveUp(Row).Anchor = AnchorStyles.Bottom Or AnchorStyles.Right

            FilePanelEditButton.Add()
            With FilePanelEditButton(Row)
                ' Docked into the left 110 of the column's 150 pixels, beside the 40-wide buttons.
                .Width = 110
                .Top = 0
                .Dock = DockStyle.Left
                .Cursor = Cursors.Hand
                .FlatStyle = FlatStyle.Flat
                .FlatAppearance.MouseOverBackColor = RowEdit_MouseOver
                .ForeColor = RowEdit_ForeColor
                .BackColor = RowEdit_BackColor
                .FlatAppearance.BorderSize = 0
                .Tag = Row
                .TextImageRelation = TextImageRelation.ImageAboveText
                .Enabled = Not CanvasIsLock
                AddHandler .Click, AddressOf FilePanelEditButton_Click
                .Text = My.Resources.GlobalString.FileList_Trim
                .Font = New System.Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                .TextAlign = ContentAlignment.BottomCenter
                .ImageAlign = ContentAlignment.MiddleCenter
                .Image = My.Resources.edit_trim
                AddHandler .MouseEnter, AddressOf FilePanelEditButton_MouseEnter
            End With
            FilePanelRightSide(Row).Controls.Add(FilePanelEditButton(Row))

            FilePanelRemove.Add()
            With FilePanelRemove(Row)
                .Width = 40
                .Height = 30
                ' Anchored to the top-right corner, 4 pixels down, in the same 40-pixel strip as
                ' the move buttons.
                .Left = FilePanelRightSide(Row).Width - FilePanelRemove(Row).Width
                .Top = 4
                .Tag = Row
                AddHandler .MouseEnter, AddressOf FilePanelRemove_MouseEnter : AddHandler .MouseLeave, AddressOf FilePanelRemove_MouseLeave
                FilePanelRightSide(Row).Controls.Add(FilePanelRemove(Row))
                .Anchor = AnchorStyles.Top Or AnchorStyles.Right
                .Image = Nothing
                .Cursor = Cursors.Hand
                .SizeMode = PictureBoxSizeMode.CenterImage
                AddHandler .Click, AddressOf FilePanelRemove_Click
            End With

            ' The columns are shown before the row, and the row is refreshed before it appears.
            FilePanelLeftSide(Row).Visible = True
            FilePanelRightSide(Row).Visible = True
            FilePanelCenterSide(Row).Visible = True
            FilePanelRow(Row).Refresh()
            FilePanelRow(Row).Visible = True
            ' Subtitle picker: hidden for ItemNA, shown with its caption for any other non-empty
            ' id list, and left hidden when the list is empty.
            If SubtitleListID = ItemNA Then
                FilePanelSubtitle(Row).Visible = False
            ElseIf SubtitleListID <> "" Then
                FilePanelSubtitle(Row).Visible = True
                FilePanelSubtitleTitle(Row).Visible = True
            End If
            ' The audio picker and caption show only when audio ids were given; otherwise the
            ' picker is hidden.
            If AudioListID <> "" Then
                FilePanelAudio(Row).Visible = True
                FilePanelAudioTitle(Row).Visible = True
            Else
                FilePanelAudio(Row).Visible = False
            End If
            ' With no subtitle ids, the audio picker and its caption shift left into the free
            ' subtitle slot.
            If SubtitleListID = "" Then
                FilePanelAudio(Row).Left = FilePanelSubtitle(Row).Left
                FilePanelAudioTitle(Row).Left = FilePanelSubtitleTitle(Row).Left
            End If

            Dim ScrollPosition As Point
            ' Scrolls by the full stacked height of all rows so the newest row at the bottom comes
            ' into view. Three 100-high rows with RowDistance 5 give Y = 315.
            ScrollPosition.Y = (FilePanelRow(Row).Height + RowDistance) * FilePanelRow.Count
            HostPanelName.AutoScrollPosition = ScrollPosition
            HostPanelName.Refresh()
            HostPanelName.Tag = CanvasStatus.List_Idle
        Catch ex As Exception
            LogsForm_Add(ex.Message & "FileListControl-Add()", LogsSection.ErrorMsg)
            HostPanelName.Tag = CanvasStatus.List_Idle
        End Try

        ' Runs only once the list holds more than one row.
        If Count() > 1 Then ShowRenameBox(-1, False)
        e = Nothing
        ' Raised after a successful build and after a logged failure alike, but not after the
        ' early busy return.
        RaiseEvent FileRow_Changed(Me, e)

    End Sub

End Class
