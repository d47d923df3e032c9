' Helpers for the media file list: format a byte count as a short text with a unit label, tell
' whether a list row has edits, build random names, and resize or pad images. The two image
' functions each draw onto a new Bitmap and return it, leaving the source image to the caller.
' Every function that catches an error writes it to the log form and returns the input, False or
' Nothing instead of throwing.
Imports System.Text
Imports System.Drawing.Drawing2D

Partial Module MediaTools
    Public Function RoundObjectSize(ObjectSize As String) As String
        Try
            Dim i As Int32 = 1
            Dim KB As Int32 = 1024
            Dim MB As Int32 = 1048576
            Dim GB As Int32 = 1073741824
            Dim TB As Int64 = 1099511627776
            Dim PB As Int64 = 1125899906842624
            Dim CurrentObjectSize As Double = Val(ObjectSize)

            ' Val reads only the leading number, so unreadable text counts as 0. In the bytes case
            ' that text then fails the Decimal conversion, and the catch returns it unchanged.
            ' Negative sizes and sizes of PB or more match no case and are also returned
            ' unchanged.
            Select Case CurrentObjectSize
                Case 0 To KB - 1 'Bytes
                    ' Each case checks whether BytesConvert's text for the current unit reaches
                    ' 1000 and, if so, moves up one unit. For example, "1536" falls in the KB
                    ' range, giving 1536/1024 = 1.5, which is labelled KB unless Val of
                    ' BytesConvert's text reaches 1000.
                    If Val(BytesConvert(Decimal.Divide(ObjectSize, i))) >= 1000 Then
                        ObjectSize = BytesConvert(Decimal.Divide(ObjectSize, KB)) + "" + My.Resources.GlobalString.RoundObjectSize_KB
                    Else
                        ' Plain bytes skip BytesConvert: the Double from Val is appended directly
                        ' to the Bytes label.
                        ObjectSize = Val(ObjectSize) / 1 & My.Resources.GlobalString.RoundObjectSize_Bytes
                    End If
                Case KB To MB - 1 'KB
                    If Val(BytesConvert(Decimal.Divide(ObjectSize, KB))) >= 1000 Then
                        ObjectSize = BytesConvert(Decimal.Divide(ObjectSize, MB)) + "" + My.Resources.GlobalString.RoundObjectSize_MB
                    Else
                        ObjectSize = BytesConvert(Decimal.Divide(ObjectSize, KB)) + "" + My.Resources.GlobalString.RoundObjectSize_KB
                    End If
                Case MB To GB - 1 'MB
                    ' The MB and GB cases test < 1000 rather than >= 1000, so their branches are
                    ' swapped relative to the other cases, but the unit picked is the same.
                    If Val(BytesConvert(Decimal.Divide(ObjectSize, MB))) < 1000 Then
                        ObjectSize = BytesConvert(Decimal.Divide(ObjectSize, MB)) + "" + My.Resources.GlobalString.RoundObjectSize_MB
                    Else
                        ObjectSize = BytesConvert(Decimal.Divide(ObjectSize, GB)) + "" + My.Resources.GlobalString.RoundObjectSize_GB
                    End If
                Case GB To TB - 1 'GB
                    If Val(BytesConvert(Decimal.Divide(ObjectSize, GB))) < 1000 Then
                        ObjectSize = BytesConvert(Decimal.Divide(ObjectSize, GB)) + "" + My.Resources.GlobalString.RoundObjectSize_GB
                    Else
                        ObjectSize = BytesConvert(Decimal.Divide(ObjectSize, TB)) + "" + My.Resources.GlobalString.RoundObjectSize_TB
                    End If
                Case TB To PB - 1 'TB
                    If Val(BytesConvert(Decimal.Divide(ObjectSize, TB))) >= 1000 Then
                        ObjectSize = BytesConvert(Decimal.Divide(ObjectSize, PB)) + "" + My.Resources.GlobalString.RoundObjectSize_PB
                    Else
                        ObjectSize = BytesConvert(Decimal.Divide(ObjectSize, TB)) + "" + My.Resources.GlobalString.RoundObjectSize_TB
                    End If
            End Select
            Return ObjectSize
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Error with Converting the FileSize to Smaller Unit. ObjectSize= " & ObjectSize.ToString + My.Resources.GlobalString._ModuleLine, LogsSection.ErrorMsg)
            Return ObjectSize
        End Try
    End Function

    ''' <summary>
    ''' Check if the FileList Media File Row contains the Media Editing
    ''' </summary>
    ''' <param name="RowIndex">FileList Datagridview RowIndex.</param>
    ''' <returns>Yes or No if a Media File are Edited.</returns>
    Public Function IsFileEdited(RowIndex As Integer) As Boolean
        ' The checks below only ever set the flag to True, so their order does not matter; any
        ' single hit marks the row as edited.
        Try
            Dim FileIsEdited As Boolean = False
            Dim CurrentMediaFile As String
            CurrentMediaFile = FileList.GetFileData(RowIndex)

            If GetMediaInfo(CurrentMediaFile, MediaTools.MediaInfoType.EDIT_TRIM_START, "") <> "" Then FileIsEdited = True
            If GetMediaInfo(CurrentMediaFile, MediaTools.MediaInfoType.EDIT_TRIM_DURATION, "") <> "" Then FileIsEdited = True
            If GetMediaInfo(CurrentMediaFile, MediaTools.MediaInfoType.EDIT_AUDIO_CHANNELS, "") <> "" Then FileIsEdited = True
            If GetMediaInfo(CurrentMediaFile, MediaTools.MediaInfoType.EDIT_AUDIO_EQ_VALUE, "") <> "" Then FileIsEdited = True
            If GetMediaInfo(CurrentMediaFile, MediaTools.MediaInfoType.EDIT_AUDIO_VOLUME, "") <> "" Then FileIsEdited = True

            ' An empty audio selection, or "False" on a file that has an audio format, also counts
            ' as an edit.
            If FileList.SelectedAudio(RowIndex) = "" Then FileIsEdited = True
            If FileList.SelectedAudio(RowIndex) = "False" And GetMediaInfo(CurrentMediaFile, MediaTools.MediaInfoType.AUDIO_FORMAT, "") <> "" Then FileIsEdited = True

            Return FileIsEdited
        Catch ex As Exception
            LogsForm_Add(ex.GetExceptionData & " - FileList RowIndex= " & RowIndex.ToString + My.Resources.GlobalString._ModuleLine, LogsSection.ErrorMsg)
            ' A failed lookup reports the row as not edited.
            Return False
        End Try
    End Function

    Public Function MakeRandomeName(length As Integer) As String
        Dim CharArray As String() = New String() {"a", "s", "d", "f", "g", "h", "j", "k", "l", "o", "w", "e", "i", ":", "r", "t", "y", "u", "q", "n", "N",
                                                  "b", "B", "m", "z", "Z", "x", "X", "c", "C", "v", "V", "G", "A", "p", "P", "W", "F", "H", "E",
                                                  "J", "I", "D", "L", "M", "O", "K", "T", "Y", "Q", "S", "U", "R",
                                                  "", "", "", "", "", "", "", "", ""}
        Dim RandomName As New StringBuilder
        Dim b As Int32
        ' UBound is the last index, so the index below ranges from 0 to MakeRND.
        Dim MakeRND As Int32 = UBound(CharArray)
        ' Randomize seeds Rnd from the system timer, so separate calls give different sequences.
        Randomize()
        For b = 1 To length
            ' Rnd() * MakeRND is a Single that is rounded to an Integer index. Picking one of the
            ' empty entries appends nothing, so the result can be shorter than length. A length of
            ' 0 or less returns an empty string.
            RandomName.Append(CharArray(Rnd() * MakeRND))
        Next
        Return RandomName.ToString()
    End Function

    Public Function ExpandImageCanvas(image As Image, CanvasSize As Size, CanvasColor As Color, Optional BackgroundCanvas As Image = Nothing) As Image
        Try
            Dim b As New Bitmap(CanvasSize.Width, CanvasSize.Height)
            Dim g As Graphics = Graphics.FromImage(b)
            Dim br As New SolidBrush(CanvasColor)

            ' The fill colour shows wherever neither the background nor the image covers the
            ' canvas.
            g.FillRectangle(br, 0, 0, CanvasSize.Width, CanvasSize.Height)

            If BackgroundCanvas IsNot Nothing Then
                ' The background is stretched to the full canvas, under the image.
                g.DrawImage(BackgroundCanvas, 0, 0, CanvasSize.Width, CanvasSize.Height)
            End If

            ' The image is centred at its own pixel size using integer division. For example, a
            ' 100x50 image on a 200x100 canvas is drawn at (50,25). An image larger than the
            ' canvas gets negative offsets, so its edges are cut off evenly.
            g.DrawImage(image, (CanvasSize.Width - image.Width) \ 2, (CanvasSize.Height - image.Height) \ 2,
                        image.Width, image.Height)
            br.Dispose()
            g.Dispose()
            Return b
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Error with Expanding the Image. image= " & IsNothing(image).ToString & ". CanvasSize= " & CanvasSize.Width.ToString & "x" & CanvasSize.Height.ToString &
                                 "x" & CanvasColor.ToString & "x" & IsNothing(BackgroundCanvas).ToString + My.Resources.GlobalString._ModuleLine, LogsSection.ErrorMsg)
            ' On error the caller gets the original image back rather than a canvas.
            Return image
        End Try
    End Function

    Public Function ResizeImage(image As Image, size As Size, Optional PreserveAspectRatio As ImageSizeStyle = ImageSizeStyle.AutoResize) As Image
        Try
            If IsNothing(image) Then Return Nothing 'Check if the Image are empty (Not loaded correctly or if the Video File dont contains any Thumbnail):
            Dim newWidth As Int32
            Dim newHeight As Int32
            Dim newImage As Image
            Dim sourceWidth As Int32
            Dim sourceHeight As Int32
            Dim nPercentW As Single
            Dim nPercentH As Single
            Dim nPercent As Single
            Select Case PreserveAspectRatio
                Case ImageSizeStyle.AutoResize
                    sourceWidth = image.Width
                    sourceHeight = image.Height
                    ' AutoResize fits the whole image inside the box. For example, 400x200 into
                    ' 100x100 gives factors 0.25 and 0.5; the smaller, 0.25, gives 100x50.
                    nPercentW = size.Width / CSng(sourceWidth)
                    nPercentH = size.Height / CSng(sourceHeight)

                    nPercent = If(nPercentH < nPercentW, nPercentH, nPercentW) 'select the smaller resize
                    newWidth = sourceWidth * nPercent
                    newHeight = sourceHeight * nPercent
                Case ImageSizeStyle.AutoCropping
                    sourceWidth = image.Width
                    sourceHeight = image.Height

                    nPercentW = size.Width / CSng(sourceWidth)
                    nPercentH = size.Height / CSng(sourceHeight)

                    ' AutoCropping scales by the larger factor so the box is fully covered. The
                    ' same 400x200 into 100x100 gives 200x100. Nothing is cut off here; the
                    ' returned bitmap is larger than the box.
                    nPercent = If(nPercentH < nPercentW, nPercentW, nPercentH) 'select the greater resize
                    newWidth = sourceWidth * nPercent
                    newHeight = sourceHeight * nPercent
                Case ImageSizeStyle.Stretch
                    newWidth = size.Width
                    newHeight = size.Height
                Case ImageSizeStyle.Center
                    sourceWidth = image.Width
                    sourceHeight = image.Height
                    ' Center fits the image into a box shrunk by 1.5. For example, a 150x150 box
                    ' acts as 100x100, leaving a margin when the result is later placed on the
                    ' full box.
                    nPercentW = CSng(size.Width / 1.5) / sourceWidth
                    nPercentH = CSng(size.Height / 1.5) / sourceHeight

                    nPercent = If(nPercentH < nPercentW, nPercentH, nPercentW) 'select the smaller resize
                    newWidth = sourceWidth * nPercent
                    newHeight = sourceHeight * nPercent
            End Select

            ' A width or height that rounds to 0, for example from a zero-sized box or an
            ' unmatched style, makes the Bitmap constructor throw, and the catch returns Nothing.
            newImage = New Bitmap(newWidth, newHeight)
            Dim g As Graphics = Graphics.FromImage(newImage)
            Try
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.DrawImage(image, 0, 0, newWidth, newHeight)
            Finally
                ' Only the Graphics object is disposed here; the source image and the new image
                ' both remain the caller's to dispose.
                If g IsNot Nothing Then g.Dispose()
            End Try

            Return newImage
        Catch ex As Exception
            LogsForm_Add(ex.Message & " - Error with Resize the Image. Size= " & size.Width.ToString & "x" + size.Height.ToString & ". PreserveAspectRatio= " & PreserveAspectRatio.ToString + My.Resources.GlobalString._ModuleLine, LogsSection.ErrorMsg)
            Return Nothing
        End Try
    End Function

End Module
