' Runs an external encoder process and tracks it from a BackgroundWorker. The worker reads the
' process's output line by line, reports a percent figure, and appends each non-blank line to
' _ProcessResult after the stored parameters. The public properties hold the input, edit and
' output settings, while an indexed property keeps per-file results in one tagged string.
' BW_DoWork expects PS to be started with its output redirected and ProcessFileName to be set
' before the worker runs.
Imports System.ComponentModel
Imports System.Management

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

    Public Event Converter_Progress As EventHandler
    Public Event Converter_Completed As EventHandler
    Public Event Converter_Log As Converter_LogEventHandler

    Private BW As BackgroundWorker
    Private BW2 As BackgroundWorker
    Private PS, PS2 As Process

    Private disposedValue As Boolean


#Region "Properties"

    Public Property Edit_Audio_Selected As String = ""
    Public Property Edit_Audio_Channels As String = ""
    Public Property Edit_Audio_Volume As Integer = 0
    Public Property Edit_Audio_Add As String = ""
    Public Property Edit_AudioEqualizer As String = ""
    Public Property Edit_Trim_Duration As Double = -1
    Public Property Edit_Trim_Start As Double = -1

    Public Property Input_AudioBitrate As String = ""
    Public Property Input_AudioSampleRate As String = ""
    Public Property Input_AudioChannels As String = ""
    Public Property Input_AudioCodec As String = ""
    Public Property Input_Length As Double = 0.0
    Public Property Input_DiscTitle As Integer = 1
    Public Property Input_FormatType As InputTypeName = InputTypeName.Undefined
    Public Property Input_FileName As String = ""

    Public Property Output_DestFolder As String = ""
    Public Property Output_DVD_Title As String = ""
    Public Property Output_Merge As Boolean = False
    Public Property Output_AudioBitSize As Integer = 0
    Public Property Output_AudioBitrate As Integer = 0
    Public Property Output_AudioSampleRate As String = ""
    Public Property Output_AudioChannels As String = ""
    Public Property Output_AudioCodec As String = ""
    Public Property Output_FileNameAutoRename As Boolean = True
    Public Property Output_FormatTitle As String = ""
    Public Property Output_FormatType As String = ""
    Public Property Output_Format As String = ""
    Public Property Output_FileName As String = ""

    ''' <summary>
    ''' The value is always stored, but it is applied to PS only while BW is busy; any exception is
    ''' ignored, for example when the process has already exited.
    ''' </summary>
    Public Property ProcessPriority As ProcessPriorityClass
        Get
            Return _ProcessPriority
        End Get
        Set(value As ProcessPriorityClass)
            _ProcessPriority = value
            Try
                If BW.IsBusy Then
                    PS.PriorityClass = value
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property
    Public Property ProcessFileName As String
    Public Property Paused As Boolean
        Get
            Return _ConverterPaused
        End Get
        Set(value As Boolean)
            _ConverterPaused = value
        End Set
    End Property
    Public Property ErrorResult As String
        Get
            Return _ProcessErrorMessage
        End Get
        Set(value As String)
            _ProcessErrorMessage = value
        End Set
    End Property

    Public Property ConvertPassTotal As Integer
        Get
            Return _ConvertPassTotal
        End Get
        Set(value As Integer)
            ' A value of -1 is stored as 1, so reading the total back gives one pass.
            If value = -1 Then
                _ConvertPassTotal = 1
            Else
                _ConvertPassTotal = value
            End If
        End Set
    End Property
    Public Property ConvertPassCurrent As Integer = 0

    ''' <summary>
    ''' The getter splits the list into lines and returns the last line containing the uppercase tag
    ''' followed by the index, with that prefix removed. It returns an empty string when nothing
    ''' matches.
    ''' </summary>
    Default Public Property ConvertedFileInfoList(ByVal FileIndex As Long, ByVal TagInfo As String) As String
        Get
            Dim Result As String = ""
            Dim Lines() As String = Split(_ConvertedFileInfoList, "")
            For Each Line As String In Lines
                If Line.Contains(UCase(TagInfo) & "" & FileIndex.ToString() & "") Then
                    Result = Line.Replace(UCase(TagInfo) & "" & FileIndex.ToString() & "", "")
                End If
            Next
            Return Result
        End Get
        Set(value As String)
            Dim Index As Long
            If value = "" Then
                _ConvertedFileInfoList = ""
            ElseIf ConvertPassCurrent = ConvertPassTotal Then
                ' The slot comes from the lowest free index for this tag, found by scanning from 0
                ' to 32768, rather than from FileIndex. If entries 0 and 1 already exist for the
                ' tag, the new value is written at 2.
                Index = 0
                For i As Integer = 0 To 32768
                    If Not InStr(_ConvertedFileInfoList, TagInfo & "" & i.ToString() & "") > 0 Then
                        Index = i
                        Exit For
                    End If
                Next
                _ConvertedFileInfoList = _ConvertedFileInfoList & TagInfo & "" & Index.ToString() & "" & value & ""
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Works like the indexed getter but matches the tag alone. The last matching line wins, and
    ''' any exception yields an empty string.
    ''' </summary>
    Private Function GetTagInfo(ByVal Data As String, ByVal TagInfo As String) As String
        Dim Result As String = ""
        Try
            Dim Lines() As String = Split(Data, "")
            For Each Line As String In Lines
                If Line.Contains(UCase(TagInfo) & "") Then
                    Result = Line.Replace(UCase(TagInfo) & "", "")
                End If
            Next
        Catch ex As Exception
            Result = ""
        End Try
        Return Result
    End Function

    Private Sub BW_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Try
            _ProcessErrorMessage = ""
            _ProcessResult = ""
            _ProcessResult = _ProcessParameters & ""
            ' Each iteration checks for cancellation first. While paused, nothing is read and Data
            ' stays empty, so the loop keeps cycling without consuming output until PS exits or
            ' the work is cancelled.
            Do
                If BW.CancellationPending Then
                    e.Cancel = True
                    Exit Do
                End If
                Dim Data As String = ""
                If Not _ConverterPaused Then
                    Try
                        ' The stream read depends on the tool: standard output for either MEncoder
                        ' name, and standard error for FFmpeg. A failed read or percent parse
                        ' reports 0 rather than ending the loop.
                        Select Case ProcessFileName
                            Case MEncoder, MEncoderBD
                                Data = PS.StandardOutput.ReadLine()
                                BW.ReportProgress(GetProcessPercent(Data))
                            Case FFmpeg
                                Data = PS.StandardError.ReadLine()
                                BW.ReportProgress(GetProcessPercent(Data))
                        End Select
                    Catch ex As Exception
                        BW.ReportProgress(0)
                    End Try
                End If
                If Trim(Data) <> "" Then
                    _ProcessResult = _ProcessResult & Data & ""
                End If
            Loop Until PS.HasExited
            ' Output still buffered when the process exits is drained here. It is split on any
            ' line ending, and blank pieces are dropped, so the accumulated result matches the
            ' per-line format used in the loop.
            If Not e.Cancel Then
                Dim Rest As String = ""
                Select Case ProcessFileName
                    Case MEncoder, MEncoderBD
                        Rest = PS.StandardOutput.ReadToEnd()
                    Case FFmpeg
                        Rest = PS.StandardError.ReadToEnd()
                End Select
                For Each RestLine As String In Rest.Split(New String() {vbCrLf, vbCr, vbLf}, StringSplitOptions.None)
                    If Trim(RestLine) <> "" Then
                        _ProcessResult = _ProcessResult & RestLine & ""
                    End If
                Next
            End If
            ' A non-zero exit code marks the work as cancelled, so the worker's completion reports
            ' Cancelled even when the loop finished normally.
            If PS.ExitCode <> 0 Then
                e.Cancel = True
            End If
        Catch ex As Exception
            ' Any failure, including reading ExitCode from a process that was never started, is
            ' logged under the error section together with the process name.
            MainModule.LogsForm_Add(ex.Message & "" & ProcessFileName & "", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
