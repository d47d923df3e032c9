' Handles the recorder form's wave-editor selection and playback controls. One click handler
' routes the edit buttons to WaveEdit, silence removal or an amplify dialog, and WaveEditorPlayer
' stops playback or plays either the selection or the whole audio. UpdateSelectionView and
' Reset_SelectionView fill the selection start, end and playback-position labels from
' WaveEditor_Current's DisplayWaveformAnalyzer, with a label format that depends on whether the
' audio length is under 3600000. Clicking a time label swaps it for an edit box at the same
' position. Enter turns the typed time into a new selection, and losing focus hides the box and
' shows both labels again.
Option Explicit On

Imports AudioConverterPro.Functions
Imports AudioConverterPro.MediaTools
Imports AudioConverterPro.MainModule
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Conversion
Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.Strings
Imports System.ComponentModel
Imports System.Threading.Thread

Partial Public Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

#Region "Wave Editor"

#Region "Wave Editor"

#End Region

#End Region

#Region "Wave Editor"

#Region "Wave Editor"
#Region "Tab1"

    ''' <summary>
    ''' One handler serves all eight edit buttons and picks the action by comparing the late-bound
    ''' sender.Name against each button name, so renaming a button in the designer silently makes
    ''' its click do nothing.
    ''' </summary>
    Private Sub Button_Wave_Edit_Click(sender As Object, e As EventArgs) Handles Button_Delete.Click, Button_SelectAll.Click, Button_RemoveSelection.Click, Button_Copy.Click, Button_Paste.Click, Button_RemoveSilence.Click, Button_Undo.Click, Button_Amplify.Click
        Try
            ' sender is typed Object, so .Name is resolved at run time; a sender without a Name
            ' property throws and lands in the Catch below.
            Dim CurrentButton = sender.Name
            If CurrentButton = "Button_Delete" Then
                WaveEdit(EditType.edit_DeleteSelection)
            ElseIf CurrentButton = "Button_SelectAll" Then
                WaveEdit(EditType.edit_SelectAll)
            ElseIf CurrentButton = "Button_RemoveSelection" Then
                WaveEdit(EditType.edit_DeSelect)
            ElseIf CurrentButton = "Button_Copy" Then
                WaveEdit(EditType.edit_Copy)
            ElseIf CurrentButton = "Button_Paste" Then
                WaveEdit(EditType.edit_PasteInsert)
            ElseIf CurrentButton = "Button_RemoveSilence" Then
                RemoveSilence()
            ElseIf CurrentButton = "Button_Undo" Then
                WaveEdit(EditType.edit_Undo)
            ElseIf CurrentButton = "Button_Amplify" Then
                Dim TempForm As New FrmAmplify
                ' A cancelled dialog is disposed here because the later Dispose calls are never
                ' reached on this path.
                If ShowForm(TempForm, Me) = DialogResult.Cancel Then
                    TempForm.Dispose()
                    Exit Sub
                End If

                ' An amplify value of 0 is treated as "no change", and nothing is applied.
                If TempForm.fx_amplify_all_channel = 0 Then
                    TempForm.Dispose()
                    Exit Sub
                End If
                Dim b As Boolean = False
                Dim StartSampleIndex As Integer = 0
                Dim StopSampleIndex As Integer = 0
                ' b reports whether a selection exists, but amplify ignores it and uses the
                ' returned indexes as they are.
                GetSelectionIndexes(WaveEditor_Current.DisplayWaveformAnalyzer, b, StartSampleIndex, StopSampleIndex)
                ' A stop index of 0 is not passed through; it is sent as -1 instead, so with no
                ' selection (0, 0) the call becomes (0, -1).
                If StopSampleIndex = 0 Then StopSampleIndex = -1
                ' The 255 and 1 arguments are fixed here, and only the all-channel value comes
                ' from the dialog.
                AmplifieProzessingSample(WaveEditor_Current.Effects, StartSampleIndex, StopSampleIndex, 255, TempForm.fx_amplify_all_channel, 1)
                TempForm.Dispose()
            End If
        Catch ex As Exception
            ' The failing button's name is appended so the log shows which action threw.
            LogsForm_Add(GetExceptionMsg(ex) + " " + sender.Name, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Button_Open_Recording_ControlPanel_Click(sender As Object, e As EventArgs) Handles Button_Open_Recording_ControlPanel.Click
        OpenMicrophoneSettings(AudioRecorder.CoreAudioDevices, "")
    End Sub

    ''' <summary>
    ''' Stop is accepted even while playing, but Play is ignored if playback is already running, and
    ''' nothing happens when the loaded audio has length 0.
    ''' </summary>
    Private Sub WaveEditorPlayer(_playerfunction As PlayType, Optional OnOff As Boolean = False)

        'Is Player running
        Try
            ' Only Stop runs while playback is active; nothing runs when no audio is loaded.
            If (_playerfunction = PlayType.StopPlaying Or Not IsPlaying(WaveEditor_Current)) And GetAudioLength(WaveEditor_Current) > 0 Then

                Select Case _playerfunction
                    ' Stop is matched by the literal 0, while Play is matched by its enum member.
                    Case 0
                        StopPlayback(WaveEditor_Current)
                    Case PlayType.Play
                        Dim b As Boolean = False
                        Dim StartSampleIndex As Integer = 0
                        Dim StopSampleIndex As Integer = 0
                        GetSelectionIndexes(WaveEditor_Current.DisplayWaveformAnalyzer, b, StartSampleIndex, StopSampleIndex)

                        ' With a selection the range is played from its start to its stop index;
                        ' without one the whole audio plays.
                        If b Then
                            Play(WaveEditor_Current, StartSampleIndex, StopSampleIndex)
                        Else
                            Play(WaveEditor_Current)
                        End If
                End Select
            End If
        Catch ex As Exception
            LogsForm_Add(GetExceptionMsg(ex) + " " + _playerfunction.ToString, LogsSection.ErrorMsg)
        End Try

    End Sub

    ''' <summary>
    ''' All three labels are first set to the zero value. When idle and the audio is shorter than
    ''' 3600000, the selection labels are then overwritten with the short format, so that format
    ''' matches the edit placeholder for the same lengths.
    ''' </summary>
    Private Sub Reset_SelectionView()
        'bei 0 lassen weil ohne Aussagekraft
        SetText(Label_SelectionStart, TimeZeroValue)
        SetText(Label_SelectionEnd, TimeZeroValue)
        SetText(Label_PlaybackPosition, TimeZeroValue)
        ' While playing, the zero values set above are kept.
        If Not IsPlaying(WaveEditor_Current) Then
            If GetAudioLength(WaveEditor_Current) < 3600000 Then
                SetText(Label_SelectionStart, TimeShortValue)
                SetText(Label_SelectionEnd, TimeShortValue)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the current selection and playback position and writes them to the three labels. Empty
    ''' audio falls back to Reset_SelectionView.
    ''' </summary>
    Private Sub UpdateSelectionView()
        Try
            If GetAudioLength(WaveEditor_Current) > 0 Then
                ' Because this is fixed at True, a missing selection shows the zero value, and the
                ' playback position is formatted with the same flag.
                Dim styleStopAdd As Boolean = True
                Dim StartSampleIndex As Integer = 0
                Dim StopSampleIndex As Integer = 0
                Dim b As Boolean = False
                'Get Selection
                GetSelectionIndexes(WaveEditor_Current.DisplayWaveformAnalyzer, b, StartSampleIndex, StopSampleIndex)

                If b Then
                    SetText(Label_SelectionStart, FormatTimeString(WaveEditor_Current, StartSampleIndex, styleStopAdd, True))

                    SetText(Label_SelectionEnd, FormatTimeString(WaveEditor_Current, StopSampleIndex, styleStopAdd, True))
                ElseIf styleStopAdd Then
                    SetText(Label_SelectionStart, TimeZeroValue)
                    SetText(Label_SelectionEnd, TimeZeroValue)
                Else
                    SetText(Label_SelectionStart, TimeShortValue)
                    SetText(Label_SelectionEnd, TimeShortValue)
                End If
                ' The playback position is refreshed whether or not a selection exists.
                SetText(Label_PlaybackPosition, FormatTimeString(WaveEditor_Current, GetCurrentPositionIndex(WaveEditor_Current), styleStopAdd, True))
            Else
                Reset_SelectionView()
            End If
        Catch ex As Exception
            LogsForm_Add(GetExceptionMsg(ex) + " " + NameOf(UpdateSelectionView), LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Editing is allowed only while not playing. The label is hidden and an edit box is shown in
    ''' its place. Edit_Time_LostFocus restores both labels.
    ''' </summary>
    Private Sub Label_Time_Click(sender As Object, e As EventArgs) Handles Label_SelectionStart.Click, Label_SelectionEnd.Click
        If Not IsPlaying(WaveEditor_Current) Then

            Dim randomString As String = ""

            ' Audio of 3600000 or more gets the long placeholder and shorter audio gets the medium
            ' one, so the typed format should match what ConvertTimetoMillisecond parses.
            If GetAudioLength(WaveEditor_Current) >= 3600000 Then
                randomString = LongTimeValue
            Else
                randomString = MediumTimeValue
            End If

            ' Get the text of the tag
            Dim Tag = sender.Name
            If Tag = "Label_SelectionStart" Then
                SetTextQuery(Edit_SelectionStart, randomString)
                ' The edit box takes the label's location so it appears to replace it in place.
                SetLocation(Edit_SelectionStart, GetLocation(Label_SelectionStart))
                SetVisible(Edit_SelectionStart, True)
                SetBringToFront(Edit_SelectionStart)
                SelectQuery(Edit_SelectionStart)
            ElseIf Tag = "Label_SelectionEnd" Then
                SetTextQuery(Edit_SelectionEnd, randomString)
                SetLocation(Edit_SelectionEnd, GetLocation(Label_SelectionEnd))
                SetVisible(Edit_SelectionEnd, True)
                SetBringToFront(Edit_SelectionEnd)
                SelectQuery(Edit_SelectionEnd)
            End If
            ' The label stays hidden until the edit box loses focus.
            sender.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Inverts the label colours on hover to show it is clickable.
    ''' </summary>
    Private Sub Label_Time_MouseEnter(sender As Object, e As EventArgs) Handles Label_SelectionStart.MouseEnter, Label_SelectionEnd.MouseEnter
        sender.BackColor = Color.Black
        sender.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Restores the skin colours rather than the colours in place before the hover.
    ''' </summary>
    Private Sub Label_Time_MouseLeave(sender As Object, e As EventArgs) Handles Label_SelectionStart.MouseLeave, Label_SelectionEnd.MouseLeave
        sender.ForeColor = SkinColors.Color_ButtonText
        sender.BackColor = SkinColors.Color_FileList_BackColor
    End Sub

    ''' <summary>
    ''' Shows both labels again, not only the one that was edited, since only one edit box is open
    ''' at a time.
    ''' </summary>
    Private Sub Edit_Time_LostFocus(sender As Object, e As EventArgs) Handles Edit_SelectionStart.LostFocus, Edit_SelectionEnd.LostFocus
        sender.Visible = False
        SetVisible(Label_SelectionStart, True)
        SetVisible(Label_SelectionEnd, True)
    End Sub

    ''' <summary>
    ''' Only Enter commits. Other keys fall through to normal text editing, and leaving the box
    ''' without Enter discards the input.
    ''' </summary>
    Private Sub Edit_Time_KeyDown(sender As Object, e As KeyEventArgs) Handles Edit_SelectionStart.KeyDown, Edit_SelectionEnd.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim AudioLength As Long
            Dim ViewStartIndex As Integer = 0
            Dim ViewStopIndex As Integer = 0
            GetDisplayRange(WaveEditor_Current.DisplayWaveformAnalyzer, ViewStartIndex, ViewStopIndex)
            Dim StartSampleIndex As Integer = 0
            Dim StopSampleIndex As Integer = 0
            Dim b As Boolean = False
            ' The current selection is read before the change so the untouched end can be kept.
            GetSelectionIndexes(WaveEditor_Current.DisplayWaveformAnalyzer, b, StartSampleIndex, StopSampleIndex)

            ' An unparsable or empty entry is treated like 0 by the branches below when it
            ' converts to 0.
            AudioLength = ConvertTimetoMillisecond(sender.Text)

            ' Hiding the box moves focus away, which fires Edit_Time_LostFocus and brings the
            ' labels back.
            sender.Visible = False

            Dim CurrentButton = sender.Name

            ' A start of 0, or one at or past the audio length, collapses the selection to (0, 0).
            If CurrentButton = "Edit_SelectionStart" Then
                'Input =0 Then
                If AudioLength = 0 Or AudioLength >= GetAudioLength(WaveEditor_Current) Then
                    DisplaySelect(WaveEditor_Current.DisplayWaveformAnalyzer, True, 0, 0)
                    Exit Sub
                Else

                    ' A start at or past the current stop becomes a zero-width selection. For
                    ' example, with a selection of 2000–8000, entering 9000 gives 9000–9000, while
                    ' entering 5000 takes the next branch and gives 5000–8000.
                    If AudioLength >= StopSampleIndex Then
                        DisplaySelect(WaveEditor_Current.DisplayWaveformAnalyzer, True, CInt(AudioLength), CInt(AudioLength))
                        Exit Sub

                    Else
                        DisplaySelect(WaveEditor_Current.DisplayWaveformAnalyzer, True, CInt(AudioLength), StopSampleIndex)
                        Exit Sub

                    End If
                End If


            ElseIf CurrentButton = "Edit_SelectionEnd" Then
                ' For the end box, an invalid value re-applies the existing selection unchanged
                ' instead of clearing it.
                If AudioLength = 0 Or AudioLength >= GetAudioLength(WaveEditor_Current) Then
                    DisplaySelect(WaveEditor_Current.DisplayWaveformAnalyzer, True, StartSampleIndex, StopSampleIndex)
                    Exit Sub

                Else

                    ' The end is not checked against the start, so a value below the start is
                    ' passed on as it is.
                    DisplaySelect(WaveEditor_Current.DisplayWaveformAnalyzer, True, StartSampleIndex, CInt(AudioLength))
                    Exit Sub
                End If

            ElseIf CurrentButton = "Edit_SelectionLength" Then
                ' A length entry of 0 or at least the audio length clears the selection to (0, 0).
                ' Otherwise the selection runs from the current start for the typed length, so a
                ' start of 1000 with 500 entered gives 1000–1500.
                If AudioLength = 0 Or AudioLength >= GetAudioLength(WaveEditor_Current) Then
                    DisplaySelect(WaveEditor_Current.DisplayWaveformAnalyzer, True, 0, 0)
                    Exit Sub

                Else

                    DisplaySelect(WaveEditor_Current.DisplayWaveformAnalyzer, True, StartSampleIndex, CInt(StartSampleIndex + AudioLength))
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the save-as path through SaveFile, passing True as its second argument.
    ''' </summary>
    Private Sub Button_Save_Click(sender As Object, e As EventArgs) Handles Button_Save.Click
        SaveFile(SaveType.SaveAs, True)
    End Sub
#End Region
#End Region

#End Region

End Class
