Partial Class FrmEdit
    Inherits System.Windows.Forms.Form

#Region "UI elements"

    Friend WithEvents PanelBase As System.Windows.Forms.Panel
    Friend WithEvents MainCanvas As System.Windows.Forms.Panel
    Friend WithEvents PlayCanvas As System.Windows.Forms.PictureBox
    Friend WithEvents TrackBar_Play As MyTrackBar
    Friend WithEvents TimerGetPos As System.Windows.Forms.Timer
    Friend WithEvents Timer_SetPos As System.Windows.Forms.Timer
    Friend WithEvents Panel_PlayerCenter As System.Windows.Forms.Panel
    Friend WithEvents Panel_Bottom As System.Windows.Forms.Panel
    Friend WithEvents Timer_CmdReadLine As System.Windows.Forms.Timer
    Friend WithEvents Label_StartTime As System.Windows.Forms.Label
    Friend WithEvents Panel_FormButton As System.Windows.Forms.Panel
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button_Apply As System.Windows.Forms.Button
    Friend WithEvents Button_ResetTrim As System.Windows.Forms.Button
    Friend WithEvents UpDown_TrimStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_TrimStart As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_TrimEnd As System.Windows.Forms.TextBox
    Friend WithEvents UpDown_TrimEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_EndTime As System.Windows.Forms.Label
    Friend WithEvents Button_PlayTrimmed As System.Windows.Forms.Button
    Friend WithEvents Timer_TrimPlay As System.Windows.Forms.Timer
    Friend WithEvents Panel_Player As System.Windows.Forms.Panel
    Friend WithEvents Button_Forward As System.Windows.Forms.Button
    Friend WithEvents Button_Backward As System.Windows.Forms.Button
    Friend WithEvents Button_PlayPause As System.Windows.Forms.Button
    Friend WithEvents TrackBar_Volume As MyTrackBar

#End Region

End Class
