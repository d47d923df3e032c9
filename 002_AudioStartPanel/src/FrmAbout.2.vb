' Shows an about screen whose picture fades in from the background colour, then reveals a policy
' link and four link buttons. Load scales the resource image into SecondImage, and the first
' Activated event starts Timer_Fade. Each tick raises FadeOpacity and invalidates the picture box,
' whose Paint handler draws an alpha-scaled copy made by FadeBitmap. When the fade completes the
' timer stops and the hidden controls appear; each one opens an address read from My.Settings.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Public Class FrmAbout
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Alpha factor used when painting SecondImage; it stays at 0 until CountNo turns positive.
    ''' </summary>
    Private FadeOpacity As Single = 0
    ''' <summary>
    ''' Tick counter that starts at -30 so the first 15 ticks pass before anything becomes visible.
    ''' </summary>
    Private CountNo As Long = -30
    Private FirstImage As Bitmap
    Private SecondImage As Bitmap
    Private FormIsLoaded As Boolean = False

    ''' <summary>
    ''' Returns a new 32-bit ARGB copy of bmp with every pixel's alpha multiplied by opacity, and
    ''' the caller owns and disposes it; on any error the message is logged and Nothing is returned.
    ''' </summary>
    Private Function FadeBitmap(ByVal bmp As Bitmap, ByVal opacity As Single) As Bitmap
        Try
            Dim bmp2 As New Bitmap(bmp.Width, bmp.Height, PixelFormat.Format32bppArgb)
            ' Clamps opacity to the 0 to 1 range, so 1.5 becomes 1 and -0.2 becomes 0.
            opacity = Math.Max(0.0F, Math.Min(opacity, 1.0F))
            Using ia As New ImageAttributes
                Dim cmx As New ColorMatrix
                ' The matrix starts as identity, so setting only the alpha-scale cell changes
                ' transparency and leaves colours unchanged.
                cmx.Matrix33 = opacity
                ia.SetColorMatrix(cmx)
                ' These three points map the source's upper-left, upper-right and lower-left
                ' corners to the same positions, so the copy is drawn at its original size.
                Dim destinationPoints() As PointF = {New Point(0, 0),
                                                                New Point(bmp.Width, 0),
                                                                New Point(0, bmp.Height)}
                Using g As Graphics = Graphics.FromImage(bmp2)
                    g.DrawImage(bmp, destinationPoints, New RectangleF(Point.Empty, bmp.Size), GraphicsUnit.Pixel, ia)
                End Using
            End Using
            Return bmp2
        Catch ex As Exception
            LogsForm_Add(ex.Message & ". (Fade - About Form)", LogsSection.ErrorMsg)
            Return Nothing
        End Try
    End Function
    Private Sub PictureBox_About_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_About.Paint
        Try
            If FadeOpacity < 100 Then
                If FirstImage IsNot Nothing Then e.Graphics.DrawImageUnscaled(FirstImage, System.Drawing.Point.Empty)
            End If
            If FadeOpacity > 0 Then
                If SecondImage IsNot Nothing Then
                    ' The faded copy is rebuilt on every paint and disposed straight after
                    ' drawing.
                    Using image As Bitmap = FadeBitmap(SecondImage, (FadeOpacity))
                        e.Graphics.DrawImageUnscaled(image, System.Drawing.Point.Empty)
                    End Using
                End If
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & GlobalString.frmMain_MainTip_PictureBox_WebCam_Paint_Picture_is_saturated, LogsSection.ErrorMsg)
        End Try
    End Sub
    Private Sub Timer_Fade_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Fade.Tick
        ' Opacity rises by 0.02 per tick: the 16th tick gives CountNo 2 and opacity 0.02, and the
        ' 65th gives 100 and full opacity.
        CountNo += 2
        If CountNo > 0 Then
            FadeOpacity = CountNo / 100
            PictureBox_About.Invalidate()
            ' At full opacity the timer stops and the controls hidden during the fade are shown.
            If CountNo >= 100 Then
                Timer_Fade.Enabled = False

                Label_EULA.Visible = True
                Button_FaceBook.Visible = True
                Button_Twitter.Visible = True
                Button_Site.Visible = True
                Button_GPlus.Visible = True
            End If
        End If

    End Sub

    Private Sub Label_EULA_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Label_EULA.LinkClicked
        System.Diagnostics.Process.Start(My.Settings.URL_Policy)
    End Sub
    Private Sub FrmAbout_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the bitmap created in Load; base Dispose is called only when the user closed
        ' the form.
        SecondImage.Dispose()
        If e.CloseReason = CloseReason.UserClosing Then
            MyBase.Dispose()
        End If
    End Sub

    Private Sub FrmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then Me.Close()
    End Sub
    Private Sub FrmAbout_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires on every activation, so the flag makes sure the fade starts only once;
        ' DoEvents first processes pending messages so the form is drawn before the timer begins.
        If Not FormIsLoaded Then
            My.Application.DoEvents()
            FormIsLoaded = True
            Timer_Fade.Enabled = True
        End If
    End Sub
    Private Sub FrmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GlobalString.frmMain_frmMain_Load_About
        Me.BackColor = SkinColors.Color_Button
        FirstImage = Nothing
        Using aboutSource As Image = My.Resources.About
            ' Scales the resource to the picture box size so it can be drawn unscaled at the
            ' origin and still fill the box.
            SecondImage = New Bitmap(aboutSource, PictureBox_About.Size)
        End Using
        PictureBox_About.BackColor = SkinColors.Color_Button
        PictureBox_About.Refresh()
        Button_GPlus.BackColor = Color.FromArgb(214, 45, 32)
        Button_Twitter.BackColor = Color.FromArgb(85, 172, 238)
        Button_FaceBook.BackColor = Color.FromArgb(59, 89, 152)

        Button_Site.FlatAppearance.MouseOverBackColor = SkinColors.Color_ButtonMouseOver
        Button_Site.FlatAppearance.MouseDownBackColor = SkinColors.Color_ButtonMouseDown
    End Sub

    ''' <summary>
    ''' One handler serves all four buttons and chooses the address by the late-bound sender.Name;
    ''' any other name does nothing.
    ''' </summary>
    Private Sub Button_FaceBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_FaceBook.Click, Button_Twitter.Click, Button_GPlus.Click, Button_Site.Click
        Select Case sender.Name
            Case "Button_FaceBook"
                System.Diagnostics.Process.Start(My.Settings.URL_Facebook)
                Exit Sub

            Case "Button_Twitter"
                System.Diagnostics.Process.Start(My.Settings.URL_Twitter)
                Exit Sub

            Case "Button_GPlus"
                System.Diagnostics.Process.Start(My.Settings.URL_GPlus)
                Exit Sub

            Case "Button_Site"
                System.Diagnostics.Process.Start(My.Settings.URL_Home)
                Exit Sub

        End Select
    End Sub
End Class
