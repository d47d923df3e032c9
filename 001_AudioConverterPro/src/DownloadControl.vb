' Runs an external downloader executable hidden, with its output streams redirected, and reads
' that output on a BackgroundWorker. Start launches a download and returns at once. Progress then
' arrives through Download_Progress, and each run ends with Download_Log and Download_Completed.
' GetInfo and Update run the same process synchronously: they pump the message loop until the
' worker finishes, then return the collected standard output. The constructor creates one Process
' and one BackgroundWorker that every run reuses, so only one run can be active at a time, and the
' result buffers and flags are shared between the worker thread and the caller.
Imports System.IO

Public Class DownloadControl
    Inherits System.EventArgs
    Implements IDisposable

    ''' <summary>
    ''' Selects the single query GetInfo sends, and each value maps to one command-line switch
    ''' there; a numeric value outside these ten makes GetInfo return Nothing.
    ''' </summary>
    Public Enum DownloadInfo
        Version = 0
        Title = 1
        ID = 2
        URL_Thumbnail = 3
        URL_VideoAudio = 4
        Description = 5
        Duration = 6
        FileName = 7
        Format = 8
        FormatList = 9
    End Enum

    ''' <summary>
    ''' Forwards the worker and its ProgressChangedEventArgs; ProgressPercentage is -1 for output
    ''' lines that are not download progress.
    ''' </summary>
    Public Event Download_Progress As EventHandler
    Public Event Download_Completed As EventHandler
    Public Event Download_Log(ByVal Log As String)

    ''' <summary>
    ''' The downloader executable is looked up in a fixed folder under the application directory,
    ''' not on the system path.
    ''' </summary>
    Private YoutubeDownloader As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "ffmpeg", "youtube-dl", "youtube-dl.exe")

    Private BW As System.ComponentModel.BackgroundWorker
    Private PS As System.Diagnostics.Process

    Private _ProcessPriority As ProcessPriorityClass = ProcessPriorityClass.Normal

    Private _ProcessResult As String = ""
    Private _ProcessErrorMessage As String = ""
    Private _ProcessParameters As String = ""
    ''' <summary>
    ''' Latches once a progress line parses to 100, so any later download lines of the same run also
    ''' report 100; both run entry points reset it.
    ''' </summary>
    Private _DownloadCompleted As Boolean = False
    ''' <summary>
    ''' Set by InfoProcess for the length of a query so that query runs raise Download_Log but not
    ''' Download_Completed.
    ''' </summary>
    Private _DisableCompleteEvent As Boolean = False

    Private _DownloadOutputFile As String = ""
    Private _ProcessErrorOutput As String = ""

