' Turns a width and height into a rounded decimal ratio or a named ratio such as "16:9", and turns
' a size string with an optional "KiB" suffix into a whole number; each function logs its inputs
' with the exception message and returns a fallback string when an exception is caught.
Imports Microsoft.VisualBasic.FileIO

Partial Module MediaTools

#Region "Media Tools"

    Public Enum AspectShow
        ModernNo
        ModernYes
        Minimal
    End Enum

    Public Function CalculateAspectRatio(Width As Integer, Height As Integer, ShowType As AspectShow) As String
        Try
            ' The implicit string conversion follows the current culture, so the decimal separator
            ' may differ from the invariant form used below.
            Dim AspectRounded As String = Math.Round(Width / Height, 2)
            Dim AspectRatio As String = ""

            ' Invariant culture keeps a period separator so the cases can match; 1920x1080 gives
            ' 1.777…, which becomes "1.78" and maps to "16:9", while unlisted ratios leave
            ' AspectRatio empty.
            Select Case Math.Round(Width / Height, 2).ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "1.5", "1.52" : AspectRatio = "3:2"
                Case "1.33" : AspectRatio = "4:3"
                Case "1.25" : AspectRatio = "5:4"
                Case "1.78" : AspectRatio = "16:9"
                Case "1.6" : AspectRatio = "16:10"
                Case "2.33" : AspectRatio = "21:9"
                Case "2.4" : AspectRatio = "24:10"
                Case "2.61" : AspectRatio = "47:18"
                Case "2.76" : AspectRatio = "69:25"
            End Select

            ' ModernYes and Minimal both return the named ratio.
            If ShowType = AspectShow.ModernNo Then
                Return AspectRounded
            Else
                Return AspectRatio
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & " (Cannot calculate aspect ratio for Width[" & Width.ToString & "], Height[" & Height.ToString & "], Mode[" & ShowType.ToString & "])", LogsSection.ErrorMsg)
            Return "0:0"
        End Try
    End Function

    Public Function BytesConvert(value As String) As String
        Try
            Dim kbSize As Double = 0

            ' The check is case-sensitive, so other suffixes reach CDbl unchanged.
            If value.EndsWith("KiB") Then
                value = Replace(value, "KiB", "")
            End If
            kbSize = CDbl(value)
            ' The "0" format rounds to a whole number, so "1536.6KiB" returns "1537".
            Return kbSize.ToString("0")

        Catch ex As Exception
            LogsForm_Add(ex.Message & " (Cannot convert bytes from value [" & value.ToString & "])", LogsSection.ErrorMsg)
            ' The integer 0 is returned as the string "0".
            Return 0
        End Try
    End Function

#End Region

End Module
