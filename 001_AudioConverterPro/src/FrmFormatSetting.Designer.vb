<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFormatSetting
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button_Convert = New System.Windows.Forms.Button()
        Me.ComboBox_Preset = New System.Windows.Forms.ComboBox()
        Me.Button_AddPreset = New System.Windows.Forms.Button()
        Me.Button_RemovePreset = New System.Windows.Forms.Button()
        Me.Button_OutputBrowse = New System.Windows.Forms.Button()
        Me.Button_OpenOutput = New System.Windows.Forms.Button()
        Me.TextBox_OutputPath = New System.Windows.Forms.TextBox()
        Me.Label_Output = New System.Windows.Forms.Label()
        Me.Label_Preset = New System.Windows.Forms.Label()
        Me.Chk_Merge = New System.Windows.Forms.CheckBox()
        Me.Panel_Buttom = New System.Windows.Forms.Panel()
        Me.Panel_Preset = New System.Windows.Forms.Panel()
        Me.Label_PresetInfo = New System.Windows.Forms.Label()
        Me.Panel_Maker = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel_PresetName = New System.Windows.Forms.FlowLayoutPanel()
        Me.DataSet = New Global.AudioConverterPro.DataSet()
        Me.Panel_Output = New System.Windows.Forms.Panel()
        Me.Panel_Format = New System.Windows.Forms.Panel()
        Me.Panel_1 = New System.Windows.Forms.Panel()
        Me.Panel_2 = New System.Windows.Forms.Panel()
        Me.Panel_Buttom.SuspendLayout()
        Me.Panel_Preset.SuspendLayout()
        Me.Panel_Maker.SuspendLayout()
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Output.SuspendLayout()
        Me.Panel_Format.SuspendLayout()
        Me.Panel_1.SuspendLayout()
        Me.Panel_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_Convert
        '
        Me.Button_Convert.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Convert.FlatAppearance.BorderSize = 0
        Me.Button_Convert.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Button_Convert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Convert.Image = My.Resources.Resources.out_convert
        Me.Button_Convert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Convert.Location = New System.Drawing.Point(247, 7)
        Me.Button_Convert.Name = "Button_Convert"
        Me.Button_Convert.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Button_Convert.Size = New System.Drawing.Size(185, 48)
        Me.Button_Convert.TabIndex = 14
        Me.Button_Convert.Text = "Convert"
        Me.Button_Convert.UseVisualStyleBackColor = True
        '
        'ComboBox_Preset
        '
        Me.ComboBox_Preset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_Preset.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.ComboBox_Preset.FormattingEnabled = True
        Me.ComboBox_Preset.ItemHeight = 25
        Me.ComboBox_Preset.Location = New System.Drawing.Point(10, 28)
        Me.ComboBox_Preset.Name = "ComboBox_Preset"
        Me.ComboBox_Preset.Size = New System.Drawing.Size(529, 33)
        Me.ComboBox_Preset.TabIndex = 15
        '
        'Button_AddPreset
        '
        Me.Button_AddPreset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_AddPreset.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AddPreset.FlatAppearance.BorderSize = 0
        Me.Button_AddPreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_AddPreset.ForeColor = System.Drawing.Color.White
        Me.Button_AddPreset.Image = My.Resources.Resources.preset_add
        Me.Button_AddPreset.Location = New System.Drawing.Point(553, 28)
        Me.Button_AddPreset.Name = "Button_AddPreset"
        Me.Button_AddPreset.Size = New System.Drawing.Size(46, 46)
        Me.Button_AddPreset.TabIndex = 17
        Me.Button_AddPreset.UseVisualStyleBackColor = False
        '
        'Button_RemovePreset
        '
        Me.Button_RemovePreset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_RemovePreset.BackColor = System.Drawing.Color.Crimson
        Me.Button_RemovePreset.FlatAppearance.BorderSize = 0
        Me.Button_RemovePreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_RemovePreset.ForeColor = System.Drawing.Color.White
        Me.Button_RemovePreset.Image = My.Resources.Resources.preset_remove
        Me.Button_RemovePreset.Location = New System.Drawing.Point(604, 28)
        Me.Button_RemovePreset.Name = "Button_RemovePreset"
        Me.Button_RemovePreset.Size = New System.Drawing.Size(46, 46)
        Me.Button_RemovePreset.TabIndex = 18
        Me.Button_RemovePreset.UseVisualStyleBackColor = False
        '
        'Button_OutputBrowse
        '
        Me.Button_OutputBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OutputBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.Button_OutputBrowse.FlatAppearance.BorderSize = 0
        Me.Button_OutputBrowse.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button_OutputBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_OutputBrowse.Location = New System.Drawing.Point(510, 30)
        Me.Button_OutputBrowse.Name = "Button_OutputBrowse"
        Me.Button_OutputBrowse.Size = New System.Drawing.Size(27, 27)
        Me.Button_OutputBrowse.TabIndex = 44
        Me.Button_OutputBrowse.Text = ".."
        Me.Button_OutputBrowse.UseVisualStyleBackColor = True
        '
        'Button_OpenOutput
        '
        Me.Button_OpenOutput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OpenOutput.BackColor = System.Drawing.SystemColors.Control
        Me.Button_OpenOutput.FlatAppearance.BorderSize = 0
        Me.Button_OpenOutput.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Button_OpenOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_OpenOutput.Location = New System.Drawing.Point(543, 30)
        Me.Button_OpenOutput.Name = "Button_OpenOutput"
        Me.Button_OpenOutput.Size = New System.Drawing.Size(108, 27)
        Me.Button_OpenOutput.TabIndex = 46
        Me.Button_OpenOutput.Text = "Open Folder"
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
        Me.TextBox_OutputPath.Size = New System.Drawing.Size(499, 27)
        Me.TextBox_OutputPath.TabIndex = 43
        '
        'Label_Output
        '
        Me.Label_Output.AutoSize = True
        Me.Label_Output.Location = New System.Drawing.Point(11, 12)
        Me.Label_Output.Name = "Label_Output"
        Me.Label_Output.Size = New System.Drawing.Size(67, 15)
        Me.Label_Output.TabIndex = 47
        Me.Label_Output.Text = "Output Folder"
        '
        'Label_Preset
        '
        Me.Label_Preset.AutoSize = True
        Me.Label_Preset.Location = New System.Drawing.Point(8, 9)
        Me.Label_Preset.Name = "Label_Preset"
        Me.Label_Preset.Size = New System.Drawing.Size(63, 15)
        Me.Label_Preset.TabIndex = 55
        Me.Label_Preset.Text = "Convert To"
        '
        'Chk_Merge
        '
        Me.Chk_Merge.AutoSize = True
        Me.Chk_Merge.Location = New System.Drawing.Point(25, 65)
        Me.Chk_Merge.Name = "Chk_Merge"
        Me.Chk_Merge.Size = New System.Drawing.Size(178, 19)
        Me.Chk_Merge.TabIndex = 48
        Me.Chk_Merge.Text = "Merge All Audios into One File"
        Me.Chk_Merge.UseVisualStyleBackColor = True
        '
        'Panel_Buttom
        '
        Me.Panel_Buttom.Controls.Add(Me.Button_Convert)
        Me.Panel_Buttom.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Buttom.Location = New System.Drawing.Point(0, 352)
        Me.Panel_Buttom.Name = "Panel_Buttom"
        Me.Panel_Buttom.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Panel_Buttom.Size = New System.Drawing.Size(690, 68)
        Me.Panel_Buttom.TabIndex = 58
        '
        'Panel_Preset
        '
        Me.Panel_Preset.Controls.Add(Me.ComboBox_Preset)
        Me.Panel_Preset.Controls.Add(Me.Button_AddPreset)
        Me.Panel_Preset.Controls.Add(Me.Button_RemovePreset)
        Me.Panel_Preset.Controls.Add(Me.Label_Preset)
        Me.Panel_Preset.Controls.Add(Me.Label_PresetInfo)
        Me.Panel_Preset.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Preset.Location = New System.Drawing.Point(2, 120)
        Me.Panel_Preset.Name = "Panel_Preset"
        Me.Panel_Preset.Size = New System.Drawing.Size(663, 102)
        Me.Panel_Preset.TabIndex = 59
        '
        'Label_PresetInfo
        '
        Me.Label_PresetInfo.AutoSize = True
        Me.Label_PresetInfo.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label_PresetInfo.ForeColor = System.Drawing.Color.DimGray
        Me.Label_PresetInfo.Location = New System.Drawing.Point(10, 78)
        Me.Label_PresetInfo.Name = "Label_PresetInfo"
        Me.Label_PresetInfo.Size = New System.Drawing.Size(62, 13)
        Me.Label_PresetInfo.TabIndex = 56
        Me.Label_PresetInfo.Text = "Preset Info"
        '
        'Panel_Maker
        '
        Me.Panel_Maker.Controls.Add(Me.FlowLayoutPanel_PresetName)
        Me.Panel_Maker.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Maker.Location = New System.Drawing.Point(2, 2)
        Me.Panel_Maker.Name = "Panel_Maker"
        Me.Panel_Maker.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Panel_Maker.Size = New System.Drawing.Size(663, 118)
        Me.Panel_Maker.TabIndex = 62
        '
        'FlowLayoutPanel_PresetName
        '
        Me.FlowLayoutPanel_PresetName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel_PresetName.AutoScroll = True
        Me.FlowLayoutPanel_PresetName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FlowLayoutPanel_PresetName.Location = New System.Drawing.Point(6, 5)
        Me.FlowLayoutPanel_PresetName.Name = "FlowLayoutPanel_PresetName"
        Me.FlowLayoutPanel_PresetName.Size = New System.Drawing.Size(648, 113)
        Me.FlowLayoutPanel_PresetName.TabIndex = 61
        Me.FlowLayoutPanel_PresetName.WrapContents = False
        '
        'DataSet
        '
        Me.DataSet.DataSetName = "DataSet"
        Me.DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Panel_Output
        '
        Me.Panel_Output.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Output.Controls.Add(Me.TextBox_OutputPath)
        Me.Panel_Output.Controls.Add(Me.Chk_Merge)
        Me.Panel_Output.Controls.Add(Me.Button_OutputBrowse)
        Me.Panel_Output.Controls.Add(Me.Label_Output)
        Me.Panel_Output.Controls.Add(Me.Button_OpenOutput)
        Me.Panel_Output.Location = New System.Drawing.Point(10, 3)
        Me.Panel_Output.Name = "Panel_Output"
        Me.Panel_Output.Size = New System.Drawing.Size(669, 93)
        Me.Panel_Output.TabIndex = 59
        '
        'Panel_Format
        '
        Me.Panel_Format.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Format.Controls.Add(Me.Panel_Preset)
        Me.Panel_Format.Controls.Add(Me.Panel_Maker)
        Me.Panel_Format.Location = New System.Drawing.Point(10, 10)
        Me.Panel_Format.Name = "Panel_Format"
        Me.Panel_Format.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel_Format.Size = New System.Drawing.Size(669, 227)
        Me.Panel_Format.TabIndex = 60
        '
        'Panel_1
        '
        Me.Panel_1.AutoSize = True
        Me.Panel_1.Controls.Add(Me.Panel_Format)
        Me.Panel_1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_1.Location = New System.Drawing.Point(0, 0)
        Me.Panel_1.Name = "Panel_1"
        Me.Panel_1.Padding = New System.Windows.Forms.Padding(7)
        Me.Panel_1.Size = New System.Drawing.Size(690, 247)
        Me.Panel_1.TabIndex = 61
        '
        'Panel_2
        '
        Me.Panel_2.Controls.Add(Me.Panel_Output)
        Me.Panel_2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_2.Location = New System.Drawing.Point(0, 247)
        Me.Panel_2.Name = "Panel_2"
        Me.Panel_2.Size = New System.Drawing.Size(690, 105)
        Me.Panel_2.TabIndex = 62
        '
        'FrmFormatSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(690, 420)
        Me.Controls.Add(Me.Panel_Buttom)
        Me.Controls.Add(Me.Panel_2)
        Me.Controls.Add(Me.Panel_1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFormatSetting"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel_Preset.ResumeLayout(False)
        Me.Panel_Preset.PerformLayout()
        Me.Panel_Maker.ResumeLayout(False)
        Me.Panel_Buttom.ResumeLayout(False)
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Output.ResumeLayout(False)
        Me.Panel_Output.PerformLayout()
        Me.Panel_Format.ResumeLayout(False)
        Me.Panel_1.ResumeLayout(False)
        Me.Panel_2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_Convert As System.Windows.Forms.Button
    Friend WithEvents ComboBox_Preset As System.Windows.Forms.ComboBox
    Friend WithEvents Button_AddPreset As System.Windows.Forms.Button
    Friend WithEvents Button_RemovePreset As System.Windows.Forms.Button
    Friend WithEvents Button_OutputBrowse As System.Windows.Forms.Button
    Friend WithEvents Button_OpenOutput As System.Windows.Forms.Button
    Friend WithEvents TextBox_OutputPath As System.Windows.Forms.TextBox
    Friend WithEvents Label_Output As System.Windows.Forms.Label
    Friend WithEvents Label_Preset As System.Windows.Forms.Label
    Friend WithEvents Chk_Merge As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Buttom As System.Windows.Forms.Panel
    Friend WithEvents Panel_Preset As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel_PresetName As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DataSet As Global.AudioConverterPro.DataSet
    Friend WithEvents Label_PresetInfo As System.Windows.Forms.Label
    Friend WithEvents Panel_Maker As System.Windows.Forms.Panel
    Friend WithEvents Panel_Output As System.Windows.Forms.Panel
    Friend WithEvents Panel_Format As System.Windows.Forms.Panel
    Friend WithEvents Panel_1 As System.Windows.Forms.Panel
    Friend WithEvents Panel_2 As System.Windows.Forms.Panel

End Class
