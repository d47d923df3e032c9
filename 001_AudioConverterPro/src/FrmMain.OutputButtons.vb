' Drives the hover, selection and deselection look of the nine output buttons and the search
' button on the main form by recoloring each button's background image and back color. One routine
' takes a button name and an OutButtonEvent. MouseEnter and MouseLeave recolor only the named
' button's icon, while Selected and DeselectAll first reset all ten buttons and then, for
' Selected, highlight one of them. The field OutSelectedButton carries the chosen name between
' calls: Selected writes it, DeselectAll clears it, and MouseLeave reads it. Errors are sent to
' the form log instead of being raised.
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Net.Sockets
Imports System.Net.WebRequestMethods

Imports System.Data.SqlClient
Imports System.Management
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports AudioConverterPro.MainModule
Imports System.Runtime.InteropServices.ComTypes

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Buttons Hover Selection "

    ''' <summary>
    ''' Name picks the button through the Case labels and EventName picks the recoloring. Each
    ''' branch replaces the button's BackgroundImage with the image MediaTools.ReplaceImageColor
    ''' returns. Each call therefore starts from whatever color state the earlier events left
    ''' behind, so the events are expected in a consistent order: enter, then leave or select.
    ''' </summary>
    Private Sub OutputButtons(ByVal Name As String, ByVal EventName As OutButtonEvent)

        ' Any exception raised while recoloring, for example from a null BackgroundImage or from
        ' ReplaceImageColor itself, is caught below and logged, so a hover or click handler never
        ' surfaces it.
        Try

            Select Case EventName
                ' Passes Color_ButtonIcon first and Color_ButtonIconOriginal second. MouseLeave
                ' passes the same pair in reverse order, so an enter followed by a leave on the
                ' same button undoes itself.
                Case OutButtonEvent.MouseEnter

                    ' Only one button's icon is touched per call. A Name that matches no label
                    ' falls through the Select and changes nothing.
                    Select Case Name
                        Case ""
                            Button_Output1.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output1.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case ""
                            Button_Output2.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output2.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case ""
                            Button_Output3.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output3.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case ""
                            Button_Output4.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output4.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case ""
                            Button_Output5.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output5.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case ""
                            Button_Output6.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output6.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case ""
                            Button_Output7.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output7.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case ""
                            Button_Output8.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output8.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case ""
                            Button_Output9.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output9.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                        Case ""
                            Button_Search.BackgroundImage = MediaTools.ReplaceImageColor(Button_Search.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconOriginal, 0)
                    End Select

                ' The mirror of MouseEnter. It passes Color_ButtonIconOriginal first and
                ' Color_ButtonIcon second to bring the hovered icon back to its resting colors.
                Case OutButtonEvent.MouseLeave

                    Select Case Name
                        Case ""
                            ' Skips the revert for the button that is currently selected.
                            ' Otherwise moving the pointer off the selected button would undo the
                            ' selected coloring that the Selected branch applied.
                            If Name <> OutSelectedButton Then
                                Button_Output1.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output1.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case ""
                            If Name <> OutSelectedButton Then
                                Button_Output2.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output2.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case ""
                            If Name <> OutSelectedButton Then
                                Button_Output3.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output3.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case ""
                            If Name <> OutSelectedButton Then
                                Button_Output4.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output4.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case ""
                            If Name <> OutSelectedButton Then
                                Button_Output5.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output5.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case ""
                            If Name <> OutSelectedButton Then
                                Button_Output6.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output6.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case ""
                            If Name <> OutSelectedButton Then
                                Button_Output7.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output7.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case ""
                            If Name <> OutSelectedButton Then
                                Button_Output8.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output8.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case ""
                            If Name <> OutSelectedButton Then
                                Button_Output9.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output9.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                        Case ""
                            If Name <> OutSelectedButton Then
                                Button_Search.BackgroundImage = MediaTools.ReplaceImageColor(Button_Search.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                            End If
                    End Select

                ' Runs in three steps whose order matters: reset every panel back color, reset
                ' every icon, record the new selection, then highlight the one chosen button.
                ' Highlighting before the reset would have the reset wipe it out again.
                Case OutButtonEvent.Selected

                    ' Works on every child of TableLayoutPanel_Output, not only the ten named
                    ' buttons, and sets all of them to Color_ButtonSelected's plain counterpart
                    ' Color_Button. With an empty panel the loop does not run at all.
                    For Index As Integer = 0 To TableLayoutPanel_Output.Controls.Count - 1
                        TableLayoutPanel_Output.Controls(Index).BackColor = SkinColors.Color_Button
                    Next Index

                    ' Uses the same argument order as MouseLeave and is applied to all ten buttons
                    ' unconditionally. This brings any hovered icon back into the Color_ButtonIcon
                    ' state that the highlight call below expects as its source color.
                    Button_Output1.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output1.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output2.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output2.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output3.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output3.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output4.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output4.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output5.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output5.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output6.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output6.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output7.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output7.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output8.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output8.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output9.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output9.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Search.BackgroundImage = MediaTools.ReplaceImageColor(Button_Search.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    ' Stored before the highlight so that later MouseLeave calls compare against
                    ' this name and leave the highlighted button alone.
                    OutSelectedButton = Name

                    ' Most branches list three labels, so several names can select the same
                    ' button. The highlight passes Color_ButtonIcon first and
                    ' Color_ButtonIconSelected second, and also sets the button's BackColor.
                    Select Case Name
                        Case "", "", ""
                            ' A worked sequence for this button: MouseEnter passes Icon then
                            ' Original; the reset above passes Original then Icon; this line
                            ' passes Icon then Selected. The button ends with the selected icon
                            ' colors and the Color_ButtonSelected back color.
                            Button_Output1.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output1.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            ' Only the chosen button gets this back color. Every other control in
                            ' the panel keeps the Color_Button value set by the loop above.
                            Button_Output1.BackColor = SkinColors.Color_ButtonSelected
                        Case "", "", ""
                            Button_Output2.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output2.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output2.BackColor = SkinColors.Color_ButtonSelected
                        Case "", "", ""
                            Button_Output3.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output3.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output3.BackColor = SkinColors.Color_ButtonSelected
                        Case "", "", ""
                            Button_Output4.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output4.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output4.BackColor = SkinColors.Color_ButtonSelected
                        Case "", "", ""
                            Button_Output5.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output5.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output5.BackColor = SkinColors.Color_ButtonSelected
                        Case "", "", ""
                            Button_Output6.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output6.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output6.BackColor = SkinColors.Color_ButtonSelected
                        Case "", "", ""
                            Button_Output7.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output7.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output7.BackColor = SkinColors.Color_ButtonSelected
                        Case "", "", ""
                            ' Button_Output9 is listed here, before the search button's label.
                            ' Button_Output8 has no label of its own and is reached only through
                            ' Case Else.
                            Button_Output9.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output9.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output9.BackColor = SkinColors.Color_ButtonSelected
                        ' The search button has a single label, unlike the output buttons, but is
                        ' highlighted in the same two steps.
                        Case ""
                            Button_Search.BackgroundImage = MediaTools.ReplaceImageColor(Button_Search.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Search.BackColor = SkinColors.Color_ButtonSelected
                        ' Any Name that matches none of the labels above highlights
                        ' Button_Output8. A Selected call with an unexpected name therefore still
                        ' selects a button, and OutSelectedButton keeps that unexpected name.
                        Case Else
                            Button_Output8.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output8.BackgroundImage, SkinColors.Color_ButtonIcon, SkinColors.Color_ButtonIconSelected, 0)
                            Button_Output8.BackColor = SkinColors.Color_ButtonSelected
                    End Select

                ' Performs the same reset as Selected but highlights nothing, which leaves all ten
                ' buttons in their unselected back color and icon state.
                Case OutButtonEvent.DeselectAll

                    ' Same loop as in Selected. It resets every child control of the panel,
                    ' including any that are not among the ten buttons recolored below.
                    For Index As Integer = 0 To TableLayoutPanel_Output.Controls.Count - 1
                        TableLayoutPanel_Output.Controls(Index).BackColor = SkinColors.Color_Button
                    Next Index

                    ' Applies the Original-to-Icon call to each button whether or not it was
                    ' hovered. A button already in that state is passed through the same call
                    ' again.
                    Button_Output1.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output1.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output2.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output2.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output3.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output3.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output4.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output4.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output5.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output5.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output6.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output6.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output7.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output7.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output8.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output8.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Output9.BackgroundImage = MediaTools.ReplaceImageColor(Button_Output9.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    Button_Search.BackgroundImage = MediaTools.ReplaceImageColor(Button_Search.BackgroundImage, SkinColors.Color_ButtonIconOriginal, SkinColors.Color_ButtonIcon, 0)
                    ' Clears the remembered selection, so the next MouseLeave compares against the
                    ' cleared value instead of the last selected name.
                    OutSelectedButton = ""

            End Select
        Catch ex As Exception

            ' Logs the exception message together with the Name and EventName arguments, so a
            ' failed recolor can be traced to the button and event that caused it. The exception
            ' is not rethrown, and any recoloring already applied before the failure stays in
            ' place.
            LogsForm_Add(ex.Message & "" & Name & "" & EventName, LogsSection.ErrorMsg)

        End Try

    End Sub


#End Region


End Class
