Partial Class FrmEdit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ColorPack1 As ColorPack = New ColorPack()
        Dim ColorPack2 As ColorPack = New ColorPack()
        Dim ColorPack3 As ColorPack = New ColorPack()
        Dim ColorLinearGradient1 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient2 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack4 As ColorPack = New ColorPack()
        Dim ColorPack5 As ColorPack = New ColorPack()
        Dim ColorPack6 As ColorPack = New ColorPack()
        Dim ColorLinearGradient3 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient4 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack7 As ColorPack = New ColorPack()
        Dim ColorPack8 As ColorPack = New ColorPack()
        Dim ColorPack9 As ColorPack = New ColorPack()
        Dim ColorLinearGradient5 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient6 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack10 As ColorPack = New ColorPack()
        Dim ColorPack11 As ColorPack = New ColorPack()
        Dim ColorPack12 As ColorPack = New ColorPack()
        Dim ColorLinearGradient7 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient8 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack13 As ColorPack = New ColorPack()
        Dim ColorPack14 As ColorPack = New ColorPack()
        Dim ColorPack15 As ColorPack = New ColorPack()
        Dim ColorLinearGradient9 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient10 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack16 As ColorPack = New ColorPack()
        Dim ColorPack17 As ColorPack = New ColorPack()
        Dim ColorPack18 As ColorPack = New ColorPack()
        Dim ColorLinearGradient11 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient12 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack19 As ColorPack = New ColorPack()
        Dim ColorPack20 As ColorPack = New ColorPack()
        Dim ColorPack21 As ColorPack = New ColorPack()
        Dim ColorLinearGradient13 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient14 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack22 As ColorPack = New ColorPack()
        Dim ColorPack23 As ColorPack = New ColorPack()
        Dim ColorPack24 As ColorPack = New ColorPack()
        Dim ColorLinearGradient15 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient16 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack25 As ColorPack = New ColorPack()
        Dim ColorPack26 As ColorPack = New ColorPack()
        Dim ColorPack27 As ColorPack = New ColorPack()
        Dim ColorLinearGradient17 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient18 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack28 As ColorPack = New ColorPack()
        Dim ColorPack29 As ColorPack = New ColorPack()
        Dim ColorPack30 As ColorPack = New ColorPack()
        Dim ColorLinearGradient19 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient20 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack31 As ColorPack = New ColorPack()
        Dim ColorPack32 As ColorPack = New ColorPack()
        Dim ColorPack33 As ColorPack = New ColorPack()
        Dim ColorLinearGradient21 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorLinearGradient22 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack34 As ColorPack = New ColorPack()
        Dim ColorPack35 As ColorPack = New ColorPack()
        Dim ColorPack36 As ColorPack = New ColorPack()
        Dim ColorLinearGradient23 As ColorLinearGradient = New ColorLinearGradient()
        Dim ColorPack37 As ColorPack = New ColorPack()
        Dim ColorPack38 As ColorPack = New ColorPack()
        Dim ColorPack39 As ColorPack = New ColorPack()
        Dim ColorPack40 As ColorPack = New ColorPack()
        Dim ColorLinearGradient24 As ColorLinearGradient = New ColorLinearGradient()
        Me.Timer_CmdReadLine = New System.Windows.Forms.Timer(Me.components)
        Me.PanelBase = New System.Windows.Forms.Panel()
        Me.MainCanvas = New System.Windows.Forms.Panel()
        Me.PlayCanvas = New System.Windows.Forms.PictureBox()
        Me.TimerGetPos = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_SetPos = New System.Windows.Forms.Timer(Me.components)
        Me.Button_Backward = New System.Windows.Forms.Button()
        Me.Panel_Bottom = New System.Windows.Forms.Panel()
        Me.TextBox_TrimEnd = New System.Windows.Forms.TextBox()
        Me.UpDown_TrimEnd = New System.Windows.Forms.NumericUpDown()
        Me.Label_EndTime = New System.Windows.Forms.Label()
        Me.TextBox_TrimStart = New System.Windows.Forms.TextBox()
        Me.UpDown_TrimStart = New System.Windows.Forms.NumericUpDown()
        Me.Label_StartTime = New System.Windows.Forms.Label()
        Me.Panel_FormButton = New System.Windows.Forms.Panel()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_Apply = New System.Windows.Forms.Button()
        Me.Timer_TrimPlay = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_PlayerCenter = New System.Windows.Forms.Panel()
        Me.Panel_Trim = New System.Windows.Forms.Panel()
        Me.Panel_Player = New System.Windows.Forms.Panel()
        Me.Button_Mute = New System.Windows.Forms.Button()
        Me.Button_Forward = New System.Windows.Forms.Button()
        Me.Button_PlayPause = New System.Windows.Forms.Button()
        Me.Label_PlayTime = New System.Windows.Forms.Label()
        Me.DataSet = New Global.AudioConverterPro.DataSet()
        Me.Panel_TabTrim = New System.Windows.Forms.Panel()
        Me.Panel_TabAudio = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_EQ_Vol = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TrackBar_EQ_1 = New MyTrackBar()
        Me.TrackBar_EQ_2 = New MyTrackBar()
        Me.TrackBar_EQ_3 = New MyTrackBar()
        Me.TrackBar_EQ_4 = New MyTrackBar()
        Me.TrackBar_EQ_5 = New MyTrackBar()
        Me.TrackBar_EQ_0 = New MyTrackBar()
        Me.TrackBar_EQ_6 = New MyTrackBar()
        Me.TrackBar_EQ_10 = New MyTrackBar()
        Me.TrackBar_EQ_9 = New MyTrackBar()
        Me.TrackBar_EQ_7 = New MyTrackBar()
        Me.TrackBar_EQ_8 = New MyTrackBar()
        Me.TrackBar_Play = New MyTrackBar()
        Me.TrackBar_Volume = New MyTrackBar()
        Me.Label_EQ_Preset = New System.Windows.Forms.Label()
        Me.ComboBox_EQ_Preset = New System.Windows.Forms.ComboBox()
        Me.Button_AddEQPreset = New System.Windows.Forms.Button()
        Me.Button_RemoveEQPreset = New System.Windows.Forms.Button()
        Me.Button_Audio_ExtraStereo = New System.Windows.Forms.Button()
        Me.Button_Audio_Karaoke = New System.Windows.Forms.Button()
        Me.Button_Audio_Mono = New System.Windows.Forms.Button()
        Me.Button_Audio_Stereo = New System.Windows.Forms.Button()
        Me.Button_AudioReset = New System.Windows.Forms.Button()
        Me.Button_AudioApplyToAll = New System.Windows.Forms.Button()
        Me.Button_PlayTrimmed = New System.Windows.Forms.Button()
        Me.Button_ResetTrim = New System.Windows.Forms.Button()
        Me.Label_DurationValue = New System.Windows.Forms.Label()
        Me.Label_Duration = New System.Windows.Forms.Label()
        Me.Panel_TabButtons = New System.Windows.Forms.Panel()
        Me.Button_TabTrim = New System.Windows.Forms.Button()
        Me.Button_TabAudio = New System.Windows.Forms.Button()
        Me.PanelBase.SuspendLayout()
        Me.MainCanvas.SuspendLayout()
        CType(Me.PlayCanvas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bottom.SuspendLayout()
        CType(Me.UpDown_TrimEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown_TrimStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_FormButton.SuspendLayout()
        Me.Panel_PlayerCenter.SuspendLayout()
        Me.Panel_Player.SuspendLayout()
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_TabTrim.SuspendLayout()
        Me.Panel_TabAudio.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel_TabButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBase
        '
        Me.PanelBase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelBase.BackColor = System.Drawing.Color.Black
        Me.PanelBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBase.Controls.Add(Me.MainCanvas)
        Me.PanelBase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelBase.Location = New System.Drawing.Point(11, 12)
        Me.PanelBase.Name = Module1.bi(Of String)(3950237563UI)
        Me.PanelBase.Size = New System.Drawing.Size(592, 363)
        Me.PanelBase.TabIndex = 25
        '
        'MainCanvas
        '
        Me.MainCanvas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainCanvas.Controls.Add(Me.PlayCanvas)
        Me.MainCanvas.Location = New System.Drawing.Point(3, 3)
        Me.MainCanvas.Name = Module1.bi(Of String)(1097596199UI)
        Me.MainCanvas.Padding = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.MainCanvas.Size = New System.Drawing.Size(584, 355)
        Me.MainCanvas.TabIndex = 21
        '
        'PlayCanvas
        '
        Me.PlayCanvas.BackColor = System.Drawing.Color.Black
        Me.PlayCanvas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlayCanvas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PlayCanvas.Location = New System.Drawing.Point(0, 0)
        Me.PlayCanvas.Name = Module1.bg(Of String)(1478436152UI)
        Me.PlayCanvas.Size = New System.Drawing.Size(581, 354)
        Me.PlayCanvas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PlayCanvas.TabIndex = 0
        Me.PlayCanvas.TabStop = False
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Panel_Bottom.Controls.Add(Me.Panel_PlayerCenter)
        Me.Panel_Bottom.Location = New System.Drawing.Point(11, 374)
        Me.Panel_Bottom.Name = Module1.bi(Of String)(2958462162UI)
        Me.Panel_Bottom.Size = New System.Drawing.Size(592, 98)
        Me.Panel_Bottom.TabIndex = 70
        '
        'Timer_CmdReadLine
        '
        Me.Timer_CmdReadLine.Interval = 1
        '
        'Timer_SetPos
        '
        Me.Timer_SetPos.Interval = 50
        '
        'Panel_PlayerCenter
        '
        Me.Panel_PlayerCenter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_PlayerCenter.Controls.Add(Me.Panel_Trim)
        Me.Panel_PlayerCenter.Controls.Add(Me.TrackBar_Play)
        Me.Panel_PlayerCenter.Controls.Add(Me.Panel_Player)
        Me.Panel_PlayerCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_PlayerCenter.Location = New System.Drawing.Point(0, 0)
        Me.Panel_PlayerCenter.Name = Module1.bg(Of String)(3332504916UI)
        Me.Panel_PlayerCenter.Padding = New System.Windows.Forms.Padding(10, 5, 10, 0)
        Me.Panel_PlayerCenter.Size = New System.Drawing.Size(592, 98)
        Me.Panel_PlayerCenter.TabIndex = 61
        '
        'Panel_Trim
        '
        Me.Panel_Trim.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Trim.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Trim.Location = New System.Drawing.Point(10, 66)
        Me.Panel_Trim.Name = Module1.bi(Of String)(344422733UI)
        Me.Panel_Trim.Size = New System.Drawing.Size(570, 28)
        Me.Panel_Trim.TabIndex = 103
        '
        'Panel_Player
        '
        Me.Panel_Player.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Player.Controls.Add(Me.Label_PlayTime)
        Me.Panel_Player.Controls.Add(Me.TrackBar_Volume)
        Me.Panel_Player.Controls.Add(Me.Button_Mute)
        Me.Panel_Player.Controls.Add(Me.Button_Forward)
        Me.Panel_Player.Controls.Add(Me.Button_PlayPause)
        Me.Panel_Player.Controls.Add(Me.Button_Backward)
        Me.Panel_Player.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Player.Location = New System.Drawing.Point(10, 5)
        Me.Panel_Player.Name = Module1.bf(Of String)(2170548813UI)
        Me.Panel_Player.Size = New System.Drawing.Size(570, 29)
        Me.Panel_Player.TabIndex = 100
        '
        'Label_PlayTime
        '
        Me.Label_PlayTime.BackColor = System.Drawing.Color.Transparent
        Me.Label_PlayTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_PlayTime.Font = New System.Drawing.Font(Module1.bf(Of String)(53983288UI), 9.75!)
        Me.Label_PlayTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label_PlayTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PlayTime.Location = New System.Drawing.Point(216, 0)
        Me.Label_PlayTime.Name = Module1.bg(Of String)(3085879762UI)
        Me.Label_PlayTime.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.Label_PlayTime.Size = New System.Drawing.Size(354, 29)
        Me.Label_PlayTime.TabIndex = 103
        Me.Label_PlayTime.Text = Module1.bf(Of String)(1311275590UI)
        Me.Label_PlayTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_PlayTime.UseCompatibleTextRendering = True
        '
        'Button_Mute
        '
        Me.Button_Mute.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_Mute.FlatAppearance.BorderSize = 0
        Me.Button_Mute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Mute.Image = My.Resources.Resources.edit_player_vol_on
        Me.Button_Mute.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Mute.Location = New System.Drawing.Point(114, 0)
        Me.Button_Mute.Name = Module1.bg(Of String)(58151462UI)
        Me.Button_Mute.Size = New System.Drawing.Size(30, 29)
        Me.Button_Mute.TabIndex = 56
        Me.Button_Mute.UseVisualStyleBackColor = True
        Me.Button_Mute.Visible = False
        '
        'Button_Forward
        '
        Me.Button_Forward.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_Forward.FlatAppearance.BorderSize = 0
        Me.Button_Forward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Forward.Image = My.Resources.Resources.edit_player_forward
        Me.Button_Forward.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Forward.Location = New System.Drawing.Point(76, 0)
        Me.Button_Forward.Name = Module1.bf(Of String)(3888162713UI)
        Me.Button_Forward.Size = New System.Drawing.Size(38, 29)
        Me.Button_Forward.TabIndex = 54
        Me.Button_Forward.UseVisualStyleBackColor = True
        '
        'Button_PlayPause
        '
        Me.Button_PlayPause.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_PlayPause.FlatAppearance.BorderSize = 0
        Me.Button_PlayPause.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_PlayPause.Image = My.Resources.Resources.edit_player_play
        Me.Button_PlayPause.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_PlayPause.Location = New System.Drawing.Point(38, 0)
        Me.Button_PlayPause.Name = Module1.bg(Of String)(2082322533UI)
        Me.Button_PlayPause.Size = New System.Drawing.Size(38, 29)
        Me.Button_PlayPause.TabIndex = 53
        Me.Button_PlayPause.UseVisualStyleBackColor = True
        '
        'Button_Backward
        '
        Me.Button_Backward.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_Backward.FlatAppearance.BorderSize = 0
        Me.Button_Backward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Backward.Image = My.Resources.Resources.edit_player_backward
        Me.Button_Backward.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Backward.Location = New System.Drawing.Point(0, 0)
        Me.Button_Backward.Name = Module1.bi(Of String)(969554199UI)
        Me.Button_Backward.Size = New System.Drawing.Size(38, 29)
        Me.Button_Backward.TabIndex = 55
        Me.Button_Backward.UseVisualStyleBackColor = True
        '
        'Panel_FormButton
        '
        Me.Panel_FormButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_FormButton.Controls.Add(Me.Button_Cancel)
        Me.Panel_FormButton.Controls.Add(Me.Button_Apply)
        Me.Panel_FormButton.Location = New System.Drawing.Point(0, 473)
        Me.Panel_FormButton.Name = Module1.bi(Of String)(556072308UI)
        Me.Panel_FormButton.Size = New System.Drawing.Size(995, 50)
        Me.Panel_FormButton.TabIndex = 95
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Cancel.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Cancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Cancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Cancel.Location = New System.Drawing.Point(850, 9)
        Me.Button_Cancel.Name = Module1.bh(Of String)(2403109112UI)
        Me.Button_Cancel.Size = New System.Drawing.Size(134, 31)
        Me.Button_Cancel.TabIndex = 51
        Me.Button_Cancel.Text = Module1.bg(Of String)(3800866039UI)
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Button_Apply
        '
        Me.Button_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Apply.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Apply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Apply.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Apply.Location = New System.Drawing.Point(709, 9)
        Me.Button_Apply.Name = Module1.bh(Of String)(3507400388UI)
        Me.Button_Apply.Size = New System.Drawing.Size(134, 31)
        Me.Button_Apply.TabIndex = 52
        Me.Button_Apply.Text = Module1.bf(Of String)(4067499755UI)
        Me.Button_Apply.UseVisualStyleBackColor = True
        '
        'DataSet
        '
        Me.DataSet.DataSetName = Module1.bh(Of String)(416429133UI)
        Me.DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Panel_TabTrim
        '
        Me.Panel_TabTrim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_TabTrim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_TabTrim.Controls.Add(Me.Label_DurationValue)
        Me.Panel_TabTrim.Controls.Add(Me.Label_Duration)
        Me.Panel_TabTrim.Controls.Add(Me.Button_ResetTrim)
        Me.Panel_TabTrim.Controls.Add(Me.Button_PlayTrimmed)
        Me.Panel_TabTrim.Controls.Add(Me.TextBox_TrimEnd)
        Me.Panel_TabTrim.Controls.Add(Me.UpDown_TrimEnd)
        Me.Panel_TabTrim.Controls.Add(Me.UpDown_TrimStart)
        Me.Panel_TabTrim.Controls.Add(Me.Label_EndTime)
        Me.Panel_TabTrim.Controls.Add(Me.TextBox_TrimStart)
        Me.Panel_TabTrim.Controls.Add(Me.Label_StartTime)
        Me.Panel_TabTrim.Location = New System.Drawing.Point(614, 66)
        Me.Panel_TabTrim.Name = Module1.bh(Of String)(3941102206UI)
        Me.Panel_TabTrim.Size = New System.Drawing.Size(370, 406)
        Me.Panel_TabTrim.TabIndex = 97
        '
        'Panel_TabAudio
        '
        Me.Panel_TabAudio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_TabAudio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_TabAudio.Controls.Add(Me.Panel1)
        Me.Panel_TabAudio.Controls.Add(Me.Button_AddEQPreset)
        Me.Panel_TabAudio.Controls.Add(Me.Button_RemoveEQPreset)
        Me.Panel_TabAudio.Controls.Add(Me.Label_EQ_Preset)
        Me.Panel_TabAudio.Controls.Add(Me.ComboBox_EQ_Preset)
        Me.Panel_TabAudio.Controls.Add(Me.Button_AudioApplyToAll)
        Me.Panel_TabAudio.Controls.Add(Me.Button_Audio_Mono)
        Me.Panel_TabAudio.Controls.Add(Me.Button_Audio_Stereo)
        Me.Panel_TabAudio.Controls.Add(Me.Button_AudioReset)
        Me.Panel_TabAudio.Controls.Add(Me.Button_Audio_ExtraStereo)
        Me.Panel_TabAudio.Controls.Add(Me.Button_Audio_Karaoke)
        Me.Panel_TabAudio.Location = New System.Drawing.Point(614, 66)
        Me.Panel_TabAudio.Name = Module1.be(Of String)(773284948UI)
        Me.Panel_TabAudio.Size = New System.Drawing.Size(370, 406)
        Me.Panel_TabAudio.TabIndex = 99
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label_EQ_Vol)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_1)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_2)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_3)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_4)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_5)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_6)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_10)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_9)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_7)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_8)
        Me.Panel1.Controls.Add(Me.TrackBar_EQ_0)
        Me.Panel1.Location = New System.Drawing.Point(8, 61)
        Me.Panel1.Name = Module1.bi(Of String)(105820798UI)
        Me.Panel1.Size = New System.Drawing.Size(354, 183)
        Me.Panel1.TabIndex = 159
        '
        'Label_EQ_Vol
        '
        Me.Label_EQ_Vol.AutoSize = True
        Me.Label_EQ_Vol.Font = New System.Drawing.Font(Module1.bh(Of String)(3400434819UI), 8.25!)
        Me.Label_EQ_Vol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_EQ_Vol.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EQ_Vol.Location = New System.Drawing.Point(307, 7)
        Me.Label_EQ_Vol.Name = Module1.bi(Of String)(2062419240UI)
        Me.Label_EQ_Vol.Size = New System.Drawing.Size(45, 13)
        Me.Label_EQ_Vol.TabIndex = 144
        Me.Label_EQ_Vol.Text = Module1.bf(Of String)(3493873818UI)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font(Module1.bg(Of String)(2539192919UI), 9.0!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(210, 7)
        Me.Label5.Name = Module1.bg(Of String)(3221405020UI)
        Me.Label5.Size = New System.Drawing.Size(19, 15)
        Me.Label5.TabIndex = 141
        Me.Label5.Text = Module1.bf(Of String)(2765623308UI)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font(Module1.bh(Of String)(3400434819UI), 9.0!)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(181, 7)
        Me.Label6.Name = Module1.bh(Of String)(2843361103UI)
        Me.Label6.Size = New System.Drawing.Size(19, 15)
        Me.Label6.TabIndex = 140
        Me.Label6.Text = Module1.be(Of String)(2142282492UI)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font(Module1.bf(Of String)(53983288UI), 9.0!)
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(238, 7)
        Me.Label10.Name = Module1.bh(Of String)(2576626915UI)
        Me.Label10.Size = New System.Drawing.Size(19, 15)
        Me.Label10.TabIndex = 142
        Me.Label10.Text = Module1.bh(Of String)(3822395760UI)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.0!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(153, 7)
        Me.Label7.Name = Module1.bi(Of String)(1669827257UI)
        Me.Label7.Size = New System.Drawing.Size(19, 15)
        Me.Label7.TabIndex = 139
        Me.Label7.Text = Module1.bf(Of String)(4196657376UI)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font(Module1.bi(Of String)(154763264UI), 9.0!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(263, 7)
        Me.Label9.Name = Module1.bh(Of String)(1081704301UI)
        Me.Label9.Size = New System.Drawing.Size(25, 15)
        Me.Label9.TabIndex = 143
        Me.Label9.Text = Module1.bg(Of String)(3037029038UI)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(Module1.bi(Of String)(154763264UI), 9.0!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(14, 7)
        Me.Label1.Name = Module1.bi(Of String)(2501849179UI)
        Me.Label1.Size = New System.Drawing.Size(19, 15)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = Module1.bh(Of String)(3134287676UI)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font(Module1.bh(Of String)(3400434819UI), 9.0!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(123, 7)
        Me.Label8.Name = Module1.bi(Of String)(3048132189UI)
        Me.Label8.Size = New System.Drawing.Size(25, 15)
        Me.Label8.TabIndex = 138
        Me.Label8.Text = Module1.be(Of String)(997432046UI)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.0!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(95, 7)
        Me.Label3.Name = Module1.be(Of String)(3762319564UI)
        Me.Label3.Size = New System.Drawing.Size(25, 15)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = Module1.bi(Of String)(4129876638UI)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.0!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(67, 7)
        Me.Label4.Name = Module1.bf(Of String)(3854591057UI)
        Me.Label4.Size = New System.Drawing.Size(25, 15)
        Me.Label4.TabIndex = 136
        Me.Label4.Text = Module1.bf(Of String)(3623497712UI)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.0!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(42, 7)
        Me.Label2.Name = Module1.bg(Of String)(2100306792UI)
        Me.Label2.Size = New System.Drawing.Size(19, 15)
        Me.Label2.TabIndex = 135
        Me.Label2.Text = Module1.bg(Of String)(2620301577UI)
        '
        'TrackBar_EQ_1
        '
        Me.TrackBar_EQ_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_1.BackColor = System.Drawing.Color.Transparent
        ColorPack1.Border = System.Drawing.Color.DimGray
        ColorPack1.Face = System.Drawing.Color.Yellow
        ColorPack1.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_1.ColorDown = ColorPack1
        ColorPack2.Border = System.Drawing.Color.DimGray
        ColorPack2.Face = System.Drawing.Color.Yellow
        ColorPack2.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_1.ColorHover = ColorPack2
        ColorPack3.Border = System.Drawing.Color.DimGray
        ColorPack3.Face = System.Drawing.Color.White
        ColorPack3.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_1.ColorUp = ColorPack3
        Me.TrackBar_EQ_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_1.FloatValue = False
        Me.TrackBar_EQ_1.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_1.JumpToMouse = True
        Me.TrackBar_EQ_1.Label = Module1.bh(Of String)(2505532815UI)
        Me.TrackBar_EQ_1.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_1.LabelFont = New System.Drawing.Font(Module1.bi(Of String)(154763264UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_1.Location = New System.Drawing.Point(12, 18)
        Me.TrackBar_EQ_1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_1.MaxValue = 12
        Me.TrackBar_EQ_1.MinValue = -12
        Me.TrackBar_EQ_1.Name = Module1.bi(Of String)(396019808UI)
        Me.TrackBar_EQ_1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_1.ShowFocus = False
        Me.TrackBar_EQ_1.Size = New System.Drawing.Size(20, 156)
        ColorLinearGradient1.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient1.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_1.SliderColorHigh = ColorLinearGradient1
        ColorLinearGradient2.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient2.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_1.SliderColorLow = ColorLinearGradient2
        Me.TrackBar_EQ_1.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_1.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_1.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_1.TabIndex = 29
        Me.TrackBar_EQ_1.TickThickness = 1.0!
        Me.TrackBar_EQ_1.UpDownShow = False
        Me.TrackBar_EQ_1.Value = 0
        Me.TrackBar_EQ_1.ValueAdjusted = 0!
        Me.TrackBar_EQ_1.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_1.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_1.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_1.ValueBoxFont = New System.Drawing.Font(Module1.be(Of String)(2950912291UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_1.ValueBoxSize = New System.Drawing.Size(24, 20)
        Me.TrackBar_EQ_1.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_1.ValueStrFormat = Nothing
        '
        'TrackBar_EQ_2
        '
        Me.TrackBar_EQ_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_2.BackColor = System.Drawing.Color.Transparent
        ColorPack4.Border = System.Drawing.Color.DimGray
        ColorPack4.Face = System.Drawing.Color.Yellow
        ColorPack4.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_2.ColorDown = ColorPack4
        ColorPack5.Border = System.Drawing.Color.DimGray
        ColorPack5.Face = System.Drawing.Color.Yellow
        ColorPack5.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_2.ColorHover = ColorPack5
        ColorPack6.Border = System.Drawing.Color.DimGray
        ColorPack6.Face = System.Drawing.Color.White
        ColorPack6.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_2.ColorUp = ColorPack6
        Me.TrackBar_EQ_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_2.FloatValue = False
        Me.TrackBar_EQ_2.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_2.JumpToMouse = True
        Me.TrackBar_EQ_2.Label = Module1.be(Of String)(573252806UI)
        Me.TrackBar_EQ_2.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_2.LabelFont = New System.Drawing.Font(Module1.bg(Of String)(2539192919UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_2.Location = New System.Drawing.Point(41, 18)
        Me.TrackBar_EQ_2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_2.MaxValue = 12
        Me.TrackBar_EQ_2.MinValue = -12
        Me.TrackBar_EQ_2.Name = Module1.bg(Of String)(1412528815UI)
        Me.TrackBar_EQ_2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_2.ShowFocus = False
        Me.TrackBar_EQ_2.Size = New System.Drawing.Size(19, 156)
        ColorLinearGradient3.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient3.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_2.SliderColorHigh = ColorLinearGradient3
        ColorLinearGradient4.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient4.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_2.SliderColorLow = ColorLinearGradient4
        Me.TrackBar_EQ_2.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_2.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_2.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_2.TabIndex = 30
        Me.TrackBar_EQ_2.TickThickness = 1.0!
        Me.TrackBar_EQ_2.UpDownShow = False
        Me.TrackBar_EQ_2.Value = 0
        Me.TrackBar_EQ_2.ValueAdjusted = 0!
        Me.TrackBar_EQ_2.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_2.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_2.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_2.ValueBoxFont = New System.Drawing.Font(Module1.bf(Of String)(3912408909UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_2.ValueBoxSize = New System.Drawing.Size(24, 20)
        Me.TrackBar_EQ_2.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_2.ValueStrFormat = Nothing
        '
        'TrackBar_EQ_3
        '
        Me.TrackBar_EQ_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_3.BackColor = System.Drawing.Color.Transparent
        ColorPack7.Border = System.Drawing.Color.DimGray
        ColorPack7.Face = System.Drawing.Color.Yellow
        ColorPack7.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_3.ColorDown = ColorPack7
        ColorPack8.Border = System.Drawing.Color.DimGray
        ColorPack8.Face = System.Drawing.Color.Yellow
        ColorPack8.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_3.ColorHover = ColorPack8
        ColorPack9.Border = System.Drawing.Color.DimGray
        ColorPack9.Face = System.Drawing.Color.White
        ColorPack9.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_3.ColorUp = ColorPack9
        Me.TrackBar_EQ_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_3.FloatValue = False
        Me.TrackBar_EQ_3.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_3.JumpToMouse = True
        Me.TrackBar_EQ_3.Label = Module1.bf(Of String)(763294668UI)
        Me.TrackBar_EQ_3.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_3.LabelFont = New System.Drawing.Font(Module1.bf(Of String)(53983288UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_3.Location = New System.Drawing.Point(69, 18)
        Me.TrackBar_EQ_3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_3.MaxValue = 12
        Me.TrackBar_EQ_3.MinValue = -12
        Me.TrackBar_EQ_3.Name = Module1.bh(Of String)(3870008106UI)
        Me.TrackBar_EQ_3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_3.ShowFocus = False
        Me.TrackBar_EQ_3.Size = New System.Drawing.Size(20, 156)
        ColorLinearGradient5.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient5.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_3.SliderColorHigh = ColorLinearGradient5
        ColorLinearGradient6.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient6.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_3.SliderColorLow = ColorLinearGradient6
        Me.TrackBar_EQ_3.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_3.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_3.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_3.TabIndex = 31
        Me.TrackBar_EQ_3.TickThickness = 1.0!
        Me.TrackBar_EQ_3.UpDownShow = False
        Me.TrackBar_EQ_3.Value = 0
        Me.TrackBar_EQ_3.ValueAdjusted = 0!
        Me.TrackBar_EQ_3.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_3.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_3.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_3.ValueBoxFont = New System.Drawing.Font(Module1.bf(Of String)(3912408909UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_3.ValueBoxSize = New System.Drawing.Size(24, 20)
        Me.TrackBar_EQ_3.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_3.ValueStrFormat = Nothing
        '
        'TrackBar_EQ_4
        '
        Me.TrackBar_EQ_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_4.BackColor = System.Drawing.Color.Transparent
        ColorPack10.Border = System.Drawing.Color.DimGray
        ColorPack10.Face = System.Drawing.Color.Yellow
        ColorPack10.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_4.ColorDown = ColorPack10
        ColorPack11.Border = System.Drawing.Color.DimGray
        ColorPack11.Face = System.Drawing.Color.Yellow
        ColorPack11.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_4.ColorHover = ColorPack11
        ColorPack12.Border = System.Drawing.Color.DimGray
        ColorPack12.Face = System.Drawing.Color.White
        ColorPack12.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_4.ColorUp = ColorPack12
        Me.TrackBar_EQ_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_4.FloatValue = False
        Me.TrackBar_EQ_4.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_4.JumpToMouse = True
        Me.TrackBar_EQ_4.Label = Module1.be(Of String)(573252806UI)
        Me.TrackBar_EQ_4.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_4.LabelFont = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_4.Location = New System.Drawing.Point(98, 18)
        Me.TrackBar_EQ_4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_4.MaxValue = 12
        Me.TrackBar_EQ_4.MinValue = -12
        Me.TrackBar_EQ_4.Name = Module1.bg(Of String)(3606802193UI)
        Me.TrackBar_EQ_4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_4.ShowFocus = False
        Me.TrackBar_EQ_4.Size = New System.Drawing.Size(20, 156)
        ColorLinearGradient7.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient7.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_4.SliderColorHigh = ColorLinearGradient7
        ColorLinearGradient8.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient8.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_4.SliderColorLow = ColorLinearGradient8
        Me.TrackBar_EQ_4.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_4.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_4.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_4.TabIndex = 32
        Me.TrackBar_EQ_4.TickThickness = 1.0!
        Me.TrackBar_EQ_4.UpDownShow = False
        Me.TrackBar_EQ_4.Value = 0
        Me.TrackBar_EQ_4.ValueAdjusted = 0!
        Me.TrackBar_EQ_4.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_4.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_4.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_4.ValueBoxFont = New System.Drawing.Font(Module1.bh(Of String)(1568270962UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_4.ValueBoxSize = New System.Drawing.Size(24, 20)
        Me.TrackBar_EQ_4.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_4.ValueStrFormat = Nothing
        '
        'TrackBar_EQ_5
        '
        Me.TrackBar_EQ_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_5.BackColor = System.Drawing.Color.Transparent
        ColorPack13.Border = System.Drawing.Color.DimGray
        ColorPack13.Face = System.Drawing.Color.Yellow
        ColorPack13.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_5.ColorDown = ColorPack13
        ColorPack14.Border = System.Drawing.Color.DimGray
        ColorPack14.Face = System.Drawing.Color.Yellow
        ColorPack14.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_5.ColorHover = ColorPack14
        ColorPack15.Border = System.Drawing.Color.DimGray
        ColorPack15.Face = System.Drawing.Color.White
        ColorPack15.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_5.ColorUp = ColorPack15
        Me.TrackBar_EQ_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_5.FloatValue = False
        Me.TrackBar_EQ_5.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_5.JumpToMouse = True
        Me.TrackBar_EQ_5.Label = Module1.be(Of String)(573252806UI)
        Me.TrackBar_EQ_5.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_5.LabelFont = New System.Drawing.Font(Module1.bi(Of String)(154763264UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_5.Location = New System.Drawing.Point(125, 18)
        Me.TrackBar_EQ_5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_5.MaxValue = 12
        Me.TrackBar_EQ_5.MinValue = -12
        Me.TrackBar_EQ_5.Name = Module1.bg(Of String)(1922835736UI)
        Me.TrackBar_EQ_5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_5.ShowFocus = False
        Me.TrackBar_EQ_5.Size = New System.Drawing.Size(20, 156)
        ColorLinearGradient9.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient9.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_5.SliderColorHigh = ColorLinearGradient9
        ColorLinearGradient10.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient10.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_5.SliderColorLow = ColorLinearGradient10
        Me.TrackBar_EQ_5.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_5.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_5.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_5.TabIndex = 33
        Me.TrackBar_EQ_5.TickThickness = 1.0!
        Me.TrackBar_EQ_5.UpDownShow = False
        Me.TrackBar_EQ_5.Value = 0
        Me.TrackBar_EQ_5.ValueAdjusted = 0!
        Me.TrackBar_EQ_5.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_5.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_5.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_5.ValueBoxFont = New System.Drawing.Font(Module1.bg(Of String)(4023529654UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_5.ValueBoxSize = New System.Drawing.Size(24, 20)
        Me.TrackBar_EQ_5.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_5.ValueStrFormat = Nothing
        '
        'TrackBar_EQ_0
        '
        Me.TrackBar_EQ_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_0.BackColor = System.Drawing.Color.Transparent
        ColorPack16.Border = System.Drawing.Color.DimGray
        ColorPack16.Face = System.Drawing.Color.Yellow
        ColorPack16.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_0.ColorDown = ColorPack16
        ColorPack17.Border = System.Drawing.Color.DimGray
        ColorPack17.Face = System.Drawing.Color.Yellow
        ColorPack17.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_0.ColorHover = ColorPack17
        ColorPack18.Border = System.Drawing.Color.DimGray
        ColorPack18.Face = System.Drawing.Color.White
        ColorPack18.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_0.ColorUp = ColorPack18
        Me.TrackBar_EQ_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_0.FloatValue = False
        Me.TrackBar_EQ_0.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_0.JumpToMouse = True
        Me.TrackBar_EQ_0.Label = Module1.bh(Of String)(2505532815UI)
        Me.TrackBar_EQ_0.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_0.LabelFont = New System.Drawing.Font(Module1.bf(Of String)(53983288UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_0.Location = New System.Drawing.Point(316, 18)
        Me.TrackBar_EQ_0.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_0.MaxValue = 100
        Me.TrackBar_EQ_0.MinValue = -100
        Me.TrackBar_EQ_0.Name = Module1.be(Of String)(337048230UI)
        Me.TrackBar_EQ_0.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_0.ShowFocus = False
        Me.TrackBar_EQ_0.Size = New System.Drawing.Size(22, 156)
        ColorLinearGradient11.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient11.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_0.SliderColorHigh = ColorLinearGradient11
        ColorLinearGradient12.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient12.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_0.SliderColorLow = ColorLinearGradient12
        Me.TrackBar_EQ_0.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_0.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_0.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_0.TabIndex = 39
        Me.TrackBar_EQ_0.TickThickness = 1.0!
        Me.TrackBar_EQ_0.UpDownShow = False
        Me.TrackBar_EQ_0.Value = 0
        Me.TrackBar_EQ_0.ValueAdjusted = 0!
        Me.TrackBar_EQ_0.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_0.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_0.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_0.ValueBoxFont = New System.Drawing.Font(Module1.bi(Of String)(67448825UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_0.ValueBoxSize = New System.Drawing.Size(28, 20)
        Me.TrackBar_EQ_0.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_0.ValueStrFormat = Nothing
        '
        'TrackBar_EQ_6
        '
        Me.TrackBar_EQ_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_6.BackColor = System.Drawing.Color.Transparent
        ColorPack19.Border = System.Drawing.Color.DimGray
        ColorPack19.Face = System.Drawing.Color.Yellow
        ColorPack19.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_6.ColorDown = ColorPack19
        ColorPack20.Border = System.Drawing.Color.DimGray
        ColorPack20.Face = System.Drawing.Color.Yellow
        ColorPack20.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_6.ColorHover = ColorPack20
        ColorPack21.Border = System.Drawing.Color.DimGray
        ColorPack21.Face = System.Drawing.Color.White
        ColorPack21.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_6.ColorUp = ColorPack21
        Me.TrackBar_EQ_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_6.FloatValue = False
        Me.TrackBar_EQ_6.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_6.JumpToMouse = True
        Me.TrackBar_EQ_6.Label = Module1.bf(Of String)(763294668UI)
        Me.TrackBar_EQ_6.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_6.LabelFont = New System.Drawing.Font(Module1.bi(Of String)(154763264UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_6.Location = New System.Drawing.Point(153, 18)
        Me.TrackBar_EQ_6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_6.MaxValue = 12
        Me.TrackBar_EQ_6.MinValue = -12
        Me.TrackBar_EQ_6.Name = Module1.bg(Of String)(4117109114UI)
        Me.TrackBar_EQ_6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_6.ShowFocus = False
        Me.TrackBar_EQ_6.Size = New System.Drawing.Size(19, 156)
        ColorLinearGradient13.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient13.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_6.SliderColorHigh = ColorLinearGradient13
        ColorLinearGradient14.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient14.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_6.SliderColorLow = ColorLinearGradient14
        Me.TrackBar_EQ_6.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_6.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_6.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_6.TabIndex = 34
        Me.TrackBar_EQ_6.TickThickness = 1.0!
        Me.TrackBar_EQ_6.UpDownShow = False
        Me.TrackBar_EQ_6.Value = 0
        Me.TrackBar_EQ_6.ValueAdjusted = 0!
        Me.TrackBar_EQ_6.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_6.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_6.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_6.ValueBoxFont = New System.Drawing.Font(Module1.be(Of String)(2950912291UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_6.ValueBoxSize = New System.Drawing.Size(24, 20)
        Me.TrackBar_EQ_6.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_6.ValueStrFormat = Nothing
        '
        'TrackBar_EQ_10
        '
        Me.TrackBar_EQ_10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_10.BackColor = System.Drawing.Color.Transparent
        ColorPack22.Border = System.Drawing.Color.DimGray
        ColorPack22.Face = System.Drawing.Color.Yellow
        ColorPack22.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_10.ColorDown = ColorPack22
        ColorPack23.Border = System.Drawing.Color.DimGray
        ColorPack23.Face = System.Drawing.Color.Yellow
        ColorPack23.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_10.ColorHover = ColorPack23
        ColorPack24.Border = System.Drawing.Color.DimGray
        ColorPack24.Face = System.Drawing.Color.White
        ColorPack24.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_10.ColorUp = ColorPack24
        Me.TrackBar_EQ_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_10.FloatValue = False
        Me.TrackBar_EQ_10.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_10.JumpToMouse = True
        Me.TrackBar_EQ_10.Label = Module1.bh(Of String)(2505532815UI)
        Me.TrackBar_EQ_10.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_10.LabelFont = New System.Drawing.Font(Module1.bh(Of String)(3400434819UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_10.Location = New System.Drawing.Point(266, 18)
        Me.TrackBar_EQ_10.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_10.MaxValue = 12
        Me.TrackBar_EQ_10.MinValue = -12
        Me.TrackBar_EQ_10.Name = Module1.be(Of String)(1245694100UI)
        Me.TrackBar_EQ_10.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_10.ShowFocus = False
        Me.TrackBar_EQ_10.Size = New System.Drawing.Size(20, 156)
        ColorLinearGradient15.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient15.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_10.SliderColorHigh = ColorLinearGradient15
        ColorLinearGradient16.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient16.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_10.SliderColorLow = ColorLinearGradient16
        Me.TrackBar_EQ_10.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_10.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_10.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_10.TabIndex = 38
        Me.TrackBar_EQ_10.TickThickness = 1.0!
        Me.TrackBar_EQ_10.UpDownShow = False
        Me.TrackBar_EQ_10.Value = 0
        Me.TrackBar_EQ_10.ValueAdjusted = 0!
        Me.TrackBar_EQ_10.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_10.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_10.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_10.ValueBoxFont = New System.Drawing.Font(Module1.bg(Of String)(4023529654UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_10.ValueBoxSize = New System.Drawing.Size(24, 20)
        Me.TrackBar_EQ_10.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_10.ValueStrFormat = Nothing
        '
        'TrackBar_EQ_9
        '
        Me.TrackBar_EQ_9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_9.BackColor = System.Drawing.Color.Transparent
        ColorPack25.Border = System.Drawing.Color.DimGray
        ColorPack25.Face = System.Drawing.Color.Yellow
        ColorPack25.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_9.ColorDown = ColorPack25
        ColorPack26.Border = System.Drawing.Color.DimGray
        ColorPack26.Face = System.Drawing.Color.Yellow
        ColorPack26.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_9.ColorHover = ColorPack26
        ColorPack27.Border = System.Drawing.Color.DimGray
        ColorPack27.Face = System.Drawing.Color.White
        ColorPack27.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_9.ColorUp = ColorPack27
        Me.TrackBar_EQ_9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_9.FloatValue = False
        Me.TrackBar_EQ_9.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_9.JumpToMouse = True
        Me.TrackBar_EQ_9.Label = Module1.bi(Of String)(1902366740UI)
        Me.TrackBar_EQ_9.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_9.LabelFont = New System.Drawing.Font(Module1.bf(Of String)(53983288UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_9.Location = New System.Drawing.Point(238, 18)
        Me.TrackBar_EQ_9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_9.MaxValue = 12
        Me.TrackBar_EQ_9.MinValue = -12
        Me.TrackBar_EQ_9.Name = Module1.bf(Of String)(3911476363UI)
        Me.TrackBar_EQ_9.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_9.ShowFocus = False
        Me.TrackBar_EQ_9.Size = New System.Drawing.Size(19, 156)
        ColorLinearGradient17.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient17.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_9.SliderColorHigh = ColorLinearGradient17
        ColorLinearGradient18.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient18.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_9.SliderColorLow = ColorLinearGradient18
        Me.TrackBar_EQ_9.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_9.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_9.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_9.TabIndex = 37
        Me.TrackBar_EQ_9.TickThickness = 1.0!
        Me.TrackBar_EQ_9.UpDownShow = False
        Me.TrackBar_EQ_9.Value = 0
        Me.TrackBar_EQ_9.ValueAdjusted = 0!
        Me.TrackBar_EQ_9.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_9.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_9.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_9.ValueBoxFont = New System.Drawing.Font(Module1.bf(Of String)(3912408909UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_9.ValueBoxSize = New System.Drawing.Size(24, 20)
        Me.TrackBar_EQ_9.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_9.ValueStrFormat = Nothing
        '
        'TrackBar_EQ_7
        '
        Me.TrackBar_EQ_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_7.BackColor = System.Drawing.Color.Transparent
        ColorPack28.Border = System.Drawing.Color.DimGray
        ColorPack28.Face = System.Drawing.Color.Yellow
        ColorPack28.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_7.ColorDown = ColorPack28
        ColorPack29.Border = System.Drawing.Color.DimGray
        ColorPack29.Face = System.Drawing.Color.Yellow
        ColorPack29.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_7.ColorHover = ColorPack29
        ColorPack30.Border = System.Drawing.Color.DimGray
        ColorPack30.Face = System.Drawing.Color.White
        ColorPack30.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_7.ColorUp = ColorPack30
        Me.TrackBar_EQ_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_7.FloatValue = False
        Me.TrackBar_EQ_7.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_7.JumpToMouse = True
        Me.TrackBar_EQ_7.Label = Module1.bg(Of String)(145289819UI)
        Me.TrackBar_EQ_7.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_7.LabelFont = New System.Drawing.Font(Module1.bh(Of String)(3400434819UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_7.Location = New System.Drawing.Point(181, 18)
        Me.TrackBar_EQ_7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_7.MaxValue = 12
        Me.TrackBar_EQ_7.MinValue = -12
        Me.TrackBar_EQ_7.Name = Module1.be(Of String)(3759542090UI)
        Me.TrackBar_EQ_7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_7.ShowFocus = False
        Me.TrackBar_EQ_7.Size = New System.Drawing.Size(19, 156)
        ColorLinearGradient19.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient19.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_7.SliderColorHigh = ColorLinearGradient19
        ColorLinearGradient20.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient20.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_7.SliderColorLow = ColorLinearGradient20
        Me.TrackBar_EQ_7.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_7.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_7.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_7.TabIndex = 35
        Me.TrackBar_EQ_7.TickThickness = 1.0!
        Me.TrackBar_EQ_7.UpDownShow = False
        Me.TrackBar_EQ_7.Value = 0
        Me.TrackBar_EQ_7.ValueAdjusted = 0!
        Me.TrackBar_EQ_7.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_7.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_7.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_7.ValueBoxFont = New System.Drawing.Font(Module1.bi(Of String)(67448825UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_7.ValueBoxSize = New System.Drawing.Size(24, 20)
        Me.TrackBar_EQ_7.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_7.ValueStrFormat = Nothing
        '
        'TrackBar_EQ_8
        '
        Me.TrackBar_EQ_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar_EQ_8.BackColor = System.Drawing.Color.Transparent
        ColorPack31.Border = System.Drawing.Color.DimGray
        ColorPack31.Face = System.Drawing.Color.Yellow
        ColorPack31.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_8.ColorDown = ColorPack31
        ColorPack32.Border = System.Drawing.Color.DimGray
        ColorPack32.Face = System.Drawing.Color.Yellow
        ColorPack32.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_EQ_8.ColorHover = ColorPack32
        ColorPack33.Border = System.Drawing.Color.DimGray
        ColorPack33.Face = System.Drawing.Color.White
        ColorPack33.Highlight = System.Drawing.Color.White
        Me.TrackBar_EQ_8.ColorUp = ColorPack33
        Me.TrackBar_EQ_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_EQ_8.FloatValue = False
        Me.TrackBar_EQ_8.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_EQ_8.JumpToMouse = True
        Me.TrackBar_EQ_8.Label = Module1.bf(Of String)(763294668UI)
        Me.TrackBar_EQ_8.LabelColor = System.Drawing.SystemColors.ControlText
        Me.TrackBar_EQ_8.LabelFont = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_8.Location = New System.Drawing.Point(209, 18)
        Me.TrackBar_EQ_8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_EQ_8.MaxValue = 12
        Me.TrackBar_EQ_8.MinValue = -12
        Me.TrackBar_EQ_8.Name = Module1.bi(Of String)(2053953257UI)
        Me.TrackBar_EQ_8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_EQ_8.ShowFocus = False
        Me.TrackBar_EQ_8.Size = New System.Drawing.Size(19, 156)
        ColorLinearGradient21.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient21.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_8.SliderColorHigh = ColorLinearGradient21
        ColorLinearGradient22.ColorA = System.Drawing.Color.DeepSkyBlue
        ColorLinearGradient22.ColorB = System.Drawing.Color.DeepSkyBlue
        Me.TrackBar_EQ_8.SliderColorLow = ColorLinearGradient22
        Me.TrackBar_EQ_8.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_EQ_8.SliderWidthHigh = 8.0!
        Me.TrackBar_EQ_8.SliderWidthLow = 8.0!
        Me.TrackBar_EQ_8.TabIndex = 36
        Me.TrackBar_EQ_8.TickThickness = 1.0!
        Me.TrackBar_EQ_8.UpDownShow = False
        Me.TrackBar_EQ_8.Value = 0
        Me.TrackBar_EQ_8.ValueAdjusted = 0!
        Me.TrackBar_EQ_8.ValueBox = MyTrackBar.eValueBox.Right
        Me.TrackBar_EQ_8.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_8.ValueBoxBorder = System.Drawing.Color.Transparent
        Me.TrackBar_EQ_8.ValueBoxFont = New System.Drawing.Font(Module1.bh(Of String)(1568270962UI), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_EQ_8.ValueBoxSize = New System.Drawing.Size(24, 20)
        Me.TrackBar_EQ_8.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_EQ_8.ValueStrFormat = Nothing
        '
        'TrackBar_Play
        '
        Me.TrackBar_Play.BackColor = System.Drawing.Color.Transparent
        ColorPack34.Border = System.Drawing.Color.DimGray
        ColorPack34.Face = System.Drawing.Color.Yellow
        ColorPack34.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_Play.ColorDown = ColorPack34
        ColorPack35.Border = System.Drawing.Color.DimGray
        ColorPack35.Face = System.Drawing.Color.Yellow
        ColorPack35.Highlight = System.Drawing.Color.Yellow
        Me.TrackBar_Play.ColorHover = ColorPack35
        ColorPack36.Border = System.Drawing.Color.DimGray
        ColorPack36.Face = System.Drawing.Color.White
        ColorPack36.Highlight = System.Drawing.Color.White
        Me.TrackBar_Play.ColorUp = ColorPack36
        Me.TrackBar_Play.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_Play.Dock = System.Windows.Forms.DockStyle.Top
        Me.TrackBar_Play.FloatValue = False
        Me.TrackBar_Play.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_Play.JumpToMouse = True
        Me.TrackBar_Play.Label = ""
        Me.TrackBar_Play.LabelColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TrackBar_Play.LabelFont = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackBar_Play.LabelPadding = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.TrackBar_Play.Location = New System.Drawing.Point(10, 34)
        Me.TrackBar_Play.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_Play.MaxValue = 100
        Me.TrackBar_Play.Name = Module1.bi(Of String)(3135697706UI)
        Me.TrackBar_Play.ShowFocus = False
        Me.TrackBar_Play.Size = New System.Drawing.Size(570, 32)
        ColorLinearGradient23.ColorA = System.Drawing.Color.DodgerBlue
        ColorLinearGradient23.ColorB = System.Drawing.Color.DodgerBlue
        Me.TrackBar_Play.SliderColorLow = ColorLinearGradient23
        Me.TrackBar_Play.SliderSize = New System.Drawing.Size(18, 18)
        Me.TrackBar_Play.SliderWidthHigh = 8.0!
        Me.TrackBar_Play.SliderWidthLow = 8.0!
        Me.TrackBar_Play.TabIndex = 58
        Me.TrackBar_Play.TickThickness = 1.0!
        Me.TrackBar_Play.UpDownShow = False
        Me.TrackBar_Play.Value = 0
        Me.TrackBar_Play.ValueAdjusted = 0!
        Me.TrackBar_Play.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_Play.ValueStrFormat = Nothing
        '
        'TrackBar_Volume
        '
        ColorPack37.Border = System.Drawing.Color.White
        ColorPack37.Face = System.Drawing.Color.White
        ColorPack37.Highlight = System.Drawing.Color.White
        Me.TrackBar_Volume.AButColor = ColorPack37
        Me.TrackBar_Volume.BackColor = System.Drawing.Color.Transparent
        ColorPack38.Border = System.Drawing.Color.White
        ColorPack38.Face = System.Drawing.Color.White
        ColorPack38.Highlight = System.Drawing.Color.White
        Me.TrackBar_Volume.ColorDown = ColorPack38
        ColorPack39.Border = System.Drawing.Color.White
        ColorPack39.Face = System.Drawing.Color.White
        ColorPack39.Highlight = System.Drawing.Color.White
        Me.TrackBar_Volume.ColorHover = ColorPack39
        ColorPack40.Border = System.Drawing.Color.DimGray
        ColorPack40.Face = System.Drawing.Color.White
        ColorPack40.Highlight = System.Drawing.Color.White
        Me.TrackBar_Volume.ColorUp = ColorPack40
        Me.TrackBar_Volume.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar_Volume.Dock = System.Windows.Forms.DockStyle.Left
        Me.TrackBar_Volume.FloatValue = False
        Me.TrackBar_Volume.FloatValueFontColor = System.Drawing.Color.Lavender
        Me.TrackBar_Volume.JumpToMouse = True
        Me.TrackBar_Volume.Label = ""
        Me.TrackBar_Volume.Location = New System.Drawing.Point(144, 0)
        Me.TrackBar_Volume.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TrackBar_Volume.MaxValue = 100
        Me.TrackBar_Volume.Name = Module1.bf(Of String)(58179745UI)
        Me.TrackBar_Volume.ShowFocus = False
        Me.TrackBar_Volume.Size = New System.Drawing.Size(72, 29)
        ColorLinearGradient24.ColorA = System.Drawing.Color.DodgerBlue
        ColorLinearGradient24.ColorB = System.Drawing.Color.DodgerBlue
        Me.TrackBar_Volume.SliderColorLow = ColorLinearGradient24
        Me.TrackBar_Volume.SliderSize = New System.Drawing.Size(15, 15)
        Me.TrackBar_Volume.SliderWidthHigh = 5.0!
        Me.TrackBar_Volume.SliderWidthLow = 5.0!
        Me.TrackBar_Volume.TabIndex = 57
        Me.TrackBar_Volume.TickThickness = 1.0!
        Me.TrackBar_Volume.UpDownShow = False
        Me.TrackBar_Volume.Value = 100
        Me.TrackBar_Volume.ValueAdjusted = 100.0!
        Me.TrackBar_Volume.ValueDivisor = MyTrackBar.eValueDivisor.e1
        Me.TrackBar_Volume.ValueStrFormat = Nothing
        Me.TrackBar_Volume.Visible = False
        '
        'Button_AddEQPreset
        '
        Me.Button_AddEQPreset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_AddEQPreset.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button_AddEQPreset.FlatAppearance.BorderSize = 0
        Me.Button_AddEQPreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_AddEQPreset.Font = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.0!)
        Me.Button_AddEQPreset.ForeColor = System.Drawing.Color.White
        Me.Button_AddEQPreset.Image = My.Resources.Resources.audio_add_preset
        Me.Button_AddEQPreset.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button_AddEQPreset.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AddEQPreset.Location = New System.Drawing.Point(294, 28)
        Me.Button_AddEQPreset.Name = Module1.be(Of String)(2264246009UI)
        Me.Button_AddEQPreset.Size = New System.Drawing.Size(24, 23)
        Me.Button_AddEQPreset.TabIndex = 26
        Me.Button_AddEQPreset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_AddEQPreset.UseVisualStyleBackColor = False
        '
        'Button_RemoveEQPreset
        '
        Me.Button_RemoveEQPreset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_RemoveEQPreset.BackColor = System.Drawing.Color.Crimson
        Me.Button_RemoveEQPreset.FlatAppearance.BorderSize = 0
        Me.Button_RemoveEQPreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_RemoveEQPreset.Font = New System.Drawing.Font(Module1.bi(Of String)(154763264UI), 9.0!)
        Me.Button_RemoveEQPreset.ForeColor = System.Drawing.Color.White
        Me.Button_RemoveEQPreset.Image = My.Resources.Resources.audio_remove_preset
        Me.Button_RemoveEQPreset.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button_RemoveEQPreset.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_RemoveEQPreset.Location = New System.Drawing.Point(321, 28)
        Me.Button_RemoveEQPreset.Name = Module1.bi(Of String)(2170874665UI)
        Me.Button_RemoveEQPreset.Size = New System.Drawing.Size(24, 23)
        Me.Button_RemoveEQPreset.TabIndex = 27
        Me.Button_RemoveEQPreset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_RemoveEQPreset.UseVisualStyleBackColor = False
        '
        'Button_Audio_ExtraStereo
        '
        Me.Button_Audio_ExtraStereo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Audio_ExtraStereo.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Audio_ExtraStereo.FlatAppearance.BorderSize = 0
        Me.Button_Audio_ExtraStereo.Font = New System.Drawing.Font(Module1.bi(Of String)(154763264UI), 9.0!)
        Me.Button_Audio_ExtraStereo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Audio_ExtraStereo.Image = My.Resources.Resources.audio_extra_stereo
        Me.Button_Audio_ExtraStereo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_Audio_ExtraStereo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Audio_ExtraStereo.Location = New System.Drawing.Point(275, 257)
        Me.Button_Audio_ExtraStereo.Name = Module1.bi(Of String)(2531456148UI)
        Me.Button_Audio_ExtraStereo.Size = New System.Drawing.Size(78, 61)
        Me.Button_Audio_ExtraStereo.TabIndex = 43
        Me.Button_Audio_ExtraStereo.Text = Module1.bg(Of String)(1946333452UI)
        Me.Button_Audio_ExtraStereo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Audio_ExtraStereo.UseVisualStyleBackColor = True
        '
        'Button_Audio_Karaoke
        '
        Me.Button_Audio_Karaoke.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Audio_Karaoke.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Audio_Karaoke.FlatAppearance.BorderSize = 0
        Me.Button_Audio_Karaoke.Font = New System.Drawing.Font(Module1.bg(Of String)(2539192919UI), 9.0!)
        Me.Button_Audio_Karaoke.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Audio_Karaoke.Image = My.Resources.Resources.audio_karaoke
        Me.Button_Audio_Karaoke.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_Audio_Karaoke.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Audio_Karaoke.Location = New System.Drawing.Point(190, 257)
        Me.Button_Audio_Karaoke.Name = Module1.bi(Of String)(4270342563UI)
        Me.Button_Audio_Karaoke.Size = New System.Drawing.Size(77, 61)
        Me.Button_Audio_Karaoke.TabIndex = 42
        Me.Button_Audio_Karaoke.Text = Module1.bf(Of String)(3460302162UI)
        Me.Button_Audio_Karaoke.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Audio_Karaoke.UseVisualStyleBackColor = True
        '
        'Button_Audio_Mono
        '
        Me.Button_Audio_Mono.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Audio_Mono.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Audio_Mono.FlatAppearance.BorderSize = 0
        Me.Button_Audio_Mono.Font = New System.Drawing.Font(Module1.bi(Of String)(154763264UI), 9.0!)
        Me.Button_Audio_Mono.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Audio_Mono.Image = My.Resources.Resources.audio_mono
        Me.Button_Audio_Mono.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_Audio_Mono.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Audio_Mono.Location = New System.Drawing.Point(105, 257)
        Me.Button_Audio_Mono.Name = Module1.bg(Of String)(4140606830UI)
        Me.Button_Audio_Mono.Size = New System.Drawing.Size(77, 61)
        Me.Button_Audio_Mono.TabIndex = 41
        Me.Button_Audio_Mono.Text = Module1.be(Of String)(1181240499UI)
        Me.Button_Audio_Mono.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Audio_Mono.UseVisualStyleBackColor = True
        '
        'Button_Audio_Stereo
        '
        Me.Button_Audio_Stereo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Audio_Stereo.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Audio_Stereo.FlatAppearance.BorderSize = 0
        Me.Button_Audio_Stereo.Font = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.0!)
        Me.Button_Audio_Stereo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Audio_Stereo.Image = My.Resources.Resources.audio_stereo
        Me.Button_Audio_Stereo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_Audio_Stereo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Audio_Stereo.Location = New System.Drawing.Point(20, 257)
        Me.Button_Audio_Stereo.Name = Module1.be(Of String)(446954269UI)
        Me.Button_Audio_Stereo.Size = New System.Drawing.Size(77, 61)
        Me.Button_Audio_Stereo.TabIndex = 40
        Me.Button_Audio_Stereo.Text = Module1.bg(Of String)(3803648977UI)
        Me.Button_Audio_Stereo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Audio_Stereo.UseVisualStyleBackColor = True
        '
        'Button_AudioReset
        '
        Me.Button_AudioReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_AudioReset.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AudioReset.FlatAppearance.BorderSize = 0
        Me.Button_AudioReset.Font = New System.Drawing.Font(Module1.bh(Of String)(3400434819UI), 9.0!)
        Me.Button_AudioReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AudioReset.Image = My.Resources.Resources.trim_reset
        Me.Button_AudioReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AudioReset.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AudioReset.Location = New System.Drawing.Point(215, 359)
        Me.Button_AudioReset.Name = Module1.bi(Of String)(664527733UI)
        Me.Button_AudioReset.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Button_AudioReset.Size = New System.Drawing.Size(136, 30)
        Me.Button_AudioReset.TabIndex = 44
        Me.Button_AudioReset.Text = Module1.be(Of String)(3933291766UI)
        Me.Button_AudioReset.UseVisualStyleBackColor = True
        '
        'Button_AudioApplyToAll
        '
        Me.Button_AudioApplyToAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_AudioApplyToAll.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AudioApplyToAll.FlatAppearance.BorderSize = 0
        Me.Button_AudioApplyToAll.Font = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.0!)
        Me.Button_AudioApplyToAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AudioApplyToAll.Image = My.Resources.Resources.edit_apply_to_all
        Me.Button_AudioApplyToAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AudioApplyToAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AudioApplyToAll.Location = New System.Drawing.Point(73, 359)
        Me.Button_AudioApplyToAll.Name = Module1.bh(Of String)(3877145324UI)
        Me.Button_AudioApplyToAll.Size = New System.Drawing.Size(136, 30)
        Me.Button_AudioApplyToAll.TabIndex = 45
        Me.Button_AudioApplyToAll.Text = Module1.bi(Of String)(1682251182UI)
        Me.Button_AudioApplyToAll.UseVisualStyleBackColor = True
        '
        'Label_EQ_Preset
        '
        Me.Label_EQ_Preset.AutoSize = True
        Me.Label_EQ_Preset.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EQ_Preset.Location = New System.Drawing.Point(19, 9)
        Me.Label_EQ_Preset.Name = Module1.bg(Of String)(2550219833UI)
        Me.Label_EQ_Preset.Size = New System.Drawing.Size(44, 15)
        Me.Label_EQ_Preset.TabIndex = 146
        Me.Label_EQ_Preset.Text = Module1.bg(Of String)(162346432UI)
        '
        'ComboBox_EQ_Preset
        '
        Me.ComboBox_EQ_Preset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_EQ_Preset.FormattingEnabled = True
        Me.ComboBox_EQ_Preset.Location = New System.Drawing.Point(21, 28)
        Me.ComboBox_EQ_Preset.Name = Module1.bf(Of String)(4197589922UI)
        Me.ComboBox_EQ_Preset.Size = New System.Drawing.Size(269, 23)
        Me.ComboBox_EQ_Preset.TabIndex = 28
        '
        'Label_DurationValue
        '
        Me.Label_DurationValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_DurationValue.AutoEllipsis = True
        Me.Label_DurationValue.Font = New System.Drawing.Font(Module1.bi(Of String)(154763264UI), 9.0!)
        Me.Label_DurationValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_DurationValue.Location = New System.Drawing.Point(141, 105)
        Me.Label_DurationValue.Name = Module1.bf(Of String)(3601116608UI)
        Me.Label_DurationValue.Size = New System.Drawing.Size(104, 17)
        Me.Label_DurationValue.TabIndex = 112
        Me.Label_DurationValue.Text = Module1.bf(Of String)(455266278UI)
        Me.Label_DurationValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_DurationValue.UseCompatibleTextRendering = True
        '
        'Label_Duration
        '
        Me.Label_Duration.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Duration.AutoEllipsis = True
        Me.Label_Duration.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Duration.Location = New System.Drawing.Point(4, 104)
        Me.Label_Duration.Name = Module1.bi(Of String)(2330927165UI)
        Me.Label_Duration.Size = New System.Drawing.Size(131, 17)
        Me.Label_Duration.TabIndex = 111
        Me.Label_Duration.Text = Module1.bf(Of String)(168686446UI)
        Me.Label_Duration.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_Duration.UseCompatibleTextRendering = True
        '
        'TextBox_TrimEnd
        '
        Me.TextBox_TrimEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_TrimEnd.Font = New System.Drawing.Font(Module1.bg(Of String)(2539192919UI), 11.25!)
        Me.TextBox_TrimEnd.Location = New System.Drawing.Point(141, 70)
        Me.TextBox_TrimEnd.Name = Module1.be(Of String)(3260850472UI)
        Me.TextBox_TrimEnd.ReadOnly = True
        Me.TextBox_TrimEnd.Size = New System.Drawing.Size(87, 27)
        Me.TextBox_TrimEnd.TabIndex = 109
        Me.TextBox_TrimEnd.Text = Module1.bi(Of String)(528019750UI)
        '
        'UpDown_TrimEnd
        '
        Me.UpDown_TrimEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UpDown_TrimEnd.Font = New System.Drawing.Font(Module1.bh(Of String)(3400434819UI), 11.25!)
        Me.UpDown_TrimEnd.Location = New System.Drawing.Point(227, 70)
        Me.UpDown_TrimEnd.Name = Module1.bh(Of String)(2026103372UI)
        Me.UpDown_TrimEnd.Size = New System.Drawing.Size(18, 27)
        Me.UpDown_TrimEnd.TabIndex = 16
        '
        'Label_EndTime
        '
        Me.Label_EndTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_EndTime.AutoEllipsis = True
        Me.Label_EndTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EndTime.Location = New System.Drawing.Point(4, 73)
        Me.Label_EndTime.Name = Module1.bh(Of String)(2773564679UI)
        Me.Label_EndTime.Size = New System.Drawing.Size(131, 17)
        Me.Label_EndTime.TabIndex = 107
        Me.Label_EndTime.Text = Module1.bi(Of String)(3741242597UI)
        Me.Label_EndTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_EndTime.UseCompatibleTextRendering = True
        '
        'TextBox_TrimStart
        '
        Me.TextBox_TrimStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_TrimStart.Font = New System.Drawing.Font(Module1.bh(Of String)(3400434819UI), 11.25!)
        Me.TextBox_TrimStart.Location = New System.Drawing.Point(141, 37)
        Me.TextBox_TrimStart.Name = Module1.bh(Of String)(1836302826UI)
        Me.TextBox_TrimStart.ReadOnly = True
        Me.TextBox_TrimStart.Size = New System.Drawing.Size(87, 27)
        Me.TextBox_TrimStart.TabIndex = 106
        Me.TextBox_TrimStart.Text = Module1.bg(Of String)(109321301UI)
        '
        'UpDown_TrimStart
        '
        Me.UpDown_TrimStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UpDown_TrimStart.Font = New System.Drawing.Font(Module1.bi(Of String)(154763264UI), 11.25!)
        Me.UpDown_TrimStart.Location = New System.Drawing.Point(228, 37)
        Me.UpDown_TrimStart.Name = Module1.bg(Of String)(373003068UI)
        Me.UpDown_TrimStart.Size = New System.Drawing.Size(17, 27)
        Me.UpDown_TrimStart.TabIndex = 15
        '
        'Label_StartTime
        '
        Me.Label_StartTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_StartTime.AutoEllipsis = True
        Me.Label_StartTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_StartTime.Location = New System.Drawing.Point(4, 40)
        Me.Label_StartTime.Name = Module1.bi(Of String)(4037803080UI)
        Me.Label_StartTime.Size = New System.Drawing.Size(131, 17)
        Me.Label_StartTime.TabIndex = 6
        Me.Label_StartTime.Text = Module1.bf(Of String)(3603447973UI)
        Me.Label_StartTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_StartTime.UseCompatibleTextRendering = True
        '
        'Button_PlayTrimmed
        '
        Me.Button_PlayTrimmed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_PlayTrimmed.BackColor = System.Drawing.SystemColors.Control
        Me.Button_PlayTrimmed.FlatAppearance.BorderSize = 0
        Me.Button_PlayTrimmed.Font = New System.Drawing.Font(Module1.be(Of String)(3257463034UI), 9.0!)
        Me.Button_PlayTrimmed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_PlayTrimmed.Image = My.Resources.Resources.trim_play
        Me.Button_PlayTrimmed.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_PlayTrimmed.Location = New System.Drawing.Point(141, 144)
        Me.Button_PlayTrimmed.Name = Module1.bg(Of String)(126377914UI)
        Me.Button_PlayTrimmed.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Button_PlayTrimmed.Size = New System.Drawing.Size(104, 33)
        Me.Button_PlayTrimmed.TabIndex = 17
        Me.Button_PlayTrimmed.UseVisualStyleBackColor = True
        '
        'Button_ResetTrim
        '
        Me.Button_ResetTrim.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_ResetTrim.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ResetTrim.FlatAppearance.BorderSize = 0
        Me.Button_ResetTrim.Font = New System.Drawing.Font(Module1.bf(Of String)(53983288UI), 9.0!)
        Me.Button_ResetTrim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ResetTrim.Image = My.Resources.Resources.trim_reset
        Me.Button_ResetTrim.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_ResetTrim.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_ResetTrim.Location = New System.Drawing.Point(215, 359)
        Me.Button_ResetTrim.Name = Module1.bg(Of String)(1053412296UI)
        Me.Button_ResetTrim.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Button_ResetTrim.Size = New System.Drawing.Size(136, 30)
        Me.Button_ResetTrim.TabIndex = 18
        Me.Button_ResetTrim.Text = Module1.bi(Of String)(4005792580UI)
        Me.Button_ResetTrim.UseVisualStyleBackColor = True
        '
        'Panel_TabButtons
        '
        Me.Panel_TabButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_TabButtons.Controls.Add(Me.Button_TabTrim)
        Me.Panel_TabButtons.Controls.Add(Me.Button_TabAudio)
        Me.Panel_TabButtons.Location = New System.Drawing.Point(614, 7)
        Me.Panel_TabButtons.Name = Module1.bf(Of String)(3340181791UI)
        Me.Panel_TabButtons.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Panel_TabButtons.Size = New System.Drawing.Size(376, 63)
        Me.Panel_TabButtons.TabIndex = 106
        '
        'Button_TabTrim
        '
        Me.Button_TabTrim.Image = My.Resources.Resources.edit_tab_trim
        Me.Button_TabTrim.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_TabTrim.Location = New System.Drawing.Point(0, 5)
        Me.Button_TabTrim.Name = Module1.bf(Of String)(1618837707UI)
        Me.Button_TabTrim.Size = New System.Drawing.Size(72, 57)
        Me.Button_TabTrim.TabIndex = 1
        Me.Button_TabTrim.Text = Module1.bh(Of String)(3502147891UI)
        Me.Button_TabTrim.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_TabTrim.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_TabTrim.UseVisualStyleBackColor = True
        '
        'Button_TabAudio
        '
        Me.Button_TabAudio.Image = My.Resources.Resources.edit_tab_audio
        Me.Button_TabAudio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_TabAudio.Location = New System.Drawing.Point(76, 5)
        Me.Button_TabAudio.Name = Module1.bg(Of String)(1659153969UI)
        Me.Button_TabAudio.Size = New System.Drawing.Size(72, 57)
        Me.Button_TabAudio.TabIndex = 3
        Me.Button_TabAudio.Text = Module1.bh(Of String)(2621643909UI)
        Me.Button_TabAudio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_TabAudio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_TabAudio.UseVisualStyleBackColor = True
        '
        'FrmEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(995, 524)
        Me.Controls.Add(Me.Panel_Bottom)
        Me.Controls.Add(Me.Panel_TabTrim)
        Me.Controls.Add(Me.Panel_TabAudio)
        Me.Controls.Add(Me.PanelBase)
        Me.Controls.Add(Me.Panel_FormButton)
        Me.Controls.Add(Me.Panel_TabButtons)
        Me.Font = New System.Drawing.Font(Module1.bf(Of String)(53983288UI), 9.0!)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "FrmEdit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PanelBase.ResumeLayout(False)
        Me.MainCanvas.ResumeLayout(False)
        CType(Me.PlayCanvas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Bottom.ResumeLayout(False)
        CType(Me.UpDown_TrimEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown_TrimStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_FormButton.ResumeLayout(False)
        Me.Panel_PlayerCenter.ResumeLayout(False)
        Me.Panel_Player.ResumeLayout(False)
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_TabTrim.ResumeLayout(False)
        Me.Panel_TabTrim.PerformLayout()
        Me.Panel_TabAudio.ResumeLayout(False)
        Me.Panel_TabAudio.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel_TabButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
