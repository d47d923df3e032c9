' Holds the application's skin as public, mutable module-level colors and applies them to a
' window's control tree. SkinColor_Update runs one pass per control type: FindControlRecursive
' collects every control of exactly that type into a shared list, the loop recolors them, and the
' list is cleared before the next pass. The FileList and FrmMain block runs only when the passed
' control has no name. Any exception stops the remaining passes, shows a message box and is
' logged.
Imports System.Runtime.InteropServices
Imports AudioConverterPro.FormatConverter
Imports AudioConverterPro.Functions

Module SkinColors

    'Common
    Public Color_Button As Color = Color.FromArgb(255, 45, 51, 68)
    Public Color_ButtonText As Color = Color.White
    Public Color_ButtonDisable As Color = Color.DarkGray
    Public Color_ButtonBorder As Color = Color.FromArgb(255, 75, 86, 112)
    Public Color_ButtonMouseOver As Color = Color.DodgerBlue
    Public Color_ButtonMouseDown As Color = Color.Gold
    Public Color_ButtonSelected As Color = Color.DodgerBlue
    Public Color_ButtonIcon As Color = Color.FromArgb(255, 0, 191, 243)
    Public Color_ButtonIconOriginal As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_ButtonIconMouseOver As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_ButtonIconSelected As Color = Color.FromArgb(255, 255, 255, 255)
    Public Button_BorderSize As Integer = 1


    'Button    
    Public Color_Button_Add As Color = Color.DodgerBlue
    Public Color_Button_Remove As Color = Color.Red

    ''' <summary>
    ''' Starts from the WinForms system default colors rather than a fixed RGB value, so it follows
    ''' the system default color.
    ''' </summary>
    Public Color_Button_Format As Color = Control.DefaultBackColor
    Public Color_Button_FormatText As Color = Control.DefaultForeColor
    Public Color_Button_FormatSelected As Color = Color.DodgerBlue
    Public Color_Button_EffectMouseOver As Color = Color.Red
    Public Color_Button_EffectSelected As Color = Color.Red

    Public Color_Form As Color = Color.FromArgb(255, 52, 60, 75)
    Public Color_TabPage As Color = Color.FromArgb(255, 77, 77, 77)
    Public Color_Group As Color = Color.FromArgb(255, 255, 255, 255)

    Public Color_Label As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_LinkLabel As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_CheckBox As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_RadioButton As Color = Color.FromArgb(255, 255, 255, 255)

    Public Color_MenuStrip As Color = Color.FromArgb(255, 30, 30, 30)
    Public Color_MenuStripText As Color = Color.FromArgb(255, 201, 201, 201)
    Public Color_FileList As Color = Color.FromArgb(255, 30, 30, 30)
    Public Color_FileListInfoBar As Color = Color.FromArgb(255, 37, 43, 56)
    Public Color_FlowLayoutPanel As Color = Color.FromArgb(255, 30, 30, 30)

    Public Color_TrainingArrow As Color = Color.Yellow
    Public Color_Slider_HighA As Color = Color.DodgerBlue
    Public Color_Slider_HighB As Color = Color.DodgerBlue
    Public Color_Slider_LowA As Color = Color.DodgerBlue
    Public Color_Slider_LowB As Color = Color.DodgerBlue

    'FileList
    Public Color_FileList_ForeColor As Color = Color.FromArgb(255, 255, 255, 255)
    Public Color_FileList_BackColor As Color = Color.FromArgb(255, 30, 30, 30)
    Public Color_FileList_RowBackColor As Color = Color.FromArgb(255, 62, 70, 89)
    Public Color_FileList_RowBackColorHover As Color = Color.FromArgb(255, 71, 81, 103)
    Public Color_FileList_RowSelected As Color = Color.Yellow
    Public Color_FileList_RowTitleColor As Color = Color.White
    Public Color_FileList_RowTitleTextBox_ForeColor As Color = Color.Black
    Public Color_FileList_RowTitleTextBox_BackColor As Color = Color.White
    Public Color_FileList_RowInfo As Color = Color.Yellow
    Public Color_FileList_RowSubtitle_BackColor As Color = Color.White
    Public Color_FileList_RowSubtitle_ForeColor As Color = Color.Black
    Public Color_FileList_RowSubtitleTitle_ForeColor As Color = Color.White
    Public Color_FileList_RowAudio_BackColor As Color = Color.White
    Public Color_FileList_RowAudio_ForeColor As Color = Color.Black
    Public Color_FileList_RowAudioTitle_ForeColor As Color = Color.White
    ''' <summary>
    ''' Unlike its neighbours this is a Brush, not a Color, and it is handed as-is to
    ''' FileList.RowProgress_TextColor.
    ''' </summary>
    Public Color_FileList_RowProgress_TextColor As Brush = Brushes.White
    Public Color_FileList_RowProgress_Current As Color = Color.White
    Public Color_FileList_RowProgress_Remain As Color = Color.Gray
    Public Color_FileList_RowEdit_BackColor As Color = Color.FromArgb(255, 45, 51, 68)
    ''' <summary>
    ''' Module field initializers run in order, so this copies the value Color_ButtonText has at
    ''' startup. Color is a structure, so later changes to Color_ButtonText do not reach this field.
    ''' </summary>
    Public Color_FileList_RowEdit_ForeColor As Color = Color_ButtonText
    Public Color_FileList_RowEdit_MouseOver As Color = Color.DodgerBlue


    ''' <summary>
    ''' Parameter Form may be any Control, not only a form, and it gets Color_Form as its own back
    ''' color first.
    ''' </summary>
    Public Sub SkinColor_Update(ByVal Form As Control)
        Try
            'FormColor
            Dim matchControlList = New List(Of Control)()
            Dim ctrlType As Type

            Form.BackColor = Color_Form

            ctrlType = GetType(Button)
            ' Matching is by exact runtime type, so controls derived from Button are not restyled
            ' here. FlatStyle is set to Flat first because FlatAppearance settings only take
            ' effect on flat buttons.
            For Each MyCtrl As Button In FindControlRecursive(matchControlList, Form, ctrlType)
                MyCtrl.FlatStyle = FlatStyle.Flat
                MyCtrl.BackColor = Color_Button
                MyCtrl.FlatAppearance.BorderSize = Button_BorderSize
                ' The three named buttons and any button with an empty Name keep their own text
                ' and border colors. They still get the shared back color, border size and
                ' hover/press colors. The company logo and social buttons get their back colors
                ' again further down.
                If MyCtrl.Name <> "Button_CompanyLogo" And MyCtrl.Name <> "Button_Twitter" And MyCtrl.Name <> "Button_Facebook" And MyCtrl.Name <> "" Then
                    MyCtrl.ForeColor = Color_ButtonText
                    MyCtrl.FlatAppearance.BorderColor = Color_ButtonBorder
                End If
                MyCtrl.FlatAppearance.MouseOverBackColor = Color_ButtonMouseOver
                MyCtrl.FlatAppearance.MouseDownBackColor = Color_ButtonMouseDown
            Next
            matchControlList.Clear()

            ctrlType = GetType(MenuStrip)
            For Each ctlrMenuStrip As MenuStrip In FindControlRecursive(matchControlList, Form, ctrlType)
                ctlrMenuStrip.BackColor = Color_MenuStrip
                ctlrMenuStrip.ForeColor = Color_MenuStripText
            Next
            matchControlList.Clear()

            ctrlType = GetType(Label)
            ' Because matching is exact, LinkLabels are not caught here even though they derive
            ' from Label. They are handled only by the LinkLabel pass below, which sets LinkColor
            ' but not ForeColor.
            For Each ctrl As Label In FindControlRecursive(matchControlList, Form, ctrlType)
                ctrl.ForeColor = Color_Label
            Next
            matchControlList.Clear()

            ctrlType = GetType(LinkLabel)
            For Each ctrl As LinkLabel In FindControlRecursive(matchControlList, Form, ctrlType)
                ctrl.LinkColor = Color_LinkLabel
            Next
            matchControlList.Clear()

            ctrlType = GetType(TabPage)
            For Each ctrl As TabPage In FindControlRecursive(matchControlList, Form, ctrlType)
                ctrl.BackColor = Color_TabPage
            Next
            matchControlList.Clear()

            ctrlType = GetType(TabControl)
            ' TabControl and its TabPages share Color_TabPage, so the tab strip background matches
            ' the page bodies.
            For Each ctrl As TabControl In FindControlRecursive(matchControlList, Form, ctrlType)
                ctrl.BackColor = Color_TabPage
            Next
            matchControlList.Clear()

            ctrlType = GetType(CheckBox)
            For Each ctrl As CheckBox In FindControlRecursive(matchControlList, Form, ctrlType)
                ctrl.ForeColor = Color_CheckBox

            Next
            matchControlList.Clear()

            ctrlType = GetType(GroupBox)
            For Each ctrl As GroupBox In FindControlRecursive(matchControlList, Form, ctrlType)
                ctrl.ForeColor = Color_Group
                ' GroupBox text uses Color_Group. Setting FlatStyle to Flat makes the frame draw
                ' in the flat style instead of the system theme.
                ctrl.FlatStyle = FlatStyle.Flat
            Next
            matchControlList.Clear()

            ctrlType = GetType(RadioButton)
            For Each ctrl As RadioButton In FindControlRecursive(matchControlList, Form, ctrlType)
                ctrl.ForeColor = Color_RadioButton
            Next
            matchControlList.Clear()

            ctrlType = GetType(ComboBox)
            For Each ctrl As ComboBox In FindControlRecursive(matchControlList, Form, ctrlType)
                ctrl.FlatStyle = FlatStyle.Flat
            Next
            matchControlList.Clear()

            ctrlType = GetType(TextBox)
            For Each ctrl As TextBox In FindControlRecursive(matchControlList, Form, ctrlType)
            Next
            matchControlList.Clear()

            ctrlType = GetType(MyTrackBar)
            ' Each slider gets the same text color as buttons and both gradient ends (ColorA and
            ' ColorB) of its high and low parts. All four defaults are DodgerBlue, so the sliders
            ' look solid unless those fields are changed.
            For Each ctrl As MyTrackBar In FindControlRecursive(matchControlList, Form, ctrlType)
                ctrl.LabelColor = Color_ButtonText
                ctrl.ValueBoxFontColor = Color_ButtonText
                ctrl.SliderColorHigh.ColorA = Color_Slider_HighA
                ctrl.SliderColorHigh.ColorB = Color_Slider_HighB
                ctrl.SliderColorLow.ColorA = Color_Slider_LowA
                ctrl.SliderColorLow.ColorB = Color_Slider_LowB
            Next
            matchControlList.Clear()

            ctrlType = GetType(FlowLayoutPanel)
            For Each ctrl As FlowLayoutPanel In FindControlRecursive(matchControlList, Form, ctrlType)
                ctrl.BackColor = Color_FlowLayoutPanel
            Next
            matchControlList.Clear()

            ' Passing a control with an empty Name is what triggers the one-time styling of the
            ' shared FileList and FrmMain. Named forms get only the generic per-type passes above.
            If Form.Name = "" Then
                'FileList
                MainModule.FileList.RowBackColor = Color_FileList_RowBackColor
                MainModule.FileList.RowBackColorHover = Color_FileList_RowBackColorHover
                MainModule.FileList.RowBackColorSelected = Color_FileList_RowSelected
                ' Row border size is fixed at 1 here instead of using Button_BorderSize, so
                ' changing that field does not affect file-list rows.
                MainModule.FileList.RowBorderSize = 1
                MainModule.FileList.RowBorderColor = Color_ButtonBorder
                MainModule.FileList.RowTitleColor = Color_FileList_RowTitleColor
                MainModule.FileList.RowTitleTextBox_ForeColor = Color_FileList_RowTitleTextBox_ForeColor
                MainModule.FileList.RowTitleTextBox_BackColor = Color_FileList_RowTitleTextBox_BackColor
                MainModule.FileList.RowInfo = Color_FileList_RowInfo
                MainModule.FileList.RowSubtitle_BackColor = Color_FileList_RowSubtitle_BackColor
                MainModule.FileList.RowSubtitle_ForeColor = Color_FileList_RowSubtitle_ForeColor
                MainModule.FileList.RowSubtitleTitle_ForeColor = Color_FileList_RowSubtitleTitle_ForeColor
                MainModule.FileList.RowAudio_BackColor = Color_FileList_RowAudio_BackColor
                MainModule.FileList.RowAudio_ForeColor = Color_FileList_RowAudio_ForeColor
                MainModule.FileList.RowAudioTitle_ForeColor = Color_FileList_RowAudioTitle_ForeColor
                MainModule.FileList.RowProgress_TextColor = Color_FileList_RowProgress_TextColor
                MainModule.FileList.RowProgress_Current = Color_FileList_RowProgress_Current
                MainModule.FileList.RowProgress_Remain = Color_FileList_RowProgress_Remain
                MainModule.FileList.RowEdit_BackColor = Color_FileList_RowEdit_BackColor
                MainModule.FileList.RowEdit_ForeColor = Color_FileList_RowEdit_ForeColor
                MainModule.FileList.RowEdit_MouseOver = Color_FileList_RowEdit_MouseOver

                ' Width must be set before MakePulseColor is called, which receives it as its
                ' first argument. The pulse image is built from RowBackColor, assigned at the top
                ' of this block, and DarkGreen. Reordering these lines would build the image from
                ' the previous back color.
                MainModule.FileList.RowPulseColorWidth = 30
                MainModule.FileList.RowPulseColorImage = MainModule.FileList.MakePulseColor(MainModule.FileList.RowPulseColorWidth, MainModule.FileList.RowBackColor, Color.DarkGreen)

                With FrmMain
                    'FileList
                    .Panel_FileListMain.BackColor = Color_FileList
                    'FileListInfoBar
                    .Panel_FileListMainInfo.BackColor = Color_FileListInfoBar
                    'FileListOptions Button
                    .Button_FileListRemoveAll.BackColor = Color.Transparent
                    .Button_FileListSetting.BackColor = Color.Transparent
                    .Button_FileListRemoveAll.FlatAppearance.BorderSize = 0
                    .Button_FileListSetting.FlatAppearance.BorderSize = 0
                    'Company
                    .Button_CompanyLogo.BackColor = Color_Form
                    ' Fixed RGB values override the Color_Button back color the generic Button
                    ' pass gave these buttons.
                    .Button_Twitter.BackColor = Color.FromArgb(85, 172, 238)
                    .Button_FaceBook.BackColor = Color.FromArgb(59, 89, 152)
                    'Training
                    .PictureBox_Training1.Image = MediaTools.ReplaceImageColor(.PictureBox_Training1.Image, Color.White, Color_TrainingArrow, 50)
                End With
            End If
        Catch ex As Exception
            ' An error in any pass ends the whole update, so later passes and the FileList block
            ' are skipped for that call.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainModule.LogsForm_Add(ex.Message & ", StackTrace: ", MainModule.LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first walk that adds parent and each descendant whose runtime type is exactly
    ''' ctrlType. It returns the same list instance it was given, so results build up across calls
    ''' until the caller clears the list.
    ''' </summary>
    Public Function FindControlRecursive(list As List(Of Control), parent As Control, ctrlType As Type) As List(Of Control)
        Try
            ' A Nothing parent adds nothing and returns the list unchanged.
            If parent Is Nothing Then Return list
            ' Uses Is on Type objects, so only exact types match: a subclass instance fails this
            ' test even though it would pass a TypeOf check.
            If parent.[GetType]() Is ctrlType Then
                list.Add(parent)
            End If
            ' Recursion goes through every child collection, so nested containers such as panels,
            ' tab pages and group boxes are searched too.
            For Each ctrl As Control In parent.Controls
                FindControlRecursive(list, ctrl, ctrlType)
            Next
        Catch ex As Exception
            ' An exception at any level is logged and swallowed, and that call returns the list
            ' found so far. The caller continues with a possibly partial result.
            MainModule.LogsForm_Add(ex.Message & ", StackTrace: ", MainModule.LogsSection.ErrorMsg)
        End Try
        Return list
    End Function

End Module
