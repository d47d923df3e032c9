<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPreferences_AudioRecorder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Chk_CheckUpdates = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_FileRenaming = New System.Windows.Forms.ComboBox()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Default = New System.Windows.Forms.Button()
        Me.Chk_SendReport = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_Languages = New System.Windows.Forms.ComboBox()
        Me.Label_Where = New System.Windows.Forms.Label()
        Me.ComboBox_Where = New System.Windows.Forms.ComboBox()
        Me.Label_FileRenaming = New System.Windows.Forms.Label()
        Me.Label_FileName = New System.Windows.Forms.Label()
        Me.TextBox_FileName = New System.Windows.Forms.TextBox()
        Me.Label_Example = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Chk_CheckUpdates)
        Me.GroupBox1.Controls.Add(Me.Chk_SendReport)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 304)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(451, 94)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Settings"
        '
        'Chk_CheckUpdates
        '
        Me.Chk_CheckUpdates.AutoSize = True
        Me.Chk_CheckUpdates.Location = New System.Drawing.Point(40, 32)
        Me.Chk_CheckUpdates.Name = "Chk_CheckUpdates"
        Me.Chk_CheckUpdates.Size = New System.Drawing.Size(197, 19)
        Me.Chk_CheckUpdates.TabIndex = 3
        Me.Chk_CheckUpdates.Text = "Automatically check for updates"
        Me.Chk_CheckUpdates.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label_Example)
        Me.GroupBox2.Controls.Add(Me.Label_FileName)
        Me.GroupBox2.Controls.Add(Me.TextBox_FileName)
        Me.GroupBox2.Controls.Add(Me.Label_FileRenaming)
        Me.GroupBox2.Controls.Add(Me.ComboBox_Where)
        Me.GroupBox2.Controls.Add(Me.Label_Where)
        Me.GroupBox2.Controls.Add(Me.ComboBox_FileRenaming)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 92)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(451, 207)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Output file name"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Cancel.Location = New System.Drawing.Point(359, 410)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(105, 29)
        Me.Button_Cancel.TabIndex = 1
        Me.Button_Cancel.Text = "Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(248, 410)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(105, 29)
        Me.Button_OK.TabIndex = 0
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Default
        '
        Me.Button_Default.Location = New System.Drawing.Point(11, 410)
        Me.Button_Default.Name = "Button_Default"
        Me.Button_Default.Size = New System.Drawing.Size(105, 29)
        Me.Button_Default.TabIndex = 2
        Me.Button_Default.Text = "Default Settings"
        Me.Button_Default.UseVisualStyleBackColor = True
        '
        'Chk_SendReport
        '
        Me.Chk_SendReport.AutoSize = True
        Me.Chk_SendReport.Location = New System.Drawing.Point(40, 57)
        Me.Chk_SendReport.Name = "Chk_SendReport"
        Me.Chk_SendReport.Size = New System.Drawing.Size(262, 19)
        Me.Chk_SendReport.TabIndex = 4
        Me.Chk_SendReport.Text = "Automatically send error info to EvlaRix"
        Me.Chk_SendReport.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ComboBox_Languages)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(451, 83)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Languages"
        '
        'ComboBox_Languages
        '
        Me.ComboBox_Languages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Languages.FormattingEnabled = True
        Me.ComboBox_Languages.Location = New System.Drawing.Point(40, 36)
        Me.ComboBox_Languages.Name = "ComboBox_Languages"
        Me.ComboBox_Languages.Size = New System.Drawing.Size(127, 23)
        Me.ComboBox_Languages.TabIndex = 0
        '
        'Label_Where
        '
        Me.Label_Where.AutoSize = True
        Me.Label_Where.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Where.Location = New System.Drawing.Point(38, 72)
        Me.Label_Where.Name = "Label_Where"
        Me.Label_Where.Size = New System.Drawing.Size(41, 15)
        Me.Label_Where.TabIndex = 3
        Me.Label_Where.Text = "Where"
        '
        'ComboBox_Where
        '
        Me.ComboBox_Where.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_Where.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Where.FormattingEnabled = True
        Me.ComboBox_Where.Location = New System.Drawing.Point(41, 91)
        Me.ComboBox_Where.Name = "ComboBox_Where"
        Me.ComboBox_Where.Size = New System.Drawing.Size(372, 23)
        Me.ComboBox_Where.TabIndex = 2
        '
        'Label_FileRenaming
        '
        Me.Label_FileRenaming.AutoSize = True
        Me.Label_FileRenaming.Location = New System.Drawing.Point(37, 25)
        Me.Label_FileRenaming.Name = "Label_FileRenaming"
        Me.Label_FileRenaming.Size = New System.Drawing.Size(79, 15)
        Me.Label_FileRenaming.TabIndex = 1
        Me.Label_FileRenaming.Text = "File renaming"
        '
        'ComboBox_FileRenaming
        '
        Me.ComboBox_FileRenaming.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_FileRenaming.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_FileRenaming.FormattingEnabled = True
        Me.ComboBox_FileRenaming.Location = New System.Drawing.Point(40, 44)
        Me.ComboBox_FileRenaming.Name = "ComboBox_FileRenaming"
        Me.ComboBox_FileRenaming.Size = New System.Drawing.Size(373, 23)
        Me.ComboBox_FileRenaming.TabIndex = 0
        '
        'Label_FileName
        '
        Me.Label_FileName.AutoSize = True
        Me.Label_FileName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_FileName.Location = New System.Drawing.Point(38, 120)
        Me.Label_FileName.Name = "Label_FileName"
        Me.Label_FileName.Size = New System.Drawing.Size(58, 15)
        Me.Label_FileName.TabIndex = 5
        Me.Label_FileName.Text = "File name"
        '
        'TextBox_FileName
        '
        Me.TextBox_FileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_FileName.Location = New System.Drawing.Point(41, 138)
        Me.TextBox_FileName.MaxLength = 100
        Me.TextBox_FileName.Name = "TextBox_FileName"
        Me.TextBox_FileName.Size = New System.Drawing.Size(372, 23)
        Me.TextBox_FileName.TabIndex = 4
        '
        'Label_Example
        '
        Me.Label_Example.AutoEllipsis = True
        Me.Label_Example.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label_Example.Location = New System.Drawing.Point(38, 177)
        Me.Label_Example.Name = "Label_Example"
        Me.Label_Example.Size = New System.Drawing.Size(358, 15)
        Me.Label_Example.TabIndex = 6
        Me.Label_Example.Text = "Example: Audio.txt"
        '
        'FrmPreferences_AudioRecorder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 450)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Button_Default)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPreferences_AudioRecorder"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_CheckUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Default As System.Windows.Forms.Button
    Friend WithEvents Chk_SendReport As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_Languages As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Where As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Where As System.Windows.Forms.ComboBox
    Friend WithEvents Label_FileRenaming As System.Windows.Forms.Label
    Friend WithEvents ComboBox_FileRenaming As System.Windows.Forms.ComboBox
    Friend WithEvents Label_FileName As System.Windows.Forms.Label
    Friend WithEvents TextBox_FileName As System.Windows.Forms.TextBox
    Friend WithEvents Label_Example As System.Windows.Forms.Label
End Class
