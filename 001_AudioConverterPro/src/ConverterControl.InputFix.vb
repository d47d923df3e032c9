' Resets the start-time value of an audio or video input description to zero when that value looks
' unusable, using MediaTools to read and write it. The function returns a rewritten string in
' those cases and otherwise hands back the input as given.
Imports BurnAudioLib
Imports AudioConverterPro.My.Resources


Partial Public Class ConverterControl
    Inherits EventArgs
    Implements IDisposable

#Region "   Declare Variables and Constants  =============================================================="

    '   Public Properties  --------------------------------------------------------------------------------

    '   Input Variables  -----------------------------------------------------------------------------------

#End Region

#Region "   Set_Get_ConverterControl_Properties  =========================================================="

#End Region

#Region "   Converter_Fix_FilesWithIssues    =============================================================="

#End Region

#Region "    Edit_...  ======================================================================================"

#End Region

#Region "   UnUsed   ======================================================================================="
    Private Function Fix_InputFileDataIssue(ByVal InputFileData As String,
                                            ByVal InputType As InputTypeName) As String
        ' Any exception, such as CDbl failing on a non-numeric value, returns the input unchanged.
        Try
            Dim TempString As String = InputFileData
            Select Case InputType
                Case InputTypeName.IsAudio, InputTypeName.IsVideo
                    ' Both values are compared as doubles; for example, start "12.5" against
                    ' length "10.0" gives 12.5 > 10.0, so start becomes "0.000000".
                    If CDbl(MediaTools.GetMediaInfo(InputFileData, MediaTools.MediaInfoType.START_TIME, "")) >
                            CDbl(MediaTools.GetMediaInfo(InputFileData, MediaTools.MediaInfoType.LENGTH, "")) Then
                        TempString = MediaTools.SetMediaInfo(InputFileData, MediaTools.MediaInfoType.START_TIME,
                                                             "0.000000")
                    End If
                    ' Matches a start-time value that is exactly two double-quote characters, a
                    ' quoted empty value.
                    If MediaTools.GetMediaInfo(InputFileData, MediaTools.MediaInfoType.START_TIME, "") = Chr(34) & Chr(34) Then
                        TempString = MediaTools.SetMediaInfo(InputFileData, MediaTools.MediaInfoType.START_TIME,
                                                             "0.000000")
                    End If
                    Return TempString
            End Select
            ' Input types other than audio and video come here unchanged.
            Return InputFileData
        Catch ex As Exception
            Return InputFileData
        End Try
    End Function

#End Region
End Class
