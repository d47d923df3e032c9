Partial Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox_CDROM As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox_CD As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_CD As System.Windows.Forms.Panel
    Friend WithEvents Panel_CDInfo As System.Windows.Forms.Panel
    Friend WithEvents Panel_Top As System.Windows.Forms.Panel
    Friend WithEvents Button_Help As System.Windows.Forms.Button
    Friend WithEvents Button_Setting As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactSupportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvlaRixMoreProductMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FeedbackMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckForUpdatesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label_Drive As System.Windows.Forms.Label
    Friend WithEvents Label_DriveValue As System.Windows.Forms.Label
    Friend WithEvents Button_Eject As System.Windows.Forms.Button
    Friend WithEvents Panel_2 As System.Windows.Forms.Panel
    Friend WithEvents Button_Convert As System.Windows.Forms.Button
    Friend WithEvents Panel_Output As System.Windows.Forms.Panel
    Friend WithEvents TextBox_OutputPath As System.Windows.Forms.TextBox
    Friend WithEvents Button_OutputBrowse As System.Windows.Forms.Button
    Friend WithEvents Label_Output As System.Windows.Forms.Label
    Friend WithEvents Button_OpenOutput As System.Windows.Forms.Button
    Private WithEvents ListView_CdTracks As System.Windows.Forms.ListView
    Private WithEvents columnIndex1 As System.Windows.Forms.ColumnHeader
    Private WithEvents columnDuration1 As System.Windows.Forms.ColumnHeader
End Class
