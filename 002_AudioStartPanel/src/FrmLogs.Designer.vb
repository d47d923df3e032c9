<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogs
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.Skin = New System.Windows.Forms.TabPage
    Me.Button15 = New System.Windows.Forms.Button
    Me.Button14 = New System.Windows.Forms.Button
    Me.Button13 = New System.Windows.Forms.Button
    Me.Button12 = New System.Windows.Forms.Button
    Me.Button11 = New System.Windows.Forms.Button
    Me.TextBox_Skin = New System.Windows.Forms.TextBox
    Me.Button10 = New System.Windows.Forms.Button
    Me.Button9 = New System.Windows.Forms.Button
    Me.Button8 = New System.Windows.Forms.Button
    Me.Button7 = New System.Windows.Forms.Button
    Me.Button6 = New System.Windows.Forms.Button
    Me.Button5 = New System.Windows.Forms.Button
    Me.Button4 = New System.Windows.Forms.Button
    Me.Button3 = New System.Windows.Forms.Button
    Me.Button2 = New System.Windows.Forms.Button
    Me.Button1 = New System.Windows.Forms.Button
    Me.ErrorMsg = New System.Windows.Forms.TabPage
    Me.TextBox_ErrorMsg = New System.Windows.Forms.TextBox
    Me.TabControl1 = New System.Windows.Forms.TabControl
    Me.TabPage_FileInfo = New System.Windows.Forms.TabPage
    Me.TextBox_FileInfo = New System.Windows.Forms.TextBox
    Me.TabPage_ConversionLog = New System.Windows.Forms.TabPage
    Me.TextBox_ConversionLog = New System.Windows.Forms.TextBox
    Me.CheckBox_DoNotClearLog = New System.Windows.Forms.CheckBox
    Me.TabPage_DownloadLog = New System.Windows.Forms.TabPage
    Me.TextBox_DownloadLog = New System.Windows.Forms.TextBox
    Me.TabPage_InputLog = New System.Windows.Forms.TabPage
    Me.TextBox_InputLog = New System.Windows.Forms.TextBox
    Me.Skin.SuspendLayout
    Me.ErrorMsg.SuspendLayout
    Me.TabControl1.SuspendLayout
    Me.SuspendLayout
    '
    'Skin
    '
    Me.Skin.AutoScroll = true
    Me.Skin.Controls.Add(Me.Button15)
    Me.Skin.Controls.Add(Me.Button14)
    Me.Skin.Controls.Add(Me.Button13)
    Me.Skin.Controls.Add(Me.Button12)
    Me.Skin.Controls.Add(Me.Button11)
    Me.Skin.Controls.Add(Me.TextBox_Skin)
    Me.Skin.Controls.Add(Me.Button10)
    Me.Skin.Controls.Add(Me.Button9)
    Me.Skin.Controls.Add(Me.Button8)
    Me.Skin.Controls.Add(Me.Button7)
    Me.Skin.Controls.Add(Me.Button6)
    Me.Skin.Controls.Add(Me.Button5)
    Me.Skin.Controls.Add(Me.Button4)
    Me.Skin.Controls.Add(Me.Button3)
    Me.Skin.Controls.Add(Me.Button2)
    Me.Skin.Controls.Add(Me.Button1)
    Me.Skin.Location = New System.Drawing.Point(4, 24)
    Me.Skin.Name = "Skin"
    Me.Skin.Size = New System.Drawing.Size(961, 555)
    Me.Skin.TabIndex = 4
    Me.Skin.Text = "Skin"
    Me.Skin.UseVisualStyleBackColor = true
    '
    'Button15
    '
    Me.Button15.BackColor = System.Drawing.Color.Transparent
    Me.Button15.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button15.Location = New System.Drawing.Point(17, 293)
    Me.Button15.Name = "Button15"
    Me.Button15.Size = New System.Drawing.Size(148, 32)
    Me.Button15.TabIndex = 15
    Me.Button15.Text = "Button15"
    Me.Button15.UseVisualStyleBackColor = false
    '
    'Button14
    '
    Me.Button14.BackColor = System.Drawing.Color.Transparent
    Me.Button14.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button14.Location = New System.Drawing.Point(17, 632)
    Me.Button14.Name = "Button14"
    Me.Button14.Size = New System.Drawing.Size(148, 32)
    Me.Button14.TabIndex = 14
    Me.Button14.Text = "Button14"
    Me.Button14.UseVisualStyleBackColor = false
    '
    'Button13
    '
    Me.Button13.BackColor = System.Drawing.Color.Transparent
    Me.Button13.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button13.Location = New System.Drawing.Point(17, 593)
    Me.Button13.Name = "Button13"
    Me.Button13.Size = New System.Drawing.Size(148, 32)
    Me.Button13.TabIndex = 13
    Me.Button13.Text = "Button13"
    Me.Button13.UseVisualStyleBackColor = false
    '
    'Button12
    '
    Me.Button12.BackColor = System.Drawing.Color.Transparent
    Me.Button12.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button12.Location = New System.Drawing.Point(17, 554)
    Me.Button12.Name = "Button12"
    Me.Button12.Size = New System.Drawing.Size(148, 32)
    Me.Button12.TabIndex = 12
    Me.Button12.Text = "Button12"
    Me.Button12.UseVisualStyleBackColor = false
    '
    'Button11
    '
    Me.Button11.BackColor = System.Drawing.Color.Transparent
    Me.Button11.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button11.Location = New System.Drawing.Point(17, 515)
    Me.Button11.Name = "Button11"
    Me.Button11.Size = New System.Drawing.Size(148, 32)
    Me.Button11.TabIndex = 11
    Me.Button11.Text = "Button11"
    Me.Button11.UseVisualStyleBackColor = false
    '
    'TextBox_Skin
    '
    Me.TextBox_Skin.Location = New System.Drawing.Point(191, 20)
    Me.TextBox_Skin.Multiline = true
    Me.TextBox_Skin.Name = "TextBox_Skin"
    Me.TextBox_Skin.Size = New System.Drawing.Size(503, 414)
    Me.TextBox_Skin.TabIndex = 10
    '
    'Button10
    '
    Me.Button10.BackColor = System.Drawing.Color.Transparent
    Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button10.Location = New System.Drawing.Point(17, 440)
    Me.Button10.Name = "Button10"
    Me.Button10.Size = New System.Drawing.Size(148, 32)
    Me.Button10.TabIndex = 9
    Me.Button10.Text = "Button10"
    Me.Button10.UseVisualStyleBackColor = false
    '
    'Button9
    '
    Me.Button9.BackColor = System.Drawing.Color.Transparent
    Me.Button9.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button9.Location = New System.Drawing.Point(17, 400)
    Me.Button9.Name = "Button9"
    Me.Button9.Size = New System.Drawing.Size(148, 32)
    Me.Button9.TabIndex = 8
    Me.Button9.Text = "Button9"
    Me.Button9.UseVisualStyleBackColor = false
    '
    'Button8
    '
    Me.Button8.BackColor = System.Drawing.Color.Transparent
    Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button8.Location = New System.Drawing.Point(17, 361)
    Me.Button8.Name = "Button8"
    Me.Button8.Size = New System.Drawing.Size(148, 32)
    Me.Button8.TabIndex = 7
    Me.Button8.Text = "Button8"
    Me.Button8.UseVisualStyleBackColor = false
    '
    'Button7
    '
    Me.Button7.BackColor = System.Drawing.Color.Transparent
    Me.Button7.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button7.Location = New System.Drawing.Point(17, 254)
    Me.Button7.Name = "Button7"
    Me.Button7.Size = New System.Drawing.Size(148, 32)
    Me.Button7.TabIndex = 6
    Me.Button7.Text = "Button7"
    Me.Button7.UseVisualStyleBackColor = false
    '
    'Button6
    '
    Me.Button6.BackColor = System.Drawing.Color.Transparent
    Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button6.Location = New System.Drawing.Point(17, 215)
    Me.Button6.Name = "Button6"
    Me.Button6.Size = New System.Drawing.Size(148, 32)
    Me.Button6.TabIndex = 5
    Me.Button6.Text = "Button6"
    Me.Button6.UseVisualStyleBackColor = false
    '
    'Button5
    '
    Me.Button5.BackColor = System.Drawing.Color.Transparent
    Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button5.Location = New System.Drawing.Point(17, 175)
    Me.Button5.Name = "Button5"
    Me.Button5.Size = New System.Drawing.Size(148, 32)
    Me.Button5.TabIndex = 4
    Me.Button5.Text = "Button5"
    Me.Button5.UseVisualStyleBackColor = false
    '
    'Button4
    '
    Me.Button4.BackColor = System.Drawing.Color.Transparent
    Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button4.Location = New System.Drawing.Point(17, 136)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(148, 32)
    Me.Button4.TabIndex = 3
    Me.Button4.Text = "Button4"
    Me.Button4.UseVisualStyleBackColor = false
    '
    'Button3
    '
    Me.Button3.BackColor = System.Drawing.Color.Transparent
    Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button3.Location = New System.Drawing.Point(17, 97)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(148, 32)
    Me.Button3.TabIndex = 2
    Me.Button3.Text = "Button3"
    Me.Button3.UseVisualStyleBackColor = false
    '
    'Button2
    '
    Me.Button2.BackColor = System.Drawing.Color.Transparent
    Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button2.Location = New System.Drawing.Point(17, 58)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(148, 32)
    Me.Button2.TabIndex = 1
    Me.Button2.Text = "Button2"
    Me.Button2.UseVisualStyleBackColor = false
    '
    'Button1
    '
    Me.Button1.BackColor = System.Drawing.Color.Transparent
    Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Button1.Location = New System.Drawing.Point(17, 18)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(148, 32)
    Me.Button1.TabIndex = 0
    Me.Button1.Text = "Button1"
    Me.Button1.UseVisualStyleBackColor = false
    '
    'ErrorMsg
    '
    Me.ErrorMsg.Controls.Add(Me.TextBox_ErrorMsg)
    Me.ErrorMsg.Location = New System.Drawing.Point(4, 24)
    Me.ErrorMsg.Name = "ErrorMsg"
    Me.ErrorMsg.Size = New System.Drawing.Size(961, 555)
    Me.ErrorMsg.TabIndex = 5
    Me.ErrorMsg.Text = "Error Message"
    Me.ErrorMsg.UseVisualStyleBackColor = true
    '
    'TextBox_ErrorMsg
    '
    Me.TextBox_ErrorMsg.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TextBox_ErrorMsg.Font = New System.Drawing.Font("Lucida Console", 9!)
    Me.TextBox_ErrorMsg.Location = New System.Drawing.Point(0, 0)
    Me.TextBox_ErrorMsg.Multiline = true
    Me.TextBox_ErrorMsg.Name = "TextBox_ErrorMsg"
    Me.TextBox_ErrorMsg.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.TextBox_ErrorMsg.Size = New System.Drawing.Size(961, 555)
    Me.TextBox_ErrorMsg.TabIndex = 2
    Me.TextBox_ErrorMsg.WordWrap = false
    '
    'TabPage_FileInfo
    '
    Me.TabPage_FileInfo.Controls.Add(Me.TextBox_FileInfo)
    Me.TabPage_FileInfo.Location = New System.Drawing.Point(4, 24)
    Me.TabPage_FileInfo.Name = "TabPage_FileInfo"
    Me.TabPage_FileInfo.Size = New System.Drawing.Size(961, 555)
    Me.TabPage_FileInfo.TabIndex = 6
    Me.TabPage_FileInfo.Text = "File Info"
    Me.TabPage_FileInfo.UseVisualStyleBackColor = true
    '
    'TextBox_FileInfo
    '
    Me.TextBox_FileInfo.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TextBox_FileInfo.Font = New System.Drawing.Font("Lucida Console", 9!)
    Me.TextBox_FileInfo.Multiline = true
    Me.TextBox_FileInfo.Name = "TextBox_FileInfo"
    Me.TextBox_FileInfo.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.TextBox_FileInfo.TabIndex = 0
    Me.TextBox_FileInfo.WordWrap = false
    '
    'TabPage_ConversionLog
    '
    Me.TabPage_ConversionLog.Controls.Add(Me.TextBox_ConversionLog)
    Me.TabPage_ConversionLog.Controls.Add(Me.CheckBox_DoNotClearLog)
    Me.TabPage_ConversionLog.Location = New System.Drawing.Point(4, 24)
    Me.TabPage_ConversionLog.Name = "TabPage_ConversionLog"
    Me.TabPage_ConversionLog.Size = New System.Drawing.Size(961, 555)
    Me.TabPage_ConversionLog.TabIndex = 7
    Me.TabPage_ConversionLog.Text = "Conversion Log"
    Me.TabPage_ConversionLog.UseVisualStyleBackColor = true
    '
    'TextBox_ConversionLog
    '
    Me.TextBox_ConversionLog.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TextBox_ConversionLog.Font = New System.Drawing.Font("Lucida Console", 9!)
    Me.TextBox_ConversionLog.Multiline = true
    Me.TextBox_ConversionLog.Name = "TextBox_ConversionLog"
    Me.TextBox_ConversionLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.TextBox_ConversionLog.TabIndex = 0
    Me.TextBox_ConversionLog.WordWrap = false
    '
    'CheckBox_DoNotClearLog (checked: conversion entries are appended instead of replacing the log)
    '
    Me.CheckBox_DoNotClearLog.Dock = System.Windows.Forms.DockStyle.Top
    Me.CheckBox_DoNotClearLog.Name = "CheckBox_DoNotClearLog"
    Me.CheckBox_DoNotClearLog.TabIndex = 1
    Me.CheckBox_DoNotClearLog.Text = "Do not clear log"
    '
    'TabPage_DownloadLog
    '
    Me.TabPage_DownloadLog.Controls.Add(Me.TextBox_DownloadLog)
    Me.TabPage_DownloadLog.Location = New System.Drawing.Point(4, 24)
    Me.TabPage_DownloadLog.Name = "TabPage_DownloadLog"
    Me.TabPage_DownloadLog.Size = New System.Drawing.Size(961, 555)
    Me.TabPage_DownloadLog.TabIndex = 8
    Me.TabPage_DownloadLog.Text = "Download Log"
    Me.TabPage_DownloadLog.UseVisualStyleBackColor = true
    '
    'TextBox_DownloadLog
    '
    Me.TextBox_DownloadLog.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TextBox_DownloadLog.Font = New System.Drawing.Font("Lucida Console", 9!)
    Me.TextBox_DownloadLog.Multiline = true
    Me.TextBox_DownloadLog.Name = "TextBox_DownloadLog"
    Me.TextBox_DownloadLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.TextBox_DownloadLog.TabIndex = 0
    Me.TextBox_DownloadLog.WordWrap = false
    '
    'TabPage_InputLog
    '
    Me.TabPage_InputLog.Controls.Add(Me.TextBox_InputLog)
    Me.TabPage_InputLog.Location = New System.Drawing.Point(4, 24)
    Me.TabPage_InputLog.Name = "TabPage_InputLog"
    Me.TabPage_InputLog.Size = New System.Drawing.Size(961, 555)
    Me.TabPage_InputLog.TabIndex = 9
    Me.TabPage_InputLog.Text = "Input Log"
    Me.TabPage_InputLog.UseVisualStyleBackColor = true
    '
    'TextBox_InputLog
    '
    Me.TextBox_InputLog.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TextBox_InputLog.Font = New System.Drawing.Font("Lucida Console", 9!)
    Me.TextBox_InputLog.Multiline = true
    Me.TextBox_InputLog.Name = "TextBox_InputLog"
    Me.TextBox_InputLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.TextBox_InputLog.TabIndex = 0
    Me.TextBox_InputLog.WordWrap = false
    '
    'TabControl1
    '
    Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
                Or System.Windows.Forms.AnchorStyles.Bottom)  _
                Or System.Windows.Forms.AnchorStyles.Left)  _
                Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.TabControl1.Controls.Add(Me.ErrorMsg)
    Me.TabControl1.Controls.Add(Me.Skin)
    Me.TabControl1.Controls.Add(Me.TabPage_FileInfo)
    Me.TabControl1.Controls.Add(Me.TabPage_ConversionLog)
    Me.TabControl1.Controls.Add(Me.TabPage_DownloadLog)
    Me.TabControl1.Controls.Add(Me.TabPage_InputLog)
    Me.TabControl1.Location = New System.Drawing.Point(9, 12)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(969, 583)
    Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
    Me.TabControl1.TabIndex = 7
    '
    'FrmLogs
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 15!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(985, 603)
    Me.Controls.Add(Me.TabControl1)
    Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 9!)
    Me.Name = "FrmLogs"
    Me.ShowIcon = false
    Me.Text = "Skin Builder"
    Me.Skin.ResumeLayout(false)
    Me.Skin.PerformLayout
    Me.ErrorMsg.ResumeLayout(false)
    Me.ErrorMsg.PerformLayout
    Me.TabControl1.ResumeLayout(false)
    Me.ResumeLayout(false)

