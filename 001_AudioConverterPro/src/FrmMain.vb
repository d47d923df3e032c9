' Runs the main window's one-time setup, its shutdown, and its handling of dropped files and keys.
' The first Activated event skins the window, recolours the add-button icons, checks activation,
' and picks the title, icon and menus for the current AppTypeMode. FormClosing cancels a running
' conversion, saves settings, wipes temp files, and then disposes TrainingMotion and Converter
' before sending the report. Dropped files or folders go to MediaTools.AddFile, while key presses
' are forwarded to MainModule.FileList. Converter and TrainingMotion must refer to live objects
' before any of these handlers run, or the Try blocks catch and log the failure.
Imports AudioConverterPro.MainModule
Imports BurnAudioLib.PublicModule
Imports AudioConverterPro.MediaTools

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Conversion engine shared by the handlers: drag-drop asks IsBusy, and closing cancels it,
    ''' wipes its temp files and disposes it.
    ''' </summary>
    Private Converter As ConverterControl
    ''' <summary>
    ''' Motion overlay, started with -1 on first activation, hidden when a drag enters and disposed
    ''' on close.
    ''' </summary>
    Private TrainingMotion As TrainingMotionImage
    Private Converter_FileIndex As Integer = -1
    Private Converter_UserCancelled As Boolean = False
    ''' <summary>
    ''' Activated fires every time the window regains focus, so this flag limits the setup block to
    ''' the first activation.
    ''' </summary>
    Private FormIsLoaded As Boolean = False
    Private ElapsedTime As Long = 0
    Private TotalProgressPercent As Integer = 0
    Private OutSelectedButton As String = ""

    ''' <summary>
    ''' Declared here with WithEvents, and hidden in all three app modes below.
    ''' </summary>
    Friend WithEvents AddFolderMenu As System.Windows.Forms.ToolStripMenuItem

    Public Sub New()
        InitializeComponent()
    End Sub


#Region "Form - Main"

    '============================================================================================================
    ' Form - Form_Activated ' When user activate this form
    '============================================================================================================
    Private Sub FrmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Activated
        Try

            If Not FormIsLoaded Then

                Form_ElementsStatus()

                ' Set before the remaining steps, so if a later step throws, setup is not retried
                ' on the next activation.
                FormIsLoaded = True '---the form is loaded

                ' Button icons are recoloured after the skin is applied, so they use the current
                ' SkinColors.Color_ButtonIcon.
                SkinColors.SkinColor_Update(Me)

                'Change color of all buttons icon
                Me.Button_AddFiles.Image = MediaTools.ReplaceImageColor(Me.Button_AddFiles.Image,
                                                                        System.Drawing.Color.White,
                                                                        SkinColors.Color_ButtonIcon, 50)

                ' Each icon has White replaced by the skin icon colour, with 50 passed as the last
                ' argument, and the returned image replaces the old one.
                Me.Button_AddDVD.Image = MediaTools.ReplaceImageColor(Me.Button_AddDVD.Image,
                                                                      System.Drawing.Color.White,
                                                                      SkinColors.Color_ButtonIcon, 50)

                Me.Button_AddMusic.Image = MediaTools.ReplaceImageColor(Me.Button_AddMusic.Image,
                                                                      System.Drawing.Color.White,
                                                                      SkinColors.Color_ButtonIcon, 50)

                Me.Button_AddURL.Image = MediaTools.ReplaceImageColor(Me.Button_AddURL.Image,
                                                                      System.Drawing.Color.White,
                                                                      SkinColors.Color_ButtonIcon, 50)

                '============================================================================================================
                '=== Check app activated/licence
                '============================================================================================================
                '---Check if activated
                AudioConverterPro.Activate.App_IsActivated = AudioConverterPro.Activate.IsAppActivated()

                '---Update form title and icon
                Dim PageTitle As String = ""

                ' Each mode sets its own title and icon and shows only its own add controls and
                ' menus. A value outside these three cases leaves PageTitle empty and the menus as
                ' designed.
                Select Case AppTypeMode

                    Case AppType.AppConverter
                        PageTitle = My.Resources.GlobalString.FrmMain_FrmMain_Activated_ConvertAudio
                        Button_AddMusic.Visible = True
                        Me.AddAudioMenu.Visible = True
                        Me.AddFolderMenu.Visible = False
                        Me.AddDVDMenu.Visible = False
                        Me.AddVideoMenu.Visible = False
                        Me.AddURLMenu.Visible = False
                        Me.Icon = My.Resources.App_icon_Convert_Audio

                    Case AppType.AppExtractor
                        PageTitle = My.Resources.GlobalString.FrmMain_FrmMain_Activated_ExtractAudio
                        Me.Button_AddDVD.Visible = True
                        Panel1.Visible = True ' Show form elements : Training + SplitContainer
                        Me.Button_AddFiles.Visible = True
                        Me.AddDVDMenu.Visible = True
                        Me.AddVideoMenu.Visible = True
                        Me.AddFolderMenu.Visible = False
                        Me.AddAudioMenu.Visible = False
                        Me.AddURLMenu.Visible = False
                        Me.Icon = My.Resources.App_icon_Extract_Audio

                    Case AppType.AppDownloader
                        PageTitle = My.Resources.GlobalString.FrmMain_FrmMain_Activated_DownloadAudio
                        Panel_DragFile.Visible = False
                        Button_AddURL.Visible = True
                        AddURLMenu.Visible = True
                        Me.AddFolderMenu.Visible = False
                        Me.AddAudioMenu.Visible = False
                        Me.AddDVDMenu.Visible = False
                        Me.AddVideoMenu.Visible = False
                        Me.Icon = My.Resources.App_icon_Download_Audio
                End Select

                ' An activated licence gives the bare title and hides the Activate menu item. Any
                ' other report appends the non-activated text and shows that item.
                If AudioConverterPro.Activate.App_IsActivated = AudioConverterPro.Activate.LicenseReportType.Activated Then

                    Me.Text = PageTitle

                    'disable "make bootable" menu
                    Me.ActivateToolStripMenuItem.Visible = False

                Else

                    Me.Text = PageTitle & My.Resources.GlobalString.AppNonActivated

                    Me.ActivateToolStripMenuItem.Visible = True

                End If

                If MainModule.AdminMode = True Then
                    Me.Text &= ""
                End If
                ' The setting is stored as a string, and only the exact text "True" enables the
                ' update timer, so "true" or "1" leaves it off.
                Timer_CheckUpdate.Enabled = (My.Settings.Setting_AutomaticallyCheckUpdate = "True")

                ' Or evaluates both tests, but DirectoryExists returns False for an empty string
                ' anyway. Either an empty or a missing folder falls back to the user's Music
                ' folder.
                If My.Settings.History_SaveMusicFolder = "" Or
                    Not My.Computer.FileSystem.DirectoryExists(My.Settings.History_SaveMusicFolder) Then
                    My.Settings.History_SaveMusicFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
                End If

                '--- Restart the motion
                TrainingMotion.Start(-1)

                ' Lets pending window messages, such as repainting after the changes above, be
                ' processed before focus moves to the Add Files button.
                My.Application.DoEvents()

                Me.Button_AddFiles.Focus()

            End If

        Catch ex As Exception
            ' Errors are logged with a section tag instead of propagating, so setup simply stops
            ' at the step that failed.
            LogsForm_Add(ex.Message & ", Section FrmMaindashboard_Activated", LogsSection.ErrorMsg)
        End Try

    End Sub


    '============================================================================================================
    ' Form - FrmCloseActions
    '============================================================================================================
    Private Sub FrmMain_FormClosing(ByVal sender As System.Object, ByVal e As FormClosingEventArgs) _
        Handles MyBase.FormClosing
        Try
            'Avoid to close when converter is running
            If Converter.IsBusy() Then

                ' When busy, Cancel(True) returns a DialogResult. No keeps the window open and
                ' skips every shutdown step below.
                If Converter.Cancel(True) = System.Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                    Return
                End If

            End If

            'Save all settings
            My.Settings.Save()

            'enter the close options
            Converter.Cancel(False)

            'Delete all temp files 
            Converter.Clear_Temp(ConverterControl.ClearTempPart.Wipe)

            '---Dispose Training Motion
            TrainingMotion.Dispose()

            ' Disposed only after Clear_Temp, because the temp wipe is done through the converter
            ' itself.
            Converter.Dispose()

            ' Sent last, once settings are saved and resources are released.
            MainModule.SendReport()

        Catch ex As Exception
            LogsForm_Add(ex.Message & ", Section FrmCloseActions", LogsSection.ErrorMsg)
        End Try

    End Sub


    '=====================================================================================================================
    ' Drag and drop
    '=====================================================================================================================
#Region "Drag and Drop"
    Private Sub FrmMain_DragDrop(ByVal sender As Object,
                                 ByVal e As System.Windows.Forms.DragEventArgs) _
        Handles Me.DragDrop

        ' Downloader mode ignores drops, and DragEnter also returns early, so no copy effect is
        ' ever granted in that mode.
        If AppTypeMode = AppType.AppDownloader Then Return

        Try
            ' AllowToAddFile gates adding both here and in DragEnter.
            If AllowToAddFile = True Then

                ' A drop is handled only when the app was started with at most one command-line
                ' argument and no job is running. With And, IsBusy is called even when the count
                ' test fails.
                If My.Application.CommandLineArgs.Count <= 1 _
                    And Converter.IsBusy() = False Then

                    ' The FileDrop data is an array of full paths, but only the first entry is
                    ' tested for being a folder.
                    Dim MusicPath() As String = e.Data.GetData(DataFormats.FileDrop)
                    Dim FinalPath As String
                    Dim FName As List(Of String)

                    'If the file dropped is a directory
                    If (IO.File.GetAttributes(MusicPath(0)) And IO.FileAttributes.Directory) = IO.FileAttributes.Directory Then

                        FinalPath = ""

                        ' Upper bound for the loop below; an empty format dictionary gives -1, so
                        ' no pattern is built.
                        Dim FItemCount As Integer = Dictionary_Input_Format.Count - 1
                        Dim I As Integer = 0

                        'List type of audio file
                        While I <= FItemCount
                            ' Builds one pattern per input-format key. For example, keys ".mp3"
                            ' and ".wav" give " ;*.mp3; ;*.wav;".
                            FinalPath = FinalPath & " ;*" & Dictionary_Input_Format.Keys(I) & ";"
                            I += 1
                        End While

                        'Get the file name and information
                        FName = MediaTools.AddFolder(MusicPath(0), 500, FinalPath)
                        ' An empty scan adds nothing.
                        If FName.Count > 0 Then MediaTools.AddFile(FName.ToArray, False) 'verify if we have scanned in background before and we can add the file

                    Else
                        ' A plain-file drop passes the whole path array at once, with the same
                        ' False flag used for a folder scan.
                        MediaTools.AddFile(e.Data.GetData(DataFormats.FileDrop), False)
                    End If

                End If

            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & ", Section FrmMaindragdrop", LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub FrmMain_DragEnter(ByVal Sender As Object,
                                  ByVal e As System.Windows.Forms.DragEventArgs) _
        Handles Me.DragEnter

        If AppTypeMode = AppType.AppDownloader Then Return

        Try
            If AllowToAddFile = True Then

                ' The overlay is hidden as soon as a drag enters while adding is allowed, even
                ' when the dragged data turns out not to be files.
                TrainingMotion.Hide()

                ' Only file-drop data gets the Copy effect. Anything else keeps the default None
                ' effect, so DragDrop is not raised for it.
                If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
                    'Allow the data be copied to this form
                    e.Effect = DragDropEffects.Copy
                End If
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & ", Section FrmMaindragEnter", LogsSection.ErrorMsg)
        End Try

    End Sub

    Private Sub FrmMain_KeyUp(ByVal sender As Object,
                              ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles Me.KeyUp

    End Sub


    Private Sub FrmMain_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Me.MouseEnter
        ' Passes -1 rather than a row index when the pointer moves onto the form background.
        MainModule.FileList.ShowMouseHover(-1)
    End Sub

    Private Sub FrmMain_KeyDown(ByVal sender As Object,
                                ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles Me.KeyDown

        ' F12 opens the log window only in admin mode. The key is still forwarded to the file list
        ' below in every case.
        If e.KeyCode = Keys.F12 And MainModule.AdminMode = True Then
            FrmLogs.Show()
            FrmLogs.BringToFront()
        End If

        '---Send keys to allow navigation of file list
        MainModule.FileList.WhenKeyPressed(e)

    End Sub
#End Region

#End Region

End Class
