' Turns the console output of external encoding tools into progress percentages and error
' messages, and runs a helper process on its own while a background worker reads what it prints.
' Run_PS2 sets up and starts PS2, then starts BW2, whose DoWork keeps the last non-empty output in
' PS2_DataString and mirrors it into _ProcessResult. Run_PS2 then pumps UI messages until BW2
' stops, and returns that text. When the main worker BW finishes, its handler stops PS, and
' CheckProcessErrorResult pulls _ProcessErrorMessage from _ProcessResult before the log and
' completed events are raised.
Imports System.ComponentModel
Imports System.IO

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

#Region "Private, Protected & Public"

    ''' <summary>
    ''' Returns -1 when the line has no progress marker for the running tool, 0 when parsing throws,
    ''' and 0 for tools that are not matched.
    ''' </summary>
    Private Function GetProcessPercent(ByVal ProcessLine As String) As Integer
        Try
            Dim Res As Integer = 0
            Dim Percent As Integer
            Dim TimeParts() As String
            Dim ProcessTime As TimeSpan
            Dim ExeFile As String = ProcessFileName
            Select Case ExeFile
                Case MEncoder, MEncoderBD
                    If InStr(ProcessLine, "%") <> 0 Then
                        ' Takes the number between "(" and "%", so a line containing "(25%)" gives
                        ' 25.
                        Res = CInt(Val(Mid(ProcessLine, InStr(ProcessLine, "(") + 1, InStr(ProcessLine, "%") - 1 - InStr(ProcessLine, "("))))

                        Percent = 0
                        If _Edit_Trim_Duration <> -1 And _Edit_Trim_Start <> -1 Then
                            ' Both values are positions given as a percent of the input length,
                            ' despite their names. With Input_Length 200, a start of 50 and a
                            ' duration of 100, they are 25 and 50, so a raw 50% maps to
                            ' (50-25)*(100/50) = 50.
                            Dim seconds1 As Long = _Edit_Trim_Start / (Input_Length / 100.0)
                            Dim seconds2 As Long = _Edit_Trim_Duration / (Input_Length / 100.0)

                            Percent = ((Res - seconds1) * (100.0 / seconds2))
                        ElseIf _Edit_Trim_Duration = -1 And _Edit_Trim_Start <> -1 Then
                            Dim seconds1 As Long = _Edit_Trim_Start / (Input_Length / 100.0)
                            Dim seconds2 As Long = (Input_Length - _Edit_Trim_Start) / (Input_Length / 100.0)

                            Percent = ((Res - seconds1) * (100.0 / seconds2))
                        ElseIf _Edit_Trim_Duration <> -1 And _Edit_Trim_Start = -1 Then
                            Dim seconds1 As Long = _Edit_Trim_Start / (Input_Length / 100.0)
                            Dim seconds2 As Long = _Edit_Trim_Duration / (Input_Length / 100.0)

                            Percent = ((Res - seconds1) * (100.0 / seconds2))
                        ElseIf _Edit_Trim_Duration = -1 And _Edit_Trim_Start = -1 Then
                            Percent = Res
                        End If

                        ' Before the trim start is reached, the scaled value is negative, so it is
                        ' clamped to zero.
                        If Percent < 0 Then
                            Percent = 0
                        End If
                        Res = Percent

                    Else
                        Res = -1
                    End If

                Case FFmpeg
                    If InStr(ProcessLine, "time=") <> 0 Then
                        ' IndexOf is zero-based and Mid is one-based, so +6 starts just after
                        ' "time=". The next 8 characters, such as "00:01:30", are split into
                        ' hours, minutes and seconds.
                        TimeParts = Split(Mid(ProcessLine, ProcessLine.IndexOf("time=") + 6, 8), ":")
                        ProcessTime = New TimeSpan(CInt(Val(TimeParts(0))), CInt(Val(TimeParts(1))), CInt(Val(TimeParts(2))))

                        ' Here the trim values and Input_Length are divided into TotalSeconds, so
                        ' they are in seconds. For example, 90 s of a 180 s trim gives 50.
                        If _Edit_Trim_Duration <> -1 And _Edit_Trim_Start <> -1 Then
                            Res = CInt(ProcessTime.TotalSeconds / _Edit_Trim_Duration * 100)
                        ElseIf _Edit_Trim_Duration = -1 And _Edit_Trim_Start <> -1 Then
                            Res = CInt(ProcessTime.TotalSeconds / (Input_Length - _Edit_Trim_Start) * 100)
                        ElseIf _Edit_Trim_Duration <> -1 And _Edit_Trim_Start = -1 Then
                            Res = CInt(ProcessTime.TotalSeconds / _Edit_Trim_Duration * 100)
                        Else
                            ' An unknown length of -1 is replaced by 1, and this change stays in
                            ' Input_Length for later calls.
                            If Input_Length = -1 Then
                                Input_Length = 1
                            End If
                            Res = CInt(ProcessTime.TotalSeconds / Input_Length * 100)
                        End If

                    Else
                        Res = -1
                    End If

            End Select

            Return Res

        Catch ex As Exception
            Return 0

        End Try

    End Function