#Region "--------------------Event-------------------"
    ''' <summary>
    ''' Runs on the worker thread after the process has been started, which BeginErrorReadLine
    ''' requires. It reads standard output line by line, reporting a percent for every line, until
    ''' cancellation or the exit check below.
    ''' </summary>
    Private Sub BW_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Try
            _ProcessErrorMessage = ""
            _ProcessResult = ""
            _ProcessErrorOutput = ""
            PS.BeginErrorReadLine()

            Do
                If BW.CancellationPending = True Then
                    e.Cancel = True
                    Exit Do
                Else
                    Dim Line = ""

                    Try
                        Line = PS.StandardOutput.ReadLine
                        ' At end of stream ReadLine gives Nothing; GetProcessPercent then finds no
                        ' progress marker and reports -1.
                        BW.ReportProgress(GetProcessPercent(Line))
                    Catch ex As Exception
                        BW.ReportProgress(0)
                    End Try

                    ' Trim turns Nothing into an empty string, so both whitespace lines and the
                    ' end-of-stream result are left out of the buffer.
                    If Trim(Line) <> "" Then
                        _ProcessResult &= Line & vbLf
                    End If

                    ' The loop leaves only once the process has ended and its output has been
                    ' read to the end.
                    If PS.HasExited = True AndAlso PS.StandardOutput.EndOfStream Then Exit Do
                End If
            Loop

            ' A nonzero exit code marks the run as cancelled, so Download_Completed subscribers
            ' see Cancelled = True for failures as well as for user cancellation.
            If PS.ExitCode <> 0 Then
                e.Cancel = True
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " [DownloadControl.BW_DoWork]", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the four characters that start five before the first "%". For "[download]  45.3% of
    ''' 3.20MiB" the "%" is at 17, so Mid(…, 12, 4) gives " 45." and Val yields 45; "[download]
    ''' 100.0%" gives "100." and sets the latch. A download line without "%" makes the start
    ''' position negative, Mid throws, and 0 is returned. Non-download lines return -1.
    ''' </summary>
    Private Function GetProcessPercent(ByVal ProcessLine As String) As Integer
        Dim Result As Integer = 0

        Try
            If InStr(ProcessLine, "[download]") = 0 Then
                Result = -1
            ElseIf _DownloadCompleted = False Then
                Result = CInt(Val(Mid(ProcessLine, InStr(ProcessLine, "%") - 5, 4)))
                If Result = 100 Then _DownloadCompleted = True
            Else
                Result = 100
            End If

            Return Result
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub PS_ErrorDataReceived(sender As Object, e As System.Diagnostics.DataReceivedEventArgs)
        ' Standard error is kept apart from the output that queries return, and read as it comes
        ' so that a full pipe never blocks the downloader.
        If Trim(e.Data) <> "" Then _ProcessErrorOutput &= e.Data & vbLf
    End Sub
    ''' <summary>
    ''' BackgroundWorker raises ProgressChanged through the synchronization context of the thread
    ''' that called RunWorkerAsync, so on a form handlers run on the UI thread.
    ''' </summary>
    Private Sub BW_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs)
        RaiseEvent Download_Progress(sender, e)
    End Sub
    ''' <summary>
    ''' Kills the process if it is still running, which is the case after cancellation. It then
    ''' waits so that exit and the asynchronous error-line handler are finished, and stops error
    ''' reading so the reused Process can begin it again on the next run. Any exception in that
    ''' cleanup is ignored.
    ''' </summary>
    Private Sub BW_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            If Not PS.HasExited Then
                PS.Kill()
                PS.WaitForExit()
            End If
            PS.WaitForExit()
            PS.CancelErrorRead()
        Catch ex As Exception
        End Try

        ' This runs before the log and completion events, so the message is set when they are
        ' raised.
        CheckProcessErrorResult()

        ' Passes the whole collected standard output and error, without blank lines, whether
        ' the run succeeded or not.
        RaiseEvent Download_Log(_ProcessResult & _ProcessErrorOutput)
        If _DisableCompleteEvent = False Then
            RaiseEvent Download_Completed(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Scans the combined output from the last line upward, skipping blanks. Each line containing
    ''' "error:", a traceback header, "warning:" or "usage:" overwrites the message, and the first
    ''' other non-empty line stops the scan. For lines "a", "WARNING: x", "ERROR: y", the message
    ''' ends as "WARNING: x", the earliest of the trailing block. The CR/LF normalisation happens
    ''' only when the scan stops on such a line.
    ''' </summary>
    Private Sub CheckProcessErrorResult()
        Try
            Dim Lines() As String = Split(_ProcessResult & _ProcessErrorOutput, vbLf, , vbTextCompare)

            For i As Integer = UBound(Lines, 1) To 0 Step -1
                Dim Err = LCase(Trim(Lines(i)))

                If Err = "" Then
                    Continue For
                ElseIf InStr(Err, "error:", CompareMethod.Text) <> 0 Then
                    _ProcessErrorMessage = Lines(i)

                ElseIf InStr(Err, "traceback (most recent call last):", CompareMethod.Text) <> 0 Then
                    _ProcessErrorMessage = Lines(i)

                ElseIf InStr(Err, "warning:", CompareMethod.Text) <> 0 Then
                    _ProcessErrorMessage = Lines(i)

                ElseIf InStr(Err, "usage:", CompareMethod.Text) <> 0 Then
                    _ProcessErrorMessage = Lines(i)

                Else
                    _ProcessErrorMessage = Replace(_ProcessErrorMessage, vbCr & vbLf, vbLf, , , CompareMethod.Binary)
                    Exit For
                End If
            Next

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " [DownloadControl.CheckProcessErrorResult]", LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region

