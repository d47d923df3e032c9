Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.ComponentModel

Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

#Region "Component Designer generated code"

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCDRipper))
        Me.Panel_Top = New System.Windows.Forms.Panel
        Me.Button_Help = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactSupportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.EvlaRixMoreProductMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.FeedbackMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.CheckForUpdatesMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.Button_Setting = New System.Windows.Forms.Button
        Me.Panel_2 = New System.Windows.Forms.Panel
        Me.Panel_CD = New System.Windows.Forms.Panel
        Me.PictureBox_CD = New System.Windows.Forms.PictureBox
        Me.Panel_CDInfo = New System.Windows.Forms.Panel
        Me.Label_AuthorValue = New System.Windows.Forms.Label
        Me.Label_AlbumValue = New System.Windows.Forms.Label
        Me.Label_GenreValue = New System.Windows.Forms.Label
        Me.Label_YearValue = New System.Windows.Forms.Label
        Me.Label_Genre = New System.Windows.Forms.Label
        Me.Label_Author = New System.Windows.Forms.Label
        Me.Label_Album = New System.Windows.Forms.Label
        Me.Label_Year = New System.Windows.Forms.Label
        Me.Button_Eject = New System.Windows.Forms.Button
        Me.Label_Drive = New System.Windows.Forms.Label
        Me.Label_DriveValue = New System.Windows.Forms.Label
        Me.ComboBox_CDROM = New System.Windows.Forms.ComboBox
        Me.Panel_Output = New System.Windows.Forms.Panel
        Me.Button_OpenOutput = New System.Windows.Forms.Button
        Me.TextBox_OutputPath = New System.Windows.Forms.TextBox
        Me.Button_OutputBrowse = New System.Windows.Forms.Button
        Me.Label_Output = New System.Windows.Forms.Label
        Me.Timer_Startup = New System.Windows.Forms.Timer(Me.components)
        Me.ListView_CdTracks = New System.Windows.Forms.ListView
        Me.columnIndex1 = New System.Windows.Forms.ColumnHeader
        Me.columnTitle1 = New System.Windows.Forms.ColumnHeader
        Me.columnDuration1 = New System.Windows.Forms.ColumnHeader
        Me.Panel_Progress = New System.Windows.Forms.Panel
        Me.Label_TrackName = New System.Windows.Forms.Label
        Me.Label_ProgressPercent = New System.Windows.Forms.Label
        Me.ProgressBar_Rip = New System.Windows.Forms.ProgressBar
        Me.Button_Stop = New System.Windows.Forms.Button
        Me.Button_Convert = New System.Windows.Forms.Button
        Me.Panel_Top.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel_2.SuspendLayout()
        Me.Panel_CD.SuspendLayout()
        CType(Me.PictureBox_CD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_CDInfo.SuspendLayout()
        Me.Panel_Output.SuspendLayout()
        Me.Panel_Progress.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Top
        '
        Me.Panel_Top.Controls.Add(Me.Button_Help)
        Me.Panel_Top.Controls.Add(Me.MenuStrip1)
        Me.Panel_Top.Controls.Add(Me.Button_Setting)
        Me.Panel_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Top.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Top.Name = "Panel_Top"
        Me.Panel_Top.Size = New System.Drawing.Size(647, 38)
        Me.Panel_Top.TabIndex = 102
        '
        'Button_Help
        '
        Me.Button_Help.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button_Help.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Help.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Help.FlatAppearance.BorderSize = 0
        Me.Button_Help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Help.Image = My.Resources.Resources.record_help
        Me.Button_Help.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Help.Location = New System.Drawing.Point(578, 5)
        Me.Button_Help.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Help.Name = "Button_Help"
        Me.Button_Help.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_Help.Size = New System.Drawing.Size(30, 28)
        Me.Button_Help.TabIndex = 15
        Me.Button_Help.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(746, 24)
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
        Me.HelpMenu.Text = "Help Topics"
        '
        'ContactSupportMenu
        '
        Me.ContactSupportMenu.Name = "ContactSupportMenu"
        Me.ContactSupportMenu.Size = New System.Drawing.Size(249, 22)
        Me.ContactSupportMenu.Text = "Terms and Conditions"
        '
        'EvlaRixMoreProductMenu
        '
        Me.EvlaRixMoreProductMenu.Name = "EvlaRixMoreProductMenu"
        Me.EvlaRixMoreProductMenu.Size = New System.Drawing.Size(249, 22)
        Me.EvlaRixMoreProductMenu.Text = "EvlaRix More Product"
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
        Me.CheckForUpdatesMenu.Text = "Check for Updates"
        '
        'AboutMenu
        '
        Me.AboutMenu.Name = "AboutMenu"
        Me.AboutMenu.Size = New System.Drawing.Size(249, 22)
        Me.AboutMenu.Text = "About Audio Converter Pro"
        '
        'Button_Setting
        '
        Me.Button_Setting.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button_Setting.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Setting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Setting.FlatAppearance.BorderSize = 0
        Me.Button_Setting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Setting.Image = My.Resources.Resources.record_setting
        Me.Button_Setting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Setting.Location = New System.Drawing.Point(610, 5)
        Me.Button_Setting.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Setting.Name = "Button_Setting"
        Me.Button_Setting.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_Setting.Size = New System.Drawing.Size(30, 28)
        Me.Button_Setting.TabIndex = 14
        Me.Button_Setting.Tag = "selectoutput"
        Me.Button_Setting.UseVisualStyleBackColor = False
        '
        'Panel_2
        '
        Me.Panel_2.Controls.Add(Me.Panel_CD)
        Me.Panel_2.Controls.Add(Me.Panel_CDInfo)
        Me.Panel_2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_2.Location = New System.Drawing.Point(0, 38)
        Me.Panel_2.Name = "Panel_2"
        Me.Panel_2.Size = New System.Drawing.Size(647, 162)
        Me.Panel_2.TabIndex = 103
        '
        'Panel_CD
        '
        Me.Panel_CD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_CD.Controls.Add(Me.PictureBox_CD)
        Me.Panel_CD.Location = New System.Drawing.Point(-1, 1)
        Me.Panel_CD.Name = "Panel_CD"
        Me.Panel_CD.Size = New System.Drawing.Size(200, 161)
        Me.Panel_CD.TabIndex = 7
        '
        'PictureBox_CD
        '
        Me.PictureBox_CD.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_CD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox_CD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_CD.Image = My.Resources.Resources.cdripper_audiocd
        Me.PictureBox_CD.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_CD.Name = "PictureBox_CD"
        Me.PictureBox_CD.Size = New System.Drawing.Size(198, 159)
        Me.PictureBox_CD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_CD.TabIndex = 2
        Me.PictureBox_CD.TabStop = False
        '
        'Panel_CDInfo
        '
        Me.Panel_CDInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_CDInfo.Controls.Add(Me.Label_AuthorValue)
        Me.Panel_CDInfo.Controls.Add(Me.Label_AlbumValue)
        Me.Panel_CDInfo.Controls.Add(Me.Label_GenreValue)
        Me.Panel_CDInfo.Controls.Add(Me.Label_YearValue)
        Me.Panel_CDInfo.Controls.Add(Me.Label_Genre)
        Me.Panel_CDInfo.Controls.Add(Me.Label_Author)
        Me.Panel_CDInfo.Controls.Add(Me.Label_Album)
        Me.Panel_CDInfo.Controls.Add(Me.Label_Year)
        Me.Panel_CDInfo.Controls.Add(Me.Button_Eject)
        Me.Panel_CDInfo.Controls.Add(Me.Label_Drive)
        Me.Panel_CDInfo.Controls.Add(Me.Label_DriveValue)
        Me.Panel_CDInfo.Controls.Add(Me.ComboBox_CDROM)
        Me.Panel_CDInfo.Location = New System.Drawing.Point(197, 1)
        Me.Panel_CDInfo.Name = "Panel_CDInfo"
        Me.Panel_CDInfo.Size = New System.Drawing.Size(451, 161)
        Me.Panel_CDInfo.TabIndex = 8
        '
        'Label_AuthorValue
        '
        Me.Label_AuthorValue.BackColor = System.Drawing.Color.Black
        Me.Label_AuthorValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_AuthorValue.ForeColor = System.Drawing.Color.White
        Me.Label_AuthorValue.Location = New System.Drawing.Point(96, 20)
        Me.Label_AuthorValue.Name = "Label_AuthorValue"
        Me.Label_AuthorValue.Size = New System.Drawing.Size(338, 23)
        Me.Label_AuthorValue.TabIndex = 118
        Me.Label_AuthorValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_AlbumValue
        '
        Me.Label_AlbumValue.BackColor = System.Drawing.Color.Black
        Me.Label_AlbumValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_AlbumValue.ForeColor = System.Drawing.Color.White
        Me.Label_AlbumValue.Location = New System.Drawing.Point(96, 47)
        Me.Label_AlbumValue.Name = "Label_AlbumValue"
        Me.Label_AlbumValue.Size = New System.Drawing.Size(338, 23)
        Me.Label_AlbumValue.TabIndex = 119
        Me.Label_AlbumValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_GenreValue
        '
        Me.Label_GenreValue.BackColor = System.Drawing.Color.Black
        Me.Label_GenreValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_GenreValue.ForeColor = System.Drawing.Color.White
        Me.Label_GenreValue.Location = New System.Drawing.Point(96, 74)
        Me.Label_GenreValue.Name = "Label_GenreValue"
        Me.Label_GenreValue.Size = New System.Drawing.Size(172, 23)
        Me.Label_GenreValue.TabIndex = 120
        Me.Label_GenreValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_YearValue
        '
        Me.Label_YearValue.BackColor = System.Drawing.Color.Black
        Me.Label_YearValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_YearValue.ForeColor = System.Drawing.Color.White
        Me.Label_YearValue.Location = New System.Drawing.Point(371, 74)
        Me.Label_YearValue.Name = "Label_YearValue"
        Me.Label_YearValue.Size = New System.Drawing.Size(63, 23)
        Me.Label_YearValue.TabIndex = 121
        Me.Label_YearValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Genre
        '
        Me.Label_Genre.Location = New System.Drawing.Point(6, 75)
        Me.Label_Genre.Name = "Label_Genre"
        Me.Label_Genre.Size = New System.Drawing.Size(87, 15)
        Me.Label_Genre.TabIndex = 116
        Me.Label_Genre.Text = "Genre / Style"
        Me.Label_Genre.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_Author
        '
        Me.Label_Author.Location = New System.Drawing.Point(6, 22)
        Me.Label_Author.Name = "Label_Author"
        Me.Label_Author.Size = New System.Drawing.Size(87, 15)
        Me.Label_Author.TabIndex = 114
        Me.Label_Author.Text = "Artist / Author"
        Me.Label_Author.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_Album
        '
        Me.Label_Album.Location = New System.Drawing.Point(6, 48)
        Me.Label_Album.Name = "Label_Album"
        Me.Label_Album.Size = New System.Drawing.Size(87, 15)
        Me.Label_Album.TabIndex = 115
        Me.Label_Album.Text = "Album"
        Me.Label_Album.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_Year
        '
        Me.Label_Year.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Year.Location = New System.Drawing.Point(297, 76)
        Me.Label_Year.Name = "Label_Year"
        Me.Label_Year.Size = New System.Drawing.Size(73, 15)
        Me.Label_Year.TabIndex = 117
        Me.Label_Year.Text = "Release Date"
        Me.Label_Year.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button_Eject
        '
        Me.Button_Eject.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Eject.FlatAppearance.BorderSize = 0
        Me.Button_Eject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Eject.Image = My.Resources.Resources.cdripper_eject
        Me.Button_Eject.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Eject.Location = New System.Drawing.Point(150, 120)
        Me.Button_Eject.Name = "Button_Eject"
        Me.Button_Eject.Size = New System.Drawing.Size(48, 25)
        Me.Button_Eject.TabIndex = 23
        Me.Button_Eject.Tag = "lock"
        Me.Button_Eject.UseVisualStyleBackColor = True
        '
        'Label_Drive
        '
        Me.Label_Drive.Location = New System.Drawing.Point(3, 123)
        Me.Label_Drive.Name = "Label_Drive"
        Me.Label_Drive.Size = New System.Drawing.Size(87, 15)
        Me.Label_Drive.TabIndex = 7
        Me.Label_Drive.Text = "Drive"
        Me.Label_Drive.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_DriveValue
        '
        Me.Label_DriveValue.AutoEllipsis = True
        Me.Label_DriveValue.Location = New System.Drawing.Point(96, 124)
        Me.Label_DriveValue.Name = "Label_DriveValue"
        Me.Label_DriveValue.Size = New System.Drawing.Size(49, 15)
        Me.Label_DriveValue.TabIndex = 12
        Me.Label_DriveValue.Text = "Z:"
        '
        'ComboBox_CDROM
        '
        Me.ComboBox_CDROM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_CDROM.FormattingEnabled = True
        Me.ComboBox_CDROM.Location = New System.Drawing.Point(99, 121)
        Me.ComboBox_CDROM.Name = "ComboBox_CDROM"
        Me.ComboBox_CDROM.Size = New System.Drawing.Size(46, 23)
        Me.ComboBox_CDROM.TabIndex = 1
        Me.ComboBox_CDROM.Visible = False
        '
        'Panel_Output
        '
        Me.Panel_Output.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Output.Controls.Add(Me.Button_OpenOutput)
        Me.Panel_Output.Controls.Add(Me.TextBox_OutputPath)
        Me.Panel_Output.Controls.Add(Me.Button_OutputBrowse)
        Me.Panel_Output.Controls.Add(Me.Label_Output)
        Me.Panel_Output.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Output.Location = New System.Drawing.Point(0, 454)
        Me.Panel_Output.Name = "Panel_Output"
        Me.Panel_Output.Size = New System.Drawing.Size(647, 75)
        Me.Panel_Output.TabIndex = 105
        '
        'Button_OpenOutput
        '
        Me.Button_OpenOutput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OpenOutput.BackColor = System.Drawing.SystemColors.Control
        Me.Button_OpenOutput.FlatAppearance.BorderSize = 0
        Me.Button_OpenOutput.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Button_OpenOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_OpenOutput.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OpenOutput.Location = New System.Drawing.Point(521, 30)
        Me.Button_OpenOutput.Name = "Button_OpenOutput"
        Me.Button_OpenOutput.Size = New System.Drawing.Size(108, 27)
        Me.Button_OpenOutput.TabIndex = 46
        Me.Button_OpenOutput.Tag = "open"
        Me.Button_OpenOutput.Text = "Open Output"
        Me.Button_OpenOutput.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_OpenOutput.UseVisualStyleBackColor = True
        '
        'TextBox_OutputPath
        '
        Me.TextBox_OutputPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_OutputPath.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.TextBox_OutputPath.Location = New System.Drawing.Point(14, 30)
        Me.TextBox_OutputPath.Name = "TextBox_OutputPath"
        Me.TextBox_OutputPath.Size = New System.Drawing.Size(477, 27)
        Me.TextBox_OutputPath.TabIndex = 43
        '
        'Button_OutputBrowse
        '
        Me.Button_OutputBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OutputBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.Button_OutputBrowse.FlatAppearance.BorderSize = 0
        Me.Button_OutputBrowse.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button_OutputBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_OutputBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OutputBrowse.Location = New System.Drawing.Point(488, 30)
        Me.Button_OutputBrowse.Name = "Button_OutputBrowse"
        Me.Button_OutputBrowse.Size = New System.Drawing.Size(27, 27)
        Me.Button_OutputBrowse.TabIndex = 44
        Me.Button_OutputBrowse.Tag = "Saveto"
        Me.Button_OutputBrowse.Text = "..."
        Me.Button_OutputBrowse.UseVisualStyleBackColor = True
        '
        'Label_Output
        '
        Me.Label_Output.AutoSize = True
        Me.Label_Output.Location = New System.Drawing.Point(11, 12)
        Me.Label_Output.Name = "Label_Output"
        Me.Label_Output.Size = New System.Drawing.Size(67, 15)
        Me.Label_Output.TabIndex = 47
        Me.Label_Output.Text = "Save to ..."
        Me.Label_Output.ImeMode = System.Windows.Forms.ImeMode.NoControl
        '
        'Timer_Startup
        '
        Me.Timer_Startup.Interval = 500
        '
        'ListView_CdTracks
        '
        Me.ListView_CdTracks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_CdTracks.CheckBoxes = True
        Me.ListView_CdTracks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnIndex1, Me.columnDuration1, Me.columnTitle1})
        Me.ListView_CdTracks.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListView_CdTracks.FullRowSelect = True
        Me.ListView_CdTracks.GridLines = True
        Me.ListView_CdTracks.HideSelection = False
        Me.ListView_CdTracks.Location = New System.Drawing.Point(0, 200)
        Me.ListView_CdTracks.MultiSelect = False
        Me.ListView_CdTracks.Name = "ListView_CdTracks"
        Me.ListView_CdTracks.Size = New System.Drawing.Size(647, 254)
        Me.ListView_CdTracks.TabIndex = 106
        Me.ListView_CdTracks.UseCompatibleStateImageBehavior = False
        Me.ListView_CdTracks.View = System.Windows.Forms.View.Details
        '
        'columnIndex1
        '
        Me.columnIndex1.Text = "No."
        Me.columnIndex1.Width = 52
        '
        'columnTitle1
        '
        Me.columnTitle1.Text = "Title (Track Number)"
        Me.columnTitle1.Width = 470
        '
        'columnDuration1
        '
        Me.columnDuration1.Text = "Duration"
        Me.columnDuration1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.columnDuration1.Width = 100
        '
        'Panel_Progress
        '
        Me.Panel_Progress.Controls.Add(Me.Label_TrackName)
        Me.Panel_Progress.Controls.Add(Me.Label_ProgressPercent)
        Me.Panel_Progress.Controls.Add(Me.ProgressBar_Rip)
        Me.Panel_Progress.Controls.Add(Me.Button_Stop)
        Me.Panel_Progress.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Progress.Location = New System.Drawing.Point(0, 529)
        Me.Panel_Progress.Name = "Panel_Progress"
        Me.Panel_Progress.Size = New System.Drawing.Size(647, 75)
        Me.Panel_Progress.TabIndex = 115
        Me.Panel_Progress.Visible = False
        '
        'Label_TrackName
        '
        Me.Label_TrackName.AutoSize = True
        Me.Label_TrackName.Location = New System.Drawing.Point(13, 18)
        Me.Label_TrackName.Name = "Label_TrackName"
        Me.Label_TrackName.Size = New System.Drawing.Size(12, 15)
        Me.Label_TrackName.TabIndex = 108
        Me.Label_TrackName.Text = "# "
        '
        'Label_ProgressPercent
        '
        Me.Label_ProgressPercent.Location = New System.Drawing.Point(228, 16)
        Me.Label_ProgressPercent.Name = "Label_ProgressPercent"
        Me.Label_ProgressPercent.Size = New System.Drawing.Size(238, 17)
        Me.Label_ProgressPercent.TabIndex = 107
        Me.Label_ProgressPercent.Text = "0 %"
        Me.Label_ProgressPercent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ProgressBar_Rip
        '
        Me.ProgressBar_Rip.Location = New System.Drawing.Point(16, 36)
        Me.ProgressBar_Rip.Name = "ProgressBar_Rip"
        Me.ProgressBar_Rip.Size = New System.Drawing.Size(450, 24)
        Me.ProgressBar_Rip.TabIndex = 106
        '
        'Button_Stop
        '
        Me.Button_Stop.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Stop.FlatAppearance.BorderSize = 0
        Me.Button_Stop.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Button_Stop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Stop.Image = My.Resources.Resources.cdripper_stop
        Me.Button_Stop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Stop.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Stop.Location = New System.Drawing.Point(491, 13)
        Me.Button_Stop.Name = "Button_Stop"
        Me.Button_Stop.Padding = New System.Windows.Forms.Padding(9, 0, 0, 0)
        Me.Button_Stop.Size = New System.Drawing.Size(140, 48)
        Me.Button_Stop.TabIndex = 105
        Me.Button_Stop.Tag = "stop"
        Me.Button_Stop.Text = "Stop"
        Me.Button_Stop.UseVisualStyleBackColor = True
        '
        'Button_Convert
        '
        Me.Button_Convert.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Convert.FlatAppearance.BorderSize = 0
        Me.Button_Convert.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Button_Convert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Convert.Image = My.Resources.Resources.out_convert
        Me.Button_Convert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Convert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Convert.Location = New System.Drawing.Point(245, 543)
        Me.Button_Convert.Name = "Button_Convert"
        Me.Button_Convert.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Button_Convert.Size = New System.Drawing.Size(168, 48)
        Me.Button_Convert.TabIndex = 104
        Me.Button_Convert.Tag = "start"
        Me.Button_Convert.Text = "Rip Audio"
        Me.Button_Convert.UseVisualStyleBackColor = True
        '
        'FrmCDRipper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 604)
        Me.Controls.Add(Me.Button_Convert)
        Me.Controls.Add(Me.Panel_Progress)
        Me.Controls.Add(Me.Panel_Output)
        Me.Controls.Add(Me.ListView_CdTracks)
        Me.Controls.Add(Me.Panel_2)
        Me.Controls.Add(Me.Panel_Top)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmCDRipper"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel_Top.ResumeLayout(False)
        Me.Panel_Top.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel_2.ResumeLayout(False)
        Me.Panel_CD.ResumeLayout(False)
        CType(Me.PictureBox_CD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_CDInfo.ResumeLayout(False)
        Me.Panel_Output.ResumeLayout(False)
        Me.Panel_Output.PerformLayout()
        Me.Panel_Progress.ResumeLayout(False)
        Me.Panel_Progress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
