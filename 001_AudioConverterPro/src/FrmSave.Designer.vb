<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSave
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
        Me.Label_FileName = New System.Windows.Forms.Label()
        Me.TextBox_FileName = New System.Windows.Forms.TextBox()
        Me.Button_Browse = New System.Windows.Forms.Button()
        Me.Label_Format = New System.Windows.Forms.Label()
        Me.ComboBox_Format = New System.Windows.Forms.ComboBox()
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
        Me.TextBox_FileName.Size = New System.Drawing.Size(330, 21)
        Me.TextBox_FileName.TabIndex = 0
        '
        'Button_Browse
        '
        Me.Button_Browse.Location = New System.Drawing.Point(444, 12)
        Me.Button_Browse.Name = "Button_Browse"
        Me.Button_Browse.Size = New System.Drawing.Size(36, 25)
        Me.Button_Browse.TabIndex = 1
        Me.Button_Browse.Text = "..."
        '
        'Label_Format
        '
        Me.Label_Format.Location = New System.Drawing.Point(12, 49)
        Me.Label_Format.Name = "Label_Format"
        Me.Label_Format.Size = New System.Drawing.Size(90, 20)
        Me.Label_Format.Text = "Format"
        Me.Label_Format.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox_Format
        '
        Me.ComboBox_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Format.Location = New System.Drawing.Point(108, 48)
        Me.ComboBox_Format.Name = "ComboBox_Format"
        Me.ComboBox_Format.Size = New System.Drawing.Size(120, 23)
        Me.ComboBox_Format.TabIndex = 2
        '
        'Button_OK
        '
        Me.Button_OK.Location = New System.Drawing.Point(300, 88)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(87, 27)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "OK"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Cancel.Location = New System.Drawing.Point(393, 88)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(87, 27)
        Me.Button_Cancel.TabIndex = 4
        Me.Button_Cancel.Text = "Cancel"
        '
        'FrmSave
        '
        Me.AcceptButton = Me.Button_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_Cancel
        Me.ClientSize = New System.Drawing.Size(492, 127)
        Me.Controls.Add(Me.Label_FileName)
        Me.Controls.Add(Me.TextBox_FileName)
        Me.Controls.Add(Me.Button_Browse)
        Me.Controls.Add(Me.Label_Format)
        Me.Controls.Add(Me.ComboBox_Format)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
    Friend WithEvents Button_Browse As System.Windows.Forms.Button
    Friend WithEvents Label_Format As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Format As System.Windows.Forms.ComboBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
End Class
