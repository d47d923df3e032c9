Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel_Output = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_Output7 = New System.Windows.Forms.Button()
        Me.Button_Search = New System.Windows.Forms.Button()
        Me.Button_Output4 = New System.Windows.Forms.Button()
        Me.Button_Output1 = New System.Windows.Forms.Button()
        Me.Button_Output2 = New System.Windows.Forms.Button()
        Me.Button_Output3 = New System.Windows.Forms.Button()
        Me.Button_Output5 = New System.Windows.Forms.Button()
        Me.Button_Output6 = New System.Windows.Forms.Button()
        Me.Button_Output8 = New System.Windows.Forms.Button()
        Me.Button_Output9 = New System.Windows.Forms.Button()
        Me.Panel_TotalProgressMain = New System.Windows.Forms.Panel()
        Me.Panel_TotalProgress = New System.Windows.Forms.Panel()
        Me.Label_TotalProgressPercent = New System.Windows.Forms.Label()
        Me.Label_ProgressMessage = New System.Windows.Forms.Label()
        Me.Label_ProgressTimeElapsed = New System.Windows.Forms.Label()
        Me.Timer_Progress = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Elapsed = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_RowPulse = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_CheckUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_CommandLine = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenu_FileList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StripMenu_Duplicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripMenu_Play = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Rename = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripMenu_Remove = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line4 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripMenu_OpenFileLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip_Main = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddVideoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddAudioMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddDVDMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddURLMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddFolderMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PropertiesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.DuplicateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectNoneMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.RenameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_RenameAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_CapitalizeEachWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_SentenceCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Lowercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_UPPERCASE = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Numbers123 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line_1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripMenu_AddBeforeName = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_AddAfterName = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Replace = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripMenu_ResetAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToMP3Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToWAVMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToOGGMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToWMAMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToM4AMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToAACMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToFLACMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToPLAYERMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoreMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.FinalActionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinalAction_DoNothing = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinalAction_CloseApp = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinalAction_PlaySound = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinalAction_Shutdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConversionPriorityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConversionPriority_Highest = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConversionPriority_AboveNormal = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConversionPriority_Normal = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConversionPriority_BelowNormal = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactSupportMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvlaRixMoreProductMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferencesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.FeedbackMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckForUpdatesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip_Main = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_CompanyLogo = New System.Windows.Forms.Button()
        Me.Button_Twitter = New System.Windows.Forms.Button()
        Me.Button_FaceBook = New System.Windows.Forms.Button()
        Me.Panel_TopMenu = New System.Windows.Forms.Panel()
        Me.Button_FileListSetting = New System.Windows.Forms.Button()
        Me.Label_FileListTotal = New System.Windows.Forms.Label()
        Me.Button_FileListRemoveAll = New System.Windows.Forms.Button()
        Me.Button_Convert = New System.Windows.Forms.Button()
        Me.Button_Pause = New System.Windows.Forms.Button()
        Me.Panel_Convert = New System.Windows.Forms.Panel()
        Me.Button_ConvertMore = New System.Windows.Forms.Button()
        Me.Panel_Out = New System.Windows.Forms.Panel()
        Me.Panel_Bottom = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_AddURL = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button_AddMusic = New System.Windows.Forms.Button()
        Me.Button_AddDVD = New System.Windows.Forms.Button()
        Me.Button_AddFiles = New System.Windows.Forms.Button()
        Me.Panel_Top = New System.Windows.Forms.Panel()
        Me.Panel_FileList = New System.Windows.Forms.Panel()
        Me.Panel_FileListMainInfo = New System.Windows.Forms.Panel()
        Me.Panel_Progress = New System.Windows.Forms.Panel()
        Me.Panel_FileListMain = New System.Windows.Forms.Panel()
        Me.Panel_DragFile = New System.Windows.Forms.Panel()
        Me.Label_DragInstruction = New System.Windows.Forms.Label()
        Me.PictureBox_Training1 = New System.Windows.Forms.PictureBox()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel_TopMenu.SuspendLayout()
        Me.ContextMenu_FileList.SuspendLayout()
        Me.TableLayoutPanel_Output.SuspendLayout()
        Me.Panel_TotalProgressMain.SuspendLayout()
        Me.MenuStrip_Main.SuspendLayout()
        Me.Panel_Convert.SuspendLayout()
        Me.Panel_Out.SuspendLayout()
        Me.Panel_Bottom.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel_Top.SuspendLayout()
        Me.Panel_FileList.SuspendLayout()
        Me.Panel_FileListMainInfo.SuspendLayout()
        Me.Panel_Progress.SuspendLayout()
        Me.Panel_FileListMain.SuspendLayout()
        Me.Panel_DragFile.SuspendLayout()
        CType(Me.PictureBox_Training1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel_Output
        '
        Me.TableLayoutPanel_Output.ColumnCount = 10
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.999102!))
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output7, 7, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Search, 9, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output4, 3, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output1, 0, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output2, 1, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output3, 2, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output5, 4, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output6, 5, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output8, 8, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output9, 6, 0)
        Me.TableLayoutPanel_Output.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Output.Location = New System.Drawing.Point(8, 0)
        Me.TableLayoutPanel_Output.Name = "TableLayoutPanel_Output"
        Me.TableLayoutPanel_Output.RowCount = 1
        Me.TableLayoutPanel_Output.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Output.Size = New System.Drawing.Size(968, 108)
        Me.TableLayoutPanel_Output.TabIndex = 31
        '
        'Button_Output7
        '
        Me.Button_Output7.AutoEllipsis = True
        Me.Button_Output7.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Output7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button_Output7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output7.Image = My.Resources.Resources.out_player
        Me.Button_Output7.Location = New System.Drawing.Point(675, 3)
        Me.Button_Output7.Name = "Button_Output7"
        Me.Button_Output7.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output7.TabIndex = 14
        Me.Button_Output7.Text = "Player"
        Me.Button_Output7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output7.UseVisualStyleBackColor = True
        '
        'Button_Search
        '
        Me.Button_Search.AutoEllipsis = True
        Me.Button_Search.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Search.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Search.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button_Search.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Search.Image = My.Resources.Resources.out_search
        Me.Button_Search.Location = New System.Drawing.Point(867, 3)
        Me.Button_Search.Name = "Button_Search"
        Me.Button_Search.Size = New System.Drawing.Size(98, 102)
        Me.Button_Search.TabIndex = 12
        Me.Button_Search.Text = "More Format"
        Me.Button_Search.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Search.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Search.UseVisualStyleBackColor = True
        '
        'Button_Output4
        '
        Me.Button_Output4.AutoEllipsis = True
        Me.Button_Output4.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Output4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button_Output4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output4.Image = My.Resources.Resources.out_wma
        Me.Button_Output4.Location = New System.Drawing.Point(291, 3)
        Me.Button_Output4.Name = "Button_Output4"
        Me.Button_Output4.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output4.TabIndex = 7
        Me.Button_Output4.Text = "WMA"
        Me.Button_Output4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output4.UseVisualStyleBackColor = True
        '
        'Button_Output1
        '
        Me.Button_Output1.AutoEllipsis = True
        Me.Button_Output1.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Output1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_Output1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_Output1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button_Output1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output1.Image = My.Resources.Resources.out_mp3
        Me.Button_Output1.Location = New System.Drawing.Point(3, 3)
        Me.Button_Output1.Name = "Button_Output1"
        Me.Button_Output1.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output1.TabIndex = 8
        Me.Button_Output1.Text = "MP3"
        Me.Button_Output1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output1.UseVisualStyleBackColor = True
        '
        'Button_Output2
        '
        Me.Button_Output2.AutoEllipsis = True
        Me.Button_Output2.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Output2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button_Output2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output2.Image = My.Resources.Resources.out_wav
        Me.Button_Output2.Location = New System.Drawing.Point(99, 3)
        Me.Button_Output2.Name = "Button_Output2"
        Me.Button_Output2.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output2.TabIndex = 9
        Me.Button_Output2.Text = "WAV"
        Me.Button_Output2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output2.UseVisualStyleBackColor = True
        '
        'Button_Output3
        '
        Me.Button_Output3.AutoEllipsis = True
        Me.Button_Output3.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Output3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button_Output3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output3.Image = My.Resources.Resources.out_ogg
        Me.Button_Output3.Location = New System.Drawing.Point(195, 3)
        Me.Button_Output3.Name = "Button_Output3"
        Me.Button_Output3.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output3.TabIndex = 6
        Me.Button_Output3.Text = "OGG"
        Me.Button_Output3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output3.UseVisualStyleBackColor = True
        '
        'Button_Output5
        '
        Me.Button_Output5.AutoEllipsis = True
        Me.Button_Output5.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Output5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button_Output5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output5.Image = My.Resources.Resources.out_m4a
        Me.Button_Output5.Location = New System.Drawing.Point(387, 3)
        Me.Button_Output5.Name = "Button_Output5"
        Me.Button_Output5.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output5.TabIndex = 10
        Me.Button_Output5.Text = "M4A"
        Me.Button_Output5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output5.UseVisualStyleBackColor = True
        '
        'Button_Output6
        '
        Me.Button_Output6.AutoEllipsis = True
        Me.Button_Output6.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Output6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output6.FlatAppearance.BorderColor = System.Drawing.SystemColors.Window
        Me.Button_Output6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button_Output6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output6.Image = My.Resources.Resources.out_aac
        Me.Button_Output6.Location = New System.Drawing.Point(483, 3)
        Me.Button_Output6.Name = "Button_Output6"
        Me.Button_Output6.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output6.TabIndex = 13
        Me.Button_Output6.Text = "AAC"
        Me.Button_Output6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output6.UseVisualStyleBackColor = True
        '
        'Button_Output8
        '
        Me.Button_Output8.AutoEllipsis = True
        Me.Button_Output8.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Output8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button_Output8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output8.Image = My.Resources.Resources.out_more
        Me.Button_Output8.Location = New System.Drawing.Point(771, 3)
        Me.Button_Output8.Name = "Button_Output8"
        Me.Button_Output8.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output8.TabIndex = 11
        Me.Button_Output8.Text = "More"
        Me.Button_Output8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output8.UseVisualStyleBackColor = True
        '
        'Button_Output9
        '
        Me.Button_Output9.AutoEllipsis = True
        Me.Button_Output9.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Output9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output9.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button_Output9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output9.Image = My.Resources.Resources.out_flac
        Me.Button_Output9.Location = New System.Drawing.Point(579, 3)
        Me.Button_Output9.Name = "Button_Output9"
        Me.Button_Output9.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output9.TabIndex = 15
        Me.Button_Output9.Text = "Flac"
        Me.Button_Output9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output9.UseVisualStyleBackColor = True
        '
        'Panel_TotalProgressMain
        '
        Me.Panel_TotalProgressMain.BackColor = System.Drawing.Color.Transparent
        Me.Panel_TotalProgressMain.Controls.Add(Me.Panel_TotalProgress)
        Me.Panel_TotalProgressMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_TotalProgressMain.Location = New System.Drawing.Point(0, 22)
        Me.Panel_TotalProgressMain.Name = "Panel_TotalProgressMain"
        Me.Panel_TotalProgressMain.Size = New System.Drawing.Size(811, 16)
        Me.Panel_TotalProgressMain.TabIndex = 15
        '
        'Panel_TotalProgress
        '
        Me.Panel_TotalProgress.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel_TotalProgress.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_TotalProgress.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TotalProgress.Name = "Panel_TotalProgress"
        Me.Panel_TotalProgress.Size = New System.Drawing.Size(135, 16)
        Me.Panel_TotalProgress.TabIndex = 0
        '
        'Label_TotalProgressPercent
        '
        Me.Label_TotalProgressPercent.BackColor = System.Drawing.Color.Transparent
        Me.Label_TotalProgressPercent.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label_TotalProgressPercent.ForeColor = System.Drawing.Color.White
        Me.Label_TotalProgressPercent.Location = New System.Drawing.Point(21, 2)
        Me.Label_TotalProgressPercent.Name = "Label_TotalProgressPercent"
        Me.Label_TotalProgressPercent.Size = New System.Drawing.Size(49, 20)
        Me.Label_TotalProgressPercent.TabIndex = 18
        Me.Label_TotalProgressPercent.Text = "0.00 %"
        Me.Label_TotalProgressPercent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_ProgressMessage
        '
        Me.Label_ProgressMessage.AutoSize = True
        Me.Label_ProgressMessage.BackColor = System.Drawing.Color.Transparent
        Me.Label_ProgressMessage.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label_ProgressMessage.ForeColor = System.Drawing.Color.White
        Me.Label_ProgressMessage.Location = New System.Drawing.Point(0, 2)
        Me.Label_ProgressMessage.Name = "Label_ProgressMessage"
        Me.Label_ProgressMessage.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label_ProgressMessage.Size = New System.Drawing.Size(21, 15)
        Me.Label_ProgressMessage.TabIndex = 16
        Me.Label_ProgressMessage.Text = "{0}%"
        Me.Label_ProgressMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_ProgressTimeElapsed
        '
        Me.Label_ProgressTimeElapsed.BackColor = System.Drawing.Color.Transparent
        Me.Label_ProgressTimeElapsed.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label_ProgressTimeElapsed.ForeColor = System.Drawing.Color.White
        Me.Label_ProgressTimeElapsed.Location = New System.Drawing.Point(683, 2)
        Me.Label_ProgressTimeElapsed.Name = "Label_ProgressTimeElapsed"
        Me.Label_ProgressTimeElapsed.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Label_ProgressTimeElapsed.Size = New System.Drawing.Size(128, 20)
        Me.Label_ProgressTimeElapsed.TabIndex = 17
        Me.Label_ProgressTimeElapsed.Text = "Time Elapsed: 00:00:00"
        Me.Label_ProgressTimeElapsed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer_Progress
        '
        Me.Timer_Progress.Interval = 350
        '
        'Timer_Elapsed
        '
        Me.Timer_Elapsed.Interval = 1000
        '
        'Timer_RowPulse
        '
        Me.Timer_RowPulse.Interval = 50
        '
        'Timer_CheckUpdate
        '
        Me.Timer_CheckUpdate.Interval = 1500
        '
        'Timer_CommandLine
        '
        Me.Timer_CommandLine.Interval = 1000
        '
        'ContextMenu_FileList
        '
        Me.ContextMenu_FileList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripMenu_Duplicate, Me.Line1, Me.StripMenu_Play, Me.StripMenu_Edit, Me.StripMenu_Rename, Me.Line2, Me.StripMenu_Remove, Me.Line4, Me.StripMenu_OpenFileLocation, Me.StripMenu_Properties})
        Me.ContextMenu_FileList.Name = "ContextMenu_FileList"
        Me.ContextMenu_FileList.Size = New System.Drawing.Size(178, 176)
        '
        'StripMenu_Duplicate
        '
        Me.StripMenu_Duplicate.Name = "AddOriginalFile_MenuItem"
        Me.StripMenu_Duplicate.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Duplicate.Text = "Duplicate"
        '
        'Line1
        '
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(174, 6)
        '
        'StripMenu_Play
        '
        Me.StripMenu_Play.Name = "Play_MenuItem"
        Me.StripMenu_Play.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Play.Text = "Play"
        '
        'StripMenu_Edit
        '
        Me.StripMenu_Edit.Name = "Edit_MenuItem"
        Me.StripMenu_Edit.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Edit.Text = "Edit"
        '
        'StripMenu_Rename
        '
        Me.StripMenu_Rename.Name = "NewFolder_MenuItem"
        Me.StripMenu_Rename.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Rename.Text = "Rename"
        '
        'Line2
        '
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(174, 6)
        '
        'StripMenu_Remove
        '
        Me.StripMenu_Remove.Name = "Remove_MenuItem"
        Me.StripMenu_Remove.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Remove.Text = "Remove"
        '
        'Line4
        '
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(174, 6)
        '
        'StripMenu_OpenFileLocation
        '
        Me.StripMenu_OpenFileLocation.Name = "Windows_Explorer_MenuItem"
        Me.StripMenu_OpenFileLocation.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_OpenFileLocation.Text = "Open File Location"
        '
        'StripMenu_Properties
        '
        Me.StripMenu_Properties.Name = "Properties_MenuItem"
        Me.StripMenu_Properties.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Properties.Text = "Properties"
        '
        'MenuStrip_Main
        '
        Me.MenuStrip_Main.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ConvertToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ActivateToolStripMenuItem})
        Me.MenuStrip_Main.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip_Main.Name = "MenuStrip_Main"
        Me.MenuStrip_Main.Size = New System.Drawing.Size(984, 24)
        Me.MenuStrip_Main.TabIndex = 57
        Me.MenuStrip_Main.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddVideoMenu, Me.AddAudioMenu, Me.AddDVDMenu, Me.AddURLMenu, Me.AddFolderMenu, Me.ToolStripSeparator1, Me.PropertiesMenu, Me.ToolStripSeparator2, Me.ExitMenu})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'AddVideoMenu
        '
        Me.AddVideoMenu.Name = "AddVideoMenu"
        Me.AddVideoMenu.Size = New System.Drawing.Size(141, 22)
        Me.AddVideoMenu.Text = "Add Video..."
        '
        'AddAudioMenu
        '
        Me.AddAudioMenu.Name = "AddAudioMenu"
        Me.AddAudioMenu.Size = New System.Drawing.Size(141, 22)
        Me.AddAudioMenu.Text = "Add Audio..."
        '
        'AddDVDMenu
        '
        Me.AddDVDMenu.Name = "AddDVDMenu"
        Me.AddDVDMenu.Size = New System.Drawing.Size(141, 22)
        Me.AddDVDMenu.Text = "Add DVD..."
        '
        'AddURLMenu
        '
        Me.AddURLMenu.Name = "AddURLMenu"
        Me.AddURLMenu.Size = New System.Drawing.Size(141, 22)
        Me.AddURLMenu.Text = "Add URL..."
        '
        'AddFolderMenu
        '
        Me.AddFolderMenu.Name = "AddFolderMenu"
        Me.AddFolderMenu.Size = New System.Drawing.Size(141, 22)
        Me.AddFolderMenu.Text = "Add folder..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(138, 6)
        '
        'PropertiesMenu
        '
        Me.PropertiesMenu.Name = "PropertiesMenu"
        Me.PropertiesMenu.Size = New System.Drawing.Size(141, 22)
        Me.PropertiesMenu.Text = "Properties..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(138, 6)
        '
        'ExitMenu
        '
        Me.ExitMenu.Name = "ExitMenu"
        Me.ExitMenu.Size = New System.Drawing.Size(141, 22)
        Me.ExitMenu.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayMenuItem, Me.EditMenuItem, Me.ToolStripSeparator13, Me.DuplicateMenuItem, Me.RemoveMenuItem, Me.RemoveAllMenuItem, Me.ToolStripSeparator14, Me.SelectAllMenuItem, Me.SelectNoneMenuItem, Me.ToolStripSeparator15, Me.RenameMenuItem, Me.StripMenu_RenameAll})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'PlayMenuItem
        '
        Me.PlayMenuItem.Name = "Play_MenuItem"
        Me.PlayMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PlayMenuItem.Text = "Play"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = "Edit_MenuItem"
        Me.EditMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EditMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.EditMenuItem.Text = "Edit"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(187, 6)
        '
        'DuplicateMenuItem
        '
        Me.DuplicateMenuItem.Name = "AddOriginalFile_MenuItem"
        Me.DuplicateMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DuplicateMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DuplicateMenuItem.Text = "Duplicate"
        '
        'RemoveMenuItem
        '
        Me.RemoveMenuItem.Name = "Remove_MenuItem"
        Me.RemoveMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.RemoveMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.RemoveMenuItem.Text = "Remove"
        '
        'RemoveAllMenuItem
        '
        Me.RemoveAllMenuItem.Name = "RemoveAll_MenuItem"
        Me.RemoveAllMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.RemoveAllMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.RemoveAllMenuItem.Text = "Remove All"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(187, 6)
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Name = "SelectAll_MenuItem"
        Me.SelectAllMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SelectAllMenuItem.Text = "Select All"
        '
        'SelectNoneMenuItem
        '
        Me.SelectNoneMenuItem.Name = "DeSelectAll_MenuItem"
        Me.SelectNoneMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SelectNoneMenuItem.Text = "Select None"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(187, 6)
        '
        'RenameMenuItem
        '
        Me.RenameMenuItem.Name = "NewFolder_MenuItem"
        Me.RenameMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.RenameMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.RenameMenuItem.Text = "Rename"
        '
        'StripMenu_RenameAll
        '
        Me.StripMenu_RenameAll.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripMenu_CapitalizeEachWord, Me.StripMenu_SentenceCase, Me.StripMenu_Lowercase, Me.StripMenu_UPPERCASE, Me.StripMenu_Numbers123, Me.Line_1, Me.StripMenu_AddBeforeName, Me.StripMenu_AddAfterName, Me.StripMenu_Replace, Me.Line_2, Me.StripMenu_ResetAll})
        Me.StripMenu_RenameAll.Name = "StripMenu_RenameAll"
        Me.StripMenu_RenameAll.Size = New System.Drawing.Size(190, 22)
        Me.StripMenu_RenameAll.Text = "Rename All"
        '
        'StripMenu_CapitalizeEachWord
        '
        Me.StripMenu_CapitalizeEachWord.Name = "CapitalizeEachWord"
        Me.StripMenu_CapitalizeEachWord.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_CapitalizeEachWord.Text = "Capitalize Each Word"
        '
        'StripMenu_SentenceCase
        '
        Me.StripMenu_SentenceCase.Name = "SentenceCase"
        Me.StripMenu_SentenceCase.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_SentenceCase.Text = "Sentence Case"
        '
        'StripMenu_Lowercase
        '
        Me.StripMenu_Lowercase.Name = "LowerCase"
        Me.StripMenu_Lowercase.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_Lowercase.Text = "lowercase"
        '
        'StripMenu_UPPERCASE
        '
        Me.StripMenu_UPPERCASE.Name = "UpperCase"
        Me.StripMenu_UPPERCASE.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_UPPERCASE.Text = "UPPERCASE"
        '
        'StripMenu_Numbers123
        '
        Me.StripMenu_Numbers123.Name = "RenameToNumber"
        Me.StripMenu_Numbers123.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_Numbers123.Text = "1234"
        '
        'Line_1
        '
        Me.Line_1.Name = "Line_1"
        Me.Line_1.Size = New System.Drawing.Size(182, 6)
        '
        'StripMenu_AddBeforeName
        '
        Me.StripMenu_AddBeforeName.Name = "AddBeforeName"
        Me.StripMenu_AddBeforeName.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_AddBeforeName.Text = "Add Before Name"
        '
        'StripMenu_AddAfterName
        '
        Me.StripMenu_AddAfterName.Name = "AddAfterName"
        Me.StripMenu_AddAfterName.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_AddAfterName.Text = "Add After Name"
        '
        'StripMenu_Replace
        '
        Me.StripMenu_Replace.Name = "ReplaceText"
        Me.StripMenu_Replace.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_Replace.Text = "Replace..."
        '
        'Line_2
        '
        Me.Line_2.Name = "Line_2"
        Me.Line_2.Size = New System.Drawing.Size(182, 6)
        '
        'StripMenu_ResetAll
        '
        Me.StripMenu_ResetAll.Name = "RenameToFileName"
        Me.StripMenu_ResetAll.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_ResetAll.Text = "Reset All"
        '
        'ConvertToolStripMenuItem
        '
        Me.ConvertToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToMP3Menu, Me.ToWAVMenu, Me.ToOGGMenu, Me.ToWMAMenu, Me.ToM4AMenu, Me.ToAACMenu, Me.ToFLACMenu, Me.ToPLAYERMenu, Me.MoreMenu, Me.ToolStripSeparator5, Me.SearchMenu, Me.ToolStripSeparator3, Me.FinalActionToolStripMenuItem, Me.ConversionPriorityToolStripMenuItem})
        Me.ConvertToolStripMenuItem.Name = "ConvertToolStripMenuItem"
        Me.ConvertToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ConvertToolStripMenuItem.Text = "Convert"
        '
        'ToMP3Menu
        '
        Me.ToMP3Menu.Name = "ToMP3Menu"
        Me.ToMP3Menu.Size = New System.Drawing.Size(175, 22)
        Me.ToMP3Menu.Text = "MP3"
        '
        'ToWAVMenu
        '
        Me.ToWAVMenu.Name = "ToWAVMenu"
        Me.ToWAVMenu.Size = New System.Drawing.Size(175, 22)
        Me.ToWAVMenu.Text = "WAV"
        '
        'ToOGGMenu
        '
        Me.ToOGGMenu.Name = "ToOGGMenu"
        Me.ToOGGMenu.Size = New System.Drawing.Size(175, 22)
        Me.ToOGGMenu.Text = "To Ogg"
        '
        'ToWMAMenu
        '
        Me.ToWMAMenu.Name = "ToWMAMenu"
        Me.ToWMAMenu.Size = New System.Drawing.Size(175, 22)
        Me.ToWMAMenu.Text = "WMA"
        '
        'ToM4AMenu
        '
        Me.ToM4AMenu.Name = "ToM4AMenu"
        Me.ToM4AMenu.Size = New System.Drawing.Size(175, 22)
        Me.ToM4AMenu.Text = "To M4A"
        '
        'ToAACMenu
        '
        Me.ToAACMenu.Name = "ToAACMenu"
        Me.ToAACMenu.Size = New System.Drawing.Size(175, 22)
        Me.ToAACMenu.Text = "To AAC"
        '
        'ToFLACMenu
        '
        Me.ToFLACMenu.Name = "ToFLACMenu"
        Me.ToFLACMenu.Size = New System.Drawing.Size(175, 22)
        Me.ToFLACMenu.Text = "To Flac"
        '
        'ToPLAYERMenu
        '
        Me.ToPLAYERMenu.Name = "ToPLAYERMenu"
        Me.ToPLAYERMenu.Size = New System.Drawing.Size(175, 22)
        Me.ToPLAYERMenu.Text = "To Player..."
        '
        'MoreMenu
        '
        Me.MoreMenu.Name = "MoreMenu"
        Me.MoreMenu.Size = New System.Drawing.Size(175, 22)
        Me.MoreMenu.Text = "More"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(172, 6)
        '
        'SearchMenu
        '
        Me.SearchMenu.Name = "SearchMenu"
        Me.SearchMenu.Size = New System.Drawing.Size(175, 22)
        Me.SearchMenu.Text = "Manage..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(172, 6)
        '
        'FinalActionToolStripMenuItem
        '
        Me.FinalActionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FinalAction_DoNothing, Me.FinalAction_CloseApp, Me.FinalAction_PlaySound, Me.FinalAction_Shutdown})
        Me.FinalActionToolStripMenuItem.Name = "FinalActionToolStripMenuItem"
        Me.FinalActionToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.FinalActionToolStripMenuItem.Text = "Final action"
        '
        'FinalAction_DoNothing
        '
        Me.FinalAction_DoNothing.Checked = True
        Me.FinalAction_DoNothing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FinalAction_DoNothing.Name = "FinalAction_DoNothing"
        Me.FinalAction_DoNothing.Size = New System.Drawing.Size(167, 22)
        Me.FinalAction_DoNothing.Text = "Do not close"
        '
        'FinalAction_CloseApp
        '
        Me.FinalAction_CloseApp.Name = "FinalAction_CloseApp"
        Me.FinalAction_CloseApp.Size = New System.Drawing.Size(167, 22)
        Me.FinalAction_CloseApp.Text = "Close"
        '
        'FinalAction_PlaySound
        '
        Me.FinalAction_PlaySound.Name = "FinalAction_PlaySound"
        Me.FinalAction_PlaySound.Size = New System.Drawing.Size(167, 22)
        Me.FinalAction_PlaySound.Text = "Play sound"
        '
        'FinalAction_Shutdown
        '
        Me.FinalAction_Shutdown.Name = "FinalAction_Shutdown"
        Me.FinalAction_Shutdown.Size = New System.Drawing.Size(167, 22)
        Me.FinalAction_Shutdown.Text = "Shutdown"
        '
        'ConversionPriorityToolStripMenuItem
        '
        Me.ConversionPriorityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConversionPriority_Highest, Me.ConversionPriority_AboveNormal, Me.ConversionPriority_Normal, Me.ConversionPriority_BelowNormal})
        Me.ConversionPriorityToolStripMenuItem.Name = "ConversionPriorityToolStripMenuItem"
        Me.ConversionPriorityToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ConversionPriorityToolStripMenuItem.Text = "Conversion priority"
        Me.ConversionPriorityToolStripMenuItem.Visible = False
        '
        'ConversionPriority_Highest
        '
        Me.ConversionPriority_Highest.Name = "ConversionPriority_Highest"
        Me.ConversionPriority_Highest.Size = New System.Drawing.Size(151, 22)
        Me.ConversionPriority_Highest.Text = "High"
        '
        'ConversionPriority_AboveNormal
        '
        Me.ConversionPriority_AboveNormal.Name = "ConversionPriority_AboveNormal"
        Me.ConversionPriority_AboveNormal.Size = New System.Drawing.Size(151, 22)
        Me.ConversionPriority_AboveNormal.Text = "AboveNormal"
        '
        'ConversionPriority_Normal
        '
        Me.ConversionPriority_Normal.Checked = True
        Me.ConversionPriority_Normal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ConversionPriority_Normal.Name = "ConversionPriority_Normal"
        Me.ConversionPriority_Normal.Size = New System.Drawing.Size(151, 22)
        Me.ConversionPriority_Normal.Text = "Normal"
        '
        'ConversionPriority_BelowNormal
        '
        Me.ConversionPriority_BelowNormal.Name = "ConversionPriority_BelowNormal"
        Me.ConversionPriority_BelowNormal.Size = New System.Drawing.Size(151, 22)
        Me.ConversionPriority_BelowNormal.Text = "BelowNormal"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMenu, Me.ContactSupportMenu, Me.EvlaRixMoreProductMenu, Me.HelpMenuSeparator1, Me.PreferencesMenu, Me.HelpMenuSeparator3, Me.FeedbackMenu, Me.ToolStripSeparator4, Me.CheckForUpdatesMenu, Me.AboutMenu})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpMenu
        '
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpMenu.Size = New System.Drawing.Size(249, 22)
        Me.HelpMenu.Text = "Help"
        '
        'ContactSupportMenu
        '
        Me.ContactSupportMenu.Name = "ContactSupportMenu"
        Me.ContactSupportMenu.Size = New System.Drawing.Size(249, 22)
        Me.ContactSupportMenu.Text = "Contact Us support"
        '
        'EvlaRixMoreProductMenu
        '
        Me.EvlaRixMoreProductMenu.Name = "EvlaRixMoreProductMenu"
        Me.EvlaRixMoreProductMenu.Size = New System.Drawing.Size(249, 22)
        Me.EvlaRixMoreProductMenu.Text = "EvlaRix more product"
        '
        'HelpMenuSeparator1
        '
        Me.HelpMenuSeparator1.Name = "HelpMenuSeparator1"
        Me.HelpMenuSeparator1.Size = New System.Drawing.Size(246, 6)
        '
        'PreferencesMenu
        '
        Me.PreferencesMenu.Name = "PreferencesMenu"
        Me.PreferencesMenu.Size = New System.Drawing.Size(249, 22)
        Me.PreferencesMenu.Text = "Preferences..."
        '
        'HelpMenuSeparator3
        '
        Me.HelpMenuSeparator3.Name = "HelpMenuSeparator3"
        Me.HelpMenuSeparator3.Size = New System.Drawing.Size(246, 6)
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
        Me.CheckForUpdatesMenu.Text = "Check for Updates..."
        '
        'AboutMenu
        '
        Me.AboutMenu.Name = "AboutMenu"
        Me.AboutMenu.Size = New System.Drawing.Size(249, 22)
        Me.AboutMenu.Text = "About Audio Converter Pro..."
        '
        'ActivateToolStripMenuItem
        '
        Me.ActivateToolStripMenuItem.Name = "ActivateToolStripMenuItem"
        Me.ActivateToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ActivateToolStripMenuItem.Text = "Activate"
        '
        'ToolTip_Main
        '
        '
        'Button_CompanyLogo
        '
        Me.Button_CompanyLogo.AutoSize = True
        Me.Button_CompanyLogo.BackColor = System.Drawing.Color.Transparent
        Me.Button_CompanyLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CompanyLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_CompanyLogo.FlatAppearance.BorderSize = 0
        Me.Button_CompanyLogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CompanyLogo.Image = My.Resources.Resources.company_logo
        Me.Button_CompanyLogo.Location = New System.Drawing.Point(85, 1)
        Me.Button_CompanyLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_CompanyLogo.Name = "Button_CompanyLogo"
        Me.Button_CompanyLogo.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_CompanyLogo.Size = New System.Drawing.Size(108, 37)
        Me.Button_CompanyLogo.TabIndex = 56
        Me.ToolTip_Main.SetToolTip(Me.Button_CompanyLogo, "DownloadNewVersion")
        Me.Button_CompanyLogo.UseVisualStyleBackColor = False
        '
        'Button_Twitter
        '
        Me.Button_Twitter.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button_Twitter.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Twitter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Twitter.FlatAppearance.BorderSize = 0
        Me.Button_Twitter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Twitter.Image = My.Resources.Resources.social_twitter
        Me.Button_Twitter.Location = New System.Drawing.Point(56, 9)
        Me.Button_Twitter.Name = "Button_Twitter"
        Me.Button_Twitter.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_Twitter.Size = New System.Drawing.Size(20, 20)
        Me.Button_Twitter.TabIndex = 12
        Me.ToolTip_Main.SetToolTip(Me.Button_Twitter, "Twitter")
        Me.Button_Twitter.UseVisualStyleBackColor = False
        Me.Button_Twitter.Visible = False
        '
        'Button_FaceBook
        '
        Me.Button_FaceBook.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button_FaceBook.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_FaceBook.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_FaceBook.FlatAppearance.BorderSize = 0
        Me.Button_FaceBook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FaceBook.Image = My.Resources.Resources.social_facebook
        Me.Button_FaceBook.Location = New System.Drawing.Point(31, 9)
        Me.Button_FaceBook.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_FaceBook.Name = "Button_FaceBook"
        Me.Button_FaceBook.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_FaceBook.Size = New System.Drawing.Size(20, 20)
        Me.Button_FaceBook.TabIndex = 11
        Me.ToolTip_Main.SetToolTip(Me.Button_FaceBook, "FaceBook")
        Me.Button_FaceBook.UseVisualStyleBackColor = False
        Me.Button_FaceBook.Visible = False
        '
        'Panel_TopMenu
        '
        Me.Panel_TopMenu.Controls.Add(Me.Button_CompanyLogo)
        Me.Panel_TopMenu.Controls.Add(Me.Button_Twitter)
        Me.Panel_TopMenu.Controls.Add(Me.Button_FaceBook)
        Me.Panel_TopMenu.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_TopMenu.Location = New System.Drawing.Point(779, 11)
        Me.Panel_TopMenu.Name = "Panel_TopMenu"
        Me.Panel_TopMenu.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel_TopMenu.Size = New System.Drawing.Size(194, 39)
        Me.Panel_TopMenu.TabIndex = 19
        '
        'Button_FileListSetting
        '
        Me.Button_FileListSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_FileListSetting.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_FileListSetting.FlatAppearance.BorderSize = 0
        Me.Button_FileListSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FileListSetting.Image = My.Resources.Resources.filelist_renameall
        Me.Button_FileListSetting.Location = New System.Drawing.Point(944, 0)
        Me.Button_FileListSetting.Name = "Button_FileListSetting"
        Me.Button_FileListSetting.Size = New System.Drawing.Size(40, 38)
        Me.Button_FileListSetting.TabIndex = 13
        Me.ToolTip_Main.SetToolTip(Me.Button_FileListSetting, "Rename All")
        Me.Button_FileListSetting.UseVisualStyleBackColor = True
        '
        'Label_FileListTotal
        '
        Me.Label_FileListTotal.BackColor = System.Drawing.Color.Transparent
        Me.Label_FileListTotal.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label_FileListTotal.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label_FileListTotal.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label_FileListTotal.Location = New System.Drawing.Point(0, 0)
        Me.Label_FileListTotal.Name = "Label_FileListTotal"
        Me.Label_FileListTotal.Padding = New System.Windows.Forms.Padding(9, 0, 0, 2)
        Me.Label_FileListTotal.Size = New System.Drawing.Size(93, 38)
        Me.Label_FileListTotal.TabIndex = 0
        Me.Label_FileListTotal.Text = "Items:"
        Me.Label_FileListTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_FileListRemoveAll
        '
        Me.Button_FileListRemoveAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_FileListRemoveAll.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_FileListRemoveAll.FlatAppearance.BorderSize = 0
        Me.Button_FileListRemoveAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FileListRemoveAll.Image = My.Resources.Resources.filelist_removeall
        Me.Button_FileListRemoveAll.Location = New System.Drawing.Point(904, 0)
        Me.Button_FileListRemoveAll.Name = "Button_FileListRemoveAll"
        Me.Button_FileListRemoveAll.Size = New System.Drawing.Size(40, 38)
        Me.Button_FileListRemoveAll.TabIndex = 14
        Me.ToolTip_Main.SetToolTip(Me.Button_FileListRemoveAll, "RemoveAll")
        Me.Button_FileListRemoveAll.UseVisualStyleBackColor = True
        '
        'Button_Convert
        '
        Me.Button_Convert.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Convert.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Convert.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.Button_Convert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Convert.Image = My.Resources.Resources.out_stop
        Me.Button_Convert.Location = New System.Drawing.Point(0, 0)
        Me.Button_Convert.Name = "Button_Convert"
        Me.Button_Convert.Size = New System.Drawing.Size(224, 59)
        Me.Button_Convert.TabIndex = 0
        Me.Button_Convert.Text = "Convert"
        Me.Button_Convert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Convert.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Convert.UseVisualStyleBackColor = True
        '
        'Button_Pause
        '
        Me.Button_Pause.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Pause.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_Pause.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.Button_Pause.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Pause.Image = My.Resources.Resources.out_pause
        Me.Button_Pause.Location = New System.Drawing.Point(147, 0)
        Me.Button_Pause.Name = "Button_Pause"
        Me.Button_Pause.Size = New System.Drawing.Size(77, 59)
        Me.Button_Pause.TabIndex = 1
        Me.Button_Pause.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Pause.UseVisualStyleBackColor = True
        Me.Button_Pause.Visible = False
        '
        'Panel_Convert
        '
        Me.Panel_Convert.Controls.Add(Me.Button_Pause)
        Me.Panel_Convert.Controls.Add(Me.Button_ConvertMore)
        Me.Panel_Convert.Controls.Add(Me.Button_Convert)
        Me.Panel_Convert.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Convert.Location = New System.Drawing.Point(370, 3)
        Me.Panel_Convert.Name = "Panel_Convert"
        Me.Panel_Convert.Size = New System.Drawing.Size(244, 59)
        Me.Panel_Convert.TabIndex = 39
        '
        'Button_ConvertMore
        '
        Me.Button_ConvertMore.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ConvertMore.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_ConvertMore.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.Button_ConvertMore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ConvertMore.Image = My.Resources.Resources.more_final_action
        Me.Button_ConvertMore.Location = New System.Drawing.Point(224, 0)
        Me.Button_ConvertMore.Name = "Button_ConvertMore"
        Me.Button_ConvertMore.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.Button_ConvertMore.Size = New System.Drawing.Size(20, 59)
        Me.Button_ConvertMore.TabIndex = 2
        Me.Button_ConvertMore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_ConvertMore.UseVisualStyleBackColor = True
        Me.Button_ConvertMore.Visible = False
        '
        'Panel_Out
        '
        Me.Panel_Out.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Out.Controls.Add(Me.TableLayoutPanel_Output)
        Me.Panel_Out.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Out.Location = New System.Drawing.Point(0, 418)
        Me.Panel_Out.Name = "Panel_Out"
        Me.Panel_Out.Padding = New System.Windows.Forms.Padding(8, 0, 8, 10)
        Me.Panel_Out.Size = New System.Drawing.Size(984, 118)
        Me.Panel_Out.TabIndex = 34
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Bottom.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Bottom.Location = New System.Drawing.Point(0, 536)
        Me.Panel_Bottom.Name = "Panel_Bottom"
        Me.Panel_Bottom.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.Panel_Bottom.Size = New System.Drawing.Size(984, 75)
        Me.Panel_Bottom.TabIndex = 56
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel_Convert, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(984, 65)
        Me.TableLayoutPanel1.TabIndex = 40
        '
        'Button_AddURL
        '
        Me.Button_AddURL.AutoSize = True
        Me.Button_AddURL.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_AddURL.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AddURL.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_AddURL.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Button_AddURL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AddURL.Image = My.Resources.Resources.add_url
        Me.Button_AddURL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AddURL.Location = New System.Drawing.Point(407, 11)
        Me.Button_AddURL.MinimumSize = New System.Drawing.Size(130, 0)
        Me.Button_AddURL.Name = "Button_AddURL"
        Me.Button_AddURL.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.Button_AddURL.Size = New System.Drawing.Size(130, 39)
        Me.Button_AddURL.TabIndex = 54
        Me.Button_AddURL.Text = "Add URL..."
        Me.Button_AddURL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_AddURL.UseVisualStyleBackColor = True
        Me.Button_AddURL.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(271, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(6, 39)
        Me.Panel1.TabIndex = 58
        Me.Panel1.Visible = False
        '
        'Button_AddMusic
        '
        Me.Button_AddMusic.AutoSize = True
        Me.Button_AddMusic.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_AddMusic.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AddMusic.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_AddMusic.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Button_AddMusic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AddMusic.Image = My.Resources.Resources.add_music
        Me.Button_AddMusic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AddMusic.Location = New System.Drawing.Point(11, 11)
        Me.Button_AddMusic.MinimumSize = New System.Drawing.Size(130, 0)
        Me.Button_AddMusic.Name = "Button_AddMusic"
        Me.Button_AddMusic.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.Button_AddMusic.Size = New System.Drawing.Size(130, 39)
        Me.Button_AddMusic.TabIndex = 55
        Me.Button_AddMusic.Text = "Add Music..."
        Me.Button_AddMusic.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_AddMusic.UseVisualStyleBackColor = True
        Me.Button_AddMusic.Visible = False
        '
        'Button_AddDVD
        '
        Me.Button_AddDVD.AutoSize = True
        Me.Button_AddDVD.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_AddDVD.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AddDVD.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_AddDVD.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Button_AddDVD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AddDVD.Image = My.Resources.Resources.add_dvd
        Me.Button_AddDVD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AddDVD.Location = New System.Drawing.Point(277, 11)
        Me.Button_AddDVD.MinimumSize = New System.Drawing.Size(130, 0)
        Me.Button_AddDVD.Name = "Button_AddDVD"
        Me.Button_AddDVD.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.Button_AddDVD.Size = New System.Drawing.Size(130, 39)
        Me.Button_AddDVD.TabIndex = 11
        Me.Button_AddDVD.Text = "Add DVD..."
        Me.Button_AddDVD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_AddDVD.UseVisualStyleBackColor = True
        Me.Button_AddDVD.Visible = False
        '
        'Button_AddFiles
        '
        Me.Button_AddFiles.AutoSize = True
        Me.Button_AddFiles.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_AddFiles.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AddFiles.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_AddFiles.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Button_AddFiles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AddFiles.Image = My.Resources.Resources.add_file
        Me.Button_AddFiles.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AddFiles.Location = New System.Drawing.Point(141, 11)
        Me.Button_AddFiles.MinimumSize = New System.Drawing.Size(130, 0)
        Me.Button_AddFiles.Name = "Button_AddFiles"
        Me.Button_AddFiles.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.Button_AddFiles.Size = New System.Drawing.Size(130, 39)
        Me.Button_AddFiles.TabIndex = 10
        Me.Button_AddFiles.Text = "Add Files..."
        Me.Button_AddFiles.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_AddFiles.UseVisualStyleBackColor = True
        Me.Button_AddFiles.Visible = False
        '
        'Panel_Top
        '
        Me.Panel_Top.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Top.Controls.Add(Me.Button_AddURL)
        Me.Panel_Top.Controls.Add(Me.Button_AddDVD)
        Me.Panel_Top.Controls.Add(Me.Panel1)
        Me.Panel_Top.Controls.Add(Me.Button_AddFiles)
        Me.Panel_Top.Controls.Add(Me.Panel_TopMenu)
        Me.Panel_Top.Controls.Add(Me.Button_AddMusic)
        Me.Panel_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Top.Location = New System.Drawing.Point(0, 24)
        Me.Panel_Top.Name = "Panel_Top"
        Me.Panel_Top.Padding = New System.Windows.Forms.Padding(11)
        Me.Panel_Top.Size = New System.Drawing.Size(984, 61)
        Me.Panel_Top.TabIndex = 54
        '
        'Panel_FileList
        '
        Me.Panel_FileList.BackColor = System.Drawing.Color.Transparent
        Me.Panel_FileList.Controls.Add(Me.Panel_FileListMain)
        Me.Panel_FileList.Controls.Add(Me.Panel_FileListMainInfo)
        Me.Panel_FileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_FileList.Location = New System.Drawing.Point(0, 85)
        Me.Panel_FileList.Name = "Panel_FileList"
        Me.Panel_FileList.Padding = New System.Windows.Forms.Padding(0, 0, 0, 12)
        Me.Panel_FileList.Size = New System.Drawing.Size(984, 333)
        Me.Panel_FileList.TabIndex = 55
        '
        'Panel_FileListMainInfo
        '
        Me.Panel_FileListMainInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Panel_FileListMainInfo.Controls.Add(Me.Panel_Progress)
        Me.Panel_FileListMainInfo.Controls.Add(Me.Button_FileListRemoveAll)
        Me.Panel_FileListMainInfo.Controls.Add(Me.Button_FileListSetting)
        Me.Panel_FileListMainInfo.Controls.Add(Me.Label_FileListTotal)
        Me.Panel_FileListMainInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_FileListMainInfo.Location = New System.Drawing.Point(0, 283)
        Me.Panel_FileListMainInfo.Name = "Panel_FileListMainInfo"
        Me.Panel_FileListMainInfo.Size = New System.Drawing.Size(984, 38)
        Me.Panel_FileListMainInfo.TabIndex = 41
        '
        'Panel_Progress
        '
        Me.Panel_Progress.BackColor = System.Drawing.Color.Black
        Me.Panel_Progress.Controls.Add(Me.Label_ProgressMessage)
        Me.Panel_Progress.Controls.Add(Me.Label_ProgressTimeElapsed)
        Me.Panel_Progress.Controls.Add(Me.Label_TotalProgressPercent)
        Me.Panel_Progress.Controls.Add(Me.Panel_TotalProgressMain)
        Me.Panel_Progress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Progress.Location = New System.Drawing.Point(93, 0)
        Me.Panel_Progress.Name = "Panel_Progress"
        Me.Panel_Progress.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Panel_Progress.Size = New System.Drawing.Size(811, 38)
        Me.Panel_Progress.TabIndex = 10
        '
        'Panel_FileListMain
        '
        Me.Panel_FileListMain.AutoScroll = True
        Me.Panel_FileListMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel_FileListMain.Controls.Add(Me.Panel_DragFile)
        Me.Panel_FileListMain.Controls.Add(Me.PictureBox_Training1)
        Me.Panel_FileListMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_FileListMain.Location = New System.Drawing.Point(0, 0)
        Me.Panel_FileListMain.Name = "Panel_FileListMain"
        Me.Panel_FileListMain.Size = New System.Drawing.Size(984, 283)
        Me.Panel_FileListMain.TabIndex = 52
        '
        'Panel_DragFile
        '
        Me.Panel_DragFile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_DragFile.Controls.Add(Me.Label_DragInstruction)
        Me.Panel_DragFile.Location = New System.Drawing.Point(222, 62)
        Me.Panel_DragFile.Name = "Panel_DragFile"
        Me.Panel_DragFile.Size = New System.Drawing.Size(544, 205)
        Me.Panel_DragFile.TabIndex = 10
        '
        'Label_DragInstruction
        '
        Me.Label_DragInstruction.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_DragInstruction.BackColor = System.Drawing.Color.Transparent
        Me.Label_DragInstruction.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.Label_DragInstruction.ForeColor = System.Drawing.Color.White
        Me.Label_DragInstruction.Image = My.Resources.Resources.dragfilehere
        Me.Label_DragInstruction.Location = New System.Drawing.Point(13, 4)
        Me.Label_DragInstruction.Name = "Label_DragInstruction"
        Me.Label_DragInstruction.Padding = New System.Windows.Forms.Padding(0, 50, 0, 0)
        Me.Label_DragInstruction.Size = New System.Drawing.Size(519, 196)
        Me.Label_DragInstruction.TabIndex = 8
        Me.Label_DragInstruction.Text = "Drag file to here" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "hoặc nhấn nút ""Add music..."""
        Me.Label_DragInstruction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_Training1
        '
        Me.PictureBox_Training1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Training1.Image = My.Resources.Resources.training1
        Me.PictureBox_Training1.Location = New System.Drawing.Point(27, 12)
        Me.PictureBox_Training1.Name = "PictureBox_Training1"
        Me.PictureBox_Training1.Size = New System.Drawing.Size(101, 114)
        Me.PictureBox_Training1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Training1.TabIndex = 9
        Me.PictureBox_Training1.TabStop = False
        Me.PictureBox_Training1.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 6)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 6)
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 6)
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 6)
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 6)
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 6)
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(32, 19)
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(32, 19)
        '
        'FrmMain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Panel_FileList)
        Me.Controls.Add(Me.Panel_Out)
        Me.Controls.Add(Me.Panel_Top)
        Me.Controls.Add(Me.Panel_Bottom)
        Me.Controls.Add(Me.MenuStrip_Main)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(940, 610)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel_TopMenu.ResumeLayout(False)
        Me.Panel_TopMenu.PerformLayout()
        Me.ContextMenu_FileList.ResumeLayout(False)
        Me.TableLayoutPanel_Output.ResumeLayout(False)
        Me.MenuStrip_Main.ResumeLayout(False)
        Me.MenuStrip_Main.PerformLayout()
        Me.Panel_Convert.ResumeLayout(False)
        Me.Panel_Out.ResumeLayout(False)
        Me.Panel_Bottom.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel_Top.ResumeLayout(False)
        Me.Panel_Top.PerformLayout()
        Me.Panel_FileList.ResumeLayout(False)
        Me.Panel_FileListMainInfo.ResumeLayout(False)
        Me.Panel_Progress.ResumeLayout(False)
        Me.Panel_Progress.PerformLayout()
        Me.Panel_TotalProgressMain.ResumeLayout(False)
        Me.Panel_FileListMain.ResumeLayout(False)
        Me.Panel_FileListMain.PerformLayout()
        Me.Panel_DragFile.ResumeLayout(False)
        CType(Me.PictureBox_Training1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StripMenu_Duplicate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StripMenu_Play As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DuplicateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectNoneMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem37 As System.Windows.Forms.ToolStripMenuItem
End Class
