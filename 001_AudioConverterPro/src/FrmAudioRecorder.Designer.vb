Partial Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAudioRecorder))
        Me.Panel_Top = New System.Windows.Forms.Panel()
        Me.Label_Back3 = New System.Windows.Forms.Label()
        Me.Button_Open_Recording_ControlPanel = New System.Windows.Forms.Button()
        Me.ComboBox_InputDevices = New System.Windows.Forms.ComboBox()
        Me.Button_Help = New System.Windows.Forms.Button()
        Me.Button_Setting = New System.Windows.Forms.Button()
        Me.Label_Spectrum = New System.Windows.Forms.Label()
        Me.Timer_CheckInputDevices = New System.Windows.Forms.Timer(Me.components)
        Me.ComboBox_InputChannels = New System.Windows.Forms.ComboBox()
        Me.ComboBox_InputFormats = New System.Windows.Forms.ComboBox()
        Me.Button_Stop = New System.Windows.Forms.Button()
        Me.Panel_WaveControl = New System.Windows.Forms.Panel()
        Me.Button_Amplify = New System.Windows.Forms.Button()
        Me.Button_Delete = New System.Windows.Forms.Button()
        Me.Button_Undo = New System.Windows.Forms.Button()
        Me.Button_RemoveSilence = New System.Windows.Forms.Button()
        Me.Button_RemoveSelection = New System.Windows.Forms.Button()
        Me.Button_Copy = New System.Windows.Forms.Button()
        Me.Button_Paste = New System.Windows.Forms.Button()
        Me.Button_SelectAll = New System.Windows.Forms.Button()
        Me.Button_Save = New System.Windows.Forms.Button()
        Me.Label_SelectionStart = New System.Windows.Forms.Label()
        Me.Edit_SelectionEnd = New System.Windows.Forms.MaskedTextBox()
        Me.Label_Player_End = New System.Windows.Forms.Label()
        Me.Label_SelectionEnd = New System.Windows.Forms.Label()
        Me.Edit_SelectionStart = New System.Windows.Forms.MaskedTextBox()
        Me.Label_Player_Start = New System.Windows.Forms.Label()
        Me.Panel_Wave = New System.Windows.Forms.Panel()
        Me.Label_Back2 = New System.Windows.Forms.Label()
        Me.Panel_Black = New System.Windows.Forms.Panel()
        Me.Button_Play = New System.Windows.Forms.Button()
        Me.Timer_Blink = New System.Windows.Forms.Timer(Me.components)
        Me.Button_Rec = New System.Windows.Forms.Button()
        Me.labelVuMeterRight = New System.Windows.Forms.Label()
        Me.Timer_SetupRecorder = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_EnDis = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Reload = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_RefreshWave = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_PlaybackPosition = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_RecorderReady = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_GetStatus = New System.Windows.Forms.Timer(Me.components)
        Me.Label_PlaybackPosition = New System.Windows.Forms.Label()
        Me.labelVuMeterLeft = New System.Windows.Forms.Label()
        Me.CheckBox_DiscardSilence = New System.Windows.Forms.CheckBox()
        Me.Button_Rec_Options = New System.Windows.Forms.Button()
        Me.TrackBar_Volume = New System.Windows.Forms.TrackBar()
        Me.Label_InputDevices = New System.Windows.Forms.Label()
        Me.Label_ChannelVolume = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactSupportMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvlaRixMoreProductMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FeedbackMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckForUpdatesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Record_MenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Record_MenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComboBox_OutputCBR = New System.Windows.Forms.ComboBox()
        Me.Panel_Top.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel_WaveControl.SuspendLayout()
        CType(Me.TrackBar_Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_Top
        '
        Me.Panel_Top.Controls.Add(Me.Button_Help)
        Me.Panel_Top.Controls.Add(Me.Button_Setting)
        Me.Panel_Top.Controls.Add(Me.TrackBar_Volume)
        Me.Panel_Top.Controls.Add(Me.Label_ChannelVolume)
        Me.Panel_Top.Controls.Add(Me.Label_InputDevices)
        Me.Panel_Top.Controls.Add(Me.Label_Back3)
        Me.Panel_Top.Controls.Add(Me.Button_Open_Recording_ControlPanel)
        Me.Panel_Top.Controls.Add(Me.ComboBox_InputDevices)
        Me.Panel_Top.Controls.Add(Me.MenuStrip1)
        Me.Panel_Top.Controls.Add(Me.Label_Back2)
        Me.Panel_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Top.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Top.Name = "Panel_Top"
        Me.Panel_Top.Size = New System.Drawing.Size(673, 105)
        Me.Panel_Top.TabIndex = 101
        '
        'Label_Back3
        '
        Me.Label_Back3.BackColor = System.Drawing.Color.Black
        Me.Label_Back3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Back3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Back3.Location = New System.Drawing.Point(284, 57)
        Me.Label_Back3.Name = "Label_Back3"
        Me.Label_Back3.Size = New System.Drawing.Size(207, 17)
        Me.Label_Back3.TabIndex = 97
        '
        'Button_Open_Recording_ControlPanel
        '
        Me.Button_Open_Recording_ControlPanel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Open_Recording_ControlPanel.Location = New System.Drawing.Point(15, 56)
        Me.Button_Open_Recording_ControlPanel.Name = "Button_Open_Recording_ControlPanel"
        Me.Button_Open_Recording_ControlPanel.Size = New System.Drawing.Size(248, 36)
        Me.Button_Open_Recording_ControlPanel.TabIndex = 96
        Me.Button_Open_Recording_ControlPanel.Text = "Open Recording Control Panel"
        Me.Button_Open_Recording_ControlPanel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Open_Recording_ControlPanel.UseVisualStyleBackColor = True
        '
        'ComboBox_InputDevices
        '
        Me.ComboBox_InputDevices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_InputDevices.Location = New System.Drawing.Point(15, 27)
        Me.ComboBox_InputDevices.Name = "ComboBox_InputDevices"
        Me.ComboBox_InputDevices.Size = New System.Drawing.Size(248, 23)
        Me.ComboBox_InputDevices.TabIndex = 2
        '
        'Button_Help
        '
        Me.Button_Help.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Help.FlatAppearance.BorderSize = 0
        Me.Button_Help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Help.Image = My.Resources.Resources.record_help
        Me.Button_Help.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Help.Location = New System.Drawing.Point(591, 11)
        Me.Button_Help.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Help.Name = "Button_Help"
        Me.Button_Help.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_Help.Size = New System.Drawing.Size(34, 32)
        Me.Button_Help.TabIndex = 15
        Me.Button_Help.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.Button_Help, "Help")
        Me.Button_Help.UseVisualStyleBackColor = False
        '
        'Button_Setting
        '
        Me.Button_Setting.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Setting.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Setting.FlatAppearance.BorderSize = 0
        Me.Button_Setting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Setting.Image = My.Resources.Resources.record_setting
        Me.Button_Setting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Setting.Location = New System.Drawing.Point(629, 11)
        Me.Button_Setting.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Setting.Name = "Button_Setting"
        Me.Button_Setting.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_Setting.Size = New System.Drawing.Size(34, 32)
        Me.Button_Setting.TabIndex = 14
        Me.Button_Setting.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Setting.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.Button_Setting, "Setting")
        Me.Button_Setting.UseVisualStyleBackColor = False
        '
        'Label_Spectrum
        '
        Me.Label_Spectrum.BackColor = System.Drawing.Color.Black
        Me.Label_Spectrum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Spectrum.Location = New System.Drawing.Point(0, 104)
        Me.Label_Spectrum.Name = "Label_Spectrum"
        Me.Label_Spectrum.Size = New System.Drawing.Size(14, 244)
        Me.Label_Spectrum.TabIndex = 93
        '
        'Timer_CheckInputDevices
        '
        Me.Timer_CheckInputDevices.Interval = 2000
        '
        'ComboBox_InputChannels
        '
        Me.ComboBox_InputChannels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_InputChannels.Location = New System.Drawing.Point(864, 128)
        Me.ComboBox_InputChannels.Name = "ComboBox_InputChannels"
        Me.ComboBox_InputChannels.Size = New System.Drawing.Size(205, 23)
        Me.ComboBox_InputChannels.TabIndex = 3
        '
        'ComboBox_InputFormats
        '
        Me.ComboBox_InputFormats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_InputFormats.Location = New System.Drawing.Point(864, 165)
        Me.ComboBox_InputFormats.Name = "ComboBox_InputFormats"
        Me.ComboBox_InputFormats.Size = New System.Drawing.Size(205, 23)
        Me.ComboBox_InputFormats.TabIndex = 5
        Me.ComboBox_InputFormats.Visible = False
        '
        'Button_Stop
        '
        Me.Button_Stop.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Stop.Enabled = False
        Me.Button_Stop.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Button_Stop.Image = My.Resources.Resources.record_stop
        Me.Button_Stop.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Stop.Location = New System.Drawing.Point(118, 357)
        Me.Button_Stop.Name = "Button_Stop"
        Me.Button_Stop.Size = New System.Drawing.Size(54, 42)
        Me.Button_Stop.TabIndex = 87
        Me.Button_Stop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel_WaveControl
        '
        Me.Panel_WaveControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_WaveControl.BackColor = System.Drawing.Color.Transparent
        Me.Panel_WaveControl.Controls.Add(Me.Panel_Wave)
        Me.Panel_WaveControl.Controls.Add(Me.Button_Amplify)
        Me.Panel_WaveControl.Controls.Add(Me.Button_RemoveSilence)
        Me.Panel_WaveControl.Controls.Add(Me.Button_RemoveSelection)
        Me.Panel_WaveControl.Controls.Add(Me.Button_Delete)
        Me.Panel_WaveControl.Controls.Add(Me.Button_Undo)
        Me.Panel_WaveControl.Controls.Add(Me.Button_Copy)
        Me.Panel_WaveControl.Controls.Add(Me.Button_Paste)
        Me.Panel_WaveControl.Controls.Add(Me.Button_SelectAll)
        Me.Panel_WaveControl.Controls.Add(Me.Label_SelectionStart)
        Me.Panel_WaveControl.Controls.Add(Me.Label_Player_End)
        Me.Panel_WaveControl.Controls.Add(Me.Edit_SelectionEnd)
        Me.Panel_WaveControl.Controls.Add(Me.Label_Player_Start)
        Me.Panel_WaveControl.Controls.Add(Me.Label_SelectionEnd)
        Me.Panel_WaveControl.Controls.Add(Me.Edit_SelectionStart)
        Me.Panel_WaveControl.Location = New System.Drawing.Point(0, 104)
        Me.Panel_WaveControl.Name = "Panel_WaveControl"
        Me.Panel_WaveControl.Size = New System.Drawing.Size(673, 244)
        Me.Panel_WaveControl.TabIndex = 13
        Me.Panel_WaveControl.Visible = True
        '
        'Button_Amplify
        '
        Me.Button_Amplify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_Amplify.Image = My.Resources.Resources.record_wave_amplify
        Me.Button_Amplify.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Amplify.Location = New System.Drawing.Point(254, 11)
        Me.Button_Amplify.Name = "Button_Amplify"
        Me.Button_Amplify.Size = New System.Drawing.Size(40, 40)
        Me.Button_Amplify.TabIndex = 94
        Me.Button_Amplify.UseVisualStyleBackColor = True
        '
        'Button_Delete
        '
        Me.Button_Delete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_Delete.Image = My.Resources.Resources.record_wave_delete
        Me.Button_Delete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Delete.Location = New System.Drawing.Point(213, 11)
        Me.Button_Delete.Name = "Button_Delete"
        Me.Button_Delete.Size = New System.Drawing.Size(40, 40)
        Me.Button_Delete.TabIndex = 95
        Me.Button_Delete.UseVisualStyleBackColor = True
        '
        'Button_Undo
        '
        Me.Button_Undo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_Undo.Image = My.Resources.Resources.record_undo
        Me.Button_Undo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Undo.Location = New System.Drawing.Point(295, 11)
        Me.Button_Undo.Name = "Button_Undo"
        Me.Button_Undo.Size = New System.Drawing.Size(40, 40)
        Me.Button_Undo.TabIndex = 98
        Me.Button_Undo.UseVisualStyleBackColor = True
        '
        'Button_RemoveSilence
        '
        Me.Button_RemoveSilence.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_RemoveSilence.Image = My.Resources.Resources.record_wave_delete_silence
        Me.Button_RemoveSilence.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_RemoveSilence.Location = New System.Drawing.Point(172, 11)
        Me.Button_RemoveSilence.Name = "Button_RemoveSilence"
        Me.Button_RemoveSilence.Size = New System.Drawing.Size(40, 40)
        Me.Button_RemoveSilence.TabIndex = 93
        Me.Button_RemoveSilence.UseVisualStyleBackColor = True
        '
        'Button_RemoveSelection
        '
        Me.Button_RemoveSelection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_RemoveSelection.Image = My.Resources.Resources.record_remove_select_wave
        Me.Button_RemoveSelection.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_RemoveSelection.Location = New System.Drawing.Point(49, 11)
        Me.Button_RemoveSelection.Name = "Button_RemoveSelection"
        Me.Button_RemoveSelection.Size = New System.Drawing.Size(40, 40)
        Me.Button_RemoveSelection.TabIndex = 92
        Me.Button_RemoveSelection.UseVisualStyleBackColor = True
        '
        'Button_Copy
        '
        Me.Button_Copy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_Copy.Image = My.Resources.Resources.record_wave_copy
        Me.Button_Copy.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Copy.Location = New System.Drawing.Point(90, 11)
        Me.Button_Copy.Name = "Button_Copy"
        Me.Button_Copy.Size = New System.Drawing.Size(40, 40)
        Me.Button_Copy.TabIndex = 96
        Me.Button_Copy.UseVisualStyleBackColor = True
        '
        'Button_Paste
        '
        Me.Button_Paste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_Paste.Image = My.Resources.Resources.record_wave_paste
        Me.Button_Paste.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Paste.Location = New System.Drawing.Point(131, 11)
        Me.Button_Paste.Name = "Button_Paste"
        Me.Button_Paste.Size = New System.Drawing.Size(40, 40)
        Me.Button_Paste.TabIndex = 97
        Me.Button_Paste.UseVisualStyleBackColor = True
        '
        'Button_SelectAll
        '
        Me.Button_SelectAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_SelectAll.Image = My.Resources.Resources.record_select_wave
        Me.Button_SelectAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_SelectAll.Location = New System.Drawing.Point(8, 11)
        Me.Button_SelectAll.Name = "Button_SelectAll"
        Me.Button_SelectAll.Size = New System.Drawing.Size(40, 40)
        Me.Button_SelectAll.TabIndex = 91
        Me.Button_SelectAll.UseVisualStyleBackColor = True
        '
        'Button_Save
        '
        Me.Button_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Save.Enabled = False
        Me.Button_Save.Image = My.Resources.Resources.record_save
        Me.Button_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Save.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Save.Location = New System.Drawing.Point(538, 357)
        Me.Button_Save.Name = "Button_Save"
        Me.Button_Save.Padding = New System.Windows.Forms.Padding(7, 0, 0, 0)
        Me.Button_Save.Size = New System.Drawing.Size(126, 42)
        Me.Button_Save.TabIndex = 99
        Me.Button_Save.Text = "SAVE"
        Me.Button_Save.UseVisualStyleBackColor = True
        '
        'Label_SelectionStart
        '
        Me.Label_SelectionStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_SelectionStart.BackColor = System.Drawing.Color.White
        Me.Label_SelectionStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SelectionStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Label_SelectionStart.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_SelectionStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_SelectionStart.Location = New System.Drawing.Point(478, 24)
        Me.Label_SelectionStart.Name = "Label_SelectionStart"
        Me.Label_SelectionStart.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Label_SelectionStart.Size = New System.Drawing.Size(90, 25)
        Me.Label_SelectionStart.TabIndex = 8
        Me.Label_SelectionStart.Text = "00:00:00"
        Me.Label_SelectionStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Edit_SelectionEnd
        '
        Me.Edit_SelectionEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Edit_SelectionEnd.BackColor = System.Drawing.Color.White
        Me.Edit_SelectionEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Edit_SelectionEnd.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Edit_SelectionEnd.ForeColor = System.Drawing.Color.Black
        Me.Edit_SelectionEnd.Location = New System.Drawing.Point(574, 24)
        Me.Edit_SelectionEnd.Mask = "00:00:00"
        Me.Edit_SelectionEnd.Name = "Edit_SelectionEnd"
        Me.Edit_SelectionEnd.ShortcutsEnabled = False
        Me.Edit_SelectionEnd.Size = New System.Drawing.Size(90, 25)
        Me.Edit_SelectionEnd.TabIndex = 8
        Me.Edit_SelectionEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Edit_SelectionEnd.Visible = False
        '
        'Label_Player_End
        '
        Me.Label_Player_End.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Player_End.AutoSize = True
        Me.Label_Player_End.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Player_End.Location = New System.Drawing.Point(571, 7)
        Me.Label_Player_End.Name = "Label_Player_End"
        Me.Label_Player_End.Size = New System.Drawing.Size(27, 15)
        Me.Label_Player_End.TabIndex = 10
        Me.Label_Player_End.Text = "End"
        '
        'Label_SelectionEnd
        '
        Me.Label_SelectionEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_SelectionEnd.BackColor = System.Drawing.Color.White
        Me.Label_SelectionEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SelectionEnd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Label_SelectionEnd.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_SelectionEnd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_SelectionEnd.Location = New System.Drawing.Point(574, 24)
        Me.Label_SelectionEnd.Name = "Label_SelectionEnd"
        Me.Label_SelectionEnd.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Label_SelectionEnd.Size = New System.Drawing.Size(90, 25)
        Me.Label_SelectionEnd.TabIndex = 6
        Me.Label_SelectionEnd.Text = "00:00:00"
        Me.Label_SelectionEnd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Edit_SelectionStart
        '
        Me.Edit_SelectionStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Edit_SelectionStart.BackColor = System.Drawing.Color.White
        Me.Edit_SelectionStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Edit_SelectionStart.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Edit_SelectionStart.ForeColor = System.Drawing.Color.Black
        Me.Edit_SelectionStart.Location = New System.Drawing.Point(478, 24)
        Me.Edit_SelectionStart.Mask = "00:00:00"
        Me.Edit_SelectionStart.Name = "Edit_SelectionStart"
        Me.Edit_SelectionStart.ShortcutsEnabled = False
        Me.Edit_SelectionStart.Size = New System.Drawing.Size(90, 25)
        Me.Edit_SelectionStart.TabIndex = 6
        Me.Edit_SelectionStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Edit_SelectionStart.Visible = False
        '
        'Label_Player_Start
        '
        Me.Label_Player_Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Player_Start.AutoSize = True
        Me.Label_Player_Start.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Player_Start.Location = New System.Drawing.Point(475, 7)
        Me.Label_Player_Start.Name = "Label_Player_Start"
        Me.Label_Player_Start.Size = New System.Drawing.Size(31, 15)
        Me.Label_Player_Start.TabIndex = 11
        Me.Label_Player_Start.Text = "Start"
        '
        'Panel_Wave
        '
        Me.Panel_Wave.AutoScroll = True
        Me.Panel_Wave.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Panel_Wave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Wave.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Wave.Location = New System.Drawing.Point(0, 58)
        Me.Panel_Wave.Name = "Panel_Wave"
        Me.Panel_Wave.Size = New System.Drawing.Size(673, 186)
        Me.Panel_Wave.TabIndex = 10
        '
        'Label_Back2
        '
        Me.Label_Back2.BackColor = System.Drawing.Color.Black
        Me.Label_Back2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Back2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Back2.Location = New System.Drawing.Point(284, 75)
        Me.Label_Back2.Name = "Label_Back2"
        Me.Label_Back2.Size = New System.Drawing.Size(207, 17)
        Me.Label_Back2.TabIndex = 96
        '
        'Panel_Black
        '
        Me.Panel_Black.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Black.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel_Black.Location = New System.Drawing.Point(0, 104)
        Me.Panel_Black.Name = "Panel_Black"
        Me.Panel_Black.Size = New System.Drawing.Size(673, 244)
        Me.Panel_Black.TabIndex = 102
        '
        'Button_Play
        '
        Me.Button_Play.Enabled = False
        Me.Button_Play.Image = My.Resources.Resources.canvas_play
        Me.Button_Play.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Play.Location = New System.Drawing.Point(174, 357)
        Me.Button_Play.Name = "Button_Play"
        Me.Button_Play.Size = New System.Drawing.Size(54, 42)
        Me.Button_Play.TabIndex = 3
        Me.Button_Play.UseVisualStyleBackColor = True
        '
        'Timer_Blink
        '
        Me.Timer_Blink.Interval = 800
        '
        'Button_Rec
        '
        Me.Button_Rec.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Rec.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Rec.FlatAppearance.BorderSize = 0
        Me.Button_Rec.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Button_Rec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Rec.Image = My.Resources.Resources.record_rec
        Me.Button_Rec.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Rec.Location = New System.Drawing.Point(25, 357)
        Me.Button_Rec.Name = "Button_Rec"
        Me.Button_Rec.Tag = "Record"
        Me.Button_Rec.Size = New System.Drawing.Size(92, 42)
        Me.Button_Rec.TabIndex = 19
        Me.Button_Rec.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Rec.UseVisualStyleBackColor = True
        '
        'labelVuMeterRight
        '
        Me.labelVuMeterRight.BackColor = System.Drawing.Color.Black
        Me.labelVuMeterRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVuMeterRight.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelVuMeterRight.Location = New System.Drawing.Point(285, 76)
        Me.labelVuMeterRight.Name = "labelVuMeterRight"
        Me.labelVuMeterRight.Size = New System.Drawing.Size(205, 15)
        Me.labelVuMeterRight.TabIndex = 82
        Me.labelVuMeterRight.Visible = False
        '
        'Timer_SetupRecorder
        '
        Me.Timer_SetupRecorder.Interval = 1000
        '
        'Timer_EnDis
        '
        Me.Timer_EnDis.Interval = 300
        '
        'Timer_Reload
        '
        '
        'Timer_RefreshWave
        '
        '
        'Timer_PlaybackPosition
        '
        Me.Timer_PlaybackPosition.Interval = 50
        '
        'Timer_RecorderReady
        '
        '
        'Timer_GetStatus
        '
        '
        'Label_PlaybackPosition
        '
        Me.Label_PlaybackPosition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_PlaybackPosition.BackColor = System.Drawing.Color.Transparent
        Me.Label_PlaybackPosition.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.Label_PlaybackPosition.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PlaybackPosition.Location = New System.Drawing.Point(232, 363)
        Me.Label_PlaybackPosition.Name = "Label_PlaybackPosition"
        Me.Label_PlaybackPosition.Size = New System.Drawing.Size(302, 30)
        Me.Label_PlaybackPosition.TabIndex = 15
        Me.Label_PlaybackPosition.Text = "00:00:00 000"
        Me.Label_PlaybackPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelVuMeterLeft
        '
        Me.labelVuMeterLeft.BackColor = System.Drawing.Color.Black
        Me.labelVuMeterLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVuMeterLeft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelVuMeterLeft.Location = New System.Drawing.Point(285, 58)
        Me.labelVuMeterLeft.Name = "labelVuMeterLeft"
        Me.labelVuMeterLeft.Size = New System.Drawing.Size(205, 15)
        Me.labelVuMeterLeft.TabIndex = 81
        Me.labelVuMeterLeft.Visible = False
        '
        'CheckBox_DiscardSilence
        '
        Me.CheckBox_DiscardSilence.AutoSize = True
        Me.CheckBox_DiscardSilence.Location = New System.Drawing.Point(864, 229)
        Me.CheckBox_DiscardSilence.Name = "CheckBox_DiscardSilence"
        Me.CheckBox_DiscardSilence.Size = New System.Drawing.Size(105, 19)
        Me.CheckBox_DiscardSilence.TabIndex = 83
        Me.CheckBox_DiscardSilence.Text = "Discard silence"
        Me.CheckBox_DiscardSilence.UseVisualStyleBackColor = True
        '
        'Button_Rec_Options
        '
        Me.Button_Rec_Options.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Rec_Options.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Rec_Options.FlatAppearance.BorderSize = 0
        Me.Button_Rec_Options.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button_Rec_Options.Image = My.Resources.Resources.record_more_options
        Me.Button_Rec_Options.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Rec_Options.Location = New System.Drawing.Point(9, 357)
        Me.Button_Rec_Options.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Rec_Options.Name = "Button_Rec_Options"
        Me.Button_Rec_Options.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Button_Rec_Options.Size = New System.Drawing.Size(17, 42)
        Me.Button_Rec_Options.TabIndex = 98
        Me.Button_Rec_Options.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Rec_Options.UseVisualStyleBackColor = False
        '
        'TrackBar_Volume
        '
        Me.TrackBar_Volume.AutoSize = False
        Me.TrackBar_Volume.Location = New System.Drawing.Point(278, 22)
        Me.TrackBar_Volume.Maximum = 100
        Me.TrackBar_Volume.Name = "TrackBar_Volume"
        Me.TrackBar_Volume.Size = New System.Drawing.Size(219, 27)
        Me.TrackBar_Volume.TabIndex = 89
        Me.TrackBar_Volume.TickFrequency = 5
        Me.TrackBar_Volume.Value = 100
        '
        'Label_InputDevices
        '
        Me.Label_InputDevices.AutoSize = True
        Me.Label_InputDevices.Location = New System.Drawing.Point(12, 7)
        Me.Label_InputDevices.Name = "Label_InputDevices"
        Me.Label_InputDevices.Size = New System.Drawing.Size(81, 15)
        Me.Label_InputDevices.TabIndex = 82
        Me.Label_InputDevices.Text = "Input Devices"
        '
        'Label_ChannelVolume
        '
        Me.Label_ChannelVolume.Location = New System.Drawing.Point(282, 7)
        Me.Label_ChannelVolume.Name = "Label_ChannelVolume"
        Me.Label_ChannelVolume.Size = New System.Drawing.Size(108, 21)
        Me.Label_ChannelVolume.TabIndex = 92
        Me.Label_ChannelVolume.Text = "Channel Volume"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.RecordToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(673, 24)
        Me.MenuStrip1.TabIndex = 16
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMenu, Me.ContactSupportMenu, Me.EvlaRixMoreProductMenu, Me.HelpMenuSeparator1, Me.FeedbackMenu, Me.ToolStripSeparator4, Me.CheckForUpdatesMenu, Me.AboutMenu})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpMenu
        '
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpMenu.Size = New System.Drawing.Size(249, 22)
        Me.HelpMenu.Text = "Help Menu"
        '
        'ContactSupportMenu
        '
        Me.ContactSupportMenu.Name = "ContactSupportMenu"
        Me.ContactSupportMenu.Size = New System.Drawing.Size(249, 22)
        Me.ContactSupportMenu.Text = "Help"
        '
        'EvlaRixMoreProductMenu
        '
        Me.EvlaRixMoreProductMenu.Name = "EvlaRixMoreProductMenu"
        Me.EvlaRixMoreProductMenu.Size = New System.Drawing.Size(249, 22)
        Me.EvlaRixMoreProductMenu.Text = "melvoRix More Products"
        '
        'HelpMenuSeparator1
        '
        Me.HelpMenuSeparator1.Name = "HelpMenuSeparator1"
        Me.HelpMenuSeparator1.Size = New System.Drawing.Size(246, 6)
        '
        'FeedbackMenu
        '
        Me.FeedbackMenu.Name = "FeedbackMenu"
        Me.FeedbackMenu.Size = New System.Drawing.Size(249, 22)
        Me.FeedbackMenu.Text = "Feedback"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(246, 6)
        '
        'CheckForUpdatesMenu
        '
        Me.CheckForUpdatesMenu.Name = "CheckForUpdatesMenu"
        Me.CheckForUpdatesMenu.Size = New System.Drawing.Size(249, 22)
        Me.CheckForUpdatesMenu.Text = "Check For Updates"
        '
        'AboutMenu
        '
        Me.AboutMenu.Name = "AboutMenu"
        Me.AboutMenu.Size = New System.Drawing.Size(249, 22)
        Me.AboutMenu.Text = "About"
        '
        'RecordToolStripMenuItem
        '
        Me.RecordToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Record_MenuItem1, Me.Record_MenuItem2})
        Me.RecordToolStripMenuItem.Name = "RecordToolStripMenuItem"
        Me.RecordToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.RecordToolStripMenuItem.Text = "Record"
        '
        'Record_MenuItem1
        '
        Me.Record_MenuItem1.Name = "Record_MenuItem1"
        Me.Record_MenuItem1.Size = New System.Drawing.Size(130, 22)
        Me.Record_MenuItem1.Text = "Record Start"
        '
        'Record_MenuItem2
        '
        Me.Record_MenuItem2.Name = "Record_MenuItem2"
        Me.Record_MenuItem2.Size = New System.Drawing.Size(130, 22)
        Me.Record_MenuItem2.Text = "Setup Recorder"
        '
        'ComboBox_OutputCBR
        '
        Me.ComboBox_OutputCBR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_OutputCBR.Location = New System.Drawing.Point(864, 200)
        Me.ComboBox_OutputCBR.Name = "ComboBox_OutputCBR"
        Me.ComboBox_OutputCBR.Size = New System.Drawing.Size(205, 23)
        Me.ComboBox_OutputCBR.TabIndex = 81
        Me.ComboBox_OutputCBR.Visible = False
        '
        'FrmAudioRecorder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(673, 409)
        Me.Controls.Add(Me.Button_Rec_Options)
        Me.Controls.Add(Me.CheckBox_DiscardSilence)
        Me.Controls.Add(Me.labelVuMeterLeft)
        Me.Controls.Add(Me.ComboBox_InputChannels)
        Me.Controls.Add(Me.Button_Save)
        Me.Controls.Add(Me.Label_PlaybackPosition)
        Me.Controls.Add(Me.Button_Play)
        Me.Controls.Add(Me.Button_Rec)
        Me.Controls.Add(Me.Button_Stop)
        Me.Controls.Add(Me.labelVuMeterRight)
        Me.Controls.Add(Me.Label_Spectrum)
        Me.Controls.Add(Me.Panel_Black)
        Me.Controls.Add(Me.ComboBox_OutputCBR)
        Me.Controls.Add(Me.ComboBox_InputFormats)
        Me.Controls.Add(Me.Panel_Top)
        Me.Controls.Add(Me.Panel_WaveControl)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FrmAudioRecorder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AUDIO RECORDER"
        CType(Me.TrackBar_Volume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Top.ResumeLayout(False)
        Me.Panel_Top.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel_WaveControl.ResumeLayout(False)
        Me.Panel_WaveControl.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
