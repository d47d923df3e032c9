Imports System.IO

''' <summary>
''' Lists the file facts and the media info of the file list row FileList_SelectedItemIndex as
''' Property / Value lines. The list is rebuilt each time the window is shown.
''' </summary>
Public Class FrmProperties
    Inherits Form

    Private WithEvents ListView_Info As ListView
    Private WithEvents Button_CopyAll As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        ListView_Info = New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HeaderStyle = ColumnHeaderStyle.Nonclickable}
        ListView_Info.Columns.Add(My.Resources.GlobalString.FrmProperties_AddLine_Property, 150)
        ListView_Info.Columns.Add(My.Resources.GlobalString.FrmProperties_AddLine_Value, 300)
        Button_CopyAll = New Button With {.Dock = DockStyle.Bottom, .Height = 30, .Text = My.Resources.GlobalString.FrmProperties_FrmProperties_Load_CopyAll}
        Controls.Add(ListView_Info)
        Controls.Add(Button_CopyAll)
        ClientSize = New Size(470, 360)
        MaximizeBox = False
        MinimizeBox = False
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = My.Resources.GlobalString.FrmProperties_FrmProperties_Load_Details
    End Sub

    ''' <summary>
    ''' OnVisibleChanged also fires when the window is hidden, but ShowInfo runs only when it
    ''' becomes visible, so hiding leaves the last list in place.
    ''' </summary>
    Protected Overrides Sub OnVisibleChanged(e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Visible Then ShowInfo()
    End Sub

    Private Sub AddLine(Name As String, Value As String)
        ' A blank or whitespace value is shown as the "not available" text, so every row has a
        ' readable second cell.
        If Trim(Value) = "" Then Value = My.Resources.GlobalString.FrmProperties_AddLine_NotAvailable
        ' Each item always gets exactly two cells (property and value), which Button_CopyAll_Click
        ' relies on when it reads SubItems(1).
        ListView_Info.Items.Add(New ListViewItem(New String() {Name, Value}))
    End Sub

    Private Sub ShowInfo()
        ' The list is cleared before the row check, so a selected index outside the file list
        ' leaves the window empty and its title unchanged.
        ListView_Info.Items.Clear()
        Try
            Dim Row As Integer = CInt(FileList_SelectedItemIndex)
            If FileList Is Nothing OrElse Row < 0 OrElse Row >= FileList.Count() Then Exit Sub
            Dim Data As String = FileList.GetFileData(Row)
            Dim SourcePath As String = MediaTools.GetMediaInfo(Data, MediaTools.MediaInfoType.SOURCE_MEDIA_PATH, "")
            Text = FileList.GetTitle(Row)

            ' A source path that names an existing file adds five file-system lines. Any other
            ' path adds only the folder line, with the path as stored.
            If File.Exists(SourcePath) Then
                Dim Info As New FileInfo(SourcePath)
                AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FolderPath, Info.DirectoryName)
                AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Extention, Info.Extension)
                AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Size, MediaTools.RoundObjectSize(MediaTools.BytesConvert(Info.Length)))
                AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_DateCreated, Info.CreationTime.ToString)
                AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_DateModified, Info.LastWriteTime.ToString)
            Else
                AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_FolderPath, SourcePath)
            End If
            ' The media lines come from the row's data string, so they appear whether or not the
            ' source file exists.
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Length, MediaTools.GetMediaInfo(Data, MediaTools.MediaInfoType.LENGTH_TIME_FORMAT, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_Type, MediaTools.GetMediaInfo(Data, MediaTools.MediaInfoType.AUDIO_CODEC, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_SampleRate, MediaTools.GetMediaInfo(Data, MediaTools.MediaInfoType.AUDIO_RATE, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_ShowInfo_BitRate, MediaTools.GetMediaInfo(Data, MediaTools.MediaInfoType.AUDIO_BITRATE, ""))
            AddLine(My.Resources.GlobalString.FrmProperties_Show_AudioChannels_Name_Channels, MediaTools.GetMediaInfo(Data, MediaTools.MediaInfoType.AUDIO_NCH, ""))
        Catch ex As Exception
            ' Lines added before the error stay in the list, and the log entry names this method.
            LogsForm_Add(ex.Message & " (FrmProperties.ShowInfo)", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Button_CopyAll_Click(sender As Object, e As EventArgs) Handles Button_CopyAll.Click
        Dim Lines As New System.Text.StringBuilder
        For Each Item As ListViewItem In ListView_Info.Items
            ' Each copied line is the property and value separated by a tab.
            Lines.AppendLine(Item.Text & vbTab & Item.SubItems(1).Text)
        Next
        ' With an empty list the clipboard is left untouched.
        If Lines.Length > 0 Then Clipboard.SetText(Lines.ToString)
    End Sub
End Class
