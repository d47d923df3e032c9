' Draws a circular progress ring into a PictureBox and manages the per-row controls of the file
' list: row colours, a lock that hides the editing controls, and the audio and subtitle combo
' boxes of each row. Rows are addressed by index into the parallel lists FilePanelRow,
' FilePanelAudio, FilePanelSubtitle and FilePanelEditButton, so one index must mean the same row
' in each. AddAudioTrack and AddSubtitle each keep one named track entry, placed just before a
' marker entry. SelectedAudio and SelectedSubtitle read that choice back as MyList.ItemData.
' Failures are logged through LogsForm_Add rather than thrown to the caller.
Imports System.Drawing.Drawing2D
Partial Public Class FileListControl

    ''' <summary>
    ''' Renders a full ring in RemainProgressColor and overlays the completed part in
    ''' CurrentProgressColor, with the percentage text centred in rect. rect is in PictureBox
    ''' coordinates, because the bitmap is the size of the box.
    ''' </summary>
    Private Sub CircleProgress(ByVal PicBox As PictureBox, ByVal rect As Rectangle, ByVal percentage As Single, ByVal Tickness As Single, ByVal FontName As String, ByVal FontStyle As FontStyle, ByVal FontSize As Single, ByVal ShowPercentSign As Boolean, ByVal FontColor As Brush, ByVal CurrentProgressColor As Color, ByVal RemainProgressColor As Color)
        Try
            Dim locFont As Font
            Dim locLoc As Point
            Dim locSize As SizeF

            Dim locStringX As String
            Dim locPercent As Single

            ' Percent is mapped to degrees, so 25 becomes 90 and 100 becomes a full 360 sweep.
            locPercent = 3.6 * (percentage)
            ' The text keeps the Single's own formatting, so 42.5 with ShowPercentSign shows
            ' "42.5%".
            locStringX = percentage.ToString
            If ShowPercentSign Then
                locStringX = locStringX & "%"
            End If

            Dim outerBitmap As Bitmap = New Bitmap(PicBox.Width, PicBox.Height)
            Dim g As Graphics = Graphics.FromImage(outerBitmap)
            Dim pCurrentProgress As Pen = New Pen(CurrentProgressColor, Tickness)
            Dim pRemainProgress As Pen = New Pen(RemainProgressColor, Tickness)

            g.SmoothingMode = SmoothingMode.AntiAlias

            g.FillRectangle(Brushes.Transparent, 0, 0, PicBox.Width, PicBox.Height)

            ' Both arcs start at -90 degrees, the top of the ring, and sweep clockwise. The
            ' progress arc is drawn second so that it covers the background ring.
            g.DrawArc(pRemainProgress, rect, CSng(-90), CSng(360))
            g.DrawArc(pCurrentProgress, rect, CSng(-90), CSng(locPercent))

            pCurrentProgress.Dispose()
            pRemainProgress.Dispose()


            locFont = New Font(FontName, FontSize, FontStyle)

            locSize = g.MeasureString(locStringX, locFont)        '"اندازه متن
            ' Centres the measured text in rect. Left 10, Width 100 and a text width of 30 give x
            ' = 10 + 50 - 15 = 45.
            locLoc = New Point(CInt(rect.Left + (rect.Width / 2) - (locSize.Width / 2)), CInt(rect.Top + (rect.Height / 2) - (locSize.Height / 2)))
            g.DrawString(locStringX, locFont, FontColor, locLoc)
            locFont.Dispose()
            g.Dispose()

            Dim ImgSize = New Point(10, 10)

            ' The drawing it replaces is released, so each redraw keeps one bitmap.
            Dim LastBitmap As Image = PicBox.Image
            PicBox.Image = outerBitmap
            If LastBitmap IsNot Nothing Then LastBitmap.Dispose()

        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' While locked, each row's edit button and track combos are hidden. The loop runs over
    ''' FilePanelRow, so the three control lists need at least as many entries. A shorter list
    ''' throws, and the exception, logged in the catch, ends the loop partway.
    ''' </summary>
    Public Sub Lock(ByVal Value As Boolean)
        Try

            CanvasIsLock = Value

            ' With more than one row, the rename box is closed through ShowRenameBox with index
            ' -1.
            If Count() > 1 Then
                ShowRenameBox(-1, False)
            End If

            Dim RowListCount As Integer = FilePanelRow.Count - 1
            Dim RowListCount1 As Integer = 0

            While RowListCount1 <= RowListCount
                FilePanelEditButton(RowListCount1).Visible = Not CanvasIsLock
                FilePanelSubtitle(RowListCount1).Visible = Not CanvasIsLock
                FilePanelAudio(RowListCount1).Visible = Not CanvasIsLock

                RowListCount1 += 1
            End While


        Catch ex As Exception
            LogsForm_Add(ex.Message & "(Lock)" & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' An invalid RowIndex is only logged. If setting a valid row fails, the row falls back to
    ''' RowBackColor.
    ''' </summary>
    Public Sub SetRowBackColor(ByVal RowIndex As Integer, ByVal Color As Color)
        Try
            FilePanelRow(RowIndex).BackColor = Color
        Catch ex As Exception
            LogsForm_Add(ex.Message & ":(SetRowBackColor) No Index:" & RowIndex & " from " & Count() & vbCrLf, LogsSection.ErrorMsg)
            If RowIndex >= 0 AndAlso RowIndex < FilePanelRow.Count Then
                FilePanelRow(RowIndex).BackColor = RowBackColor
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns a WidthSize by 1 pixel strip whose colour runs from Color1 at the left to Color2 at
    ''' the right. The caller owns the bitmap. A width of 0 or less makes the Bitmap constructor
    ''' throw, so Nothing is returned.
    ''' </summary>
    Public Function MakePulseColor(ByVal WidthSize As Integer, ByVal Color1 As Color, ByVal Color2 As Color) As Bitmap
        Try

            Dim result As New Bitmap(WidthSize, 1)
            Dim br As New LinearGradientBrush(New PointF(0, 0), New PointF(result.Width, result.Height), Color1, Color2)
            Dim pulseGraphics As Graphics = Graphics.FromImage(result)
            pulseGraphics.FillRectangle(br, New RectangleF(0, 0, result.Width, result.Height))
            pulseGraphics.Dispose()
            br.Dispose()
            Return result
        Catch ex As Exception
            LogsForm_Add(ex.Message & "(MakePulseColor)", LogsSection.ErrorMsg)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' A disabled combo yields "None". So does one with no selection, since index -1 throws and the
    ''' catch returns "None".
    ''' </summary>
    Public Function SelectedAudio(ByVal RowIndex As Integer) As String
        Try
            If FilePanelAudio.Item(RowIndex).Enabled Then
                Return CType(FilePanelAudio(RowIndex).Items.Item(FilePanelAudio.Item(RowIndex).SelectedIndex), MyList).ItemData
            Else
                Return "None"
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & ":(SelectedAudio) No Index:" & RowIndex & " from " & Count() & vbCrLf, LogsSection.ErrorMsg)
            Return "None"
        End Try
    End Function
    Public Sub AudioComboSelectIndex(ByVal RowIndex As Integer, ByVal ComboItemIndex As Integer)
        Try
            ' Only the upper bound is checked. -1 clears the selection, and lower values throw and
            ' are logged.
            If ComboItemIndex <= FilePanelAudio.Item(RowIndex).Items.Count - 1 Then
                FilePanelAudio(RowIndex).SelectedIndex = ComboItemIndex
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & ":(AudioComboSelectIndex) No Index:" & RowIndex & " from " & Count() & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps a single entry tagged AudioTrack_Audio in the row's combo, replaces its name with
    ''' Name, selects it and widens the dropdown to fit.
    ''' </summary>
    Public Sub AddAudioTrack(ByVal RowIndex As Integer, ByVal Name As String)
        Try
            Dim AudioTrackIndex As Integer = -1


            ' The loop does not exit early, so the last AudioTrack_Audio entry is the one removed.
            For IndexAudio As Integer = 0 To FilePanelAudio.Item(RowIndex).Items.Count - 1
                If CType(FilePanelAudio.Item(RowIndex).Items.Item(IndexAudio), MyList).ItemData = AudioTrack_Audio Then
                    AudioTrackIndex = IndexAudio
                End If
            Next

            If AudioTrackIndex <> -1 Then
                FilePanelAudio.Item(RowIndex).Items.RemoveAt(AudioTrackIndex)
                FilePanelAudio.Item(RowIndex).Refresh()
            End If

            Dim ComboIndex As Integer = 0

            ' The new entry goes just before the first AudioTrack_Remove entry. If there is none,
            ' ComboIndex stays 0 and the entry goes to the top.
            For IndexAudio As Integer = 0 To FilePanelAudio.Item(RowIndex).Items.Count - 1
                If CType(FilePanelAudio.Item(RowIndex).Items.Item(IndexAudio), MyList).ItemData = AudioTrack_Remove Then
                    ComboIndex = IndexAudio
                    Exit For
                End If
            Next

            FilePanelAudio.Item(RowIndex).Items.Insert(ComboIndex, New MyList(Name, AudioTrack_Audio))

            Dim WidthSize As Integer = 0

            For IndexAudio As Integer = 0 To FilePanelAudio.Item(RowIndex).Items.Count - 1
                WidthSize = Math.Max(WidthSize, FilePanelAudio.Item(RowIndex).Items.Item(IndexAudio).ToString.Length)
            Next

            If WidthSize > 0 Then
                ' Pixels per character are the rounded font size minus 3. A 9-point font gives 6,
                ' so a longest item of 40 characters makes 240, and 60 characters make 360, which
                ' becomes 350.
                WidthSize = WidthSize * (CInt(FilePanelAudio.Item(RowIndex).Font.Size) - 3)
                If WidthSize > 300 Then
                    WidthSize = 350
                End If
                FilePanelAudio.Item(RowIndex).DropDownWidth = WidthSize
            End If
            FilePanelAudio.Item(RowIndex).Refresh()

            ' Runs after the width update so the inserted entry ends up selected, at the index
            ' where it was inserted.
            FilePanelAudio.Item(RowIndex).SelectedIndex = ComboIndex

        Catch ex As Exception
            ' Unlike the other methods, failures here also show a message box before being logged.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & ":(AddAudioTrack) No Index:" & RowIndex & " from " & Count() & " from " & Name & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Works the same way as AddAudioTrack. It keeps one SubtitleTrack_Subtitle entry, inserted
    ''' just before the first SubtitleTrack_None entry, or at index 0 if there is no such entry.
    ''' </summary>
    Public Sub AddSubtitle(ByVal RowIndex As Integer, ByVal Name As String)
        Try
            Dim SubtitleIndex As Integer = -1
            For IndexSubtitlex As Integer = 0 To FilePanelSubtitle.Item(RowIndex).Items.Count - 1
                If CType(FilePanelSubtitle.Item(RowIndex).Items.Item(IndexSubtitlex), MyList).ItemData = SubtitleTrack_Subtitle Then
                    SubtitleIndex = IndexSubtitlex
                End If
            Next

            If SubtitleIndex <> -1 Then
                FilePanelSubtitle.Item(RowIndex).Items.RemoveAt(SubtitleIndex)
                FilePanelSubtitle.Item(RowIndex).Refresh()
            End If

            Dim ComboIndex As Integer = 0

            For ItemIndex As Integer = 0 To FilePanelSubtitle.Item(RowIndex).Items.Count - 1
                If CType(FilePanelSubtitle.Item(RowIndex).Items.Item(ItemIndex), MyList).ItemData = SubtitleTrack_None Then
                    ComboIndex = ItemIndex
                    Exit For
                End If
            Next

            FilePanelSubtitle.Item(RowIndex).Items.Insert(ComboIndex, New MyList(Name, SubtitleTrack_Subtitle))

            Dim WidthSize As Integer = 0

            For IndexSubtitle As Integer = 0 To FilePanelSubtitle.Item(RowIndex).Items.Count - 1
                WidthSize = Math.Max(WidthSize, FilePanelSubtitle.Item(RowIndex).Items.Item(IndexSubtitle).ToString.Length)
            Next

            If WidthSize > 0 Then
                ' Uses the same width rule as the audio combo: characters times the rounded font
                ' size minus 3, with results over 300 set to 350.
                WidthSize = WidthSize * (CInt(FilePanelSubtitle.Item(RowIndex).Font.Size) - 3)
                If WidthSize > 300 Then
                    WidthSize = 350
                End If
                FilePanelSubtitle.Item(RowIndex).DropDownWidth = WidthSize
            End If
            FilePanelSubtitle.Item(RowIndex).Refresh()

            FilePanelSubtitle.Item(RowIndex).SelectedIndex = ComboIndex

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message & ":(AddSubtitle)" & "  No Index:" & RowIndex & " from " & Count() & " from " & Name & vbCrLf, LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Returns "None" when the combo is disabled, has no selection, or RowIndex is out of range.
    ''' Otherwise it returns the selected entry's ItemData.
    ''' </summary>
    Public Function SelectedSubtitle(ByVal RowIndex As Integer) As String
        Try
            If FilePanelSubtitle.Item(RowIndex).Enabled Then
                Return CType(FilePanelSubtitle.Item(RowIndex).Items.Item(FilePanelSubtitle.Item(RowIndex).SelectedIndex), MyList).ItemData
            Else
                Return "None"
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & ":(SelectedSubtitle)" & "  No Index:" & RowIndex & " from " & Count() & vbCrLf, LogsSection.ErrorMsg)
            Return "None"
        End Try
    End Function

End Class
