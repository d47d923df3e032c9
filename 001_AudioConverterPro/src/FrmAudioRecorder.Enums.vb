' Declares the recorder form's nested enumerations for playback state, save scope and edit
' commands; the edit values are numbered explicitly and leave gaps.
Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form


    Public Enum PlayType
        StopPlaying
        Play
        Pause
    End Enum


    Public Enum SaveType
        SaveAs
        SaveSelectionAs
    End Enum


    Public Enum EditType
        edit_None = -1

        edit_Cut = 0
        edit_Copy
        edit_PasteAppend
        ''' <summary>
        ''' Numbering skips 3, so edit_SelectAll is 5, edit_DeSelect 6 and edit_DeleteSelection 7.
        ''' </summary>
        edit_PasteInsert = 4
        edit_SelectAll
        edit_DeSelect
        edit_DeleteSelection
        ''' <summary>
        ''' Values 8, 10 and 11 go unused.
        ''' </summary>
        edit_Undo = 9
        edit_SelectCurrentViewTime = 12
    End Enum


End Class
