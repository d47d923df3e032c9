Imports System.Windows.Forms

Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckForUpdatesMenu As ToolStripMenuItem
    Friend WithEvents HelpMenuSeparator3 As ToolStripSeparator
    Friend WithEvents AboutMenu As ToolStripMenuItem
    Friend WithEvents ToMP3Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToWAVMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToOGGMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToWMAMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToM4AMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToAACMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToFLACMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToPLAYERMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoreMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel_DragFile As System.Windows.Forms.Panel
    Friend WithEvents PropertiesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FinalActionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinalAction_DoNothing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinalAction_CloseApp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinalAction_PlaySound As System.Windows.Forms.ToolStripMenuItem
End Class
