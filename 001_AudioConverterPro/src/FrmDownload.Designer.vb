<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDownload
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
        Me.components = New System.ComponentModel.Container()
        Me.TextBox_URL = New System.Windows.Forms.TextBox()
        Me.ProgressBar_Download = New System.Windows.Forms.ProgressBar()
        Me.Label_URL = New System.Windows.Forms.Label()
        Me.Label_Percent = New System.Windows.Forms.Label()
        Me.Button_Download = New System.Windows.Forms.Button()
        Me.Timer_CheckLink = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Progress = New System.Windows.Forms.Panel()
        Me.Label_Example = New System.Windows.Forms.Label()
        Me.Panel_Progress.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_URL
        '
        Me.TextBox_URL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_URL.Location = New System.Drawing.Point(12, 34)
        Me.TextBox_URL.Name = "TextBox_URL"
        Me.TextBox_URL.Size = New System.Drawing.Size(492, 23)
        Me.TextBox_URL.TabIndex = 0
        '
        'ProgressBar_Download
        '
        Me.ProgressBar_Download.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar_Download.Location = New System.Drawing.Point(4, 25)
        Me.ProgressBar_Download.Name = "ProgressBar_Download"
        Me.ProgressBar_Download.Size = New System.Drawing.Size(373, 16)
        Me.ProgressBar_Download.TabIndex = 3
        Me.ProgressBar_Download.Visible = False
        '
        'Label_URL
        '
        Me.Label_URL.AutoSize = True
        Me.Label_URL.Location = New System.Drawing.Point(9, 13)
        Me.Label_URL.Name = "Label_URL"
        Me.Label_URL.Size = New System.Drawing.Size(272, 15)
        Me.Label_URL.TabIndex = 5
        Me.Label_URL.Text = "Enter the URL of the video you want to download:"
        '
        'Label_Percent
        '
        Me.Label_Percent.AutoSize = True
        Me.Label_Percent.Location = New System.Drawing.Point(3, 5)
        Me.Label_Percent.Name = "Label_Percent"
        Me.Label_Percent.Size = New System.Drawing.Size(23, 15)
        Me.Label_Percent.TabIndex = 6
        Me.Label_Percent.Text = "0%"
        Me.Label_Percent.Visible = False
        '
        'Button_Download
        '
        Me.Button_Download.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Download.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Download.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Button_Download.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Download.Image = My.Resources.Resources.add_url_download
        Me.Button_Download.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Download.Location = New System.Drawing.Point(392, 75)
        Me.Button_Download.Name = "Button_Download"
        Me.Button_Download.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Button_Download.Size = New System.Drawing.Size(113, 30)
        Me.Button_Download.TabIndex = 119
        Me.Button_Download.Text = "Download"
        Me.Button_Download.UseVisualStyleBackColor = True
        '
        'Timer_CheckLink
        '
        Me.Timer_CheckLink.Enabled = True
        Me.Timer_CheckLink.Interval = 200
        '
        'Panel_Progress
        '
        Me.Panel_Progress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Progress.Controls.Add(Me.ProgressBar_Download)
        Me.Panel_Progress.Controls.Add(Me.Label_Percent)
        Me.Panel_Progress.Location = New System.Drawing.Point(9, 63)
        Me.Panel_Progress.Name = "Panel_Progress"
        Me.Panel_Progress.Size = New System.Drawing.Size(382, 44)
        Me.Panel_Progress.TabIndex = 120
        '
        'Label_Example
        '
        Me.Label_Example.AutoSize = True
        Me.Label_Example.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_Example.ForeColor = System.Drawing.Color.DimGray
        Me.Label_Example.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Example.Location = New System.Drawing.Point(10, 60)
        Me.Label_Example.Name = "Label_Example"
        Me.Label_Example.Size = New System.Drawing.Size(192, 13)
        Me.Label_Example.TabIndex = 121
        Me.Label_Example.Text = "Example : http://www.youtube.com/watch?v=W5K…"
        '
        'FrmDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 120)
        Me.Controls.Add(Me.Label_Example)
        Me.Controls.Add(Me.Panel_Progress)
        Me.Controls.Add(Me.Button_Download)
        Me.Controls.Add(Me.Label_URL)
        Me.Controls.Add(Me.TextBox_URL)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDownload"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Download Manager"
        Me.Panel_Progress.ResumeLayout(False)
        Me.Panel_Progress.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_URL As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar_Download As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_URL As System.Windows.Forms.Label
    Friend WithEvents Label_Percent As System.Windows.Forms.Label
    Friend WithEvents Button_Download As System.Windows.Forms.Button
    Friend WithEvents Timer_CheckLink As System.Windows.Forms.Timer
    Friend WithEvents Panel_Progress As System.Windows.Forms.Panel
    Friend WithEvents Label_Example As System.Windows.Forms.Label
End Class
