' Lets the user edit the application's skin colors through fifteen swatch buttons, and pushes each
' change into the shared SkinColors values and onto FrmMain. On load, LoadSkin copies the current
' shared colors onto the swatches. Clicking a swatch opens a color picker, and accepting a color
' runs UpdateSkin, which copies every swatch back into the shared values, recolors FrmMain's
' button icons and calls SkinColor_Update. Both paths rebuild TextBox_Skin from the swatches, so
' after either runs the text mirrors the swatch colors.
Imports AudioStartPanel.SkinColors
Imports System.Drawing.Color
Imports System.Text.RegularExpressions
Public Class FrmLogs
	''' <summary>
	''' One handler serves all fifteen swatches. sender is the clicked Button, read late-bound, so
	''' whichever swatch was pressed is the one edited. Cancelling the dialog leaves that swatch and
	''' the skin unchanged.
	''' </summary>
	Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button15.Click, Button14.Click, Button13.Click, Button12.Click, Button2.Click, Button1.Click
		Dim ColorDialog1 As New ColorDialog
		' Seeding the dialog with the swatch's current color means pressing OK without picking
		' anything re-applies the same color.
		ColorDialog1.Color = sender.BackColor
		ColorDialog1.FullOpen = True
		If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
			sender.BackColor = ColorDialog1.Color
			UpdateSkin()
		End If
	End Sub
	Private Sub FrmLogs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		LoadSkin()
	End Sub
	Private Sub UpdateSkin()
		'APPLY TO APP
		Color_Button = Button1.BackColor
		Color_ButtonText = Button2.BackColor
		Color_ButtonDisable = Button3.BackColor
		Color_ButtonBorder = Button4.BackColor
		Color_ButtonMouseOver = Button5.BackColor
		Color_ButtonMouseDown = Button6.BackColor
		Color_ButtonSelected = Button7.BackColor
		Color_Form = Button8.BackColor
		Color_MenuStrip = Button9.BackColor
		Color_MenuStripText = Button10.BackColor
		Color_FileList = Button11.BackColor
		Color_FileListInfoBar = Button12.BackColor
		Color_FileList_RowBackColor = Button13.BackColor
		Color_FileList_RowBackColorHover = Button14.BackColor

		Dim ButtonsList As New List (Of Control)
		' Every Button found recursively on FrmMain gets its icon recolored, except the four named
		' here, whose images are left untouched.
		For Each Button As Button In FindControlRecursive (ButtonsList, FrmMain, GetType (Button))
			If Button.Name <> "btnCheckUpdate" And Button.Name <> "btnDownload" And Button.Name <> "btnUpdate" And Button.Name <> "btnMergeLyrics" Then
				' Two passes run here. The first catches icons still in their original color, and
				' the second catches those already tinted with the previous icon color; both map
				' to the Button15 swatch. Color_ButtonIcon must still hold the old color at this
				' point, which is why it is updated only after the loop.
				Button.Image = ReplaceImageColor (Button.Image, Color_ButtonIconOriginal, Button15.BackColor, 0)
				Button.Image = ReplaceImageColor (Button.Image, Color_ButtonIcon, Button15.BackColor, 0)
			End If
		Next
		ButtonsList.Clear
		' Storing the new icon color now makes it the color the second pass searches for on the
		' next update.
		Color_ButtonIcon = Button15.BackColor
		'UPDATE IN SKINEDITOR
		TextBox_Skin.Text = ""
		' Each entry is the swatch's Text, five spaces and Color.ToString, for example "Color
		' [A=255, R=10, G=20, B=30]", closed with ")".
		TextBox_Skin.AppendText (Button1.Text & Space (5) & Button1.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button2.Text & Space (5) & Button2.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button3.Text & Space (5) & Button3.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button4.Text & Space (5) & Button4.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button5.Text & Space (5) & Button5.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button6.Text & Space (5) & Button6.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button7.Text & Space (5) & Button7.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button8.Text & Space (5) & Button8.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button9.Text & Space (5) & Button9.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button10.Text & Space (5) & Button10.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button11.Text & Space (5) & Button11.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button12.Text & Space (5) & Button12.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button13.Text & Space (5) & Button13.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button14.Text & Space (5) & Button14.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button15.Text & Space (5) & Button15.BackColor.ToString & ")")
		' Existing prefixes are stripped first so the re-insertion below never doubles them.
		' "Color_ButtonIcon" is then removed outright so the following patterns cannot match
		' inside it.
		TextBox_Skin.Text = Replace (TextBox_Skin.Text, "Const Color_Button = System.Drawing.Color.FromArgb", "")
		TextBox_Skin.Text = Replace (TextBox_Skin.Text, "Const Color_ButtonIcon = System.Drawing.Color.FromArgb", "")
		TextBox_Skin.Text = Replace (TextBox_Skin.Text, "Color_ButtonIcon", "")
		' The \b boundary makes this match only the bare name: "Color_Button" becomes "Const
		' Color_Button = System.Drawing.Color.FromArgb", while "Color_ButtonText" is left for the
		' next line.
		TextBox_Skin.Text = Regex.Replace (TextBox_Skin.Text, "Color_Button\b", "Const Color_Button = System.Drawing.Color.FromArgb")
		TextBox_Skin.Text = Replace (TextBox_Skin.Text, "Color_ButtonText", "Const Color_ButtonText = System.Drawing.Color.FromArgb")
		TextBox_Skin.Text = Replace (TextBox_Skin.Text, "Color_ButtonDisable", "Const Color_ButtonDisable = System.Drawing.Color.FromArgb")
		'APPLY SKIN
		SkinColor_Update(FrmMain)
	End Sub
	Private Sub LoadSkin()
		' This is the reverse of the mapping in UpdateSkin, copying shared values into the
		' swatches. Nothing is applied to FrmMain here, so opening the form changes no colors.
		Button1.BackColor = Color_Button
		Button2.BackColor = Color_ButtonText
		Button3.BackColor = Color_ButtonDisable
		Button4.BackColor = Color_ButtonBorder
		Button5.BackColor = Color_ButtonMouseOver
		Button6.BackColor = Color_ButtonMouseDown
		Button7.BackColor = Color_ButtonSelected
		Button8.BackColor = Color_Form
		Button9.BackColor = Color_MenuStrip
		Button10.BackColor = Color_MenuStripText
		Button11.BackColor = Color_FileList
		Button12.BackColor = Color_FileListInfoBar
		Button13.BackColor = Color_FileList_RowBackColor
		Button14.BackColor = Color_FileList_RowBackColorHover
		Button15.BackColor = Color_ButtonIcon

		' This is the same text build as in UpdateSkin, and the two copies must be changed
		' together to keep the editor output identical.
		TextBox_Skin.Text = ""
		TextBox_Skin.AppendText (Button1.Text & Space (5) & Button1.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button2.Text & Space (5) & Button2.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button3.Text & Space (5) & Button3.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button4.Text & Space (5) & Button4.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button5.Text & Space (5) & Button5.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button6.Text & Space (5) & Button6.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button7.Text & Space (5) & Button7.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button8.Text & Space (5) & Button8.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button9.Text & Space (5) & Button9.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button10.Text & Space (5) & Button10.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button11.Text & Space (5) & Button11.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button12.Text & Space (5) & Button12.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button13.Text & Space (5) & Button13.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button14.Text & Space (5) & Button14.BackColor.ToString & ")")
		TextBox_Skin.AppendText (Button15.Text & Space (5) & Button15.BackColor.ToString & ")")
		TextBox_Skin.Text = Replace (TextBox_Skin.Text, "Const Color_Button = System.Drawing.Color.FromArgb", "")
		TextBox_Skin.Text = Replace (TextBox_Skin.Text, "Const Color_ButtonIcon = System.Drawing.Color.FromArgb", "")
		TextBox_Skin.Text = Replace (TextBox_Skin.Text, "Color_ButtonIcon", "")
		TextBox_Skin.Text = Regex.Replace (TextBox_Skin.Text, "Color_Button\b", "Const Color_Button = System.Drawing.Color.FromArgb")
		TextBox_Skin.Text = Replace (TextBox_Skin.Text, "Color_ButtonText", "Const Color_ButtonText = System.Drawing.Color.FromArgb")
		TextBox_Skin.Text = Replace (TextBox_Skin.Text, "Color_ButtonDisable", "Const Color_ButtonDisable = System.Drawing.Color.FromArgb")
	End Sub
End Class
