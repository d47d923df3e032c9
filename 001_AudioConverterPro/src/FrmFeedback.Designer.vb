<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFeedback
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
        Me.TextBox_Like = New System.Windows.Forms.TextBox()
        Me.Label_Top = New System.Windows.Forms.Label()
        Me.Label_Like = New System.Windows.Forms.Label()
        Me.Label_Dislike = New System.Windows.Forms.Label()
        Me.TextBox_Dislike = New System.Windows.Forms.TextBox()
        Me.Button_Send = New System.Windows.Forms.Button()
        Me.Timer_CheckEmpty = New System.Windows.Forms.Timer(Me.components)
        Me.Label_Email = New System.Windows.Forms.Label()
        Me.TextBox_Email = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox_Like
        '
        Me.TextBox_Like.Location = New System.Drawing.Point(14, 66)
        Me.TextBox_Like.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextBox_Like.MaxLength = 3000
        Me.TextBox_Like.Multiline = True
        Me.TextBox_Like.Name = "TextBox_Like"
        Me.TextBox_Like.Size = New System.Drawing.Size(492, 118)
        Me.TextBox_Like.TabIndex = 0
        '
        'Label_Top
        '
        Me.Label_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_Top.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.Label_Top.Location = New System.Drawing.Point(0, 0)
        Me.Label_Top.Name = "Label_Top"
        Me.Label_Top.Size = New System.Drawing.Size(521, 47)
        Me.Label_Top.TabIndex = 1
        Me.Label_Top.Text = "Label_Top"
        Me.Label_Top.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Like
        '
        Me.Label_Like.AutoSize = True
        Me.Label_Like.Location = New System.Drawing.Point(14, 45)
        Me.Label_Like.Name = "Label_Like"
        Me.Label_Like.Size = New System.Drawing.Size(125, 15)
        Me.Label_Like.TabIndex = 2
        Me.Label_Like.Text = "Label_Like"
        '
        'Label_Dislike
        '
        Me.Label_Dislike.AutoSize = True
        Me.Label_Dislike.Location = New System.Drawing.Point(14, 200)
        Me.Label_Dislike.Name = "Label_Dislike"
        Me.Label_Dislike.Size = New System.Drawing.Size(259, 15)
        Me.Label_Dislike.TabIndex = 4
        Me.Label_Dislike.Text = "Label_Dislike"
        '
        'TextBox_Dislike
        '
        Me.TextBox_Dislike.Location = New System.Drawing.Point(14, 221)
        Me.TextBox_Dislike.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextBox_Dislike.MaxLength = 3000
        Me.TextBox_Dislike.Multiline = True
        Me.TextBox_Dislike.Name = "TextBox_Dislike"
        Me.TextBox_Dislike.Size = New System.Drawing.Size(492, 118)
        Me.TextBox_Dislike.TabIndex = 3
        '
        'Button_Send
        '
        Me.Button_Send.Size = New System.Drawing.Size(107, 32)
        Me.Button_Send.TabIndex = 6
        Me.Button_Send.Text = "Button_Send"
        Me.Button_Send.UseVisualStyleBackColor = True
        Me.Button_Send.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Button_Send.Location = New System.Drawing.Point(400, 417)
        Me.Button_Send.Name = "Button_Send"
        '
        'Timer_CheckEmpty
        '
        '
        'Label_Email
        '
        Me.Label_Email.AutoSize = True
        Me.Label_Email.Location = New System.Drawing.Point(14, 356)
        Me.Label_Email.Name = "Label_Email"
        Me.Label_Email.Size = New System.Drawing.Size(137, 15)
        Me.Label_Email.TabIndex = 8
        Me.Label_Email.Text = "Label_Email"
        '
        'TextBox_Email
        '
        Me.TextBox_Email.Location = New System.Drawing.Point(14, 377)
        Me.TextBox_Email.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TextBox_Email.MaxLength = 100
        Me.TextBox_Email.Name = "TextBox_Email"
        Me.TextBox_Email.Size = New System.Drawing.Size(492, 23)
        Me.TextBox_Email.TabIndex = 7
        '
        'FrmFeedback
        '
        Me.ClientSize = New System.Drawing.Size(521, 464)
        Me.Controls.Add(Me.Label_Email)
        Me.Controls.Add(Me.TextBox_Email)
        Me.Controls.Add(Me.Button_Send)
        Me.Controls.Add(Me.TextBox_Dislike)
        Me.Controls.Add(Me.Label_Dislike)
        Me.Controls.Add(Me.Label_Like)
        Me.Controls.Add(Me.Label_Top)
        Me.Controls.Add(Me.TextBox_Like)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFeedback"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Feedback"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_Like As System.Windows.Forms.TextBox
    Friend WithEvents Label_Top As System.Windows.Forms.Label
    Friend WithEvents Label_Like As System.Windows.Forms.Label
    Friend WithEvents Label_Dislike As System.Windows.Forms.Label
    Friend WithEvents TextBox_Dislike As System.Windows.Forms.TextBox
    Friend WithEvents Button_Send As System.Windows.Forms.Button
    Friend WithEvents Timer_CheckEmpty As System.Windows.Forms.Timer
    Friend WithEvents Label_Email As System.Windows.Forms.Label
    Friend WithEvents TextBox_Email As System.Windows.Forms.TextBox
End Class
