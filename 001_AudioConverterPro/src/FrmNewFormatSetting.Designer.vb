<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmNewFormatSetting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button_Save = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.TextBox_Title = New System.Windows.Forms.TextBox()
        Me.Label_Name = New System.Windows.Forms.Label()
        Me.TabControl_Settings = New System.Windows.Forms.TabControl()
        Me.Label_Format = New System.Windows.Forms.Label()
        Me.ComboBox_Format = New System.Windows.Forms.ComboBox()
        Me.TabAudio = New System.Windows.Forms.TabPage()
        Me.Label_Channels = New System.Windows.Forms.Label()
        Me.ComboBox_AudioCodec = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Channels = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Samplerate = New System.Windows.Forms.ComboBox()
        Me.Label_AudioBitrate = New System.Windows.Forms.Label()
        Me.Label_Samplerate = New System.Windows.Forms.Label()
        Me.ComboBox_Audiobitrate = New System.Windows.Forms.ComboBox()
        Me.Label_Audiocodec = New System.Windows.Forms.Label()
        Me.PictureBox_PresetIcon = New System.Windows.Forms.PictureBox()
        Me.ComboBox_ImageList = New System.Windows.Forms.ComboBox()
        Me.Panel_AdminPanel = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_TitleInfo = New System.Windows.Forms.Label()
        Me.Label_AudioBitSize = New System.Windows.Forms.Label()
        Me.ComboBox_AudioBitSize = New System.Windows.Forms.ComboBox()
        Me.Panel_Bottom = New System.Windows.Forms.Panel()
        Me.Panel_Top = New System.Windows.Forms.Panel()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabControl_Settings.SuspendLayout()
        Me.TabAudio.SuspendLayout()
        CType(Me.PictureBox_PresetIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_AdminPanel.SuspendLayout()
        Me.Panel_Bottom.SuspendLayout()
        Me.Panel_Top.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_Save
        '
        Me.Button_Save.Location = New System.Drawing.Point(343, 12)
        Me.Button_Save.Name = "Button_Save"
        Me.Button_Save.Size = New System.Drawing.Size(105, 30)
        Me.Button_Save.TabIndex = 7
        Me.Button_Save.Text = "Save"
        Me.Button_Save.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Location = New System.Drawing.Point(454, 12)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(105, 30)
        Me.Button_Cancel.TabIndex = 6
        Me.Button_Cancel.Text = "Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'TextBox_Title
        '
        Me.TextBox_Title.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TextBox_Title.Location = New System.Drawing.Point(131, 39)
        Me.TextBox_Title.MaxLength = 50
        Me.TextBox_Title.Name = "TextBox_Title"
        Me.TextBox_Title.Size = New System.Drawing.Size(410, 27)
        Me.TextBox_Title.TabIndex = 5
        '
        'Label_Name
        '
        Me.Label_Name.AutoSize = True
        Me.Label_Name.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name.Location = New System.Drawing.Point(129, 21)
        Me.Label_Name.Name = "Label_Name"
        Me.Label_Name.Size = New System.Drawing.Size(30, 15)
        Me.Label_Name.TabIndex = 4
        Me.Label_Name.Text = "Title"
        '
        'TabControl_Settings
        '
        Me.TabControl_Settings.Controls.Add(Me.TabAudio)
        Me.TabControl_Settings.Location = New System.Drawing.Point(12, 116)
        Me.TabControl_Settings.Name = "TabControl_Settings"
        Me.TabControl_Settings.SelectedIndex = 0
        Me.TabControl_Settings.Size = New System.Drawing.Size(548, 156)
        Me.TabControl_Settings.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl_Settings.TabIndex = 61
        '
        'Label_Format
        '
        Me.Label_Format.AutoSize = True
        Me.Label_Format.Location = New System.Drawing.Point(277, 6)
        Me.Label_Format.Name = "Label_Format"
        Me.Label_Format.Size = New System.Drawing.Size(45, 15)
        Me.Label_Format.TabIndex = 15
        Me.Label_Format.Text = "Format"
        '
        'ComboBox_Format
        '
        Me.ComboBox_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Format.FormattingEnabled = True
        Me.ComboBox_Format.Location = New System.Drawing.Point(323, 3)
        Me.ComboBox_Format.Name = "ComboBox_Format"
        Me.ComboBox_Format.Size = New System.Drawing.Size(83, 23)
        Me.ComboBox_Format.TabIndex = 14
        '
        'TabAudio
        '
        Me.TabAudio.Controls.Add(Me.ComboBox_AudioBitSize)
        Me.TabAudio.Controls.Add(Me.Label_Channels)
        Me.TabAudio.Controls.Add(Me.ComboBox_AudioCodec)
        Me.TabAudio.Controls.Add(Me.ComboBox_Channels)
        Me.TabAudio.Controls.Add(Me.ComboBox_Samplerate)
        Me.TabAudio.Controls.Add(Me.Label_Samplerate)
        Me.TabAudio.Controls.Add(Me.Label_AudioBitrate)
        Me.TabAudio.Controls.Add(Me.ComboBox_Audiobitrate)
        Me.TabAudio.Controls.Add(Me.Label_Audiocodec)
        Me.TabAudio.Controls.Add(Me.Label_AudioBitSize)
        Me.TabAudio.Location = New System.Drawing.Point(4, 24)
        Me.TabAudio.Name = "TabAudio"
        Me.TabAudio.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAudio.Size = New System.Drawing.Size(540, 128)
        Me.TabAudio.TabIndex = 1
        Me.TabAudio.Text = "Audio"
        Me.TabAudio.UseVisualStyleBackColor = True
        '
        'Label_Channels
        '
        Me.Label_Channels.AutoSize = True
        Me.Label_Channels.Location = New System.Drawing.Point(146, 11)
        Me.Label_Channels.Name = "Label_Channels"
        Me.Label_Channels.Size = New System.Drawing.Size(56, 15)
        Me.Label_Channels.TabIndex = 7
        Me.Label_Channels.Text = "Channels"
        '
        'ComboBox_AudioCodec
        '
        Me.ComboBox_AudioCodec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_AudioCodec.FormattingEnabled = True
        Me.ComboBox_AudioCodec.Location = New System.Drawing.Point(18, 30)
        Me.ComboBox_AudioCodec.Name = "ComboBox_AudioCodec"
        Me.ComboBox_AudioCodec.Size = New System.Drawing.Size(115, 23)
        Me.ComboBox_AudioCodec.TabIndex = 2
        '
        'ComboBox_Channels
        '
        Me.ComboBox_Channels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Channels.FormattingEnabled = True
        Me.ComboBox_Channels.Location = New System.Drawing.Point(147, 30)
        Me.ComboBox_Channels.Name = "ComboBox_Channels"
        Me.ComboBox_Channels.Size = New System.Drawing.Size(115, 23)
        Me.ComboBox_Channels.TabIndex = 6
        '
        'ComboBox_Samplerate
        '
        Me.ComboBox_Samplerate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Samplerate.FormattingEnabled = True
        Me.ComboBox_Samplerate.Location = New System.Drawing.Point(277, 30)
        Me.ComboBox_Samplerate.Name = "ComboBox_Samplerate"
        Me.ComboBox_Samplerate.Size = New System.Drawing.Size(115, 23)
        Me.ComboBox_Samplerate.TabIndex = 0
        '
        'Label_AudioBitrate
        '
        Me.Label_AudioBitrate.AutoSize = True
        Me.Label_AudioBitrate.Location = New System.Drawing.Point(405, 11)
        Me.Label_AudioBitrate.Name = "Label_AudioBitrate"
        Me.Label_AudioBitrate.Size = New System.Drawing.Size(44, 15)
        Me.Label_AudioBitrate.TabIndex = 5
        Me.Label_AudioBitrate.Text = "Bitrate"
        '
        'Label_Samplerate
        '
        Me.Label_Samplerate.AutoSize = True
        Me.Label_Samplerate.Location = New System.Drawing.Point(276, 12)
        Me.Label_Samplerate.Name = "Label_Samplerate"
        Me.Label_Samplerate.Size = New System.Drawing.Size(69, 15)
        Me.Label_Samplerate.TabIndex = 1
        Me.Label_Samplerate.Text = "SampleRate"
        '
        'ComboBox_Audiobitrate
        '
        Me.ComboBox_Audiobitrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Audiobitrate.FormattingEnabled = True
        Me.ComboBox_Audiobitrate.Location = New System.Drawing.Point(406, 30)
        Me.ComboBox_Audiobitrate.Name = "ComboBox_Audiobitrate"
        Me.ComboBox_Audiobitrate.Size = New System.Drawing.Size(115, 23)
        Me.ComboBox_Audiobitrate.TabIndex = 4
        '
        'Label_Audiocodec
        '
        Me.Label_Audiocodec.AutoSize = True
        Me.Label_Audiocodec.Location = New System.Drawing.Point(17, 11)
        Me.Label_Audiocodec.Name = "Label_Audiocodec"
        Me.Label_Audiocodec.Size = New System.Drawing.Size(41, 15)
        Me.Label_Audiocodec.TabIndex = 3
        Me.Label_Audiocodec.Text = "Codec"
        '
        'PictureBox_PresetIcon
        '
        Me.PictureBox_PresetIcon.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox_PresetIcon.Location = New System.Drawing.Point(24, 18)
        Me.PictureBox_PresetIcon.Name = "PictureBox_PresetIcon"
        Me.PictureBox_PresetIcon.Size = New System.Drawing.Size(75, 75)
        Me.PictureBox_PresetIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_PresetIcon.TabIndex = 62
        Me.PictureBox_PresetIcon.TabStop = False
        '
        'ComboBox_ImageList
        '
        Me.ComboBox_ImageList.FormattingEnabled = True
        Me.ComboBox_ImageList.Location = New System.Drawing.Point(43, 2)
        Me.ComboBox_ImageList.Name = "ComboBox_ImageList"
        Me.ComboBox_ImageList.Size = New System.Drawing.Size(228, 23)
        Me.ComboBox_ImageList.TabIndex = 64
        '
        'Panel_AdminPanel
        '
        Me.Panel_AdminPanel.Controls.Add(Me.ComboBox_ImageList)
        Me.Panel_AdminPanel.Controls.Add(Me.Label_Format)
        Me.Panel_AdminPanel.Controls.Add(Me.ComboBox_Format)
        Me.Panel_AdminPanel.Controls.Add(Me.Label1)
        Me.Panel_AdminPanel.Location = New System.Drawing.Point(131, 71)
        Me.Panel_AdminPanel.Name = "Panel_AdminPanel"
        Me.Panel_AdminPanel.Size = New System.Drawing.Size(410, 29)
        Me.Panel_AdminPanel.TabIndex = 65
        Me.Panel_AdminPanel.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Image"
        '
        'Label_TitleInfo
        '
        Me.Label_TitleInfo.AutoSize = True
        Me.Label_TitleInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic)
        Me.Label_TitleInfo.ForeColor = System.Drawing.Color.Gray
        Me.Label_TitleInfo.Location = New System.Drawing.Point(130, 69)
        Me.Label_TitleInfo.Name = "Label_TitleInfo"
        Me.Label_TitleInfo.Size = New System.Drawing.Size(186, 13)
        Me.Label_TitleInfo.TabIndex = 66
        Me.Label_TitleInfo.Text = "Maximum Title Length Is 50 Characters"
        '
        'Label_AudioBitSize
        '
        Me.Label_AudioBitSize.AutoSize = True
        Me.Label_AudioBitSize.Location = New System.Drawing.Point(17, 69)
        Me.Label_AudioBitSize.Name = "Label_AudioBitSize"
        Me.Label_AudioBitSize.Size = New System.Drawing.Size(44, 15)
        Me.Label_AudioBitSize.TabIndex = 9
        Me.Label_AudioBitSize.Text = "BitSize"
        Me.Label_AudioBitSize.Visible = False
        '
        'ComboBox_AudioBitSize
        '
        Me.ComboBox_AudioBitSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_AudioBitSize.FormattingEnabled = True
        Me.ComboBox_AudioBitSize.Location = New System.Drawing.Point(18, 88)
        Me.ComboBox_AudioBitSize.Name = "ComboBox_AudioBitSize"
        Me.ComboBox_AudioBitSize.Size = New System.Drawing.Size(115, 23)
        Me.ComboBox_AudioBitSize.TabIndex = 8
        Me.ComboBox_AudioBitSize.Visible = False
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.Controls.Add(Me.Button_Save)
        Me.Panel_Bottom.Controls.Add(Me.Button_Cancel)
        Me.Panel_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Bottom.Location = New System.Drawing.Point(0, 272)
        Me.Panel_Bottom.Name = "Panel_Bottom"
        Me.Panel_Bottom.Size = New System.Drawing.Size(571, 54)
        Me.Panel_Bottom.TabIndex = 67
        '
        'Panel_Top
        '
        Me.Panel_Top.Controls.Add(Me.PictureBox_PresetIcon)
        Me.Panel_Top.Controls.Add(Me.Label_TitleInfo)
        Me.Panel_Top.Controls.Add(Me.TextBox_Title)
        Me.Panel_Top.Controls.Add(Me.Panel_AdminPanel)
        Me.Panel_Top.Controls.Add(Me.Label_Name)
        Me.Panel_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Top.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Top.Name = "Panel_Top"
        Me.Panel_Top.Size = New System.Drawing.Size(571, 110)
        Me.Panel_Top.TabIndex = 68
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.ErrorProvider1.ContainerControl = Me
        '
        'FrmNewFormatSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 326)
        Me.Controls.Add(Me.Panel_Bottom)
        Me.Controls.Add(Me.TabControl_Settings)
        Me.Controls.Add(Me.Panel_Top)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNewFormatSetting"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New preset"
        Me.TabControl_Settings.ResumeLayout(False)
        Me.TabAudio.ResumeLayout(False)
        Me.TabAudio.PerformLayout()
        CType(Me.PictureBox_PresetIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_AdminPanel.ResumeLayout(False)
        Me.Panel_AdminPanel.PerformLayout()
        Me.Panel_Bottom.ResumeLayout(False)
        Me.Panel_Top.ResumeLayout(False)
        Me.Panel_Top.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_Save As Button
    Friend WithEvents Button_Cancel As Button
    Friend WithEvents TextBox_Title As TextBox
    Friend WithEvents Label_Name As Label
    Friend WithEvents TabControl_Settings As TabControl
    Friend WithEvents Label_Format As Label
    Friend WithEvents ComboBox_Format As ComboBox
    Friend WithEvents TabAudio As TabPage
    Friend WithEvents Label_Channels As Label
    Friend WithEvents ComboBox_AudioCodec As ComboBox
    Friend WithEvents ComboBox_Channels As ComboBox
    Friend WithEvents ComboBox_Samplerate As ComboBox
    Friend WithEvents Label_AudioBitrate As Label
    Friend WithEvents Label_Samplerate As Label
    Friend WithEvents ComboBox_Audiobitrate As ComboBox
    Friend WithEvents Label_Audiocodec As Label
    Friend WithEvents PictureBox_PresetIcon As PictureBox
    Friend WithEvents ComboBox_ImageList As ComboBox
    Friend WithEvents Panel_AdminPanel As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label_TitleInfo As Label
    Friend WithEvents Label_AudioBitSize As Label
    Friend WithEvents ComboBox_AudioBitSize As ComboBox
    Friend WithEvents Panel_Bottom As Panel
    Friend WithEvents Panel_Top As Panel
    Friend WithEvents ErrorProvider1 As ErrorProvider
End Class
