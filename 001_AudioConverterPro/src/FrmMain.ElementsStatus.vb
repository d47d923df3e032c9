' Switches the main window between a busy layout while Converter.IsBusy is true and an idle layout
' otherwise, and handles a few menu and button mouse events. Form_ElementsStatus reads
' Converter.IsBusy and FileList.Count each time it runs, so it must be called again whenever
' either changes or the controls fall out of step. The busy branch locks the list, starts the row
' pulse and hides output controls; the idle branch reverses this and then enables list actions
' only when files exist. Errors are logged through LogsForm_Add with a tag naming the handler
' instead of being thrown.
Imports Microsoft.Win32
Imports System.Math
Imports System.Threading
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Opens the rename drop-down as a popup under the settings button on a left click only; other
    ''' buttons are ignored.
    ''' </summary>
    Private Sub Button_FileListSetting_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_FileListSetting.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Clearing OwnerItem detaches the drop-down from its menu item so it can be shown
                ' on its own at the button.
                StripMenu_RenameAll.DropDown.OwnerItem = Nothing
                ' Point(0, Height) places the drop-down's top-left corner at the button's
                ' bottom-left corner.
                StripMenu_RenameAll.DropDown.Show(Button_FileListSetting, New Point(0, Button_FileListSetting.Height))
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " (MouseDown)", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the busy or idle layout, then updates the item count label and drag hint, which are
    ''' shared by both branches.
    ''' </summary>
    Sub Form_ElementsStatus()
        Try
            If Converter.IsBusy Then
                FileList.Lock(True)

                Button_ConvertMore.Visible = True
                Button_Convert.Text = My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Stop
                Button_Convert.Image = My.Resources.out_stop
                Button_Convert.Refresh()
                Button_Convert.Enabled = True

                ' The pulse starts at colour index 1 moving forward, and Timer_RowPulse animates
                ' it from there.
                FileList.PulseColorIndex = 1
                FileList.PulseColorDirection = True
                Timer_RowPulse.Enabled = True

                Panel_Out.Visible = False
                Panel_Bottom.Visible = True

                ' The panel's Tag holds the list canvas status, set to List_Busy here and
                ' List_Idle in the idle branch.
                Panel_FileListMain.Tag = FileListControl.CanvasStatus.List_Busy
                Label_FileListTotal.Visible = False
                Button_FileListSetting.Visible = False
                Button_FileListRemoveAll.Visible = False
                Panel_Progress.Visible = True

                'IF MENU
                For i = 0 To FileToolStripMenuItem.DropDownItems.Count - 1
                    FileToolStripMenuItem.DropDownItems(i).Enabled = False
                Next
                For i = 0 To EditToolStripMenuItem.DropDownItems.Count - 1
                    EditToolStripMenuItem.DropDownItems(i).Enabled = False
                Next
                ' The loop ends at Count - 4, so the last three Convert menu items stay enabled
                ' while busy; with 10 items, indices 0 to 6 are disabled and 7 to 9 are left as
                ' they were.
                For i = 0 To ConvertToolStripMenuItem.DropDownItems.Count - 4
                    ConvertToolStripMenuItem.DropDownItems(i).Enabled = False
                Next
                For i = 0 To HelpToolStripMenuItem.DropDownItems.Count - 1
                    HelpToolStripMenuItem.DropDownItems(i).Enabled = False
                Next

                ' The Activate item is changed only when visible, so a hidden item keeps its
                ' enabled state.
                If ActivateToolStripMenuItem.Visible Then
                    ActivateToolStripMenuItem.Enabled = False
                End If

                Button_AddFiles.Enabled = False
                Button_AddDVD.Enabled = False
                Button_AddMusic.Enabled = False
                Button_AddURL.Enabled = False
            Else
                For i = 0 To FileToolStripMenuItem.DropDownItems.Count - 1
                    FileToolStripMenuItem.DropDownItems(i).Enabled = True
                Next
                For i = 0 To EditToolStripMenuItem.DropDownItems.Count - 1
                    EditToolStripMenuItem.DropDownItems(i).Enabled = True
                Next
                ' Same Count - 4 bound as the busy branch, so only the items disabled there are
                ' re-enabled.
                For i = 0 To ConvertToolStripMenuItem.DropDownItems.Count - 4
                    ConvertToolStripMenuItem.DropDownItems(i).Enabled = True
                Next
                For i = 0 To HelpToolStripMenuItem.DropDownItems.Count - 1
                    HelpToolStripMenuItem.DropDownItems(i).Enabled = True
                Next

                If ActivateToolStripMenuItem.Visible Then
                    ActivateToolStripMenuItem.Enabled = True
                End If

                Button_AddFiles.Enabled = True
                Button_AddDVD.Enabled = True
                Button_AddMusic.Enabled = True
                Button_AddURL.Enabled = True

                Panel_FileListMain.Tag = FileListControl.CanvasStatus.List_Idle
                Panel_Bottom.Visible = False
                Panel_Out.Visible = True

                OutputButtons("", OutButtonEvent.DeselectAll)

                ' Convert, properties and list actions need at least one file, so an empty list
                ' keeps them disabled.
                If FileList.Count <> 0 Then
                    Panel_Convert.Enabled = True
                    PropertiesMenu.Enabled = True
                    Button_FileListRemoveAll.Enabled = True
                    Button_FileListSetting.Enabled = True

                    Button_ConvertMore.Visible = False
                    Button_Convert.Text = My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Convert
                    Button_Convert.Image = My.Resources.out_convert
                    Button_Convert.Enabled = True
                    Button_Convert.Select()

                    FileList.Lock(False)
                    FileList.ShowMouseHover(-1)

                    ' The Edit items were already enabled above; this only repeats that for a
                    ' non-empty list, while the else branch turns them back off for an empty one.
                    For i = 0 To EditToolStripMenuItem.DropDownItems.Count - 1
                        EditToolStripMenuItem.DropDownItems(i).Enabled = True
                    Next
                Else
                    Panel_Convert.Enabled = False
                    PropertiesMenu.Enabled = False
                    Button_FileListRemoveAll.Enabled = False
                    Button_FileListSetting.Enabled = False

                    For i = 0 To EditToolStripMenuItem.DropDownItems.Count - 1
                        EditToolStripMenuItem.DropDownItems(i).Enabled = False
                    Next
                End If

                ' Clears elapsed time, message, total progress bar and progress timer so no
                ' busy-state readings remain when idle.
                ShowElapsedTime(False)
                ShowProgressMessage("")

                TotalProgreesbar(0, False)
                Timer_Progress.Enabled = False
                Panel_Progress.Visible = False
                Label_FileListTotal.Visible = True

                Button_FileListSetting.Visible = True
                Button_FileListRemoveAll.Visible = True
            End If

            ' Only a count of exactly 1 uses the singular word; 0 and 2 or more use the plural.
            If FileList.Count = 1 Then
                Label_FileListTotal.Text = FileList.Count.ToString & " " & My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Item
            Else
                Label_FileListTotal.Text = FileList.Count.ToString & " " & My.Resources.GlobalString.FrmMain_Form_ElementsStatus_Items
            End If
            Label_FileListTotal.Refresh()

            ' The drag hint appears only when the list is empty and the app is not in downloader
            ' mode; otherwise the hint is hidden and TrainingMotion is hidden too.
            If FileList.Count = 0 And Not (AppTypeMode = AppType.AppDownloader) Then
                Panel_DragFile.Visible = True
            Else
                Panel_DragFile.Visible = False
                TrainingMotion.Hide()
            End If

            ' Processes pending window messages so the changed controls paint before the method
            ' returns.
            My.Application.DoEvents()

        Catch ex As Exception
            LogsForm_Add(ex.Message & " (ElementStatus)", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FileToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles FileToolStripMenuItem.MouseEnter
        ' sender is used late-bound, so this relies on the sender exposing a ForeColor property.
        sender.ForeColor = Color.Black
    End Sub
    Private Sub FileToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) Handles FileToolStripMenuItem.MouseLeave
        sender.ForeColor = SkinColors.Color_MenuStripText
    End Sub

    Private Sub Button_AddFiles_MouseEnter(sender As Object, e As EventArgs) Handles Button_AddFiles.MouseEnter
        ' Recolours the icon from the skin colour to white on hover, and MouseLeave makes the
        ' reverse swap with the same last argument 50.
        sender.Image = MediaTools.ReplaceImageColor(sender.Image, SkinColors.Color_ButtonIcon, Color.White, 50)
    End Sub
    Private Sub Button_AddFiles_MouseLeave(sender As Object, e As EventArgs) Handles Button_AddFiles.MouseLeave
        sender.Image = MediaTools.ReplaceImageColor(sender.Image, Color.White, SkinColors.Color_ButtonIcon, 50)
    End Sub

End Class
