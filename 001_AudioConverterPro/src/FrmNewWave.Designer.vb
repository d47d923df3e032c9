<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNewWave
    Inherits System.Windows.Forms.Form

    'Form replaces Dispose to clean up the component list.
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
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Cancel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox_SampleRate = New System.Windows.Forms.ComboBox
        Me.ComboBox_Channels = New System.Windows.Forms.ComboBox
        Me.ComboBox_BitDepth = New System.Windows.Forms.ComboBox
        Me.Label_Unit1 = New System.Windows.Forms.Label
        Me.Label_Unit2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(142, 141)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(106, 28)
        Me.Button_OK.TabIndex = 4
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Cancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Cancel.Location = New System.Drawing.Point(254, 141)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(106, 28)
        Me.Button_Cancel.TabIndex = 5
        Me.Button_Cancel.Text = "Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 28)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "Sample Rate:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 28)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "Channels:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 28)
        Me.Label4.TabIndex = 161
        Me.Label4.Text = "Bit Depth:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ComboBox_SampleRate
        '
        Me.ComboBox_SampleRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SampleRate.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ComboBox_SampleRate.FormattingEnabled = True
        Me.ComboBox_SampleRate.Location = New System.Drawing.Point(118, 21)
        Me.ComboBox_SampleRate.Name = "ComboBox_SampleRate"
        Me.ComboBox_SampleRate.Size = New System.Drawing.Size(166, 23)
        Me.ComboBox_SampleRate.TabIndex = 1
        '
        'ComboBox_Channels
        '
        Me.ComboBox_Channels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Channels.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ComboBox_Channels.FormattingEnabled = True
        Me.ComboBox_Channels.Location = New System.Drawing.Point(118, 54)
        Me.ComboBox_Channels.Name = "ComboBox_Channels"
        Me.ComboBox_Channels.Size = New System.Drawing.Size(166, 23)
        Me.ComboBox_Channels.TabIndex = 2
        '
        'ComboBox_BitDepth
        '
        Me.ComboBox_BitDepth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BitDepth.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.ComboBox_BitDepth.FormattingEnabled = True
        Me.ComboBox_BitDepth.Location = New System.Drawing.Point(118, 86)
        Me.ComboBox_BitDepth.Name = "ComboBox_BitDepth"
        Me.ComboBox_BitDepth.Size = New System.Drawing.Size(166, 23)
        Me.ComboBox_BitDepth.TabIndex = 3
        '
        'Label_Unit1
        '
        Me.Label_Unit1.AutoSize = True
        Me.Label_Unit1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label_Unit1.Location = New System.Drawing.Point(289, 25)
        Me.Label_Unit1.Name = "Label_Unit1"
        Me.Label_Unit1.Size = New System.Drawing.Size(21, 15)
        Me.Label_Unit1.TabIndex = 169
        Me.Label_Unit1.Text = "Hz"
        '
        'Label_Unit2
        '
        Me.Label_Unit2.AutoSize = True
        Me.Label_Unit2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label_Unit2.Location = New System.Drawing.Point(289, 89)
        Me.Label_Unit2.Name = "Label_Unit2"
        Me.Label_Unit2.Size = New System.Drawing.Size(26, 15)
        Me.Label_Unit2.TabIndex = 170
        Me.Label_Unit2.Text = "bits"
        '
        'FrmNewWave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 181)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox_SampleRate)
        Me.Controls.Add(Me.ComboBox_Channels)
        Me.Controls.Add(Me.ComboBox_BitDepth)
        Me.Controls.Add(Me.Label_Unit2)
        Me.Controls.Add(Me.Label_Unit1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNewWave"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SampleRate As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Channels As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_BitDepth As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Unit1 As System.Windows.Forms.Label
    Friend WithEvents Label_Unit2 As System.Windows.Forms.Label
End Class
