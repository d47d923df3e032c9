<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBurnAudioCD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel_Top = New System.Windows.Forms.Panel()
        Me.Button_Setting = New System.Windows.Forms.Button()
        Me.Label_Drive = New System.Windows.Forms.Label()
        Me.ComboBox_Drive = New System.Windows.Forms.ComboBox()
        Me.ListView_Tracks = New System.Windows.Forms.ListView()
        Me.ColumnHeader_Number = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader_Title = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader_Length = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader_Path = New System.Windows.Forms.ColumnHeader()
        Me.PictureBox_Disc = New System.Windows.Forms.PictureBox()
        Me.ProgressBar_Burn = New System.Windows.Forms.ProgressBar()
        Me.Label_Status = New System.Windows.Forms.Label()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.backgroundBurnWorker = New System.ComponentModel.BackgroundWorker()
        Me.Button_Add = New System.Windows.Forms.Button()
        Me.Button_RemoveAll = New System.Windows.Forms.Button()
        Me.Button_Up = New System.Windows.Forms.Button()
        Me.Button_Down = New System.Windows.Forms.Button()
        Me.Label_Capacity = New System.Windows.Forms.Label()
        Me.Button_Back = New System.Windows.Forms.Button()
        Me.Button_Burn = New System.Windows.Forms.Button()
        Me.Panel_Top.SuspendLayout()
        CType(Me.PictureBox_Disc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_Top
        '
        Me.Panel_Top.Controls.Add(Me.Button_Setting)
        Me.Panel_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Top.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Top.Name = "Panel_Top"
        Me.Panel_Top.Size = New System.Drawing.Size(704, 38)
        '
        'Button_Setting
        '
        Me.Button_Setting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Setting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Setting.FlatAppearance.BorderSize = 0
        Me.Button_Setting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Setting.Image = My.Resources.Resources.record_setting
        Me.Button_Setting.Location = New System.Drawing.Point(664, 5)
        Me.Button_Setting.Name = "Button_Setting"
        Me.Button_Setting.Size = New System.Drawing.Size(30, 28)
        Me.Button_Setting.TabIndex = 10
        Me.Button_Setting.UseVisualStyleBackColor = False
        '
        'Label_Drive
        '
        Me.Label_Drive.Location = New System.Drawing.Point(12, 51)
        Me.Label_Drive.Name = "Label_Drive"
        Me.Label_Drive.Size = New System.Drawing.Size(110, 20)
        Me.Label_Drive.Text = "Disc recorder"
        Me.Label_Drive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox_Drive
        '
        Me.ComboBox_Drive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Drive.Location = New System.Drawing.Point(128, 50)
        Me.ComboBox_Drive.Name = "ComboBox_Drive"
        Me.ComboBox_Drive.Size = New System.Drawing.Size(440, 23)
        Me.ComboBox_Drive.TabIndex = 0
        '
        'ListView_Tracks
        '
        Me.ListView_Tracks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Tracks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader_Number, Me.ColumnHeader_Title, Me.ColumnHeader_Length, Me.ColumnHeader_Path})
        Me.ListView_Tracks.FullRowSelect = True
        Me.ListView_Tracks.HideSelection = False
        Me.ListView_Tracks.Location = New System.Drawing.Point(12, 84)
        Me.ListView_Tracks.MultiSelect = False
        Me.ListView_Tracks.Name = "ListView_Tracks"
        Me.ListView_Tracks.Size = New System.Drawing.Size(560, 296)
        Me.ListView_Tracks.TabIndex = 1
        Me.ListView_Tracks.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader_Number
        '
        Me.ColumnHeader_Number.Text = "#"
        Me.ColumnHeader_Number.Width = 40
        '
        'ColumnHeader_Title
        '
        Me.ColumnHeader_Title.Text = "Title"
        Me.ColumnHeader_Title.Width = 200
        '
        'ColumnHeader_Length
        '
        Me.ColumnHeader_Length.Text = "Length"
        Me.ColumnHeader_Length.Width = 80
        '
        'ColumnHeader_Path
        '
        Me.ColumnHeader_Path.Text = "Path"
        Me.ColumnHeader_Path.Width = 230
        '
        'Button_Add
        '
        Me.Button_Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Add.Location = New System.Drawing.Point(582, 84)
        Me.Button_Add.Name = "Button_Add"
        Me.Button_Add.Size = New System.Drawing.Size(110, 30)
        Me.Button_Add.TabIndex = 2
        Me.Button_Add.Text = "Add"
        '
        'Button_RemoveAll
        '
        Me.Button_RemoveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_RemoveAll.Image = My.Resources.Resources.burn_audio_removeall
        Me.Button_RemoveAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_RemoveAll.Location = New System.Drawing.Point(582, 120)
        Me.Button_RemoveAll.Name = "Button_RemoveAll"
        Me.Button_RemoveAll.Size = New System.Drawing.Size(110, 30)
        Me.Button_RemoveAll.TabIndex = 3
        Me.Button_RemoveAll.Text = "Remove all"
        '
        'Button_Up
        '
        Me.Button_Up.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Up.Location = New System.Drawing.Point(582, 166)
        Me.Button_Up.Name = "Button_Up"
        Me.Button_Up.Size = New System.Drawing.Size(110, 30)
        Me.Button_Up.TabIndex = 4
        Me.Button_Up.Text = "Move up"
        '
        'Button_Down
        '
        Me.Button_Down.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Down.Location = New System.Drawing.Point(582, 202)
        Me.Button_Down.Name = "Button_Down"
        Me.Button_Down.Size = New System.Drawing.Size(110, 30)
        Me.Button_Down.TabIndex = 5
        Me.Button_Down.Text = "Move down"
        '
        'Label_Capacity
        '
        Me.Label_Capacity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_Capacity.Location = New System.Drawing.Point(12, 386)
        Me.Label_Capacity.Name = "Label_Capacity"
        Me.Label_Capacity.Size = New System.Drawing.Size(560, 20)
        Me.Label_Capacity.Text = "0"
        Me.Label_Capacity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_Disc
        '
        Me.PictureBox_Disc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_Disc.Image = My.Resources.Resources.burn_audio_disc_idle
        Me.PictureBox_Disc.Location = New System.Drawing.Point(582, 250)
        Me.PictureBox_Disc.Name = "PictureBox_Disc"
        Me.PictureBox_Disc.Size = New System.Drawing.Size(110, 110)
        Me.PictureBox_Disc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Disc.TabStop = False
        '
        'Label_Status
        '
        Me.Label_Status.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_Status.Location = New System.Drawing.Point(12, 408)
        Me.Label_Status.Name = "Label_Status"
        Me.Label_Status.Size = New System.Drawing.Size(330, 20)
        Me.Label_Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar_Burn
        '
        Me.ProgressBar_Burn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar_Burn.Location = New System.Drawing.Point(12, 436)
        Me.ProgressBar_Burn.Name = "ProgressBar_Burn"
        Me.ProgressBar_Burn.Size = New System.Drawing.Size(330, 22)
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Cancel.Enabled = False
        Me.Button_Cancel.Location = New System.Drawing.Point(466, 432)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(110, 30)
        Me.Button_Cancel.TabIndex = 8
        Me.Button_Cancel.Text = "Cancel"
        '
        'backgroundBurnWorker
        '
        Me.backgroundBurnWorker.WorkerReportsProgress = True
        Me.backgroundBurnWorker.WorkerSupportsCancellation = True
        '
        'Button_Back
        '
        Me.Button_Back.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Back.Image = My.Resources.Resources.burn_audio_back
        Me.Button_Back.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Back.Location = New System.Drawing.Point(348, 432)
        Me.Button_Back.Name = "Button_Back"
        Me.Button_Back.Size = New System.Drawing.Size(110, 30)
        Me.Button_Back.TabIndex = 6
        Me.Button_Back.Text = "Back"
        '
        'Button_Burn
        '
        Me.Button_Burn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Burn.Enabled = False
        Me.Button_Burn.Image = My.Resources.Resources.burn
        Me.Button_Burn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Burn.Location = New System.Drawing.Point(582, 432)
        Me.Button_Burn.Name = "Button_Burn"
        Me.Button_Burn.Size = New System.Drawing.Size(110, 30)
        Me.Button_Burn.TabIndex = 7
        Me.Button_Burn.Text = "Burn"
        '
        'FrmBurnAudioCD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 474)
        Me.Controls.Add(Me.Panel_Top)
        Me.Controls.Add(Me.Label_Drive)
        Me.Controls.Add(Me.ComboBox_Drive)
        Me.Controls.Add(Me.ListView_Tracks)
        Me.Controls.Add(Me.Button_Add)
        Me.Controls.Add(Me.Button_RemoveAll)
        Me.Controls.Add(Me.Button_Up)
        Me.Controls.Add(Me.Button_Down)
        Me.Controls.Add(Me.Label_Capacity)
        Me.Controls.Add(Me.Button_Back)
        Me.Controls.Add(Me.Button_Burn)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.PictureBox_Disc)
        Me.Controls.Add(Me.Label_Status)
        Me.Controls.Add(Me.ProgressBar_Burn)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(720, 400)
        Me.Name = "FrmBurnAudioCD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Burn Audio CD"
        Me.Panel_Top.ResumeLayout(False)
        CType(Me.PictureBox_Disc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Top As System.Windows.Forms.Panel
    Friend WithEvents Button_Setting As System.Windows.Forms.Button
    Friend WithEvents Label_Drive As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Drive As System.Windows.Forms.ComboBox
    Friend WithEvents ListView_Tracks As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader_Number As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Title As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Length As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Path As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button_Add As System.Windows.Forms.Button
    Friend WithEvents Button_RemoveAll As System.Windows.Forms.Button
    Friend WithEvents Button_Up As System.Windows.Forms.Button
    Friend WithEvents Button_Down As System.Windows.Forms.Button
    Friend WithEvents Label_Capacity As System.Windows.Forms.Label
    Friend WithEvents Button_Back As System.Windows.Forms.Button
    Friend WithEvents Button_Burn As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox_Disc As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Status As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_Burn As System.Windows.Forms.ProgressBar
    Friend WithEvents backgroundBurnWorker As System.ComponentModel.BackgroundWorker
End Class
