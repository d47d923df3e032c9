Imports System.Globalization
Imports System.Threading

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ' Starts from the system's language; FrmMain_Load then applies the saved one.
    Private Sub SetCulture(FromSystem As Boolean)
        If FromSystem Then Thread.CurrentThread.CurrentUICulture = CultureInfo.InstalledUICulture
    End Sub

    ' The plain title; FrmMain_Activated adds the mode and the licence state.
    Private Sub SetCaption(Plain As Boolean)
        If Plain Then Me.Text = My.Settings.App_Activated_Title
    End Sub

    ' Keeps the drag-and-drop hint in the middle of the file list when the window is resized.
    Private Sub PortSize()
        If Panel_DragFile.Parent IsNot Nothing Then Panel_DragFile.Left = (Panel_DragFile.Parent.ClientSize.Width - Panel_DragFile.Width) \ 2
    End Sub

End Class
