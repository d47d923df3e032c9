' Starts and stops external conversion tools as hidden or visible child processes and prepares
' their output files and folders. The constructor wires two BackgroundWorkers to handlers and
' configures two Process objects with redirected input and output. Start resolves the output
' folder and file name, stops any previous run, asks GetProcessParameter for the executable and
' arguments, launches PS and then runs BW. Cancel stops PS and pumps messages until BW is idle.
' ResetAll clears per-job state between jobs.
Imports System.ComponentModel
Imports System.IO

Imports AudioConverterPro.MainModule

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

    ''' <summary>
    ''' Each tool path is resolved against the application's own directory. The executables are
    ''' never looked up on the system PATH.
    ''' </summary>
    Private MPlayer As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "MPlayer.exe")
    Private MPlayerBD As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "MPlayerBD.exe")
    Private MEncoder As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "MEncoder.exe")
    Private MEncoderBD As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "MEncoderBD.exe")
    Private FFmpeg As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "ffmpeg.exe")
    Private FFProbe As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "FFProbe.exe")
    '---------------------------------------------------------------------------------------------


    '** PRIVATE VARIABLE

    '--------------------------------------------------------------------
    Private PS2_DataString As String = ""
    ''' <summary>
    ''' Defaults to line-by-line reading for PS2's output.
    ''' </summary>
    Private PS2_ReadMethod As ProcessReadLineMethod = ProcessReadLineMethod.ReadLine

    '--------------------------------------------------------------------
    Private _ConverterPaused As Boolean = False

    ''' <summary>
    ''' Applied to PS in Start, right after the process launches.
    ''' </summary>
    Private _ProcessPriority As ProcessPriorityClass = ProcessPriorityClass.Normal


    Private _ProcessResult As String = ""
    Private _ProcessParameters As String = ""
    Private _ProcessErrorMessage As String = ""

    Private _ConvertedFileInfoList As String = ""
    '--------------------------------------------------------------------

    Private _ConvertPassTotal As Integer = 1

    Private _ConvertPass1_FileName As String = ""
    Private _ConvertPass2_FileName As String = ""
    Private _ConvertPass3_FileName As String = ""

    ''' <summary>
    ''' Starts at -1, and ResetAll sets it back to -1.
    ''' </summary>
    Private _DVD_MovieCount As Integer = -1

    '--------------------------------------------------------------------



    '--------------------------------------------------------------------

    '--------------------------------------------------------------------


    '*************************************************************************************
    '** Constructor
    '*************************************************************************************
    Public Sub New()

        ' Any failure during setup is only logged. The object is still created, possibly with
        ' workers or processes left unassigned.
        Try

            BW = New BackgroundWorker
            BW.WorkerReportsProgress = True
            BW.WorkerSupportsCancellation = True
            AddHandler BW.DoWork, AddressOf BW_DoWork
            AddHandler BW.ProgressChanged, AddressOf BW_ProgressChanged
            AddHandler BW.RunWorkerCompleted, AddressOf BW_RunWorkerCompleted
            ' MEncoder is only the initial tool. GetProcessParameter replaces it before every
            ' launch.
            ProcessFileName = MEncoder


            BW2 = New BackgroundWorker
            BW2.WorkerReportsProgress = True
            BW2.WorkerSupportsCancellation = True
            AddHandler BW2.DoWork, AddressOf BW2_DoWork
            AddHandler BW2.ProgressChanged, AddressOf BW2_ProgressChanged
            AddHandler BW2.RunWorkerCompleted, AddressOf BW2_RunWorkerCompleted

            '-------------------------------------------------------------------------------------------
            PS = New Process
            ' Stream redirection requires UseShellExecute to be False. All three streams are
            ' redirected so the tool runs without a console and its output can be read.
            PS.StartInfo.UseShellExecute = False
            PS.StartInfo.ErrorDialog = False
            PS.StartInfo.CreateNoWindow = True
            PS.StartInfo.RedirectStandardInput = True
            PS.StartInfo.RedirectStandardOutput = True
            PS.StartInfo.RedirectStandardError = True
            '-------------------------------------------------------------------------------------------
            PS2 = New Process
            PS2.StartInfo.UseShellExecute = False
            PS2.StartInfo.ErrorDialog = False
            PS2.StartInfo.CreateNoWindow = True
            PS2.StartInfo.RedirectStandardInput = True
            PS2.StartInfo.RedirectStandardOutput = True
            PS2.StartInfo.RedirectStandardError = True

        Catch ex As Exception
            LogsForm_Add(ex.ToString() & vbCr, LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Sub ResetAll()    ' RESET
        ' Writes through the class's default two-argument indexed property, with arguments 0 and
        ' an empty string.
        Me(0L, "") = ""
        _DVD_MovieCount = -1

        ConvertPassCurrent = 1
        ' The pass counters go back to 1 of 1 and the destination folder is cleared. The next
        ' Start will then create the folder again from the output file name.
        ConvertPassTotal = 1
        Output_DestFolder = ""

    End Sub

    ''' <summary>
    ''' Returns Yes when nothing is running or the run was stopped, No when the user declines, and
    ''' None when an exception occurs.
    ''' </summary>
    Public Function Cancel(Optional ByVal AsktoCancel As Boolean = False) As DialogResult
        Try
            '-----------------------------------------------------------------------------------------
            If IsBusy() = False Then
                Return DialogResult.Yes
            End If

            ' CHECK IF WE SHOULD CANCEL
            '-----------------------------------------------------------------------------------------
            If AsktoCancel Then
                ' The run is paused while the confirmation box is open. If the user answers No, it
                ' resumes.
                If Paused = False Then Paused = True

                If MessageBox.Show(My.Resources.GlobalString.ConverterControl_Cancel_ConversionIsNotCompleted & vbCr & My.Resources.GlobalString.ConverterControl_Cancel_AreYouSureYouWantToTerminateIt, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    If Paused = True Then Paused = False
                    Return DialogResult.No
                End If
            End If

            ' TERMINATE ALL PROCESS
            Paused = False
            ' If the tool has already exited, the method returns at once and BW is not asked to
            ' cancel.
            If PS.HasExited Then Return DialogResult.Yes
            PS.Kill()
            PS.WaitForExit()
            BW.CancelAsync()

            ' WAIT WHILE THE BACKGROUNDWORKER IS STILL RUNNING
            Do
                ' BackgroundWorker posts its completion to the UI thread. Pumping messages here
                ' lets that completion be processed so that IsBusy can become False.
                My.Application.DoEvents()
            Loop While BW.IsBusy

            Return DialogResult.Yes

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.ToString & vbCr, LogsSection.ErrorMsg)
            Return DialogResult.None
        End Try
    End Function

    Public Function Start() As Boolean
        Try

            ' --------------------------------------------------------------------------------------------
            Paused = False
            Dim strOutputFolder As String = MMpath(_Output_FileName)
            '*****

            If Output_DestFolder = "" Then
                strOutputFolder = CreateOutputFolder(strOutputFolder, "", True, False)
                If strOutputFolder = "" Then
                    Return False
                Else
                    Output_DestFolder = strOutputFolder
                End If
            Else
                strOutputFolder = CreateOutputFolder(Output_DestFolder, "", True, False)
                If strOutputFolder = "" Then
                    Return False
                End If
            End If

            Dim strOutputfFileName As String = MMfnameTitle(_Output_FileName)

            Dim strOutputExtension As String = MMFileExtension(_Output_Format)


            ' --------------------------------------------------------------------------------------------

            If _Output_FileNameAutoRename = True Then
                ' The temporary name has the form title + ".tmp" + format extension, for example
                ' "song.tmp.mp3". With auto-rename on, GetOutputFileName adds a " (copy n)" suffix
                ' when that file already exists.
                Output_FileName = GetOutputFileName(MMfname(strOutputFolder, strOutputfFileName & ".tmp" & strOutputExtension))
            Else
                Output_FileName = MMfname(strOutputFolder, strOutputfFileName & ".tmp" & strOutputExtension)
            End If

            ' When several files are merged, each part goes to a random 20-character name in the
            ' temp folder instead of the destination folder.
            If MergeOutputFiles And FileList.Count() > 1 Then
                Create_TempFolder()
                Output_FileName = MMfname(TempFolder, MediaTools.MakeRandomeName(20) & ".tmp" & strOutputExtension)
            End If

            ' --------------------------------------------------------------------------------------------

            If My.Computer.FileSystem.FileExists(Output_FileName) = False Then
                File.Create(Output_FileName, 1, FileOptions.DeleteOnClose).Dispose()   ' CREATE FILE
            End If

            ' Stops any process still running from an earlier run, without asking, before PS is
            ' reused.
            Cancel(False)

            ' Trial: at most 30% of every file is converted (FrmTrialReminder). Later disc passes read
            ' the shortened pass-1 file.
            If Activate.App_IsActivated <> Activate.LicenseReportType.Activated And _ConvertPassCurrent = 1 Then
                ' Example: Input_Length 100, trim start 10 and no trim duration give (100 − 10) ×
                ' 0.3 = 27. A set duration of 50 gives 15. Math.Max keeps a negative start from
                ' lengthening the span.
                _Edit_Trim_Duration = If(_Edit_Trim_Duration > 0, _Edit_Trim_Duration, Input_Length - Math.Max(0, _Edit_Trim_Start)) * 0.3
            End If

            ' --------------------------------------------------------------------------------------------
            PS.StartInfo.Arguments = GetProcessParameter()
            ' GetProcessParameter also sets ProcessFileName, so it must run before the next line
            ' reads ProcessFileName.
            _ProcessParameters = PS.StartInfo.Arguments
            PS.StartInfo.FileName = ProcessFileName
            PS.Start()
            ' PriorityClass can only be set once the process is running, so it is set after Start.
            PS.PriorityClass = ProcessPriority

            ' The worker is started only after PS is running. Cancel later waits on this worker's
            ' IsBusy.
            BW.RunWorkerAsync()

            ' --------------------------------------------------------------------------------------------
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.ToString & vbCr & _ProcessParameters & vbCr & ProcessFileName & vbCr, LogsSection.ErrorMsg)
            Return False
        End Try
    End Function

    ' CREATE AN UNIQUE NAME
    Public Function GetOutputFileName(ByVal FileName As String) As String

        Dim strResult As String = FileName
        Dim strOutput As String

        Dim strFolder As String
        Dim lngCount As Long

        Try
            strOutput = strResult
            strFolder = MMpath(strResult)

            '******
            If My.Computer.FileSystem.FileExists(strResult) Then
                lngCount = 1

                '*****
                Do
                    ' The counter starts at 1 and rises until a free name is found, so "song.mp3"
                    ' becomes the MMfnameTitle title plus " (copy 1)" plus ".mp3", then " (copy
                    ' 2)", and so on.
                    strOutput = Path.Combine(strFolder, MMfnameTitle(strResult) & " (copy " & lngCount.ToString & ")" & Path.GetExtension(strResult))
                    lngCount += 1
                Loop Until Not My.Computer.FileSystem.FileExists(strOutput)

            End If

            Return strOutput

        Catch ex As Exception
            ' On any error the name that was passed in is returned unchanged.
            LogsForm_Add(ex.Message & " - " & FileName & vbCrLf, LogsSection.ErrorMsg)
            Return strResult
        End Try
    End Function


    ''' <summary>
    ''' CREATE UNIQUE DIRECTORY NAME
    ''' </summary>

    Public Function CreateOutputFolder(ByVal PathStr As String, Optional ByVal FolderName As String = "", Optional ByVal CreateUniqueName As Boolean = True, Optional ByVal DonNotCreateFolder As Boolean = False) As String
        Dim strResult As String
        Dim strPath As String = MMfname(PathStr, FolderName)
        Dim count As Long

        Try
            ' Numbering only happens when a non-empty FolderName is given and that folder exists.
            ' Start passes an empty FolderName, so it always takes the Else branch.
            If My.Computer.FileSystem.DirectoryExists(strPath) And CreateUniqueName = True And FolderName <> "" Then
                count = 0
                '**** 
                Do Until My.Computer.FileSystem.DirectoryExists(strPath) = False
                    count += 1
                    ' The candidates are "FolderName 1", "FolderName 2", and so on under PathStr,
                    ' until one does not exist.
                    strPath = Path.Combine(PathStr, FolderName & " " & count.ToString)
                Loop
                '******
                If DonNotCreateFolder = False Then
                    My.Computer.FileSystem.CreateDirectory(strPath)
                End If
                strResult = strPath
            Else
                If My.Computer.FileSystem.DirectoryExists(strPath) = False Then
                    If DonNotCreateFolder = False Then
                        My.Computer.FileSystem.CreateDirectory(strPath)
                    End If
                End If
                strResult = strPath
            End If

            Return strResult
        Catch ex As Exception
            MessageBox.Show(strPath & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & " - " & PathStr & vbCrLf, LogsSection.ErrorMsg)
            ' An empty string signals failure, and Start checks for it.
            Return ""
        End Try
    End Function

    Public Function GetProcessParameter() As String
        Select Case _Input_FormatType
            ' Video and audio inputs always use ffmpeg with a hidden window.
            Case InputTypeName.IsVideo

                ProcessFileName = FFmpeg
                PS.StartInfo.CreateNoWindow = True
                Return Get_FFMpegParameter()


            Case InputTypeName.IsAudio

                ProcessFileName = FFmpeg
                PS.StartInfo.CreateNoWindow = True
                Return Get_FFMpegParameter()


            Case InputTypeName.IsDVD

                ' For DVD (and Blu-ray below), pass 1 runs MEncoder (MEncoderBD for Blu-ray) with
                ' a visible window. Later passes switch to ffmpeg.
                If _ConvertPassCurrent = 1 Then
                    ProcessFileName = MEncoder
                    PS.StartInfo.CreateNoWindow = False
                    Return Get_MEncoderParameter()
                Else
                    ProcessFileName = FFmpeg
                    PS.StartInfo.CreateNoWindow = True
                    Return Get_FFMpegParameter()
                End If


            Case InputTypeName.IsBluray

                If _ConvertPassCurrent = 1 Then
                    ProcessFileName = MEncoderBD
                    PS.StartInfo.CreateNoWindow = False
                    Return Get_MEncoderParameter()
                Else
                    ProcessFileName = FFmpeg
                    PS.StartInfo.CreateNoWindow = True
                    Return Get_FFMpegParameter()
                End If


        End Select

        ' For any other input type the executable and the arguments are both empty.
        ProcessFileName = ""
        Return ""
    End Function

End Class
