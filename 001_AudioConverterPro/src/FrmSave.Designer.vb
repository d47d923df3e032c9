<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSave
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_FileName = New System.Windows.Forms.Label()
        Me.TextBox_FileName = New System.Windows.Forms.TextBox()
        Me.Label_Location = New System.Windows.Forms.Label()
        Me.TextBox_Location = New System.Windows.Forms.TextBox()
        Me.Button_Browse = New System.Windows.Forms.Button()
        Me.Label_Format = New System.Windows.Forms.Label()
        Me.ComboBox_Format = New System.Windows.Forms.ComboBox()
        Me.RadioButton_CBR = New System.Windows.Forms.RadioButton()
        Me.RadioButton_VBR = New System.Windows.Forms.RadioButton()
        Me.ComboBox_Bitrate = New System.Windows.Forms.ComboBox()
        Me.Label_Kbps = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_FileName
        '
        Me.Label_FileName.Location = New System.Drawing.Point(12, 15)
        Me.Label_FileName.Name = "Label_FileName"
        Me.Label_FileName.Size = New System.Drawing.Size(90, 20)
        Me.Label_FileName.Text = "File name"
        Me.Label_FileName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox_FileName
        '
        Me.TextBox_FileName.Location = New System.Drawing.Point(108, 14)
        Me.TextBox_FileName.Name = "TextBox_FileName"
        Me.TextBox_FileName.Size = New System.Drawing.Size(372, 21)
        Me.TextBox_FileName.TabIndex = 0
        '
        'Label_Location
        '
        Me.Label_Location.Location = New System.Drawing.Point(12, 46)
        Me.Label_Location.Name = "Label_Location"
        Me.Label_Location.Size = New System.Drawing.Size(90, 20)
        Me.Label_Location.Text = "Location"
        Me.Label_Location.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox_Location
        '
        Me.TextBox_Location.Location = New System.Drawing.Point(108, 45)
        Me.TextBox_Location.Name = "TextBox_Location"
        Me.TextBox_Location.Size = New System.Drawing.Size(330, 21)
        Me.TextBox_Location.TabIndex = 1
        '
        'Button_Browse
        '
        Me.Button_Browse.Location = New System.Drawing.Point(444, 43)
        Me.Button_Browse.Name = "Button_Browse"
        Me.Button_Browse.Size = New System.Drawing.Size(36, 25)
        Me.Button_Browse.TabIndex = 2
        Me.Button_Browse.Text = "..."
        '
        'Label_Format
        '
        Me.Label_Format.Location = New System.Drawing.Point(12, 78)
        Me.Label_Format.Name = "Label_Format"
        Me.Label_Format.Size = New System.Drawing.Size(90, 20)
        Me.Label_Format.Text = "Format"
        Me.Label_Format.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox_Format
        '
        Me.ComboBox_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Format.Location = New System.Drawing.Point(108, 77)
        Me.ComboBox_Format.Name = "ComboBox_Format"
        Me.ComboBox_Format.Size = New System.Drawing.Size(120, 23)
        Me.ComboBox_Format.TabIndex = 3
        '
        'RadioButton_CBR
        '
        Me.RadioButton_CBR.Location = New System.Drawing.Point(108, 108)
        Me.RadioButton_CBR.Name = "RadioButton_CBR"
        Me.RadioButton_CBR.Size = New System.Drawing.Size(120, 22)
        Me.RadioButton_CBR.TabIndex = 4
        Me.RadioButton_CBR.Text = "Constant CBR"
        '
        'ComboBox_Bitrate
        '
        Me.ComboBox_Bitrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Bitrate.Location = New System.Drawing.Point(234, 107)
        Me.ComboBox_Bitrate.Name = "ComboBox_Bitrate"
        Me.ComboBox_Bitrate.Size = New System.Drawing.Size(70, 23)
        Me.ComboBox_Bitrate.TabIndex = 5
        '
        'Label_Kbps
        '
        Me.Label_Kbps.Location = New System.Drawing.Point(310, 109)
        Me.Label_Kbps.Name = "Label_Kbps"
        Me.Label_Kbps.Size = New System.Drawing.Size(50, 20)
        Me.Label_Kbps.Text = "Kbps"
        '
        'RadioButton_VBR
        '
        Me.RadioButton_VBR.Location = New System.Drawing.Point(108, 134)
        Me.RadioButton_VBR.Name = "RadioButton_VBR"
        Me.RadioButton_VBR.Size = New System.Drawing.Size(120, 22)
        Me.RadioButton_VBR.TabIndex = 6
        Me.RadioButton_VBR.Text = "Variable VBR"
        '
        'Button_OK
        '
        Me.Button_OK.Location = New System.Drawing.Point(300, 168)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(87, 27)
        Me.Button_OK.TabIndex = 7
        Me.Button_OK.Text = "OK"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Cancel.Location = New System.Drawing.Point(393, 168)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(87, 27)
        Me.Button_Cancel.TabIndex = 8
        Me.Button_Cancel.Text = "Cancel"
        '
        'FrmSave
        '
        Me.AcceptButton = Me.Button_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_Cancel
        Me.ClientSize = New System.Drawing.Size(492, 207)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label_FileName, Me.TextBox_FileName, Me.Label_Location, Me.TextBox_Location, Me.Button_Browse, Me.Label_Format, Me.ComboBox_Format, Me.RadioButton_CBR, Me.ComboBox_Bitrate, Me.Label_Kbps, Me.RadioButton_VBR, Me.Button_OK, Me.Button_Cancel})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSave"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_FileName As System.Windows.Forms.Label
    Friend WithEvents TextBox_FileName As System.Windows.Forms.TextBox
    Friend WithEvents Label_Location As System.Windows.Forms.Label
    Friend WithEvents TextBox_Location As System.Windows.Forms.TextBox
    Friend WithEvents Button_Browse As System.Windows.Forms.Button
    Friend WithEvents Label_Format As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Format As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton_CBR As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_VBR As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox_Bitrate As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Kbps As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
End Class
