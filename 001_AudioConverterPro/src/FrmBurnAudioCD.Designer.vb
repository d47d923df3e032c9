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
        Me.Label_Drive = New System.Windows.Forms.Label()
        Me.ComboBox_Drive = New System.Windows.Forms.ComboBox()
        Me.ListView_Tracks = New System.Windows.Forms.ListView()
        Me.ColumnHeader_Number = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader_Title = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader_Path = New System.Windows.Forms.ColumnHeader()
        Me.Button_Add = New System.Windows.Forms.Button()
        Me.Button_RemoveAll = New System.Windows.Forms.Button()
        Me.Button_Up = New System.Windows.Forms.Button()
        Me.Button_Down = New System.Windows.Forms.Button()
        Me.Label_Capacity = New System.Windows.Forms.Label()
        Me.Button_Back = New System.Windows.Forms.Button()
        Me.Button_Burn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_Drive
        '
        Me.Label_Drive.Location = New System.Drawing.Point(12, 15)
        Me.Label_Drive.Name = "Label_Drive"
        Me.Label_Drive.Size = New System.Drawing.Size(110, 20)
        Me.Label_Drive.Text = "Disc recorder"
        Me.Label_Drive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox_Drive
        '
        Me.ComboBox_Drive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Drive.Location = New System.Drawing.Point(128, 14)
        Me.ComboBox_Drive.Name = "ComboBox_Drive"
        Me.ComboBox_Drive.Size = New System.Drawing.Size(300, 23)
        Me.ComboBox_Drive.TabIndex = 0
        '
        'ListView_Tracks
        '
        Me.ListView_Tracks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Tracks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader_Number, Me.ColumnHeader_Title, Me.ColumnHeader_Path})
        Me.ListView_Tracks.FullRowSelect = True
        Me.ListView_Tracks.HideSelection = False
        Me.ListView_Tracks.Location = New System.Drawing.Point(12, 48)
        Me.ListView_Tracks.MultiSelect = False
        Me.ListView_Tracks.Name = "ListView_Tracks"
        Me.ListView_Tracks.Size = New System.Drawing.Size(560, 300)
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
        Me.ColumnHeader_Title.Width = 220
        '
        'ColumnHeader_Path
        '
        Me.ColumnHeader_Path.Text = "Path"
        Me.ColumnHeader_Path.Width = 280
        '
        'Button_Add
        '
        Me.Button_Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Add.Location = New System.Drawing.Point(582, 48)
        Me.Button_Add.Name = "Button_Add"
        Me.Button_Add.Size = New System.Drawing.Size(110, 30)
        Me.Button_Add.TabIndex = 2
        Me.Button_Add.Text = "Add"
        '
        'Button_RemoveAll
        '
        Me.Button_RemoveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_RemoveAll.Location = New System.Drawing.Point(582, 84)
        Me.Button_RemoveAll.Name = "Button_RemoveAll"
        Me.Button_RemoveAll.Size = New System.Drawing.Size(110, 30)
        Me.Button_RemoveAll.TabIndex = 3
        Me.Button_RemoveAll.Text = "Remove all"
        '
        'Button_Up
        '
        Me.Button_Up.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Up.Location = New System.Drawing.Point(582, 130)
        Me.Button_Up.Name = "Button_Up"
        Me.Button_Up.Size = New System.Drawing.Size(110, 30)
        Me.Button_Up.TabIndex = 4
        Me.Button_Up.Text = "Move up"
        '
        'Button_Down
        '
        Me.Button_Down.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Down.Location = New System.Drawing.Point(582, 166)
        Me.Button_Down.Name = "Button_Down"
        Me.Button_Down.Size = New System.Drawing.Size(110, 30)
        Me.Button_Down.TabIndex = 5
        Me.Button_Down.Text = "Move down"
        '
        'Label_Capacity
        '
        Me.Label_Capacity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_Capacity.Location = New System.Drawing.Point(12, 358)
        Me.Label_Capacity.Name = "Label_Capacity"
        Me.Label_Capacity.Size = New System.Drawing.Size(300, 20)
        Me.Label_Capacity.Text = "0"
        Me.Label_Capacity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Back
        '
        Me.Button_Back.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Back.Location = New System.Drawing.Point(466, 354)
        Me.Button_Back.Name = "Button_Back"
        Me.Button_Back.Size = New System.Drawing.Size(110, 30)
        Me.Button_Back.TabIndex = 6
        Me.Button_Back.Text = "Back"
        '
        'Button_Burn
        '
        Me.Button_Burn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Burn.Enabled = False
        Me.Button_Burn.Location = New System.Drawing.Point(582, 354)
        Me.Button_Burn.Name = "Button_Burn"
        Me.Button_Burn.Size = New System.Drawing.Size(110, 30)
        Me.Button_Burn.TabIndex = 7
        Me.Button_Burn.Text = "Burn"
        '
        'FrmBurnAudioCD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 396)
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
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "FrmBurnAudioCD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Burn Audio CD"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_Drive As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Drive As System.Windows.Forms.ComboBox
    Friend WithEvents ListView_Tracks As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader_Number As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Title As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Path As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button_Add As System.Windows.Forms.Button
    Friend WithEvents Button_RemoveAll As System.Windows.Forms.Button
    Friend WithEvents Button_Up As System.Windows.Forms.Button
    Friend WithEvents Button_Down As System.Windows.Forms.Button
    Friend WithEvents Label_Capacity As System.Windows.Forms.Label
    Friend WithEvents Button_Back As System.Windows.Forms.Button
    Friend WithEvents Button_Burn As System.Windows.Forms.Button
End Class
