Partial Class FrmEdit
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_Mute As System.Windows.Forms.Button
    Friend WithEvents Panel_Trim As System.Windows.Forms.Panel
    Friend WithEvents Label_PlayTime As System.Windows.Forms.Label
    Friend WithEvents Label_DurationValue As System.Windows.Forms.Label
    Friend WithEvents Label_Duration As System.Windows.Forms.Label
    Friend WithEvents TrackBar_EQ_1 As MyTrackBar
    Friend WithEvents TrackBar_EQ_10 As MyTrackBar
    Friend WithEvents TrackBar_EQ_9 As MyTrackBar
    Friend WithEvents TrackBar_EQ_8 As MyTrackBar
    Friend WithEvents TrackBar_EQ_7 As MyTrackBar
    Friend WithEvents TrackBar_EQ_6 As MyTrackBar
    Friend WithEvents TrackBar_EQ_5 As MyTrackBar
    Friend WithEvents TrackBar_EQ_4 As MyTrackBar
    Friend WithEvents TrackBar_EQ_3 As MyTrackBar
    Friend WithEvents TrackBar_EQ_2 As MyTrackBar
    Friend WithEvents TrackBar_EQ_0 As MyTrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label_EQ_Vol As System.Windows.Forms.Label
    Friend WithEvents Button_AudioReset As System.Windows.Forms.Button
End Class
