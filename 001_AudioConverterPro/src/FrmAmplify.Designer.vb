<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAmplify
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
        Me.Button_Apply = New System.Windows.Forms.Button()
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.Label_Unit1 = New System.Windows.Forms.Label()
        Me.Label_Value_Volume = New System.Windows.Forms.Label()
        Me.TrackBar_Volume = New System.Windows.Forms.TrackBar()
        Me.Label_Vol1 = New System.Windows.Forms.Label()
        CType(Me.TrackBar_Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_Apply
        '
        Me.Button_Apply.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Apply.Location = New System.Drawing.Point(216, 76)
        Me.Button_Apply.Name = "Button_Apply"
        Me.Button_Apply.Size = New System.Drawing.Size(106, 28)
        Me.Button_Apply.TabIndex = 154
        Me.Button_Apply.Text = "Apply"
        Me.Button_Apply.UseVisualStyleBackColor = True
        '
        'Button_Close
        '
        Me.Button_Close.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Close.Location = New System.Drawing.Point(328, 76)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(106, 28)
        Me.Button_Close.TabIndex = 155
        Me.Button_Close.Text = "Close"
        Me.Button_Close.UseVisualStyleBackColor = True
        '
        'Label_Unit1
        '
        Me.Label_Unit1.AutoSize = True
        Me.Label_Unit1.Location = New System.Drawing.Point(367, 19)
        Me.Label_Unit1.Name = "Label_Unit1"
        Me.Label_Unit1.Size = New System.Drawing.Size(21, 15)
        Me.Label_Unit1.TabIndex = 158
        Me.Label_Unit1.Text = "db1"
        '
        'Label_Value_Volume
        '
        Me.Label_Value_Volume.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Label_Value_Volume.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Value_Volume.ForeColor = System.Drawing.Color.White
        Me.Label_Value_Volume.Location = New System.Drawing.Point(306, 15)
        Me.Label_Value_Volume.Name = "Label_Value_Volume"
        Me.Label_Value_Volume.Size = New System.Drawing.Size(55, 23)
        Me.Label_Value_Volume.TabIndex = 157
        Me.Label_Value_Volume.Text = "+999.9"
        Me.Label_Value_Volume.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrackBar_Volume
        '
        Me.TrackBar_Volume.AutoSize = False
        Me.TrackBar_Volume.Location = New System.Drawing.Point(90, 16)
        Me.TrackBar_Volume.Maximum = 15
        Me.TrackBar_Volume.Minimum = -15
        Me.TrackBar_Volume.Name = "TrackBar_Volume"
        Me.TrackBar_Volume.Size = New System.Drawing.Size(211, 32)
        Me.TrackBar_Volume.TabIndex = 153
        '
        'Label_Vol1
        '
        Me.Label_Vol1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Vol1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Vol1.Location = New System.Drawing.Point(1, 16)
        Me.Label_Vol1.Name = "Label_Vol1"
        Me.Label_Vol1.Size = New System.Drawing.Size(89, 17)
        Me.Label_Vol1.TabIndex = 156
        Me.Label_Vol1.Text = "Volume"
        Me.Label_Vol1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmAmplify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 114)
        Me.Controls.Add(Me.Button_Apply)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.Label_Unit1)
        Me.Controls.Add(Me.Label_Value_Volume)
        Me.Controls.Add(Me.TrackBar_Volume)
        Me.Controls.Add(Me.Label_Vol1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAmplify"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Amplify"
        CType(Me.TrackBar_Volume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_Apply As System.Windows.Forms.Button
    Friend WithEvents Button_Close As System.Windows.Forms.Button
    Friend WithEvents Label_Unit1 As System.Windows.Forms.Label
    Friend WithEvents Label_Value_Volume As System.Windows.Forms.Label
    Private WithEvents TrackBar_Volume As System.Windows.Forms.TrackBar
    Private WithEvents Label_Vol1 As System.Windows.Forms.Label
End Class