#End Region

#Region "BW_Event"
    Private Sub BW_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        RaiseEvent Converter_Progress(sender, e)

    End Sub
    Private Sub BW_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            ' Errors are swallowed here, which covers a process that was never started or already
            ' released.
            If PS.HasExited = False Then
                PS.Kill()
                PS.WaitForExit()
            End If
        Catch ex As Exception
        End Try

        ' This runs before the events, so handlers of Converter_Log and Converter_Completed can
        ' read _ProcessErrorMessage.
        Me.CheckProcessErrorResult()

        RaiseEvent Converter_Log(_ProcessResult)
        RaiseEvent Converter_Completed(sender, e)

    End Sub
    Private Sub CheckProcessErrorResult()
        Try
            Dim x As Integer
            Dim FilterStr As String
            Dim ResSplt() As String

            'Find Process Error Message
            ResSplt = Split(_ProcessResult, "***ERROR***:", , CompareMethod.Text)
            ' Goes from the last piece back to index 1, because index 0 is the text before the
            ' first marker. Only the last non-empty piece is examined, since the loop exits after
            ' it whatever it contains.
            For x = UBound(ResSplt) To 1 Step -1
                FilterStr = Trim(LCase(ResSplt(x)))

                If FilterStr <> "" Then
                    ' The comparisons are Text (case-insensitive), so "MP4Box" still matches the
                    ' lowercased text. Later matches overwrite earlier ones. If nothing matches,
                    ' any earlier _ProcessErrorMessage stays.
                    If InStr(FilterStr, "MP4Box", CompareMethod.Text) <> 0 Then
                        _ProcessErrorMessage = ResSplt(x)
                    End If

                    If InStr(FilterStr, "mencoder", CompareMethod.Text) <> 0 Then
                        _ProcessErrorMessage = ResSplt(x)
                    End If

                    If InStr(FilterStr, "ffmpeg", CompareMethod.Text) <> 0 Then
                        _ProcessErrorMessage = ResSplt(x)
                    End If

                    If InStr(FilterStr, " mencoder", CompareMethod.Text) <> 0 Then
                        _ProcessErrorMessage = ResSplt(x)
                    End If

                    ' FilterStr is trimmed, so this only matches when "ffmpeg" follows a space
                    ' inside the text. In that case the message is replaced with a generic one.
                    If InStr(FilterStr, " ffmpeg", CompareMethod.Text) <> 0 Then
                        _ProcessErrorMessage = "Unknown Error."
                    End If

                    _ProcessErrorMessage = Replace(_ProcessErrorMessage, vbNewLine, My.Application.Info.Title, 1, -1, CompareMethod.Binary)
                    _ProcessErrorMessage = Replace(_ProcessErrorMessage, vbLf, " " & My.Application.Info.Title & " ", 1, -1, CompareMethod.Binary)
                    Exit For

                End If

            Next

            'Log the process result
            If _ProcessErrorMessage <> "" Then
                ' The whole process result is logged, not only the extracted message.
                MainModule.LogsForm_Add("Process Error Message: " & _ProcessResult & vbCrLf, MainModule.LogsSection.ErrorMsg)
            End If

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " (CheckProcessErrorResult)", MainModule.LogsSection.ErrorMsg)

        End Try
    End Sub

#End Region

