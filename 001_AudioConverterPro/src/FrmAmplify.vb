' A dialog that lets the user pick a gain from -15 to +15 decibels on a slider and hands it back
' to the caller through a public field. Load sets the localized captions, the slider range and a
' default of 3, and the first activation applies the skin colors and fills in the value label.
' Apply stores the slider value and closes with OK, while the Close button or Escape closes with
' Cancel.
Imports AudioConverterPro.MainModule

Public Class FrmAmplify
    ''' <summary>
    ''' The caller reads this after the dialog returns OK. Only Apply sets it, so after a Cancel it
    ''' keeps its earlier value.
    ''' </summary>
    Public fx_amplify_all_channel As Single
    ''' <summary>
    ''' Guards the Activated handler so the skin and label setup run once, not every time the form
    ''' regains focus.
    ''' </summary>
    Dim FormLoaded As Boolean = False

    Private Sub Button_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Apply.Click
        fx_amplify_all_channel = TrackBar_Volume.Value
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub TrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar_Volume.Scroll
        Try
            ' The format adds a sign and one decimal place, so 3 shows as "+3.0" and -5 shows as
            ' "-5.0".
            Me.Label_Value_Volume.Text = TrackBar_Volume.Value.ToString("+0.0;-0.0")
        Catch
        End Try
    End Sub

    Private Sub FrmAmplify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Amplify
            Label_Vol1.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Volume
            Button_Apply.Text = My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_Load_Apply
            Button_Close.Text = My.Resources.GlobalString.FrmFinished_FrmFinished_Load_Close
            Label_Unit1.Text = My.Resources.GlobalString.FrmAmplify_FrmAmplify_Load_Decibel
            TrackBar_Volume.Minimum = -15
            TrackBar_Volume.Maximum = 15
            TrackBar_Volume.Value = 3

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add("Form_Video_Audio_Amplify_Form_Load: " & ex.Message, LogsSection.ErrorMsg)

        End Try
    End Sub

    Private Sub FrmAmplify_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            If FormLoaded = False Then
                FormLoaded = True
                Call SkinColors.SkinColor_Update(Me)
                ' Setting Value in Load does not raise Scroll, so this call is what makes the
                ' label show the default of 3.
                Call TrackBar_Scroll(sender, e)
            End If

        Catch ex As Exception
            MainModule.LogsForm_Add(ex.Message & ": Form_Video_Audio_Amplify_Form_Activated", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub FrmAmplify_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub
End Class
