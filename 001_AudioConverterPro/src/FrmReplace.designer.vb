<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReplace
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
        Me.components = New System.ComponentModel.Container()
        Me.Cmd_Replace = New System.Windows.Forms.Button()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Txt_Find = New System.Windows.Forms.TextBox()
        Me.Label_Find = New System.Windows.Forms.Label()
        Me.Txt_Replace = New System.Windows.Forms.TextBox()
        Me.Label_Replace = New System.Windows.Forms.Label()
        Me.Timer_CheckEmptyTxt = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Cmd_Replace
        '
        Me.Cmd_Replace.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cmd_Replace.Location = New System.Drawing.Point(112, 116)
        Me.Cmd_Replace.Name = "Cmd_Replace"
        Me.Cmd_Replace.Size = New System.Drawing.Size(105, 30)
        Me.Cmd_Replace.TabIndex = 2
        Me.Cmd_Replace.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ReplaceMenu
        Me.Cmd_Replace.UseVisualStyleBackColor = True
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cmd_Cancel.Location = New System.Drawing.Point(223, 116)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(105, 30)
        Me.Cmd_Cancel.TabIndex = 3
        Me.Cmd_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
        Me.Cmd_Cancel.UseVisualStyleBackColor = True
        '
        'Txt_Find
        '
        Me.Txt_Find.Location = New System.Drawing.Point(16, 30)
        Me.Txt_Find.Name = "Txt_Find"
        Me.Txt_Find.Size = New System.Drawing.Size(312, 23)
        Me.Txt_Find.TabIndex = 0
        '
        'Label_Find
        '
        Me.Label_Find.AutoSize = True
        Me.Label_Find.Location = New System.Drawing.Point(13, 12)
        Me.Label_Find.Name = "Label_Find"
        Me.Label_Find.Size = New System.Drawing.Size(67, 15)
        Me.Label_Find.TabIndex = 4
        Me.Label_Find.Text = My.Resources.GlobalString.FrmReplace_FrmRename_Replace_Load_FindWhat
        '
        'Txt_Replace
        '
        Me.Txt_Replace.Location = New System.Drawing.Point(16, 78)
        Me.Txt_Replace.Name = "Txt_Replace"
        Me.Txt_Replace.Size = New System.Drawing.Size(312, 23)
        Me.Txt_Replace.TabIndex = 1
        '
        'Label_Replace
        '
        Me.Label_Replace.AutoSize = True
        Me.Label_Replace.Location = New System.Drawing.Point(13, 60)
        Me.Label_Replace.Name = "Label_Replace"
        Me.Label_Replace.Size = New System.Drawing.Size(82, 15)
        Me.Label_Replace.TabIndex = 8
        Me.Label_Replace.Text = My.Resources.GlobalString.FrmReplace_FrmRename_Replace_Load_ReplaceWith
        '
        'FrmRename_Replace
        '
        Me.Controls.Add(Me.Label_Replace)
        Me.Controls.Add(Me.Txt_Replace)
        Me.Controls.Add(Me.Label_Find)
        Me.Controls.Add(Me.Cmd_Replace)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Controls.Add(Me.Txt_Find)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(341, 161)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRename_Replace"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_ReplaceMenu
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmd_Replace As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Txt_Find As System.Windows.Forms.TextBox
    Friend WithEvents Label_Find As System.Windows.Forms.Label
    Friend WithEvents Txt_Replace As System.Windows.Forms.TextBox
    Friend WithEvents Label_Replace As System.Windows.Forms.Label
    Friend WithEvents Timer_CheckEmptyTxt As System.Windows.Forms.Timer
End Class
