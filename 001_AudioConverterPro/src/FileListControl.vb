' Manages a scrolling list of file rows drawn on one host panel, keeping a separate control
' collection for each visual part of a row: side panels, thumbnail, title label and rename box,
' subtitle and audio combo boxes, edit button, move and remove icons, checkbox and status text.
' The same index refers to the same row in every collection, and each control's Tag holds that
' index as a string, so a handler can find the row a control belongs to. The public events let the
' owner react to clicks, combo selection changes and rename requests. The public color, size and
' pulse fields set the look, the margin fields set the layout, and errors are logged instead of
' being passed to the caller.
Partial Public Class FileListControl

    Public Event FileInfo_Click As EventHandler
    Public Event FileImage_Click As EventHandler
    Public Event FileEdit_Click As EventHandler
    Public Event FileRow_Changed As EventHandler
    Public Event FileRow_Click As MouseEventHandler
    Public Event FileRow_Subtitles_SelectedIndexChanged As EventHandler
    Public Event FileRow_Audio_SelectedIndexChanged As EventHandler
    Public Event FileInfo_ShowRenameBox As FileInfo_ShowRenameBoxEventHandler

    ''' <summary>
    ''' One entry per row. Its Count sets the loop bound in FixRowIndex, so every other part
    ''' collection must have at least as many entries.
    ''' </summary>
    Dim FilePanelRow As ThumbListView_Panel

    Dim FilePanelRightSide As ThumbListView_Panel
    Dim FilePanelLeftSide As ThumbListView_Panel
    Dim FilePanelCenterSide As ThumbListView_Panel

    Dim FilePanelTitle As ThumbListView_Label
    Dim FilePanelScreenShot As ThumbListView_PictureBox
    Dim FilePanelEditedTag As ThumbListView_PictureBox
    Dim FilePanelTitleTextBox As ThumbListView_TextBox
    Dim FilePanelSubtitle As ThumbListView_ComboBox
    Dim FilePanelSubtitleTitle As ThumbListView_Label
    Dim FilePanelAudio As ThumbListView_ComboBox
    Dim FilePanelAudioTitle As ThumbListView_Label
    Dim FilePanelEditButton As ThumbListView_Button
    Dim FilePanelInfo As ThumbListView_Label
    Dim FilePanelMoveUp As ThumbListView_PictureBox
    Dim FilePanelMoveDown As ThumbListView_PictureBox
    Dim FilePanelRemove As ThumbListView_PictureBox
    Dim FilePanelData As ThumbListView_TextBox
    Dim FilePanelSelect As ThumbListView_CheckBox
    Dim FilePanelStatus As ThumbListView_Label
    Dim FilePanelEditTitle As ThumbListView_PictureBox

    ''' <summary>
    ''' Holds the canvas Panel object itself, not a name string. It is the same panel that every
    ''' part collection is built on.
    ''' </summary>
    Dim HostPanelName As System.Windows.Forms.Panel
    Dim RowHeight As Integer = 100

    ''' <summary>
    ''' Pixel margins and gaps for row layout. RowRight and RowTop, both 15, also become the canvas
    ''' auto-scroll margin in the constructor.
    ''' </summary>
    Dim RowLeft As Integer = 15
    Dim RowRight As Integer = 15
    Dim RowTop As Integer = 15
    Dim RowDistance As Integer = 10
    Dim ImageTop As Integer = 0
    Dim ImageLeft As Integer = 0

    Dim CanvasIsLock As Boolean = False
    Dim MultiSelect As Boolean = False
    ''' <summary>
    ''' Starts at row 0 and MultiSelect starts off, so at first a single row is treated as selected.
    ''' </summary>
    Dim CurrentSelectedRow As Integer = 0
    Dim RenameTitleVisible As Boolean = False

    Public RowBackColor As Color
    Public RowBackColorHover As Color
    Public RowBackColorSelected As Color

    Public RowBorderSize As Integer = 0
    Public RowBorderColor As Color

    Public RowTitleColor As Color
    Public RowTitleTextBox_ForeColor As Color
    Public RowTitleTextBox_BackColor As Color

    Public RowInfo As Color

    Public RowSubtitle_BackColor As Color
    Public RowSubtitle_ForeColor As Color
    Public RowSubtitleTitle_ForeColor As Color

    Public RowAudio_BackColor As Color
    Public RowAudio_ForeColor As Color
    Public RowAudioTitle_ForeColor As Color

    Public RowProgress_TextColor As Brush
    Public RowProgress_Current As Color
    Public RowProgress_Remain As Color

    ''' <summary>
    ''' Pulse width and an optional bitmap. The bitmap stays Nothing unless the owner assigns one.
    ''' </summary>
    Public RowPulseColorWidth As Integer
    Public RowPulseColorImage As Bitmap = Nothing
    Public RowEdit_ForeColor As Color
    Public RowEdit_BackColor As Color
    Public RowEdit_MouseOver As Color

    ''' <summary>
    ''' Animation state for the pulse: a level that starts at 1 and a flag for the direction in
    ''' which it moves.
    ''' </summary>
    Public PulseColorIndex As Single = 1
    Public PulseColorDirection As Boolean = False

    ''' <summary>
    ''' Default thumbnail size is 140 by 100 pixels. The height matches the default RowHeight.
    ''' </summary>
    Public ImageWidth As Integer = 140
    Public ImageHeight As Integer = 100

    ''' <summary>
    ''' The colors above are not set here, so the owner has to assign them before rows are styled.
    ''' </summary>
    Public Sub New(CanvasControl As Panel)
        Try
            HostPanelName = CanvasControl
            ' Keeps a 15 by 15 pixel margin beyond the last control when the panel scrolls, so the
            ' bottom row does not touch the edge.
            CanvasControl.SetAutoScrollMargin(RowRight, RowTop)
            ' Every part collection is built on the same canvas, so all rows share one scrolling
            ' surface.
            FilePanelRow = New ThumbListView_Panel(CanvasControl)
            FilePanelRightSide = New ThumbListView_Panel(CanvasControl)
            FilePanelCenterSide = New ThumbListView_Panel(CanvasControl)
            FilePanelLeftSide = New ThumbListView_Panel(CanvasControl)
            FilePanelScreenShot = New ThumbListView_PictureBox(CanvasControl)
            FilePanelEditedTag = New ThumbListView_PictureBox(CanvasControl)
            FilePanelTitle = New ThumbListView_Label(CanvasControl)
            FilePanelTitleTextBox = New ThumbListView_TextBox(CanvasControl)
            FilePanelSubtitle = New ThumbListView_ComboBox(CanvasControl)
            FilePanelSubtitleTitle = New ThumbListView_Label(CanvasControl)
            FilePanelAudio = New ThumbListView_ComboBox(CanvasControl)
            FilePanelAudioTitle = New ThumbListView_Label(CanvasControl)
            FilePanelEditButton = New ThumbListView_Button(CanvasControl)
            FilePanelInfo = New ThumbListView_Label(CanvasControl)
            FilePanelMoveUp = New ThumbListView_PictureBox(CanvasControl)
            FilePanelMoveDown = New ThumbListView_PictureBox(CanvasControl)
            FilePanelRemove = New ThumbListView_PictureBox(CanvasControl)
            FilePanelData = New ThumbListView_TextBox(CanvasControl)
            FilePanelSelect = New ThumbListView_CheckBox(CanvasControl)
            FilePanelEditTitle = New ThumbListView_PictureBox(CanvasControl)
            FilePanelStatus = New ThumbListView_Label(CanvasControl)
        Catch ex As Exception
            ' If any constructor call fails, the error is shown and logged, and every collection
            ' after the failing one stays Nothing.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            MainModule.LogsForm_Add(ex.Message & Module1.bg(Of String)(48979840UI), MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the Tag of every part in every row to that row's current position. For example,
    ''' with three rows the Tags end up as "0", "1" and "2", matching the indexes that event
    ''' handlers look up.
    ''' </summary>
    Private Sub FixRowIndex()
        Try
            For A = 0 To FilePanelRow.Count - 1
                ' The Tag is stored as a string, so readers have to parse it back to an Integer
                ' before using it as an index.
                FilePanelRow(A).Tag = A.ToString
                FilePanelRightSide(A).Tag = A.ToString
                FilePanelLeftSide(A).Tag = A.ToString
                FilePanelCenterSide(A).Tag = A.ToString
                FilePanelScreenShot(A).Tag = A.ToString
                FilePanelTitle(A).Tag = A.ToString
                FilePanelEditedTag(A).Tag = A.ToString
                FilePanelTitleTextBox(A).Tag = A.ToString
                FilePanelSubtitle(A).Tag = A.ToString
                FilePanelSubtitleTitle(A).Tag = A.ToString
                FilePanelAudio(A).Tag = A.ToString
                FilePanelAudioTitle(A).Tag = A.ToString
                FilePanelEditButton(A).Tag = A.ToString
                FilePanelInfo(A).Tag = A.ToString
                FilePanelMoveUp(A).Tag = A.ToString
                FilePanelMoveDown(A).Tag = A.ToString
                FilePanelRemove(A).Tag = A.ToString
                FilePanelData(A).Tag = A.ToString
                FilePanelSelect(A).Tag = A.ToString
                FilePanelEditTitle(A).Tag = A.ToString
                FilePanelStatus(A).Tag = A.ToString
                ' Redraws the row panel once all its parts have their new Tags.
                FilePanelRow(A).Refresh()
            Next
        Catch ex As Exception
            ' If any collection is shorter than FilePanelRow, the indexer throws here. The loop
            ' then stops, the later rows keep their old Tags, and the error is only logged.
            MainModule.LogsForm_Add(ex.Message & Module1.bf(Of String)(3758140462UI), MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
End Class
