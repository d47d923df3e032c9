Partial Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_Play As Button
    Friend WithEvents Panel_WaveControl As Panel
    Friend WithEvents Label_Player_Start As Label
    Friend WithEvents Label_SelectionEnd As Label
    Friend WithEvents Label_SelectionStart As Label
    Friend WithEvents Label_Player_End As Label
    Friend WithEvents Edit_SelectionEnd As MaskedTextBox
    Friend WithEvents Edit_SelectionStart As MaskedTextBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpMenu As ToolStripMenuItem
    Friend WithEvents ContactSupportMenu As ToolStripMenuItem
    Friend WithEvents EvlaRixMoreProductMenu As ToolStripMenuItem
    Friend WithEvents HelpMenuSeparator1 As ToolStripSeparator
    Friend WithEvents FeedbackMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents CheckForUpdatesMenu As ToolStripMenuItem
    Friend WithEvents AboutMenu As ToolStripMenuItem
    Friend WithEvents Button_Open_Recording_ControlPanel As Button
    Friend WithEvents Button_Save As Button
    Private WithEvents ComboBox_OutputCBR As ComboBox
    Private WithEvents ComboBox_InputFormats As ComboBox
    Friend WithEvents Button_SelectAll As Button

End Class
