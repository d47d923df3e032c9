''' <summary>
''' Holds the skin palette as shared module fields, fills them once in the module constructor, and
''' applies part of that palette to a live control tree. SkinColor_Update colors the root control,
''' then handles one control kind at a time: it calls FindControlRecursive to gather exact-type
''' matches into one reusable list, restyles them, and clears the list before the next kind. File
''' list row, slider and icon colors are not applied here and are left for other code to read. The
''' fields are public and mutable, so changing one before calling SkinColor_Update changes what it
''' applies.
''' </summary>
Module SkinColors
	Public Color_Button As Color
	Public Color_ButtonText As Color
	Public Color_ButtonDisable As Color
	Public Color_ButtonBorder As Color
	Public Color_ButtonMouseOver As Color
	Public Color_ButtonMouseDown As Color
	Public Color_ButtonSelected As Color
    Public Color_ButtonIcon As Color
    Public Color_ButtonIconOriginal As Color
    Public Color_ButtonIconMouseOver As Color
    Public Color_ButtonIconSelected As Color
	''' <summary>
	''' Applied as FlatAppearance.BorderSize in pixels. A value of 0 hides the border, and a
	''' negative value makes WinForms throw.
	''' </summary>
	Public Button_BorderSize As Integer

	Public Color_Button_Add As Color
	Public Color_Button_Remove As Color
	Public Color_Button_Format As Color
    Public Color_Button_FormatText As Color
    Public Color_Button_FormatSelected As Color
	Public Color_Button_EffectMouseOver As Color
	Public Color_Button_EffectSelected As Color

	Public Color_Form As Color
	Public Color_TabPage As Color
	Public Color_Group As Color
	Public Color_Label As Color
	Public Color_LinkLabel As Color
	Public Color_CheckBox As Color
	Public Color_RadioButton As Color
	Public Color_MenuStrip As Color
	Public Color_MenuStripText As Color
	Public Color_FileList As Color
    Public Color_FileListInfoBar As Color
	Public Color_FlowLayoutPanel As Color
	Public Color_TrainingArrow As Color

	''' <summary>
	''' SkinColor_Update does not apply these four slider colors, and the constructor gives all of
	''' them the same color.
	''' </summary>
	Public Color_Slider_HighA As Color
	Public Color_Slider_HighB As Color
	Public Color_Slider_LowA As Color
	Public Color_Slider_LowB As Color


	Public Color_FileList_RowBackColor As Color
	Public Color_FileList_RowBackColorHover As Color
	Public Color_FileList_RowSelected As Color
	Public Color_FileList_RowTitleColor As Color
	Public Color_FileList_RowTitleTextBox_ForeColor As Color
	Public Color_FileList_RowTitleTextBox_BackColor As Color

	Public Color_FileList_RowInfo As Color

	Public Color_FileList_RowSubtitle_BackColor As Color
	Public Color_FileList_RowSubtitle_ForeColor As Color
	Public Color_FileList_RowSubtitleTitle_ForeColor As Color

	Public Color_FileList_RowAudio_BackColor As Color
	Public Color_FileList_RowAudio_ForeColor As Color
	Public Color_FileList_RowAudioTitle_ForeColor As Color

	''' <summary>
	''' Typed as Brush rather than Color so it can be passed straight to drawing calls such as
	''' Graphics.DrawString.
	''' </summary>
	Public Color_FileList_RowProgress_TextColor As Brush
	Public Color_FileList_RowProgress_Current As Color
	Public Color_FileList_RowProgress_Remain As Color

	Public Color_FileList_RowEdit_BackColor As Color
	Public Color_FileList_RowEdit_ForeColor As Color
	Public Color_FileList_RowEdit_MouseOver As Color

	''' <summary>
	''' A module's Sub New acts as a shared constructor. It runs once, before any member of the
	''' module is first used, so every field holds these defaults before SkinColor_Update reads
	''' them.
	''' </summary>
	Sub New()
		Color_Button = Color.FromArgb(255, 45, 51, 68)
		Color_ButtonText = Color.White
		Color_ButtonDisable = Color.DarkGray
		Color_ButtonBorder = Color.FromArgb(255, 75, 86, 112)
		Color_ButtonMouseOver = Color.FromArgb(255, 85, 91, 108)
		Color_ButtonMouseDown = Color.Gold
		Color_ButtonSelected = Color.DodgerBlue
		Color_ButtonIcon = Color.FromArgb(255, 0, 191, 243)
		' FromArgb takes alpha first, so these three icon colors are fully opaque white.
		Color_ButtonIconOriginal = Color.FromArgb(255, 255, 255, 255)
		Color_ButtonIconMouseOver = Color.FromArgb(255, 255, 255, 255)
		Color_ButtonIconSelected = Color.FromArgb(255, 255, 255, 255)
		Button_BorderSize = 1

		Color_Button_Add = Color.DodgerBlue
		Color_Button_Remove = Color.Red
        ' DefaultBackColor and DefaultForeColor follow the system's default control colors rather
        ' than the dark palette set around them.
        Color_Button_Format = Control.DefaultBackColor
        Color_Button_FormatText = Control.DefaultForeColor
        Color_Button_FormatSelected = Color.DodgerBlue
		Color_Button_EffectMouseOver = Color.Red
		Color_Button_EffectSelected = Color.Red

		Color_Form = Color.FromArgb(255, 52, 60, 75)
		Color_TabPage = Color.FromArgb(255, 77, 77, 77)
		Color_Group = Color.FromArgb(255, 255, 255, 255)
		Color_Label = Color.FromArgb(255, 255, 255, 255)
		Color_LinkLabel = Color.FromArgb(255, 255, 255, 255)
		Color_CheckBox = Color.FromArgb(255, 255, 255, 255)
		Color_RadioButton = Color.FromArgb(255, 255, 255, 255)
		Color_MenuStrip = Color.FromArgb(255, 30, 30, 30)
		Color_MenuStripText = Color.FromArgb(255, 201, 201, 201)
		Color_FileList = Color.FromArgb(255, 30, 30, 30)
        Color_FileListInfoBar = Color.FromArgb(255, 37, 43, 56)
		Color_FlowLayoutPanel = Color.FromArgb(255, 30, 30, 30)
		Color_TrainingArrow = Color.Yellow


		Color_Slider_HighA = Color.DodgerBlue
		Color_Slider_HighB = Color.DodgerBlue
		Color_Slider_LowA = Color.DodgerBlue
		Color_Slider_LowB = Color.DodgerBlue


		Color_FileList_RowBackColor = Color.FromArgb(255, 62, 70, 89)
		Color_FileList_RowBackColorHover = Color.FromArgb(255, 71, 81, 103)
		Color_FileList_RowSelected = Color.Yellow
		Color_FileList_RowTitleColor = Color.White
		Color_FileList_RowTitleTextBox_ForeColor = Color.Black
		Color_FileList_RowTitleTextBox_BackColor = Color.White

		Color_FileList_RowInfo = Color.Yellow

		Color_FileList_RowSubtitle_BackColor = Color.White
		Color_FileList_RowSubtitle_ForeColor = Color.Black
		Color_FileList_RowSubtitleTitle_ForeColor = Color.White


		Color_FileList_RowAudio_BackColor = Color.White
		Color_FileList_RowAudio_ForeColor = Color.Black
		Color_FileList_RowAudioTitle_ForeColor = Color.White
		Color_FileList_RowProgress_TextColor = Brushes.White
		Color_FileList_RowProgress_Current = Color.White
		Color_FileList_RowProgress_Remain = Color.Gray
		Color_FileList_RowEdit_BackColor = Color.FromArgb(255, 45, 51, 68)
		' Copies Color_ButtonText, which must already be assigned. If this step moved above that
		' assignment, it would copy Color.Empty. Color is a structure, so later changes to
		' Color_ButtonText do not flow into this field.
		Color_FileList_RowEdit_ForeColor = Color_ButtonText
		Color_FileList_RowEdit_MouseOver = Color.DodgerBlue

	End Sub

	''' <summary>
	''' Takes a Control rather than a Form, so any container and its descendants can be restyled.
	''' The whole routine sits in one Try, so the first exception skips every later step while
	''' earlier changes stay applied. A Nothing argument fails at the first property set and ends up
	''' in the message box.
	''' </summary>
	Public Sub SkinColor_Update(ByVal Form As Control)
		Try
			'------------------------------------------------------------------------------------------
			Dim ListOfControl As New List(Of Control)
			'------------------------------------------------------------------------------------------
			' Form
			'------------------------------------------------------------------------------------------
			Form.BackColor = Color_Form
			'------------------------------------------------------------------------------------------
            For Each btn As Button In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.Button))
                ' FlatAppearance border and mouse colors only take effect when FlatStyle is Flat,
                ' so this must stay set for the next five assignments to show.
                btn.FlatStyle = Windows.Forms.FlatStyle.Flat
                btn.BackColor = Color_Button
                btn.ForeColor = Color_ButtonText
                btn.FlatAppearance.BorderColor = Color_ButtonBorder
                btn.FlatAppearance.BorderSize = Button_BorderSize
                btn.FlatAppearance.MouseOverBackColor = Color_ButtonMouseOver
                btn.FlatAppearance.MouseDownBackColor = Color_ButtonMouseDown
            Next
			' The list is shared across every search. Without this Clear, the next loop would try
			' to convert leftover Buttons to MenuStrip, throw InvalidCastException, and jump to
			' the Catch, skipping all remaining styling.
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each tsb As MenuStrip In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.MenuStrip))
				tsb.BackColor = Color_MenuStrip
				tsb.ForeColor = Color_MenuStripText
			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each lbl As Label In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.Label))
				lbl.ForeColor = Color_Label
			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each Link As LinkLabel In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.LinkLabel))
				Link.LinkColor = Color_LinkLabel
			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each tp As TabPage In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.TabPage))
				tp.BackColor = Color_TabPage
			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each tc As TabControl In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.TabControl))
				tc.BackColor = Color_TabPage
			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each chkb As CheckBox In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.CheckBox))
				chkb.ForeColor = Color_CheckBox
			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each grp As GroupBox In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.GroupBox))
				grp.ForeColor = Color_Group
                grp.FlatStyle = Windows.Forms.FlatStyle.Flat
			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each rb As RadioButton In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.RadioButton))
				rb.ForeColor = Color_RadioButton
			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each cb As ComboBox In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.ComboBox))
                ' Combo boxes only get the flat style here, so their colors keep their designer or
                ' system values.
                cb.FlatStyle = FlatStyle.Flat
			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each tb As TextBox In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.TextBox))

			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
			For Each tb As FlowLayoutPanel In FindControlRecursive(ListOfControl, Form, GetType(System.Windows.Forms.FlowLayoutPanel))
				tb.BackColor = Color_FlowLayoutPanel
			Next
			ListOfControl.Clear()
			'------------------------------------------------------------------------------------------
		Catch ex As Exception
			' The error goes both to debug output and to a modal dialog, so the caller gets no
			' return value or exception to react to.
			Debug.Print(ex.Message)
			MessageBox.Show(ex.Message, "Soda Image Folder Explorer.net", MessageBoxButtons.OK, MessageBoxIcon.Hand)
		End Try
	End Sub

    ''' <summary>
    ''' Walks the tree depth first, adding a control before its children, and appends matches to the
    ''' caller's list, which it also returns. Example: a form holding a Panel with two Buttons and a
    ''' Button subclass returns just the two Buttons, in the order they appear in the Controls
    ''' collections.
    ''' </summary>
    Public Function FindControlRecursive(ByVal list As List(Of Control), ByVal parent As Control, ByVal ctrlType As Type) As List(Of Control)
        Try
            ' Stops the recursion when there is no control to inspect and returns the list
            ' unchanged.
            If parent Is Nothing Then Return list
            ' Is compares Type objects for identity, so derived types do not match. A LinkLabel is
            ' not collected when Label is requested.
            If parent.[GetType]() Is ctrlType Then list.Add(parent)
            ' Controls holds only direct children. The recursive call reaches deeper levels, and
            ' its return value is ignored because every level writes into the same list.
            For Each childCtrl As Control In parent.Controls
                FindControlRecursive(list, childCtrl, ctrlType)
            Next
            Return list
        Catch ex As Exception
            ' On any exception the walk stops at that level and returns whatever was collected so
            ' far. The caller only sees a partial list, and the message appears only in debug
            ' output.
            Debug.Print(ex.Message)
            Return list
        End Try
    End Function
End Module
