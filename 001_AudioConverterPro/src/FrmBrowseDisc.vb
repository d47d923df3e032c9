''' <summary>
''' Shows a dialog that lets the user pick a source: one button per optical drive, plus buttons to
''' browse for a folder or open an ISO file. On load, the form counts the CD-ROM drives and
''' MakeDriveList turns each drive into a button through AddItem, followed by the Browse and ISO
''' buttons. Every button's Click goes to FlowLayoutPanel_Childs_Click. That handler reads the
''' button's Tag, fills the public SelectedPath field and closes the form, so callers read
''' SelectedPath after ShowDialog returns. Errors in any step are logged through
''' MainModule.LogsForm_Add rather than thrown.
''' </summary>
Public Class FrmBrowseDisc
    Public SelectedPath As String = ""

    ''' <summary>
    ''' The form disposes itself only when the close reason is UserClosing; other close reasons
    ''' leave disposal to the caller.
    ''' </summary>
    Private Sub FrmBrowseDisc_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If e.CloseReason = CloseReason.UserClosing Then
            Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Escape cancels the dialog. Note that KeyDown reaches the form only if the form receives keys
    ''' before its child controls.
    ''' </summary>
    Private Sub FrmBrowseDisc_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
        End If
    End Sub
    Private Sub FrmBrowseDisc_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim DriveList() = IO.DriveInfo.GetDrives()
            Dim QueryDrive = From driveinfo In DriveList
                Where DirectCast(driveinfo, IO.DriveInfo).DriveType = IO.DriveType.CDRom
                Select driveinfo
            ' The count is passed so MakeDriveList builds one button per CD-ROM drive. With two or
            ' more drives, the form is resized and then re-centred on the screen it sits on.
            MakeDriveList(QueryDrive.Count)
            If QueryDrive.Count > 1 Then
                Me.Height = 473
                Me.Height = 273
                CenterForm(Me)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & "FrmBrowseDisc_Load:", LogsSection.ErrorMsg)
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Centres frm in parent's client area, or in the working area of the screen holding frm's
    ''' location when parent is omitted. Integer division floors the offsets. For example, a
    ''' 1920x1040 area with a 600x273 form gives x = 660 and y = 383.
    ''' </summary>
    Private Sub CenterForm(ByVal frm As Form, Optional ByVal parent As Form = Nothing)
        Try
            Dim r As Rectangle
            If parent Is Nothing Then
                r = Screen.FromPoint(frm.Location).WorkingArea
            Else
                r = parent.RectangleToScreen(parent.ClientRectangle)
            End If

            Dim x As Integer = r.Left + (r.Width - frm.Width) \ 2
            Dim y As Integer = r.Top + (r.Height - frm.Height) \ 2
            frm.Location = New Point(x, y)

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "CenterForm:", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Re-queries the drives and walks the first TotalDrive CD-ROM entries by index. The call's
    ''' third argument becomes the button Tag, and the second becomes the visible label.
    ''' </summary>
    Private Sub MakeDriveList(ByVal TotalDrive As Integer)
        Dim ItemID As String
        Dim LastDrive As Integer
        Dim indx As Integer
        Try
            Dim DriveList() = IO.DriveInfo.GetDrives()
            Dim QueryDrive = From driveinfo In DriveList
                Where DirectCast(driveinfo, IO.DriveInfo).DriveType = IO.DriveType.CDRom
                Select driveinfo
            ItemID = ""
            LastDrive = TotalDrive - 1
            For indx = 0 To LastDrive
                ' A ready drive gets a label made of the drive letter and its volume label, and
                ' its Tag is the drive root name. A drive with no disc gets a grey icon and an
                ' empty Tag.
                If QueryDrive(indx).IsReady Then
                    ItemID = "D" & QueryDrive(indx).Name.Substring(0, 2) & "VCD" & QueryDrive(indx).VolumeLabel
                    AddItem(MediaTools.ReplaceImageColor(My.Resources.form_disc, Color.Black, SkinColors.Color_ButtonIcon, 50), ItemID, QueryDrive(indx).Name, Color.Transparent)
                Else
                    ItemID = "D" & QueryDrive(indx).Name.Substring(0, 2) & Nothing & My.Resources.GlobalString.FrmBrowseDisc_MakeDriveList_NoDisc
                    AddItem(MediaTools.ReplaceImageColor(My.Resources.form_disc_nodisc, Color.Black, Color.DarkGray, 50), ItemID, "", Color.Transparent)
                End If
            Next
            ' The Browse and ISO buttons always follow the drive buttons. Their Tags are the fixed
            ' keys that the click handler tests for.
            AddItem(MediaTools.ReplaceImageColor(My.Resources.form_folder, Color.Black, SkinColors.Color_ButtonIcon, 50), My.Resources.GlobalString.FrmBrowseDisc_MakeDriveList_Browse, "Browse", Color.Transparent)
            AddItem(MediaTools.ReplaceImageColor(My.Resources.form_iso_file, Color.Black, SkinColors.Color_ButtonIcon, 50), My.Resources.GlobalString.FrmBrowseDisc_MakeDriveList_ISOFile, "ISO", Color.Transparent)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            MainModule.LogsForm_Add(ex.Message & "MakeDriveList:", MainModule.LogsSection.ErrorMsg)
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds one flat 140x105 button with the icon above the text and adds it to the flow panel.
    ''' DoEvents lets each button paint while the list is still being built.
    ''' </summary>
    Private Sub AddItem(ByVal Image As Image, ByVal Label As String, ByVal ItemID As String, ByVal BackColor As Color)
        Try
            Dim NewButton As New Button
            With NewButton
                .Size = New Size(140, 105)
                .FlatStyle = FlatStyle.Flat
                .FlatAppearance.BorderSize = 0
                .BackColor = BackColor
                ' Labels longer than 18 characters are cut and given an ellipsis. A 25-character
                ' label, for example, becomes 18 characters plus "...", which is 21 in total.
                If Len(Label) > 18 Then
                    Label = Microsoft.VisualBasic.Left(Label, 18) & "..."
                End If
                .Text = Label
                .ImageAlign = ContentAlignment.TopCenter
                .Image = Image
                .Tag = ItemID
                .Padding = New Padding(0, 10, 0, 0)
                .TextAlign = ContentAlignment.BottomCenter
                .TextImageRelation = TextImageRelation.Overlay
                AddHandler NewButton.Click, AddressOf FlowLayoutPanel_Childs_Click
                FlowLayoutPanel_Found.Controls.Add(NewButton)
            End With
            FlowLayoutPanel_Found.Refresh()
            My.Application.DoEvents()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            MainModule.LogsForm_Add(ex.Message & "FrmBrowseDisc_AddItem", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FlowLayoutPanel_Childs_Click(sender As Object, e As EventArgs)
        Try
            ' The Tag is read late-bound from sender, so any control wired to this handler must
            ' expose a Tag property.
            Dim ItemID As Object = sender.Tag
            If ItemID = "Browse" Then
                Dim FolderBrowserDialog As New FolderBrowserDialog
                With FolderBrowserDialog
                    .ShowNewFolderButton = False
                    If My.Computer.FileSystem.DirectoryExists(My.Settings.History_OpenFolder) = True Then
                        .SelectedPath = My.Settings.History_OpenFolder
                    Else
                        .SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyVideos)
                    End If
                    .Description = My.Resources.GlobalString.FrmBrowseDisc_FlowLayoutPanel_Childs_Click_ChooseDVDFolder
                    Try
                        ' AllowToAddFile is cleared while the folder dialog is open and set back
                        ' to True only when the user accepts it. After a cancel, it stays False.
                        MainModule.AllowToAddFile = False
                        If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                            MainModule.AllowToAddFile = True
                            SelectedPath = .SelectedPath
                            My.Settings.History_OpenDisc = .SelectedPath
                            My.Settings.History_OpenFolder = .SelectedPath
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        MainModule.LogsForm_Add(ex.Message & "FlowLayoutPanel_Childs_Click_Folder:", MainModule.LogsSection.ErrorMsg)
                    End Try
                    ' The form returns OK even if the folder dialog was cancelled, in which case
                    ' SelectedPath keeps its earlier value. Callers should therefore check
                    ' SelectedPath rather than rely on the result alone.
                    DialogResult = Windows.Forms.DialogResult.OK
                    Close()
                End With
            ElseIf ItemID = "ISO" Then
                Dim OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog
                With OpenFileDialog1
                    If My.Computer.FileSystem.DirectoryExists(My.Settings.History_OpenFolder) = True Then
                        .InitialDirectory = My.Settings.History_OpenFolder
                    Else
                        .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyVideos)
                    End If
                    .Filter = "ISO (*.iso)|*.iso"
                    .FilterIndex = 1
                    .FileName = ""
                    .RestoreDirectory = True
                    .Multiselect = False
                    .CheckPathExists = True
                    .CheckFileExists = True
                    .ReadOnlyChecked = False
                    .Title = My.Resources.GlobalString.FrmBrowseDisc_FlowLayoutPanel_Childs_Click_Open
                    ' This dialog is shown without an owner, unlike the folder dialog. Only the
                    ' ISO file's own directory is saved back to History_OpenFolder.
                    If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        SelectedPath = Trim(OpenFileDialog1.FileName)
                        My.Settings.History_OpenFolder = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
                    End If
                End With
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                ' Any other Tag is a drive root name, or an empty string for a drive without a
                ' disc, and it is returned as is.
                SelectedPath = CStr(sender.Tag)
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & "FlowLayoutPanel_Childs_Click:", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub
  
End Class
