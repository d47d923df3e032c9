' Handles this part of the converter's cleanup and audio setup. One helper joins a user-entered
' filter list into a single argument string. Another picks an automatic audio codec by matching
' the normalized input codec name against the codec list that MediaTools reports for the output
' format. Both helpers log any exception to the error section and return an empty string, so
' callers see "" for blank input and for failure alike. Dispose releases the four held objects
' only while disposedValue is still False.
Imports System.CodeDom, System.ComponentModel, System.IO, System.Management, System.Runtime.InteropServices, System.Security.Cryptography, System.Text

Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable
#Region " =>  Var's "
    'Output_Format
    'Output_AudioChannels
    'Output_AudioSampleRate
    'Output_AudioBitrate
#End Region
#Region " =>  Enums"
    Public Enum InputTypeName
        Undefined = -1
        IsVideo = 0
        IsAudio = 1
        IsDVD = 2
        IsBluray = 3
    End Enum
    ''' <summary>
    ''' Clear Temp Part
    ''' </summary>
    Public Enum ClearTempPart
        All
        Folder
        File
        UnSuccessful
        Wipe
    End Enum
    ''' <summary>
    ''' Values start at 1, so an unassigned field of this type (0) matches neither member.
    ''' </summary>
    Public Enum ProcessReadLineMethod
        ReadLine = 1
        ReadToEnd = 2
    End Enum
#End Region
    Public Delegate Sub Converter_LogEventHandler(ByVal Log As String)
#Region " =>  Methods and Functions"
#Region " =>  P: Disposed"
    ''' <summary>
    ''' Passing disposing False, as from a finalizer, skips the four Dispose calls but still sets
    ''' the flag below.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                PS.Dispose()
                PS2.Dispose()
                BW.Dispose()
                BW2.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Called after cleanup so the runtime will not run a finalizer for an already disposed
        ' object.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#Region " =>  F: AddAudioFilter"
    ''' <summary>
    '''  Parse filter for add to 
    ''' </summary>
    Private Function AddAudioFilter(ByVal Param As String) As String
        Dim Result As String
        Try
            ' Blank or whitespace-only input returns "" before any splitting.
            If Trim(Param) = "" Then Return ""
            ' A limit of -1 keeps every piece, and CompareMethod.Text matches the separator
            ' case-insensitively.
            Dim filters As String() = Split(Param, Module1.Bg(Of String)(2494928006UI), -1, CompareMethod.Text)
            Dim list As String = ""
            For i = 0 To UBound(filters, 1)
                ' Blank pieces add nothing, and the joiner goes in only between kept pieces;
                ' pieces "a", " ", "b" give "a", joiner, "b".
                If list <> "" And Trim(filters(i)) <> "" Then list += Module1.Bg(Of String)(1890113979UI)
                list += Trim(filters(i))
            Next
            If Right(list, 1) = Module1.Bh(Of String)(3667169007UI) Then list = Left(list, Len(list) - 1)
            ' The prefix is added only when at least one piece survived.
            If list <> "" Then list = Module1.Bi(Of String)(3685436502UI) + list
            Result = list
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + Module1.Be(Of String)(120792399UI) + Param + Module1.Bg(Of String)(1321268470UI), MainModule.LogsSection.ErrorMsg)
            Result = ""
        End Try
        Return Result
    End Function
#End Region
#Region " =>  F: Get_AudioCodecName"
    ''' <summary>
    ''' Get Auto audio codec
    ''' </summary>
    Private Function Get_AudioAutoCodeName() As String
        Dim Results As String
        Try
            Dim HaveNewFormat = MediaTools.GetFormatInfo(_Output_Format, Module1.Bg(Of String)(2400420900UI))
            ' The format's codec list is uppercased, stripped of two substrings and split, so each
            ' entry is a bare uppercase name.
            Dim FFM_Info As String() = Split(Replace(Replace(UCase(MediaTools.GetFormatInfo(_Output_Format, Module1.Bf(Of String)(1763670547UI) + UCase(HaveNewFormat))), Module1.Bh(Of String)(3582387516UI), ""), Module1.Bg(Of String)(3990807897UI), ""), Module1.Bi(Of String)(175653172UI))
            Dim TitleName As String = _Input_AudioCodec
            TitleName = UCase(TitleName)
            TitleName = Replace(TitleName, Module1.Bi(Of String)(1082266587UI), "")
            TitleName = Replace(TitleName, Module1.Bg(Of String)(3990807897UI), "")
            TitleName = Replace(TitleName, Module1.Bi(Of String)(357396757UI), "")
            Dim Finded As Boolean = False
            For i = 0 To UBound(FFM_Info, 1)
                If FFM_Info(i) = TitleName Then
                    Finded = True
                    Exit For
                End If
            Next
            ' When the input codec is not in the list, the first entry is used unless it equals a
            ' fixed value, then the second. A one-entry list makes that index throw and ends in
            ' "".
            If Finded = False Then
                If FFM_Info(0) <> Module1.Bg(Of String)(427419668UI) Then
                    Results = FFM_Info(0)
                Else
                    Results = FFM_Info(1)
                End If
                Exit Try
            End If

            ' This fixed result applies only when the input codec was found and all three output
            ' settings equal specific values.
            If _Output_AudioChannels = Module1.Be(Of String)(3665249776UI) And _Output_AudioSampleRate = Module1.Bf(Of String)(2016212450UI) And _Output_AudioBitrate = Module1.Bg(Of String)(454164145UI) Then Return Module1.Bg(Of String)(2757218304UI)
            If FFM_Info(0) = Module1.Bf(Of String)(1477090715UI) Then
                Results = FFM_Info(1)
            Else
                Results = FFM_Info(0)
            End If
        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message + Module1.Bh(Of String)(1045183994UI), MainModule.LogsSection.ErrorMsg)
            Results = ""
        End Try
        Return Results
    End Function
#End Region
#End Region
End Class
