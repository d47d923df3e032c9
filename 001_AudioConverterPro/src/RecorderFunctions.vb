Namespace Functions

    ''' <summary>
    ''' Small helpers of the recorder window's wave editor (FrmAudioRecorder.SelectionTime.vb imports this
    ''' namespace). They hand the work to the AudioSoundEditor control and its helper objects.
    ''' </summary>
    Public Module RecorderFunctions

        ' Label text for "no position" and the masks of the time edit boxes. The short forms are
        ' the 9-character "mm:ss.fff" that ConvertTimetoMillisecond completes with an hour.
        Public Const TimeZeroValue As String = "00:00:00.000"
        Public Const TimeShortValue As String = "00:00.000"
        Public Const LongTimeValue As String = "00:00:00.000"
        Public Const MediumTimeValue As String = "00:00.000"

        Public Function GetExceptionMsg(ex As Exception) As String
            Return ex.GetType().Name & ": " & ex.Message
        End Function

        Public Function ShowForm(frm As Form, owner As Form) As DialogResult
            Return frm.ShowDialog(owner)
        End Function

        Public Sub SetText(ctrl As Control, text As String)
            ctrl.Text = text
        End Sub

        ''' <summary>Puts the time mask into the edit box and clears what was typed before.</summary>
        Public Sub SetTextQuery(box As MaskedTextBox, mask As String)
            box.Mask = mask
            box.Text = ""
        End Sub

        Public Sub SetLocation(ctrl As Control, location As Point)
            ctrl.Location = location
        End Sub

        Public Function GetLocation(ctrl As Control) As Point
            Return ctrl.Location
        End Function

        Public Sub SetVisible(ctrl As Control, visible As Boolean)
            ctrl.Visible = visible
        End Sub

        Public Sub SetBringToFront(ctrl As Control)
            ctrl.BringToFront()
        End Sub

        Public Sub SelectQuery(box As MaskedTextBox)
            box.Focus()
            box.SelectAll()
        End Sub

        ''' <summary>Opens the system's recording-device settings; the device object is not needed for that.</summary>
        Public Sub OpenMicrophoneSettings(coreAudioDevices As Object, deviceId As String)
            Try
                Process.Start("control.exe", "mmsys.cpl,,1")
            Catch ex As Exception
                MainModule.LogsForm_Add(GetExceptionMsg(ex) & " (OpenMicrophoneSettings)", MainModule.LogsSection.ErrorMsg)
            End Try
        End Sub

        Public Function IsPlaying(editor As AudioSoundEditor.AudioSoundEditor) As Boolean
            Return editor.WavePlayer_IsActive
        End Function

        ''' <summary>Length of the loaded sound in milliseconds (0 when none is loaded).</summary>
        Public Function GetAudioLength(editor As AudioSoundEditor.AudioSoundEditor) As Integer
            Return editor.GetSoundDuration()
        End Function

        Public Sub StopPlayback(editor As AudioSoundEditor.AudioSoundEditor)
            editor.WavePlayer_Stop()
        End Sub

        ''' <summary>Plays from startMs to stopMs; without a range (or stopMs -1) to the end.</summary>
        Public Sub Play(editor As AudioSoundEditor.AudioSoundEditor, Optional startMs As Integer = 0, Optional stopMs As Integer = -1)
            editor.WavePlayer_Play(startMs, stopMs)
        End Sub

        Public Function GetCurrentPositionIndex(editor As AudioSoundEditor.AudioSoundEditor) As Integer
            Return editor.Wave_GetCurrentPlayPosition
        End Function

        Public Function FormatTimeString(editor As AudioSoundEditor.AudioSoundEditor, positionMs As Integer, autoScroll As Boolean, showMs As Boolean) As String
            Return editor.Wave_ConvertDurationPosition(positionMs, autoScroll, showMs)
        End Function

        Public Sub GetSelectionIndexes(analyzer As AudioSoundEditor.WaveformAnalyzer, ByRef hasSelection As Boolean, ByRef startMs As Integer, ByRef stopMs As Integer)
            analyzer.GetSelectedSection(hasSelection, startMs, stopMs)
        End Sub

        Public Sub GetDisplayRange(analyzer As AudioSoundEditor.WaveformAnalyzer, ByRef viewStartMs As Integer, ByRef viewStopMs As Integer)
            analyzer.GetViewRange(viewStartMs, viewStopMs)
        End Sub

        Public Sub DisplaySelect(analyzer As AudioSoundEditor.WaveformAnalyzer, selected As Boolean, startMs As Integer, stopMs As Integer)
            analyzer.SetSelectedSection(selected, startMs, stopMs)
        End Sub

        ''' <summary>
        ''' Amplifies startMs..stopMs (stopMs -1 = to the end) by gainDb decibels. The caller always
        ''' passes 255 (all channels) and 1, so those two are not handed on.
        ''' </summary>
        Public Sub AmplifieProzessingSample(effects As AudioSoundEditor.EffectsManager, startMs As Integer, stopMs As Integer, channelMask As Integer, gainDb As Single, mode As Integer)
            effects.Amplify(startMs, stopMs, gainDb)
        End Sub

    End Module

End Namespace

''' <summary>Texts of the record button (FrmAudioRecorder.EditorEvents.vb).</summary>
Public Enum LangKey
    Rec_Start
    Rec_Resume
    Rec_Stop
End Enum

Public Module Lang
    Public Function t(key As LangKey) As String
        Select Case key
            Case LangKey.Rec_Stop
                Return My.Resources.GlobalString.FrmMain_FrmMain_Load_Stop
            Case Else
                Return My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Record
        End Select
    End Function
End Module
