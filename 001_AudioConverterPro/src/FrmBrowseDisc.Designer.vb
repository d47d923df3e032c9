<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBrowseDisc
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
        Me.FlowLayoutPanel_Found = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel_Found
        '
        Me.FlowLayoutPanel_Found.AutoScroll = True
        Me.FlowLayoutPanel_Found.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel_Found.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel_Found.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel_Found.Name = "FlowLayoutPanel_Found"
        Me.FlowLayoutPanel_Found.Size = New System.Drawing.Size(442, 130)
        Me.FlowLayoutPanel_Found.TabIndex = 3
        '
        'FrmBrowseDisc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 130)
        Me.Controls.Add(Me.FlowLayoutPanel_Found)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBrowseDisc"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.KeyPreview = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel_Found As System.Windows.Forms.FlowLayoutPanel
End Class
