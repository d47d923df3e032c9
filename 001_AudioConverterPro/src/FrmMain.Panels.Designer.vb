Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_Output8 As Button
    Friend WithEvents Button_Output5 As Button
    Friend WithEvents Button_Output7 As Button
    Friend WithEvents Button_Output6 As Button
    Friend WithEvents Panel_Bottom As Panel
    Friend WithEvents Timer_CommandLine As Timer
    Friend WithEvents NameDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ValueDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Panel_FileListMainInfo As Panel
    Friend WithEvents Button_FileListRemoveAll As Button
    Friend WithEvents Panel_Convert As Panel
    Friend WithEvents Button_Convert As Button
    Friend WithEvents Button_Pause As Button
    Friend WithEvents Timer_CheckUpdate As Timer
    Friend WithEvents Button_ConvertMore As Button
    Friend WithEvents Panel_FileListMain As Panel
    Friend WithEvents PictureBox_Training1 As PictureBox
    Friend WithEvents Label_DragInstruction As Label
    Friend WithEvents Panel_Top As Panel
    Friend WithEvents Panel_FileList As Panel
    Friend WithEvents Panel_Out As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Button_Search As Button
    Friend WithEvents Button_Output9 As Button
End Class
