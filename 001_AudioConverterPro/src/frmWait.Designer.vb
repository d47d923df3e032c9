<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWait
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
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbl_WaitFile = New System.Windows.Forms.Label()
        Me.lbl_WaitFileNo = New System.Windows.Forms.Label()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 31)
        Me.ProgressBar1.MarqueeAnimationSpeed = 80
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(370, 21)
        Me.ProgressBar1.TabIndex = 0
        '
        'lbl_WaitFile
        '
        Me.lbl_WaitFile.AutoEllipsis = True
        Me.lbl_WaitFile.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_WaitFile.Location = New System.Drawing.Point(0, 0)
        Me.lbl_WaitFile.Name = "lbl_WaitFile"
        Me.lbl_WaitFile.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.lbl_WaitFile.Size = New System.Drawing.Size(394, 28)
        Me.lbl_WaitFile.TabIndex = 1
        Me.lbl_WaitFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_WaitFile.UseCompatibleTextRendering = True
        '
        'lbl_WaitFileNo
        '
        Me.lbl_WaitFileNo.AutoSize = True
        Me.lbl_WaitFileNo.Location = New System.Drawing.Point(15, 70)
        Me.lbl_WaitFileNo.Name = "lbl_WaitFileNo"
        Me.lbl_WaitFileNo.Size = New System.Drawing.Size(0, 15)
        Me.lbl_WaitFileNo.TabIndex = 2
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.Location = New System.Drawing.Point(281, 63)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(102, 28)
        Me.Cmd_Cancel.TabIndex = 3
        Me.Cmd_Cancel.Text = "Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = True
        '
        'FrmWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 103)
        Me.ControlBox = False
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Controls.Add(Me.lbl_WaitFileNo)
        Me.Controls.Add(Me.lbl_WaitFile)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmWait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Audio Converter Pro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_WaitFile As System.Windows.Forms.Label
    Friend WithEvents lbl_WaitFileNo As System.Windows.Forms.Label
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
End Class
