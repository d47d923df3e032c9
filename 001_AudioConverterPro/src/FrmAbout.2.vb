Option Strict Off

Public Class FrmAbout

#Region "Fields"

	''' <summary>
	''' The opacity of the image.
	''' </summary>
	Private FadeOpacity As Single = 0

	''' <summary>
	''' The number the is used to calulate <see cref="FadeOpacity"/> .
	''' </summary>
	Private CountNo As Long = -30

	''' <summary>
	''' The image currently being displayed.
	''' </summary>
	Private FirstImage As Bitmap

	''' <summary>
	''' The image that will be displayed next.
	''' </summary>
	Private SecondImage As Bitmap
    Dim FormIsLoaded As Boolean = False
#End Region


    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Creates a new bitmap containing the original image with the alpha value changed.
    ''' </summary>
    ''' <param name="bmp">
    ''' The original <see cref="Bitmap"/>.
    ''' </param>
    ''' <param name="opacity">
    ''' The new opacity.
    ''' </param>
    ''' <returns>
    ''' A new <see cref="Bitmap"/> with the new opacity.
    ''' </returns>
    Private Function FadeBitmap(ByVal bmp As Bitmap, ByVal opacity As Single) As Bitmap
        Try
            Dim result As Bitmap = New Bitmap(bmp.Width, bmp.Height, Imaging.PixelFormat.Format32bppArgb)
            ' Values outside 0 to 1 are clamped, because the alpha scale must stay in that range.
            opacity = Math.Max(0.0F, Math.Min(1.0F, opacity))

            Using touchUpDown As Imaging.ImageAttributes = New Imaging.ImageAttributes
                Dim colorMatrix As New Imaging.ColorMatrix()
                ' Only the alpha scale changes; the rest of the matrix stays the identity, so the
                ' colours are unchanged.
                colorMatrix.Matrix33 = opacity
                touchUpDown.SetColorMatrix(colorMatrix)
                ' The three points mark the upper-left, upper-right and lower-left corners, so the
                ' image is drawn at its own size.
                Dim destPoints() As PointF = New PointF() {New Point(0, 0), New Point(bmp.Width, 0), New Point(0, bmp.Height)}
                Using g As Graphics = Graphics.FromImage(result)
                    g.DrawImage(bmp, destPoints, New RectangleF(Point.Empty, bmp.Size), GraphicsUnit.Pixel, touchUpDown)
                End Using
            End Using

            Return result
        Catch ex As Exception
            LogsForm_Add(ex.Message & BytesToStrings.Str045, LogsSection.ErrorMsg)
            ' Callers must accept Nothing when drawing fails.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Draws the image.
    ''' </summary>
    ''' <param name="sender">
    ''' The <see cref="PictureBox_About"/>.
    ''' </param>
    ''' <param name="e">
    ''' Contains information needed to paint.
    ''' </param>
    Private Sub PictureBox_About_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PictureBox_About.Paint
        Try
            If FadeOpacity < 100 Then

                If FirstImage IsNot Nothing Then
                    e.Graphics.DrawImageUnscaled(FirstImage, Point.Empty)
                End If

            End If

            If FadeOpacity > 0 Then

                If SecondImage IsNot Nothing Then

                    ' A new faded copy is built on every paint and disposed of straight after
                    ' drawing.
                    Using fadeImage As Bitmap = FadeBitmap(SecondImage, FadeOpacity)
                        e.Graphics.DrawImageUnscaled(fadeImage, Point.Empty)

                    End Using
                End If

            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & BytesToStrings.Str046, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Changes the opacity of the image.
    ''' </summary>
    ''' <param name="sender">
    ''' The <see cref="Timer_Fade"/>.
    ''' </param>
    ''' <param name="e">
    ''' An <see cref="EventArgs"/> containing the event data.
    ''' </param>
    Private Sub Timer_Fade_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_Fade.Tick
        ' CountNo starts at -30 and rises by 2 per tick. The first 15 ticks only delay the fade.
        ' The next 49 ticks raise the opacity from 0.02 to 0.98.
        CountNo += 2

        If CountNo > 0 AndAlso CountNo < 100 Then
            ' For example, CountNo 50 gives an opacity of 0.5. Zero itself is skipped, and nothing
            ' is drawn until the value is above 0.
            FadeOpacity = CountNo / 100
        ElseIf CountNo >= 100 Then
            ' At 100 the fade stops and the links appear. FadeOpacity keeps its last value of
            ' 0.98.
            Timer_Fade.Enabled = False
            Label_EULA.Visible = True
            Button_FaceBook.Visible = True
            Button_Twitter.Visible = True
            Button_GPlus.Visible = True
            Button_Site.Visible = True
        End If

        PictureBox_About.Invalidate()

    End Sub

    Private Sub Label_EULA_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Label_EULA.LinkClicked
        System.Diagnostics.Process.Start(My.Settings.URL_Policy)
    End Sub

    Private Sub FrmAbout_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SecondImage.Dispose()
        SecondImage = Nothing
        If e.CloseReason = CloseReason.UserClosing Then
            MyBase.Dispose()
        End If
    End Sub

    Private Sub FrmAbout_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' This works because KeyPreview is on, so the form sees keys before the focused control
        ' does.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmAbout_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires each time the window regains focus, so the flag starts the fade only
        ' once.
        If Not FormIsLoaded Then
            ' This lets the window paint before the fade starts.
            My.Application.DoEvents()
            FormIsLoaded = True
            Timer_Fade.Enabled = True
        End If
    End Sub

    Private Sub FrmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.GlobalString.FrmMain_FrmMain_Load_About
        Me.BackColor = SkinColors.Color_Button
        PictureBox_About.BackColor = SkinColors.Color_Button

        FirstImage = Nothing
        ' The image is scaled to the picture box, so drawing it unscaled at the origin fills the
        ' box.
        SecondImage = New Bitmap(My.Resources.Resources.about, PictureBox_About.Size)

        PictureBox_About.Refresh()

        Button_GPlus.BackColor = Color.FromArgb(214, 45, 32)
        Button_Twitter.BackColor = Color.FromArgb(85, 172, 238) 'Colore real: 85, 172, 238
        Button_FaceBook.BackColor = Color.FromArgb(59, 89, 152) 'Colore real: 59, 89, 152
        Button_Site.FlatAppearance.MouseOverBackColor = SkinColors.Color_ButtonMouseOver
        Button_Site.FlatAppearance.MouseDownBackColor = SkinColors.Color_ButtonMouseDown
    End Sub

    Private Sub Button_FaceBook_Click(sender As Object, e As EventArgs) Handles Button_GPlus.Click, Button_Twitter.Click, Button_FaceBook.Click, Button_Site.Click
        ' sender is late bound here, which needs Option Strict Off. All four buttons share this
        ' handler and are told apart by Name.
        Select Case sender.Name
            Case Button_FaceBook.Name
                System.Diagnostics.Process.Start(My.Settings.URL_Facebook)

            Case Button_Twitter.Name
                System.Diagnostics.Process.Start(My.Settings.URL_Twitter)

            Case Button_GPlus.Name
                System.Diagnostics.Process.Start(My.Settings.URL_GPlus)

            Case Button_Site.Name
                System.Diagnostics.Process.Start(My.Settings.URL_Home)

        End Select
    End Sub


End Class
