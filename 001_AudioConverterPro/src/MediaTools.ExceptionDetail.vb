Partial Module MediaTools

    ''' <summary>
    ''' Device type of the presets made for media players (PRESET_DEVICE_TYPE).
    ''' </summary>
    Public Const GUID_DEVICE_Player As String = "Phone"

    Public Function GetExceptionDetail(ex As Exception) As String
        Return ex.GetType().Name & ": " & ex.Message & " " & ex.StackTrace
    End Function

End Module
