' Runs both equalizer preset buttons of the edit form from one click handler, which branches on
' the clicked control's name. Removing deletes the AudioEQ row at the combo box's selected index,
' so combo items and table rows are expected to share the same order. Adding copies the ten
' equalizer track bar values into a new row. Both branches then write the whole AudioEQ table to
' the user preset file through SavePreset, and any exception is logged with the button's name
' instead of being raised.
Partial Public Class FrmEdit
    Inherits System.Windows.Forms.Form

    Private Sub Button_RemoveEQPreset_Click(sender As Object, e As EventArgs) Handles Button_RemoveEQPreset.Click, Button_AddEQPreset.Click
        Try


            ' Both branches save to the same file: roaming AppData, then company name, product
            ' name, preset folder and user preset file name.
            Dim __UserPreset_File_Path As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.Settings.Preset_Folder_Name & "\" & My.Settings.Equalizer_User_Preset_Name

            ' sender is typed Object, so Name is resolved at run time and compared with each
            ' button's name to pick the branch.
            Select Case sender.Name
                Case Button_RemoveEQPreset.Name

                    ' Button2 (No) is the default, so pressing Enter does not delete the preset.
                    If MessageBox.Show(My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_AreYouSureYouWantToDelete & " " & ComboBox_EQ_Preset.Text & "?", My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Delete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then


                        Dim N_Delete As Integer = ComboBox_EQ_Preset.SelectedIndex


                        ' The row index comes straight from the combo box selection, relying on
                        ' both lists sharing one order.
                        DataSet.Tables("AudioEQ").Rows(N_Delete).Delete()

                        SavePreset(DataSet, "AudioEQ", "", __UserPreset_File_Path)
                        UpdateEQ_Volumes(ComboBox_EQ_Preset.SelectedIndex, "")

                    End If

                Case Button_AddEQPreset.Name
                    Dim _V_BassN, _V_Bass_Low, _V_Bass_Middle, _V_Bass_High, _V_Mid_Low, _V_MidN, _V_Mid_High, _V_Treble_Low, _V_Treble_Middle, _V_Treble_High As String 'Variable Value On TrackBar
                    Dim _V_N As Integer

                    Dim Dr_Tbl As DataRow

                    Dim _s As FrmNewPreset = New FrmNewPreset
                    Dim Text_Name As String
                    ' Cancelling the name dialog skips the rest, so nothing is added or saved.
                    If _s.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        Text_Name = _s.TextBox_Name.Text

                        ' Track bars 1 to 10 map in order from BassN to Treble_High; each value is
                        ' stored as text.
                        _V_N = TrackBar_EQ_1.Value
                        _V_BassN = _V_N.ToString
                        _V_N = TrackBar_EQ_2.Value
                        _V_Bass_Low = _V_N.ToString
                        _V_N = TrackBar_EQ_3.Value
                        _V_Bass_Middle = _V_N.ToString
                        _V_N = TrackBar_EQ_4.Value
                        _V_Bass_High = _V_N.ToString
                        _V_N = TrackBar_EQ_5.Value
                        _V_Mid_Low = _V_N.ToString
                        _V_N = TrackBar_EQ_6.Value
                        _V_MidN = _V_N.ToString
                        _V_N = TrackBar_EQ_7.Value
                        _V_Mid_High = _V_N.ToString
                        _V_N = TrackBar_EQ_8.Value
                        _V_Treble_Low = _V_N.ToString
                        _V_N = TrackBar_EQ_9.Value
                        _V_Treble_Middle = _V_N.ToString
                        _V_N = TrackBar_EQ_10.Value
                        _V_Treble_High = _V_N.ToString

                        ' FindStringExact searches from item 0 and ignores case, so "flat" matches
                        ' "Flat"; it returns -1 when the name is new.
                        Dim N_Preset As Integer = ComboBox_EQ_Preset.FindStringExact(Text_Name, 0)
                        If N_Preset <> -1 Then
                            ' The Flat preset can't be replaced: the user only gets a notice, and
                            ' the sub exits before anything is saved.
                            If DataSet.Tables("AudioEQ").Rows(N_Preset)("Preset_Name") <> "Flat" Then
                                If MessageBox.Show(My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_ThePreset & Text_Name & My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_AlreadyExistsReplaceIt, My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_Confirmation, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                                    ' Replacing deletes the old row and then appends a new one, so
                                    ' the replaced preset moves to the end of the list.
                                    DataSet.Tables("AudioEQ").Rows(N_Preset).Delete()
                                Else
                                    Exit Sub
                                End If
                            Else
                                MessageBox.Show(My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_ThePreset & Text_Name & My.Resources.GlobalString.FrmEditVideo_Button_RemoveEQPreset_Click_AlreadyExists, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If

                        Dr_Tbl = DataSet.Tables("AudioEQ").NewRow

                        Dr_Tbl.Item("BassN") = _V_BassN
                        Dr_Tbl.Item("Bass_Low") = _V_Bass_Low
                        Dr_Tbl.Item("Bass_Middle") = _V_Bass_Middle
                        Dr_Tbl.Item("Bass_High") = _V_Bass_High
                        Dr_Tbl.Item("Mid_Low") = _V_Mid_Low
                        Dr_Tbl.Item("MidN") = _V_MidN
                        Dr_Tbl.Item("Mid_High") = _V_Mid_High
                        Dr_Tbl.Item("Treble_Low") = _V_Treble_Low
                        Dr_Tbl.Item("Treble_Middle") = _V_Treble_Middle
                        Dr_Tbl.Item("Treble_High") = _V_Treble_High
                        Dr_Tbl.Item("Preset_Name") = Text_Name
                        ' Marks the row as a user preset, unlike the built-in ones.
                        Dr_Tbl.Item("Used By User") = "Yes"

                        DataSet.AudioEQ.AddAudioEQRow(Dr_Tbl)


                        SavePreset(DataSet, "AudioEQ", "", __UserPreset_File_Path)
                        ' Selecting the last item assumes the newly added row shows up last in the
                        ' combo box.
                        ComboBox_EQ_Preset.SelectedIndex = ComboBox_EQ_Preset.Items.Count - 1
                    End If

            End Select

        Catch ex As Exception
            ' The log entry names the clicked button so errors from the two branches can be told
            ' apart.
            LogsForm_Add(ex.Message & vbNewLine & "Error on: " & sender.Name, LogsSection.ErrorMsg)

        End Try
    End Sub

End Class
