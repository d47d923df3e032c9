''' <summary>
''' Tells that the job has finished and offers to open the output folder ShowPath.
''' </summary>
Public Class FrmFinished
    Inherits Form

    ''' <summary>Folder the finished files were written to.</summary>
    Public Property ShowPath As String = ""

    Private WithEvents Label_Message As Label
    Private WithEvents Button_OpenFolder As Button
    Private WithEvents Button_Close As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Label_Message = New Label With {.Dock = DockStyle.Top, .Height = 60, .TextAlign = ContentAlignment.MiddleCenter,
                                        .Font = New Font(Font.FontFamily, 11.0!, FontStyle.Bold),
                                        .Text = My.Resources.GlobalString.FrmFinished_FrmFinished_Load_ConversionIsCompleted}
        Button_OpenFolder = New Button With {.Size = New Size(150, 30), .Location = New Point(20, 70),
                                             .Text = My.Resources.GlobalString.FrmFinished_FrmFinished_Load_OpenOutputFolder}
        Button_Close = New Button With {.Size = New Size(150, 30), .Location = New Point(190, 70), .DialogResult = DialogResult.OK,
                                        .Text = My.Resources.GlobalString.FrmFinished_FrmFinished_Load_Close}
        Controls.AddRange(New Control() {Label_Message, Button_OpenFolder, Button_Close})
        AcceptButton = Button_Close
        CancelButton = Button_Close
        ClientSize = New Size(360, 115)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = Application.ProductName
    End Sub

    Private Sub Button_OpenFolder_Click(sender As Object, e As EventArgs) Handles Button_OpenFolder.Click
        Try
            ' Quotes keep a folder path with spaces as one argument; the trailing backslash is
            ' trimmed so it can't escape the closing quote: "C:\Out\" becomes "C:\Out".
            Process.Start("explorer.exe", """" & ShowPath.TrimEnd("\"c) & """")
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (FrmFinished.Button_OpenFolder_Click)", LogsSection.ErrorMsg)
        End Try
        ' Closes even when Explorer failed to start; that failure is only logged.
        Close()
    End Sub
End Class
