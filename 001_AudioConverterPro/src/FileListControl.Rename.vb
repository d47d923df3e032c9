' Batch and single-row renaming for the file list: one method applies a chosen rename rule to
' every row's title, and another toggles an inline rename text box on one row. Renaming everything
' first closes any open rename box, then each row is read with GetTitle, rewritten with SetTitle
' and redrawn with Refresh in index order. A nested collection keeps its CheckBoxes in step with a
' host panel, and a helper selects a row's subtitle combo entry by position or by ID.
Imports System.IO

Partial Public Class FileListControl

    Private Partial Class ThumbListView_CheckBox : Inherits CollectionBase

        ''' <summary>
        ''' Panel that receives each CheckBox created by Add and loses it again in Remove, so the
        ''' panel's controls and the list stay in step.
        ''' </summary>
        Private ReadOnly HostForm As Panel

        ''' <summary>
        ''' The Do loop runs exactly once because of Exit Do: the new CheckBox goes into the list
        ''' and onto the panel together.
        ''' </summary>
        Public Function Add() As CheckBox
            Dim NewItem As New CheckBox
            Do
                List.Add(NewItem)
                HostForm.Controls.Add(NewItem)
                Exit Do
            Loop
            Return NewItem
        End Function

        Sub New(host As Panel)
            HostForm = host
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As CheckBox
            Get
                ' Asking for an index equal to Count yields Nothing instead of throwing; any other
                ' index outside the list still throws from List.Item.
                If List.Count <> Index Then
                    Return CType(List.Item(Index), CheckBox)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        ''' <summary>
        ''' Removes only the newest CheckBox, from the panel before the list; with an empty list it
        ''' does nothing.
        ''' </summary>
        Sub Remove()
            If List.Count > 0 Then
                Do
                    HostForm.Controls.Remove(Me(List.Count - 1))
                    List.RemoveAt(List.Count - 1)
                    Exit Do
                Loop
            End If
        End Sub

    End Class

    Sub SubtitleComboSelectIndex(RowIndex As Integer, ComboItemIndex As Integer, Optional ByVal SubtitleID As String = "")
        Try
            ' With an ID, the combo items are scanned in order, each cast to MyList, and the first
            ' whose ItemData matches is selected; if none matches, the selection is left unchanged
            ' and ComboItemIndex is ignored.
            If SubtitleID <> "" Then
                Dim LastIndex As Integer = FilePanelSubtitle.Item(RowIndex).Items.Count - 1
                Dim SearchFrom As Integer = 0
                Do
                    If SearchFrom > LastIndex Then
                        Exit Do
                    End If
                    Dim Current As MyList = CType(FilePanelSubtitle.Item(RowIndex).Items.Item(SearchFrom), MyList)
                    If SubtitleID = Current.ItemData Then
                        FilePanelSubtitle.Item(RowIndex).SelectedIndex = SearchFrom
                        Exit Do
                    End If
                    SearchFrom += 1
                Loop
            Else
                FilePanelSubtitle.Item(RowIndex).SelectedIndex = ComboItemIndex
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message + " - SubtitleComboSelectIndex Error (FileListControl) RowIndex = " + RowIndex.ToString() + " CountFiles = " + Count().ToString(), LogsSection.ErrorMsg)
        End Try
    End Sub

    Sub ShowRenameBox(RowIndex As Integer, Show As Boolean)
        Try
            ' Every row is first reset to its label-plus-edit-button state, so at most one row can
            ' show the text box afterwards; with Show False, RowIndex is never used, which lets
            ' RenameAll pass -1.
            Dim LastIndex As Integer = Count() - 1
            Dim SearchFrom As Integer = 0
            Do
                If SearchFrom > LastIndex Then Exit Do
                FilePanelTitle.Item(SearchFrom).Visible = True
                FilePanelTitleTextBox.Item(SearchFrom).Visible = False
                RenameTitleVisible = False
                FilePanelEditTitle.Item(SearchFrom).Visible = True
                FilePanelEditTitle.Item(SearchFrom).Left = FilePanelCenterSide.Item(SearchFrom).Width
                SearchFrom += 1
            Loop
            If Show = True Then
                ' The box gets the title with every case-insensitive occurrence of its extension
                ' removed, then trimmed: "Song.mp3" becomes "Song".
                FilePanelTitleTextBox.Item(RowIndex).Text = Trim(Replace(FilePanelTitle.Item(RowIndex).Text, IO.Path.GetExtension(FilePanelTitle.Item(RowIndex).Text), "", 1, -1, CompareMethod.Text))
                FilePanelEditTitle.Item(RowIndex).Image = Nothing
                FilePanelEditTitle.Item(RowIndex).Visible = False
                FilePanelTitle.Item(RowIndex).Visible = False
                RenameTitleVisible = True
                FilePanelTitleTextBox.Item(RowIndex).Visible = True
                FilePanelTitleTextBox.Item(RowIndex).Focus()
            End If
            RaiseEvent FileInfo_ShowRenameBox(Show)
        Catch ex As Exception
            LogsForm_Add(ex.Message + " - ShowRenameBox Error (FileListControl) RowIndex = " + RowIndex.ToString() + " CountFiles = " + Count().ToString(), LogsSection.ErrorMsg)
        End Try
    End Sub

    Sub RenameAll(RenameOpt As Rename_All, Optional ByVal Value1 As String = "", Optional ByVal Value2 As String = "")
        Try
            ' A single file's rename box is left open; with two or more files any open box is
            ' closed before titles change.
            If Count() > 1 Then
                ShowRenameBox(-1, False)
            End If
            If Count() = 0 Then Exit Sub
            Dim NewTitle As String
            Dim LastIndex As Integer = Count() - 1
            Dim SearchFrom As Integer = 0
            Dim TrimLast As String
            Dim TrimFirst As String
            Dim SplitArray As String()
            Dim ArrayEndIndex As Integer
            Dim WordIndex As Integer
            Dim SearchFileLine As String
            Do
                Select Case RenameOpt
                    Case Rename_All.CapitalizeEachWord
                        NewTitle = ""
                        SplitArray = Split(GetTitle(SearchFrom), " ", -1, CompareMethod.Text)
                        ArrayEndIndex = UBound(SplitArray, 1)
                        WordIndex = 0
                        ' Consecutive spaces give empty pieces that each add a space, and the
                        ' final Trim drops only the outer spaces: "hello  WORLD.MP3" becomes
                        ' "Hello  World.mp3", the extension included in the last word.
                        Do While WordIndex <= ArrayEndIndex
                            If SplitArray(WordIndex) = "" Then
                                NewTitle = NewTitle + " "
                            Else
                                NewTitle = NewTitle + UCase(Strings.Left(SplitArray(WordIndex), 1)) + LCase(Strings.Right(SplitArray(WordIndex), Len(SplitArray(WordIndex)) - 1)) + " "
                            End If
                            WordIndex += 1
                        Loop
                        SetTitle(SearchFrom, Trim(NewTitle))
                    Case Rename_All.SentenceCase
                        ' Upper-cases only the first character and lower-cases the rest, the
                        ' extension too.
                        TrimFirst = UCase(Strings.Left(GetTitle(SearchFrom), 1))
                        TrimLast = LCase(Strings.Right(GetTitle(SearchFrom), GetTitle(SearchFrom).Length - 1))
                        SetTitle(SearchFrom, TrimFirst + TrimLast)
                    Case Rename_All.LowerCase
                        ' This case and UpperCase change the base name only and keep the extension
                        ' as it was.
                        SetTitle(SearchFrom, LCase(IO.Path.GetFileNameWithoutExtension(GetTitle(SearchFrom))) + IO.Path.GetExtension(GetTitle(SearchFrom)))
                    Case Rename_All.UpperCase
                        SetTitle(SearchFrom, UCase(IO.Path.GetFileNameWithoutExtension(GetTitle(SearchFrom))) + IO.Path.GetExtension(GetTitle(SearchFrom)))
                    Case Rename_All.Numbers
                        ' Value1 "10" gives row 0 "10.mp3" and row 2 "12.flac"; non-numeric text
                        ' counts as 0 through Val.
                        SetTitle(SearchFrom, (Val(Value1) + SearchFrom).ToString() + IO.Path.GetExtension(GetTitle(SearchFrom)))
                    Case Rename_All.AddBeforeName
                        SetTitle(SearchFrom, Value1 + GetTitle(SearchFrom))
                    Case Rename_All.AddAfterName
                        ' Inserts before the extension: "Song.mp3" with " (1)" becomes "Song
                        ' (1).mp3".
                        SetTitle(SearchFrom, IO.Path.GetFileNameWithoutExtension(GetTitle(SearchFrom)) + Value1 + IO.Path.GetExtension(GetTitle(SearchFrom)))
                    Case Rename_All.Replace
                        ' Case-insensitive replacement of every match, applied to the base name
                        ' only so the extension is never altered.
                        SearchFileLine = Replace(IO.Path.GetFileNameWithoutExtension(GetTitle(SearchFrom)), Value1, Value2, 1, -1, CompareMethod.Text) + IO.Path.GetExtension(GetTitle(SearchFrom))
                        SetTitle(SearchFrom, SearchFileLine)
                End Select
                Refresh(SearchFrom)
                SearchFrom += 1
            Loop Until SearchFrom > LastIndex
        Catch ex As Exception
            ' Any exception stops the loop; rows already processed keep their new titles.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message + " - RenameAll Error (FileListControl)", LogsSection.ErrorMsg)
        End Try
    End Sub

End Class
