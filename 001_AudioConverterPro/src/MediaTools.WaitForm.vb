Imports Microsoft.Win32
Imports AudioSoundRecorderF4
Imports System.Environment

Partial Module MediaTools
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths


    Public Function ReplaceImageColor(ByVal Image As Image, ByVal ColorOld As Color, ByVal ColorNew As Color, _
                                     ByVal Tolerance As Integer) As Image
        'This function changes the colour of images.

        Try
            ' Work on a copy so the caller's image is never modified. A non-bitmap image fails the
            ' cast and falls to the Catch.
            Dim MyBitmap As Bitmap = Image.Clone()
            Dim iarOldMin, iarOldMax, igOldMin, igOldMax, ibbOldMin, ibbOldMax As Integer
            Dim icUnderTest As Color

            ' Each channel accepts ColorOld ± Tolerance, clamped to 0..255. For example, R = 250
            ' and Tolerance = 10 accept R from 240 to 255. Alpha is not tested.
            iarOldMin = Math.Max(ColorOld.R - Tolerance, 0)
            iarOldMax = Math.Min(ColorOld.R + Tolerance, 255)
            igOldMin = Math.Max(ColorOld.G - Tolerance, 0)
            igOldMax = Math.Min(ColorOld.G + Tolerance, 255)
            ibbOldMin = Math.Max(ColorOld.B - Tolerance, 0)
            ibbOldMax = Math.Min(ColorOld.B + Tolerance, 255)

            Dim x, y As Integer

            For y = 0 To MyBitmap.Height - 1

                For x = 0 To MyBitmap.Width - 1
                    icUnderTest = MyBitmap.GetPixel(x, y)
                    If icUnderTest.R < iarOldMin Then Continue For
                    If icUnderTest.R > iarOldMax Then Continue For
                    If icUnderTest.G < igOldMin Then Continue For
                    If icUnderTest.G > igOldMax Then Continue For
                    If icUnderTest.B < ibbOldMin Then Continue For
                    If icUnderTest.B > ibbOldMax Then Continue For
                    ' The source alpha is kept unless ColorNew equals Color.Transparent. Color
                    ' equality also compares the named state, so an unnamed colour with alpha 0
                    ' does not take this branch.
                    If ColorNew = Color.Transparent Then
                        MyBitmap.SetPixel(x, y, Color.FromArgb(0, ColorNew.R, ColorNew.G, ColorNew.B))
                    Else
                        MyBitmap.SetPixel(x, y, Color.FromArgb(icUnderTest.A, ColorNew.R, ColorNew.G, ColorNew.B))
                    End If

                Next x
            Next y
            ReplaceImageColor = MyBitmap

        Catch ex As Exception
            LogsForm_Add(ex.Message & vbCrLf & "Source : " & ColorOld.ToString & vbCrLf & "Destination : " & ColorNew.ToString & vbCrLf & "Search Tolerance : " & Tolerance.ToString & vbCrLf, LogsSection.ErrorMsg)
            ' On failure the original image object is returned as it was.
            ReplaceImageColor = Image
        End Try

    End Function

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Show the wait form window
    ''' </summary>
    ''' <param name="ShowOnForm">Show the form on the active form.</param>
    ''' <param name="ProgressMaxValue">Progress bar max Value.</param>
    Public Sub WaitForm_Show(ByVal ShowOnForm As System.Windows.Forms.Form, Optional ByVal ProgressMaxValue As Long = 100, _
                             Optional ByVal EnabledCancelButton As Boolean = True)
        Try
            With FrmWait
                ' Calls made while the form is already visible are ignored, including a new
                ' maximum.
                If Not .Visible Then
                    ' Clear any cancel left over from the previous run.
                    WaitForm_PushedCancel = False

                    .Text = My.Resources.GlobalString.WaitForm_Show_PleaseWait
                    ' A value beyond the Integer range throws here, before the owner is disabled,
                    ' so nothing is shown.
                    .ProgressBar1.Maximum = CInt(ProgressMaxValue)

                    .lbl_WaitFile.Visible = True
                    .lbl_WaitFileNo.Visible = True

                    .Cmd_Cancel.Enabled = EnabledCancelButton

                    ' WaitForm_Update may have switched the bar to marquee, so restore continuous.
                    .ProgressBar1.Style = ProgressBarStyle.Continuous
                    WaitForm_ShowedForm = ShowOnForm

                    ' Disabling the owner makes the window behave modally while the caller's code
                    ' keeps running.
                    ShowOnForm.Enabled = False
                    .Show(ShowOnForm)
                    .BringToFront()
                End If
            End With
        Catch ex As Exception
            LogsForm_Add(ex.Message & " Function : WaitForm_Show()", LogsSection.ErrorMsg)
        End Try
    End Sub


#Disable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Update the wait form information
    ''' </summary>
    ''' <param name="Title_1">Text on main label</param>
    ''' <param name="Title_2">Text on number label</param>
    ''' <param name="ProgressValue">Progress bar value</param>
    Public Sub WaitForm_Update(ByVal Title_1 As String, ByVal Title_2 As String, ByVal ProgressValue As Long)
        Try
            With FrmWait
                .Text = My.Resources.GlobalString.WaitForm_Show_PleaseWait

                .lbl_WaitFile.Text = Title_1
                .lbl_WaitFileNo.Text = Title_2
                ' Out-of-range values switch to marquee. It stays that way until the next
                ' WaitForm_Show.
                If ProgressValue <= .ProgressBar1.Maximum And ProgressValue >= .ProgressBar1.Minimum Then
                    .ProgressBar1.Value = CInt(ProgressValue)
                Else
                    .ProgressBar1.Style = ProgressBarStyle.Marquee
                End If

                .BringToFront()
            End With
        Catch ex As Exception
            LogsForm_Add(ex.Message & " Function : WaitForm_Show()", LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Hide the Wait Form Window
    ''' </summary>
    Public Sub WaitForm_Hide()
        Try
            If FrmWait.Visible Then
                ' The owner is re-enabled before hiding so it can be activated again.
                WaitForm_ShowedForm.Enabled = True
                FrmWait.Hide()
                WaitForm_ShowedForm.Activate()
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & " Function : WaitForm_Hide()", LogsSection.ErrorMsg)
        End Try
    End Sub

    Public Function GetFormatInfo(ByVal FormatTitle As String, ByVal TagInfo As String) As String
        Dim Info() As String
        Dim IndexInfo As Integer
        Dim ValueInfo As String
        GetFormatInfo = "Unknown"
        Dim RespurceFile As String
        Try
            RespurceFile = FormatTitle
            ' The resource name is built from the title with spaces changed to underscores and
            ' everything in upper case. For example, "Ogg Vorbis" becomes "OGG_VORBIS".
            If IsNumeric(Left(RespurceFile, 1)) Then
                RespurceFile = "" & RespurceFile
            End If
            RespurceFile = Replace(RespurceFile, " ", "_", 1, -1, CompareMethod.Binary)

            ' A missing resource makes GetString return Nothing. ToString then throws, and the
            ' Catch returns "Unknown".
            Info = Split(My.Resources.Resources.ResourceManager.GetString(UCase(RespurceFile)).ToString, vbCrLf, -1, CompareMethod.Binary)
            For IndexInfo = 0 To Info.Length
                ' This guard keeps the index inside the array even though the loop runs to
                ' Info.Length.
                If IndexInfo >= Info.Length Then Exit For
                ValueInfo = Info(IndexInfo)
                ' Tags are matched as upper-case "TAG=" at the start of a line. The loop does not
                ' stop, so the last matching line wins.
                If ValueInfo.StartsWith(UCase(TagInfo) & "=") Then
                    GetFormatInfo = ValueInfo.Replace(UCase(TagInfo) & "=", "")
                End If
            Next

        Catch ex As Exception
            LogsForm_Add(ex.Message & "." & vbCrLf & "Function : GetFormatInfo - Format : " & FormatTitle & ", Tag : " & TagInfo & ".", LogsSection.ErrorMsg)
            GetFormatInfo = ""
        End Try

        ' Blank values are reported as "Unknown".
        If Trim(GetFormatInfo) = "" Then
            GetFormatInfo = "Unknown"
        End If

    End Function

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
End Module
