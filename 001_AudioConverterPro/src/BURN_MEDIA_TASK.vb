''' <summary>
''' Labels two media-burn stages as integer codes: preparing is 0, writing is 1.
''' </summary>
Public Enum BURN_MEDIA_TASK As Integer
    BURN_MEDIA_TASK_PREPARING = 0
    BURN_MEDIA_TASK_WRITING = 1
End Enum
