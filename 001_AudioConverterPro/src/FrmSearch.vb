' Implements a search dialog that loads device and format presets into a table the first time the
' form is activated. It then rebuilds a panel of clickable result buttons as the user types.
' SearchDB walks every row and yields to the UI after each one, so key presses can cut a running
' search short; IsSearchingDB, CancelSearchingDB and RestartSearchDB carry that hand-off between
' the key handlers and the loop. Clicking a result flattens its row into SettingValues and ends
' the dialog with DialogResult.OK, so the caller reads SettingValues only after an OK result.
Imports System.IO
Imports System.Data
Imports System.Reflection

Public Class FrmSearch

#Region "Private"

    '************************************************************************************************************************
    '----------------------------------------------------- LOAD FORM --------------------------------------------------------
    '************************************************************************************************************************

    Private IsSearchingDB As Boolean = False
    ''' <summary>
    ''' Set by key presses, closing or a click, and checked by SearchDB after each row so the loop
    ''' stops early.
    ''' </summary>
    Private CancelSearchingDB As Boolean = False
    ''' <summary>
    ''' Asks SearchDB to run again as soon as the current pass ends, because the text changed while
    ''' it was still running.
    ''' </summary>
    Private RestartSearchDB As Boolean = False
    ''' <summary>
    ''' Activated fires on every focus change, so this flag makes the preset loading run only once.
    ''' </summary>
    Private FormIsLoaded As Boolean = False
    ''' <summary>
    ''' Output for the caller: one "KEY:value≥" entry per column of the chosen row, filled by
    ''' FlowLayoutPanel_Childs_Click.
    ''' </summary>
    Public SettingValues As String = ""

    Private Sub FrmSearch_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If FormIsLoaded = True Then Exit Sub
        FormIsLoaded = True

        Try

            ' Built-in presets are read from a folder under the application directory.
            Dim Search_Path_Device As String = Path.Combine(My.Application.Info.DirectoryPath & "\" & My.MySettings.Default.Preset_Folder_Name & "\", My.MySettings.Default.Format_Preset_Name)

            ' User presets are read from ApplicationData\CompanyName\ProductName\<preset folder>.
            Dim Search_Path_Format As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" &
                My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\" & My.MySettings.Default.Preset_Folder_Name & "\" & My.MySettings.Default.Format_User_Preset_Name

            ' OpenPreset is handed both preset paths and fills DataSet; a False result disposes
            ' the form.
            If Not DataMod.OpenPreset(DataSet, My.Resources.GlobalString.FrmSearch_DT_Load_PresButGetParamFromDB_NewDeviceID_Name,
                                      Search_Path_Device, Search_Path_Format) Then
                Me.Dispose()
            End If

            ' Every search and every click works on this "DeviceList" table only.
            table = DataSet.Tables("DeviceList")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.FrmSearch_FrmSearch_Activated_ex, MainModule.LogsSection.ErrorMsg)
            Exit Sub
        End Try

    End Sub

    '************************************************************************************************************************
    '------------------------------------------------------ LOAD VOID -------------------------------------------------------
    '************************************************************************************************************************

    Private Sub FrmSearch_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Only localized captions are set here; data loading waits for the first Activated event.
        Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_Search
        Label_Info.Text = My.Resources.GlobalString.FrmSearch_FrmSearch_Load_TypeDeviceOrFormatName

    End Sub

    '************************************************************************************************************************
    '--------------------------------------------------- CLOSE FORM ERASE DATABASE POINTER ----------------------------------
    '************************************************************************************************************************

    Private Sub FrmSearch_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' A search still looping through DoEvents is told to stop and not restart, so it ends
        ' without touching the closed form again.
        If IsSearchingDB = True Then
            CancelSearchingDB = True
            RestartSearchDB = False
        End If

        ' Only a close by the user disposes the form here; other close reasons leave disposal to
        ' the caller.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Dispose()
        End If

    End Sub

    '************************************************************************************************************************
    '-------------------------------------------------- KEY DOWN BUTTON CLOSE FORM ------------------------------------------
    '************************************************************************************************************************

    Private Sub FrmSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    '************************************************************************************************************************
    '------------------------------------------------ KEY DOWN/UP TEXTBOX SEARCH --------------------------------------------
    '************************************************************************************************************************

    Private Sub TextBox_Search_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_Search.KeyDown
        ' Pressing a key cancels any running pass at once; the matching KeyUp decides whether to
        ' start a fresh pass or queue a restart.
        CancelSearchingDB = True
    End Sub

    Private Sub TextBox_Search_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_Search.KeyUp
        ' A new search starts only when none is running, so two SearchDB loops never run at once;
        ' otherwise the running search starts again once it has stopped.
        If IsSearchingDB = False Then
            CancelSearchingDB = False
            SearchDB()
        Else
            RestartSearchDB = True
        End If
    End Sub

    '************************************************************************************************************************
    '-------------------------------------------------- CLICK BUTTON ERASE --------------------------------------------------
    '************************************************************************************************************************

    Private Sub Button_Erase_Click(sender As Object, e As EventArgs) Handles Button_Erase.Click

        ' Clearing the text makes SearchDB take its empty-query branch, which restores the idle
        ' look.
        TextBox_Search.Text = ""
        SearchDB()

    End Sub

    '************************************************************************************************************************
    '------------------------------------------------------ SEARCH IN DB ----------------------------------------------------
    '************************************************************************************************************************

    Dim table As DataTable
    ''' <summary>
    ''' Snapshot of every row from the last search, kept so the click handler can read the chosen
    ''' row by index.
    ''' </summary>
    Private foundRows() As System.Data.DataRow

    Private Sub SearchDB()

        Dim FoundIcon As Image

        Dim i, j As Integer
        Dim Title, IconName As String

        Try
            IsSearchingDB = True

            ' An empty filter returns all rows, so the loop below checks each row itself.
            foundRows = table.Select("")

            FlowLayoutPanel_Found.Controls.Clear()
            FlowLayoutPanel_Found.Refresh()

            ' With an empty query nothing is listed; the erase button goes back to its search
            ' icon, and IsSearchingDB is cleared before the early exit.
            If TextBox_Search.Text <> "" Then
                Button_Erase.Enabled = True
            Else
                IsSearchingDB = False
                Button_Erase.Enabled = False
                Button_Erase.BackColor = TextBox_Search.BackColor
                Button_Erase.Image = My.Resources.search_find
                Label_Info.Visible = True
                Exit Sub
            End If

            Button_Erase.BackColor = Color.Silver
            Button_Erase.Image = My.Resources.search_erase

            Label_Info.Visible = False
            ProgressBar_Search.Visible = True

            ' Values 0 to Count-1 match the row index i set in the loop.
            ProgressBar_Search.Maximum = table.Rows.Count - 1

            j = table.Rows.Count - 1

            For i = 0 To j

                ' The query is read again on every row because DoEvents can let the text change
                ' mid-loop. For example, " 'mp3 " becomes "'MP3", then "MP3", which matches a Name
                ' such as "MP3 PLAYER".
                Title = Trim(UCase(TextBox_Search.Text))

                If Microsoft.VisualBasic.Left(Title, 1) = "'" Then
                    Title = Microsoft.VisualBasic.Right(Title, Len(Title) - 1)
                End If

                ' A query made only of an apostrophe is empty after stripping, so nothing matches
                ' and the loop ends.
                If Title = "" Then Exit For

                ' A row matches if the upper-cased query appears anywhere in its Name, DeviceID or
                ' SearchData column.
                If InStr(UCase(foundRows(i)("Name")), Title) <> 0 Or
                    InStr(UCase(foundRows(i)("DeviceID")), Title) <> 0 Or
                    InStr(UCase(foundRows(i)("SearchData")), Title) <> 0 Then

                    IconName = CType(foundRows(i)("DeviceIcon"), String)

                    ' The stored icon path is cut down to the bare name that is looked up in the
                    ' resources.
                    IconName = Replace(IconName, "..\..\Images\Devices_Images\", "")

                    If IsNumeric(Microsoft.VisualBasic.Left(IconName, 1)) Then
                        IconName = "" & IconName
                    End If

                    ' GetObject looks the icon up in the embedded resources by that name.
                    FoundIcon = CType(My.Resources.ResourceManager.GetObject(IconName), Image)

                    AddItem(FoundIcon, CType(foundRows(i)("Name"), String), CType(foundRows(i)("DeviceID"), String), Color.Transparent)

                End If

                ' The bar is updated before the cancel check, so it shows how far the pass got.
                ProgressBar_Search.Value = i

                If CancelSearchingDB = True Then Exit For

                ' Yielding here lets key, click and close events run inside the loop; they work by
                ' setting the flags above.
                My.Application.DoEvents()
            Next

            ProgressBar_Search.Visible = False

            IsSearchingDB = False

            ' IsSearchingDB is already False here, so the restarted call runs as a new pass;
            ' resetting the flag first stops it from repeating endlessly.
            If RestartSearchDB = True Then
                RestartSearchDB = False
                CancelSearchingDB = False
                SearchDB()
                Exit Sub
            End If

            ' An empty result for a non-empty query that ran to the end is logged with the text
            ' that was searched.
            If FlowLayoutPanel_Found.Controls.Count = 0 And TextBox_Search.Text <> "" And CancelSearchingDB = False Then
                MainModule.LogsForm_Add("" & TextBox_Search.Text, MainModule.LogsSection.ErrorMsg)
            End If

            ' The text can be cleared while the loop is yielding; this branch then removes any
            ' results added meanwhile and restores the idle look.
            If TextBox_Search.Text = "" Then

                FlowLayoutPanel_Found.Controls.Clear()
                FlowLayoutPanel_Found.Refresh()

                Button_Erase.Enabled = False
                Button_Erase.BackColor = TextBox_Search.BackColor
                Button_Erase.Image = My.Resources.search_find

                Label_Info.Visible = True

            End If

        Catch ex As Exception
            ' Clearing the flag lets the next KeyUp start a new search instead of only queuing a
            ' restart.
            IsSearchingDB = False
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.FrmSearch_SearchDB_ex, MainModule.LogsSection.ErrorMsg)
            Exit Sub
        End Try

    End Sub

    '************************************************************************************************************************
    '------------------------------------------------------ ADD ITEM --------------------------------------------------------
    '************************************************************************************************************************

    Private Sub AddItem(Image As Image, Label As String, ItemID As String, BackColor As Color)

        Try

            Dim Button As New Button

            ' The button's Tag holds the DeviceID, which the click handler uses to find the row
            ' again.
            Button.Size = New Size(150, 120)
            Button.Tag = ItemID
            Button.FlatAppearance.BorderSize = 0
            Button.FlatStyle = FlatStyle.Flat
            Button.ImageAlign = ContentAlignment.TopCenter
            ' The icon is scaled into an 80x85 box so that it sits above the caption inside the
            ' 150x120 button.
            Button.Image = MediaTools.ResizeImage(Image, New Size(80, 85), MediaTools.ImageSizeStyle.AutoResize)
            Button.TextAlign = ContentAlignment.BottomCenter
            Button.TextImageRelation = TextImageRelation.Overlay
            Button.Text = Label
            Button.BackColor = BackColor

            AddHandler Button.Click, AddressOf FlowLayoutPanel_Childs_Click

            FlowLayoutPanel_Found.Controls.Add(Button)

            ' Refresh and DoEvents make each result appear as soon as it is found rather than when
            ' the pass ends.
            FlowLayoutPanel_Found.Refresh()

            My.Application.DoEvents()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.FrmSearch_AddItem_ex & Label & My.Resources.GlobalString.FrmSearch_AddItem_ex1 & ItemID, MainModule.LogsSection.ErrorMsg)
        End Try

    End Sub

    '************************************************************************************************************************
    '------------------------------------------------- CLICK FOUND DEVICE ---------------------------------------------------
    '************************************************************************************************************************

    Private Sub FlowLayoutPanel_Childs_Click(sender As Object, e As EventArgs)

        Dim index As Integer
        Dim searchedText As String
        Dim ColMax As Integer
        Dim colID As Integer

        Try

            ' A click stops any running pass without a restart, so the results stay as they are
            ' while the row is read.
            If IsSearchingDB = True Then
                CancelSearchingDB = True
                RestartSearchDB = False
                My.Application.DoEvents()
            End If

            ' Quotes are doubled for the DataTable filter syntax, so an ID such as A'B becomes
            ' 'A''B'. The index comes from table.Rows and is then used in foundRows, so both must
            ' list the rows in the same order.
            index = table.Rows.IndexOf(table.Select(
                "DeviceID = '" & Replace(CStr(sender.Tag), "'", "''") & "'").FirstOrDefault)

            searchedText = ""

            ColMax = table.Columns.Count - 1

            For colID = 0 To ColMax
                ' Each column is passed on as a "KEY:value" entry ending in "≥", the form that
                ' GetPresetInfo reads, e.g. PRESET_TITLE:X≥PRESET_ID:Y≥.
                searchedText = searchedText & MediaTools.PresetKey(table.Columns(colID).ColumnName) & foundRows(index)(table.Columns(colID).ColumnName) & "≥"
            Next

            ' Any error before this line is only logged, leaving SettingValues and the dialog
            ' result unchanged.
            SettingValues = searchedText

            ' On a modal form, setting DialogResult closes the dialog and returns OK to the
            ' caller.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & My.Resources.GlobalString.FrmSearch_FlowLayoutPanel_Childs_Click_ex, MainModule.LogsSection.ErrorMsg)
            Exit Sub
        End Try

    End Sub

#End Region

End Class