#Region "BW2_Event"
    Public Function IsBusy() As Boolean
        ' Reports the main worker BW, not BW2.
        Return BW.IsBusy()
    End Function
    Private Sub BW2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim DataOutPut_StreamReader As System.IO.StreamReader = Nothing
        Try
            ' Each pass reads one line or the whole stream. Cancellation is only noticed between
            ' reads, so a blocked read delays it until the process output ends.
            Do
                If BW2.CancellationPending = True Then
                    e.Cancel = True
                    Exit Do
                End If

                Dim ReadLineResult As String = ""

                Try
                    ' FFmpeg output is read from standard output; all other tools are read from
                    ' standard error, unless it is not redirected (MPlayer/FFProbe media info
                    ' print to standard output).
                    If PS2.StartInfo.FileName = FFmpeg Or PS2.StartInfo.RedirectStandardError = False Then
                        DataOutPut_StreamReader = PS2.StandardOutput
                        Select Case PS2_ReadMethod
                            Case ProcessReadLineMethod.ReadLine
                                ReadLineResult = DataOutPut_StreamReader.ReadLine()
                            Case Else
                                ReadLineResult = DataOutPut_StreamReader.ReadToEnd()

                        End Select

                    Else
                        Select Case PS2_ReadMethod
                            Case ProcessReadLineMethod.ReadLine
                                ReadLineResult = PS2.StandardError.ReadLine()

                            Case Else
                                ReadLineResult = PS2.StandardError.ReadToEnd()

                        End Select

                    End If

                    ' A read after the end of the output gives nothing and keeps what was read.
                    If ReadLineResult <> "" Then PS2_DataString = ReadLineResult

                Catch ex As Exception
                    PS2_DataString = ""
                End Try

                If Trim(PS2_DataString) <> "" Then
                    ' _ProcessResult is replaced on each pass, so it holds only the most recent
                    ' output.
                    _ProcessResult = PS2_DataString & vbCrLf
                End If

            Loop Until PS2.HasExited = True

            ' A non-zero exit code is reported to the completed handler as a cancellation.
            If PS2.ExitCode <> 0 Then
                e.Cancel = True
            End If

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " Error at Process Run Command: """ & PS2.StartInfo.FileName & """", MainModule.LogsSection.ErrorMsg)

        End Try

    End Sub
    Private Sub BW2_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
    End Sub
    Private Sub BW2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            If PS2.HasExited = False Then
                PS2.Kill()
                PS2.WaitForExit()
            End If
        Catch ex As Exception
        End Try
        ' This logs the last captured output of every run under an "Error:" heading, whatever the
        ' exit code was.
        MainModule.LogsForm_Add(Path.GetFileName(PS2.StartInfo.FileName) & " Error:" & vbCrLf & PS2_DataString, MainModule.LogsSection.InputLog)

    End Sub
    Private Function Run_PS2(ByVal FileName As String, ByVal ArgumentsStr As String, Optional ByVal ReadResultMethod As ProcessReadLineMethod = ProcessReadLineMethod.ReadLine, Optional ByVal ShowWaitForm As Boolean = False, Optional ByVal RedirectStandardError As Boolean = True) As String
        Try
            ' The flag is reset before the loop, because the loop treats a true value as a user
            ' cancel.
            MediaTools.WaitForm_PushedCancel = False

            If ShowWaitForm = True Then
                MediaTools.WaitForm_Show(My.Forms.FrmMain, 100, True)
            End If
            ' These StartInfo settings only take effect if they are set before Start. BW2_DoWork
            ' reads RedirectStandardError and FileName to choose which stream to read.
            PS2.StartInfo.RedirectStandardError = RedirectStandardError

            PS2_ReadMethod = ReadResultMethod

            PS2_DataString = ""

            PS2.StartInfo.FileName = FileName
            PS2.StartInfo.Arguments = ArgumentsStr
            PS2.Start()

            ' The worker starts after the process, because DoWork reads PS2's streams right away.
            BW2.RunWorkerAsync()

            Dim ShowProgress As Integer = 1
            Do
                ' DoEvents keeps the UI and the wait form responsive while this call blocks its
                ' caller.
                My.Application.DoEvents()

                If ShowWaitForm = True Then
                    MediaTools.WaitForm_Update("", "", ShowProgress)
                    ShowProgress += 1
                    ' The wait-form progress cycles through 1 to 99 and then wraps to 0, as a busy
                    ' indicator rather than real progress.
                    If ShowProgress >= 100 Then
                        ShowProgress = 0
                    End If
                End If

                If MediaTools.WaitForm_PushedCancel = True Then
                    If PS2.HasExited = False Then
                        ' Killing the process closes its streams, which unblocks the worker's read
                        ' so BW2 can finish and the loop can end.
                        PS2.Kill()
                        PS2.WaitForExit()
                        BW2.CancelAsync()
                    End If
                End If

            Loop Until BW2.IsBusy = False

            If ShowWaitForm = True Then
                MediaTools.WaitForm_Hide()
            End If

            ' Line endings are normalized: CRLF becomes LF, then every LF becomes CRLF, so
            ' "a\r\nb\nc" becomes "a\r\nb\r\nc". The result is then trimmed.
            Run_PS2 = Trim(Replace(Replace(PS2_DataString, vbCrLf, vbLf), vbLf, vbCrLf))

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & " Error Running Command: """ & ArgumentsStr & """", MainModule.LogsSection.ErrorMsg)

            Try
                ' Setting the cancel flag and stopping the process ensures no wait form or child
                ' process is left behind when an error occurs. Callers get an empty string.
                MediaTools.WaitForm_PushedCancel = True

                If ShowWaitForm = True Then
                    MediaTools.WaitForm_Hide()
                End If

                If PS2.HasExited = False Then
                    PS2.Kill()
                    PS2.WaitForExit()
                    BW2.CancelAsync()
                End If

            Catch ex2 As Exception

            End Try

            Return ""

        End Try

    End Function


#End Region


End Class