#Region "--------------------Function----------------"
    ''' <summary>
    ''' False only once the worker's completion has been delivered; InfoProcess and Cancel use it as
    ''' their wait condition.
    ''' </summary>
    Public Function IsBusy() As Boolean
        Return BW.IsBusy
    End Function
    ''' <summary>
    ''' Double quotes are removed from the URL because it is wrapped in quotes on the command line.
    ''' Version ignores the URL. Only standard output is returned, trimmed, with multiple lines
    ''' joined by line feeds; error text goes to Download_Log alone.
    ''' </summary>
    Public Function GetInfo(ByVal Param As DownloadInfo, Optional ByVal URL As String = "", Optional ByVal FormatCode As String = "") As String
        Try
            URL = Replace(URL, """", "")

            Dim Param_Format As String = ""

            If FormatCode <> "" Then
                Param_Format = " -f " & FormatCode & " "
            End If

            Select Case Param
                Case DownloadInfo.Version
                    _ProcessParameters = "--version"

                Case DownloadInfo.Title
                    _ProcessParameters = " --get-title """ & URL & """"

                Case DownloadInfo.URL_VideoAudio
                    _ProcessParameters = " --get-url """ & URL & """"

                Case DownloadInfo.Description
                    _ProcessParameters = " --get-description """ & URL & """"

                Case DownloadInfo.Duration
                    _ProcessParameters = " --get-duration """ & URL & """"

                Case DownloadInfo.FileName
                    _ProcessParameters = " --get-filename """ & URL & """"
                Case DownloadInfo.Format
                    _ProcessParameters = " --get-format """ & URL & """"
                Case DownloadInfo.FormatList
                    _ProcessParameters = " -F """ & URL & """"
                Case DownloadInfo.ID
                    _ProcessParameters = " --get-id """ & URL & """"
                Case DownloadInfo.URL_Thumbnail
                    _ProcessParameters = " --get-thumbnail """ & URL & """"
                Case Else
                    Exit Function
            End Select

            ' Example: FormatCode "22" with Title gives " -f 22   --get-title \"URL\"" as the
            ' arguments.
            Return Trim(InfoProcess(Param_Format & " " & _ProcessParameters))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            MainModule.LogsForm_Add(ex.Message & " [DownloadControl.GetInfo]", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' update youtubedl to latest release
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Update() As String
        Try
            ' The two up-to-date messages are blanked, so an empty result means there is nothing
            ' to report; any other output is returned as it is.
            Return Replace(Replace(Trim(InfoProcess("-U")), "youtube-dl is up to date", ""), "youtube-dl is up-to-date", "")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            MainModule.LogsForm_Add(ex.Message & " [DownloadControl.Update]", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Needs the worker to be idle: RunWorkerAsync throws on a busy worker, and the catch then
    ''' returns an empty string. Completion is delivered through the message loop, so DoEvents keeps
    ''' the form responsive and also lets the run finish before _ProcessResult is read.
    ''' </summary>
    Private Function InfoProcess(ByVal Param As String) As String
        Try
            _DisableCompleteEvent = True
            _DownloadCompleted = False

            PS.StartInfo.Arguments = Param
            PS.StartInfo.FileName = YoutubeDownloader
            PS.Start()
            ' PriorityClass can only be set on a started process, so it follows Start.
            PS.PriorityClass = _ProcessPriority
            BW.RunWorkerAsync()

            Do
                My.Application.DoEvents()
            Loop While IsBusy()

            _DisableCompleteEvent = False

            Return _ProcessResult

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            _DisableCompleteEvent = False
            MainModule.LogsForm_Add(ex.Message & " [" & Param & "]", LogsSection.ErrorMsg)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Start the download
    ''' </summary>
    ''' <param name="URL"></param>
    ''' <param name="OutputDestination">c:\outdir\file</param>
    ''' <param name="FormatCode"></param>
    ''' <param name="PlaylistIndex"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Start(ByVal URL As String, ByVal OutputDestination As String, Optional ByVal FormatCode As String = "", Optional ByVal PlaylistIndex As String = "") As Boolean
        Try
            If Not My.Computer.FileSystem.DirectoryExists(Path.GetDirectoryName(OutputDestination)) Then
                My.Computer.FileSystem.CreateDirectory(Path.GetDirectoryName(OutputDestination))
            End If

            _DownloadOutputFile = OutputDestination

            Dim Param_Format As String = ""

            If FormatCode <> "" Then
                Param_Format = " -f " & FormatCode & " "
            End If

            Dim Param_PlayListIndex As String = ""

            If PlaylistIndex <> "" Then
                ' Start and end are given the same index, so for "3" only the third playlist item
                ' is downloaded.
                Param_PlayListIndex = " --playlist-start " & PlaylistIndex & " --playlist-end " & PlaylistIndex & " "
            End If

            URL = Replace(URL, """", "")
            ' With PlaylistIndex "3" and FormatCode "22" this becomes "  --playlist-start 3
            ' --playlist-end 3  -f 22 \"URL\" -o \"OutputDestination\"".
            _ProcessParameters = " " & Param_PlayListIndex & Param_Format & """" & URL & """ -o """ & OutputDestination & """"
            'start command with hide window
            _DownloadCompleted = False
            PS.StartInfo.Arguments = _ProcessParameters
            PS.StartInfo.FileName = YoutubeDownloader
            PS.Start()
            PS.PriorityClass = _ProcessPriority
            BW.RunWorkerAsync()

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            MainModule.LogsForm_Add(ex.Message & " [" & _ProcessParameters & "]", LogsSection.ErrorMsg)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns Yes when nothing is running or the run was stopped, No when the user declines, and
    ''' None if an exception occurs. The process is killed before CancelAsync, so DoWork sees either
    ''' the pending cancel or an exited process. With the prompt, the method waits until the worker
    ''' has finished; without it, it returns at once and Download_Completed follows later with
    ''' Cancelled set.
    ''' </summary>
    Public Function Cancel(Optional ByVal AsktoCancel As Boolean = False) As DialogResult
        Try
            If IsBusy() Then
                If AsktoCancel Then
                    If MessageBox.Show(My.Resources.GlobalString.DownloadControl_Cancel_AreYouSureYouWantToDeleteTheDownloadingFile, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        If Not PS.HasExited Then
                            If BW.IsBusy Then
                                PS.Kill()
                                PS.WaitForExit()
                                BW.CancelAsync()
                            End If

                            Do
                                My.Application.DoEvents()
                            Loop While BW.IsBusy
                        End If

                        Return DialogResult.Yes
                    Else
                        Return DialogResult.No
                    End If
                Else
                    If Not PS.HasExited Then
                        PS.Kill()
                        PS.WaitForExit()
                        BW.CancelAsync()
                    End If

                    Return DialogResult.Yes
                End If
            Else
                Return DialogResult.Yes
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            MainModule.LogsForm_Add(ex.Message & " [DownloadControl.Cancel]", LogsSection.ErrorMsg)
            Return DialogResult.None
        End Try
    End Function
#End Region

#Region "--------------------New-------------------"

    ''' <summary>
    ''' Redirecting the streams requires UseShellExecute False, and CreateNoWindow keeps the console
    ''' hidden. Any failure here is only logged, leaving the instance without a working worker or
    ''' process.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Try
            With Me
                Me.BW = New System.ComponentModel.BackgroundWorker
                Me.BW.WorkerReportsProgress = True
                Me.BW.WorkerSupportsCancellation = True
            End With

            AddHandler Me.BW.DoWork, AddressOf Me.BW_DoWork
            AddHandler Me.BW.ProgressChanged, AddressOf Me.BW_ProgressChanged
            AddHandler Me.BW.RunWorkerCompleted, AddressOf Me.BW_RunWorkerCompleted

            PS = New System.Diagnostics.Process
            AddHandler PS.ErrorDataReceived, AddressOf Me.PS_ErrorDataReceived

            With PS
                .StartInfo.ErrorDialog = False
                .StartInfo.UseShellExecute = False
                .StartInfo.RedirectStandardError = True
                .StartInfo.RedirectStandardInput = True
                .StartInfo.RedirectStandardOutput = True
                .StartInfo.CreateNoWindow = True
            End With

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " [DownloadControl.New]", LogsSection.ErrorMsg)
        End Try
    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' Disposes the shared process and worker only on an explicit Dispose; the flag makes repeated
    ''' calls do nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                Me.PS.Dispose()
                Me.BW.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