End Sub
	Friend WithEvents Skin As System.Windows.Forms.TabPage
	Friend WithEvents Button15 As System.Windows.Forms.Button
	Friend WithEvents Button14 As System.Windows.Forms.Button
	Friend WithEvents Button13 As System.Windows.Forms.Button
	Friend WithEvents Button12 As System.Windows.Forms.Button
	Friend WithEvents Button11 As System.Windows.Forms.Button
	Friend WithEvents TextBox_Skin As System.Windows.Forms.TextBox
	Friend WithEvents Button10 As System.Windows.Forms.Button
	Friend WithEvents Button9 As System.Windows.Forms.Button
	Friend WithEvents Button8 As System.Windows.Forms.Button
	Friend WithEvents Button7 As System.Windows.Forms.Button
	Friend WithEvents Button6 As System.Windows.Forms.Button
	Friend WithEvents Button5 As System.Windows.Forms.Button
	Friend WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents Button3 As System.Windows.Forms.Button
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ErrorMsg As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_ErrorMsg As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_FileInfo As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_FileInfo As System.Windows.Forms.TextBox
    Friend WithEvents TabPage_ConversionLog As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_ConversionLog As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_DoNotClearLog As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage_DownloadLog As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_DownloadLog As System.Windows.Forms.TextBox
    Friend WithEvents TabPage_InputLog As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_InputLog As System.Windows.Forms.TextBox
End Class
