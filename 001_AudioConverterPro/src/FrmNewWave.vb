''' <summary>
''' New Wave Dialog
''' </summary>
''' <remarks></remarks>
Partial Public Class FrmNewWave
    ''' <summary>
    ''' Filled only when OK is pressed. The caller should read these three fields after the dialog
    ''' returns OK. On Cancel or Escape they keep whatever values they already had.
    ''' </summary>
    Public _SampleRate As Integer
    Public _Channels As Short
    Public _BitDepth As Short

    ''' <summary>
    ''' Activated fires every time the form regains focus. This flag limits the skin update to the
    ''' first activation.
    ''' </summary>
    Dim FormLoaded As Boolean = False

    Private Sub FrmNewWave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = My.Resources.GlobalString.FrmNewWave_FrmNewWave_Load_NewFile


        ComboBox_SampleRate.Items.Clear()
        ComboBox_SampleRate.Items.Add("8 000 Hz")
        ComboBox_SampleRate.Items.Add("11 025 Hz")
        ComboBox_SampleRate.Items.Add("16 000 Hz")
        ComboBox_SampleRate.Items.Add("22 050 Hz")
        ComboBox_SampleRate.Items.Add("44 100 Hz")
        ComboBox_SampleRate.Items.Add("48 000 Hz")
        ComboBox_SampleRate.Items.Add("96 000 Hz")
        ComboBox_SampleRate.Items.Add("192 000 Hz")

        ComboBox_Channels.Items.Clear()
        ComboBox_Channels.Items.Add(My.Resources.GlobalString.FrmNewFormatSetting_ValueMono)
        ComboBox_Channels.Items.Add(My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo)
        ComboBox_BitDepth.Items.Clear()
        ComboBox_BitDepth.Items.Add("8 bits")
        ComboBox_BitDepth.Items.Add("16 bits")
        ComboBox_BitDepth.Items.Add("24 bits")
        ComboBox_BitDepth.Items.Add("32 bits")


        ' The defaults are stereo, 44 100 Hz and 16 bits. These indexes depend on the order in
        ' which the items were added above.
        ComboBox_Channels.SelectedIndex = 1
        ComboBox_SampleRate.SelectedIndex = 4
        ComboBox_BitDepth.SelectedIndex = 1



        'Traduction on GUI
        Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
        Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel
        Label2.Text = My.Resources.GlobalString.FrmProperties_ShowInfo_SampleRate
        Label3.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels
        Label4.Text = My.Resources.GlobalString.FrmNewWave_FrmNewWave_Load_BitDepth
        Label_Unit1.Text = My.Resources.GlobalString.FrmNewWave_FrmNewWave_Load_Hz
        Label_Unit2.Text = My.Resources.GlobalString.FrmNewWave_FrmNewWave_Load_Bits
    End Sub

    ''' <summary>
    ''' Both buttons share this handler, which chooses its branch by the sender's control name.
    ''' Renaming either button means changing the matching Case string.
    ''' </summary>
    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Cancel.Click, Button_OK.Click

        Select Case sender.Name

            Case "Button_OK"

                'Sample Rate
                _SampleRate = CInt(Val(ComboBox_SampleRate.Text))

                'Channels numbers
                Select Case ComboBox_Channels.SelectedIndex
                    ' The channel count comes from the selected index, so this mapping must follow
                    ' the item order in Load. Index 0 is mono and gives 1. Index 1 is stereo and
                    ' gives 2.
                    Case 0
                        _Channels = 1
                    Case 1
                        _Channels = 2
                    Case 2
                        _Channels = 4
                    Case 3
                        _Channels = 6
                    Case 4
                        _Channels = 8
                End Select

                'Bit depth
                Select Case ComboBox_BitDepth.SelectedIndex
                    ' The index maps to bits in the list order. For example, index 2, "24 bits",
                    ' gives 24.
                    Case 0
                        _BitDepth = 8
                    Case 1
                        _BitDepth = 16
                    Case 2
                        _BitDepth = 24
                    Case 3
                        _BitDepth = 32
                End Select
                'END of Bit depth

                Me.DialogResult = Windows.Forms.DialogResult.OK

                ' DialogResult is set before closing, so the caller sees OK and can then read the
                ' fields set above.
                Me.Close()

            Case "Button_Cancel"

                Me.DialogResult = Windows.Forms.DialogResult.Cancel

                Me.Close()

        End Select


    End Sub

    Private Sub FrmNewWave_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'ESC key = Close Form
        If e.KeyCode = Keys.Escape Then
            ' Escape behaves exactly like Cancel: the result is Cancel and the fields are left
            ' untouched.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        End If
    End Sub

    Private Sub FrmNewWave_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If FormLoaded = False Then

            FormLoaded = True

            ' The skin colours are applied here once, not in Load.
            SkinColors.SkinColor_Update(Me)

        End If
    End Sub
End Class
