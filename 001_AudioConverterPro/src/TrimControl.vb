''' <summary>
''' Turns a host panel into a draggable range selector: picture boxes placed on the panel form a
''' frame of four edge lines, two handles and a coloured bar that together mark a horizontal span.
''' All geometry is kept in pixels, and GetStart, GetDuration and GetEnd scale it to a time total
''' supplied through SetTotalTime, while SelectPoint scales the other way. Dragging a handle resizes
''' the span and dragging the bar shifts it; either way every move ends in SelectPixel, which lays
''' out all parts and caches the new left, width and right gap. SetTrimImage has to run before
''' Enabled or a press, because the handle images swapped in later come from the bitmaps it stores.
''' </summary>
Public Class TrimControl
    Implements IDisposable

    ''' <summary>
    ''' Raised from the handle mouse handlers with this object as sender and the original
    ''' MouseEventArgs; the move events fire before SelectPixel applies the new span, so GetLeft and
    ''' GetWidth inside a handler still give the previous values.
    ''' </summary>
    Public Event Trim_Right_MouseDown As EventHandler
    Public Event Trim_Right_MouseUp As EventHandler
    Public Event Trim_Right_MouseMove As EventHandler


    Public Event Trim_Left_MouseDown As EventHandler
    Public Event Trim_Left_MouseUp As EventHandler
    Public Event Trim_Left_MouseMove As EventHandler
    ''' <summary>
    ''' Parent of every picture box; its Width and Height are the pixel scale used by all layout and
    ''' time conversions.
    ''' </summary>
    Private MainCanvas As Panel
    ''' <summary>
    ''' Four edges created and indexed in SizableLine order (Top, Left, Bottom, Right), which the
    ''' layout loop in SelectPixel relies on.
    ''' </summary>
    Private ResizeLine As CtrlPictureBox
    ''' <summary>
    ''' Index 0 is the left handle and index 1 the right handle, following SizablePoint order.
    ''' </summary>
    Private ResizePoint As CtrlPictureBox
    ''' <summary>
    ''' Holds a single bar, index 0, which is the drag target for shifting the whole span.
    ''' </summary>
    Private ResizeBack As CtrlPictureBox
    ''' <summary>
    ''' True from a handle's MouseDown to its MouseUp; the bar keeps its own flag so the two drags
    ''' are tracked apart.
    ''' </summary>
    Private Trim_MouseDown As Boolean = False
    Private Trim_Back_MouseDown As Boolean = False
    ''' <summary>
    ''' Grab point in the coordinates of the box that was pressed, used as the anchor for measuring
    ''' horizontal drag distance.
    ''' </summary>
    Private Trim_XYSelection As XYPoint
    Private Trim_LineSize As Integer = 1
    Private Trim_LineColor As Color = Color.Transparent
    Private Trim_PointSize As Integer = 17
    Private Trim_PointColor As Color = Color.Transparent
    Private Trim_PointColor_Selected As Color = Color.Transparent
    Private Trim_BarColor As Color = Color.Tomato
    Private Trim_BarTop As Integer = 2
    Private Trim_BarHeight As Integer = 10
    ''' <summary>
    ''' Evaluated after Trim_PointSize in field order, so it is 34 pixels, enough for both handles
    ''' side by side.
    ''' </summary>
    Private Trim_MinWidth As Integer = Trim_PointSize * 2
    Private Trim_CanMovable As Boolean = False
    Private Trim_LeftPoint As Bitmap
    Private Trim_RightPoint As Bitmap
    Private Trim_LeftPointSelected As Bitmap
    Private Trim_RightPointSelected As Bitmap
    Private Trim_LeftPointDisabled As Bitmap
    Private Trim_RightPointDisabled As Bitmap
    ''' <summary>
    ''' Pixel span cached by SelectPixel; Trim_Current_Right is the gap between the span's right
    ''' edge and the canvas's right edge, not a position.
    ''' </summary>
    Private Trim_Current_Left As Integer = 0
    Private Trim_Current_Right As Integer = 0
    Private Trim_Current_Width As Integer = 0
    ''' <summary>
    ''' Length of the whole canvas in whatever time unit the caller uses; zero makes every
    ''' conversion below yield 0.
    ''' </summary>
    Private Trim_Total_Time As Integer = 0
    Private disposedValue As Boolean
    Public Sub CanMovable(Value As Boolean)
        Trim_CanMovable = Value
    End Sub
    ''' <summary>
    ''' Shows the normal bitmaps on both handles and keeps all six so Enabled and the mouse handlers
    ''' can swap them later; CenterImage centres each bitmap in a handle that is 17 pixels wide and
    ''' as tall as the canvas.
    ''' </summary>
    Public Sub SetTrimImage(LeftPoint As Bitmap, RightPoint As Bitmap, LeftPointSelected As Bitmap, RightPointSelected As Bitmap, LeftPointDisabled As Bitmap, RightPointDisabled As Bitmap)
        Try
            Me.ResizePoint(0).Image = LeftPoint
            Me.ResizePoint(0).SizeMode = PictureBoxSizeMode.CenterImage
            Me.ResizePoint(0).Refresh()

            Trim_LeftPointDisabled = LeftPointDisabled
            Trim_RightPointDisabled = RightPointDisabled

            Me.ResizePoint(1).Image = RightPoint
            Me.ResizePoint(1).SizeMode = PictureBoxSizeMode.CenterImage
            Me.ResizePoint(1).Refresh()
            Trim_LeftPoint = LeftPoint
            Trim_RightPoint = RightPoint

            Trim_LeftPointSelected = LeftPointSelected
            Trim_RightPointSelected = RightPointSelected
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & "Error set image to trim control.", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Disabling the handles and bar also stops their mouse events, so no drag can start; the edge
    ''' lines are left as they are. The images come from SetTrimImage and are Nothing until it has
    ''' run.
    ''' </summary>
    Public Sub Enabled(Value As Boolean)
        Try
            Me.ResizePoint(0).Enabled = Value
            Me.ResizePoint(1).Enabled = Value
            Me.ResizeBack(0).Enabled = Value
            If Value = True Then
                Me.ResizePoint(0).Image = Trim_LeftPoint
                Me.ResizePoint(1).Image = Trim_RightPoint
            Else
                Me.ResizePoint(0).Image = Trim_LeftPointDisabled
                Me.ResizePoint(1).Image = Trim_RightPointDisabled
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error set enabled/disabled to trim control.", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Only stores the total; the pixel span stays where it is, and the Get functions rescale it on
    ''' their next call.
    ''' </summary>
    Public Sub SetTotalTime(Time As Integer)
        Try
            Trim_Total_Time = Time
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error set total time to trim control, " & Time.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the pixel left edge cached by SelectPixel; the drag handlers read it back as the
    ''' starting point of each move.
    ''' </summary>
    Public Function GetLeft() As Integer
        Try
            Return Trim_Current_Left
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error get left of trim control, " & Trim_Current_Left.ToString, LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function
    Public Function GetWidth() As Integer
        Try
            Return Trim_Current_Width
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error get width of trim control, " & Trim_Current_Width.ToString, LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Scales the left edge over the canvas width less both handles; e.g. total 60000, canvas 534,
    ''' left 100 gives 60000 / 500 * 100 = 12000. A zero divisor gives infinity, the Integer
    ''' conversion throws, and the catch returns 0.
    ''' </summary>
    Public Function GetStart() As Integer
        Try
            Return Math.Round(Trim_Total_Time / (Me.MainCanvas.Width - Trim_MinWidth) * Trim_Current_Left)
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error get start of trim control.", LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Scales the pixel width over the full canvas; e.g. total 60000, canvas 534, width 267 gives
    ''' 30000. A zero-width canvas gives NaN, the conversion throws, and the whole total is
    ''' returned.
    ''' </summary>
    Public Function GetDuration() As Integer
        Try
            Return Math.Round(Trim_Total_Time / Me.MainCanvas.Width * Trim_Current_Width)
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error get duration of trim control.", LogsSection.ErrorMsg)
            Return Trim_Total_Time
        End Try
    End Function
    ''' <summary>
    ''' Scales the right-side gap, not the right edge: canvas 534, left 100, width 267 leaves a gap
    ''' of 167, and 60000 / 534 * 167 rounds to 18764.
    ''' </summary>
    Public Function GetEnd() As Integer
        Try
            Return Math.Round(Trim_Total_Time / Me.MainCanvas.Width * Trim_Current_Right)
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error get end of trim control.", LogsSection.ErrorMsg)
            Return Trim_Total_Time
        End Try
    End Function
    ''' <summary>
    ''' Makes every line, handle and the bar visible again without changing their layout.
    ''' </summary>
    Public Sub Show()
        Dim i, ii As Integer
        Try
            ii = Me.ResizeLine.Count - 1
            For i = 0 To ii

            Next
            i = 0
            ii = Me.ResizeBack.Count - 1
            For i = 0 To ii
                Me.ResizeBack(i).Visible = True
            Next
            i = 0
            ii = Me.ResizeLine.Count - 1
            For i = 0 To ii
                Me.ResizeLine(i).Visible = True
            Next
            i = 0
            ii = Me.ResizePoint.Count - 1
            For i = 0 To ii
                Me.ResizePoint(i).Visible = True
            Next
            Me.ResizeBack(0).Visible = True
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error show trim control.", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Hides all parts but keeps the cached span, so the Get functions still answer and Show
    ''' restores the same layout.
    ''' </summary>
    Public Sub Hide()
        Dim i, ii As Integer
        Try
            ii = Me.ResizeLine.Count - 1
            i = 0
            For i = 0 To ii
                Me.ResizeLine(i).Visible = False
            Next
            i = 0
            ii = Me.ResizePoint.Count - 1
            For i = 0 To ii
                Me.ResizePoint(i).Visible = False
            Next
            i = 0
            ii = Me.ResizeBack.Count - 1
            For i = 0 To ii
                Me.ResizeBack(i).Visible = False
            Next
            Me.ResizeBack(0).Visible = False
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error hide trim control.", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' From 0 across the full width, so the right gap is 0 and GetDuration returns the whole total.
    ''' </summary>
    Public Sub SelectAll()
        Me.SelectPixel(0, Me.MainCanvas.Width, True)
    End Sub
    ''' <summary>
    ''' Inverse of GetStart and GetDuration, using the same two divisors: total 60000, canvas 534,
    ''' start 12000 and duration 30000 give left 100 and width 267. A zero or negative duration is
    ''' ignored, and a zero total makes the conversion throw into the catch.
    ''' </summary>
    Public Sub SelectPoint(StartTime As Integer, DurationTime As Integer)
        Try
            If DurationTime > 0 Then
                Me.SelectPixel(Math.Round((Me.MainCanvas.Width - (Trim_PointSize * 2)) / Trim_Total_Time * StartTime), Math.Round(Me.MainCanvas.Width / Trim_Total_Time * DurationTime), True)
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error select point of trim control, start=" & StartTime.ToString & " and duration=" & DurationTime.ToString & ".", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Lays out every part for a span given in pixels and caches it for the Get functions. It does
    ''' not clamp Left plus Width to the canvas; the drag handlers keep the span inside before
    ''' calling.
    ''' </summary>
    Public Sub SelectPixel(Left As Integer, Width As Integer, Optional CanvasSize As Boolean = True)
        Dim i As Integer
        Dim abc As SizablePoint
        Dim w As Integer
        Try
            w = Me.MainCanvas.Height
            ' With CanvasSize False nothing moves and the cached span is left unchanged.
            If CanvasSize = False Then Return
            ' Keeps room for both handles; e.g. a width of 10 becomes 34.
            If Width < Trim_MinWidth Then Width = Trim_MinWidth
            ' Left and Width are pixels already (SelectPoint and SelectAll convert), so they are not
            ' scaled by the total time again; that gave widths far past the canvas.
            If Left = 0 And Width = 0 Then
                Me.SelectAll()
            End If
            'Style resize line
            i = 0
            ' The counter i follows the enum order, matching the order in which the constructor
            ' created the lines.
            For Each lineKind As SizableLine In [Enum].GetValues(GetType(SizableLine))
                Select Case lineKind
                    Case SizableLine.Top
                        Me.ResizeLine(i).Top = 0
                        Me.ResizeLine(i).Left = Left
                        Me.ResizeLine(i).Width = Width
                        Me.ResizeLine(i).Height = Trim_LineSize
                    Case SizableLine.Left
                        Me.ResizeLine(i).Top = 0
                        Me.ResizeLine(i).Left = Left
                        Me.ResizeLine(i).Width = Trim_LineSize
                        Me.ResizeLine(i).Height = w
                    Case SizableLine.Bottom
                        Me.ResizeLine(i).Top = w
                        Me.ResizeLine(i).Height = Trim_LineSize
                        Me.ResizeLine(i).Left = Left
                        ' One line thickness longer so the bottom edge also reaches under the
                        ' right line, which sits at Left + Width.
                        Me.ResizeLine(i).Width = Width + Trim_LineSize
                    Case SizableLine.Right
                        Me.ResizeLine(i).Top = 0
                        Me.ResizeLine(i).Left = Left + Width
                        Me.ResizeLine(i).Width = Trim_LineSize
                        Me.ResizeLine(i).Height = w
                End Select
                i = i + 1
            Next
            Trim_Current_Left = Left
            ' E.g. canvas 534, left 100, width 267 gives a right gap of 167.
            Trim_Current_Right = Me.MainCanvas.Width - (Left + Width)
            Trim_Current_Width = Width
            ' The bar spans the same columns as the selection but only a thin strip near the top,
            ' from y 2 to 12.
            Me.ResizeBack(0).Left = Left
            Me.ResizeBack(0).Width = Width
            Me.ResizeBack(0).Top = Trim_BarTop
            Me.ResizeBack(0).Height = Trim_BarHeight
            'Style resize point
            i = 0
            ' Index 0 is the left handle and index 1 the right, as in the constructor.
            For Each abc In [Enum].GetValues(GetType(SizablePoint))
                If abc <> SizablePoint.Right Then
                    Me.ResizePoint(i).Top = 0
                    ' The left handle starts just inside the left line.
                    Me.ResizePoint(i).Left = Left + Trim_LineSize
                Else
                    Me.ResizePoint(i).Top = 0
                    ' Keeps the right handle inside the span; with left 100 and width 267 it
                    ' covers x 350 to 367, ending on the right line.
                    Me.ResizePoint(i).Left = Left + Width - Trim_PointSize
                End If
                Me.ResizePoint(i).Width = Trim_PointSize
                Me.ResizePoint(i).Height = w
                Me.ResizePoint(i).Cursor = Cursors.SizeWE
                i = i + 1
            Next
            ' Redraws the panel and its children so the lines paint at their new places during a
            ' drag.
            Me.MainCanvas.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & "Error select empty trim control, left=" & Left.ToString & ", width=" & Width.ToString & ", CanvasSize=" & CanvasSize.ToString & ".", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the parts in order (four lines, two handles, then the bar), names each line and
    ''' handle after its enum value for the Paint and mouse handlers, and wires their events. If any
    ''' step throws, the error is shown and logged and the object is left partly built.
    ''' </summary>
    Public Sub New(ByVal MainCanvasControl As Panel)
        Try
            Me.MainCanvas = MainCanvasControl
            Me.ResizePoint = New CtrlPictureBox(Me.MainCanvas)
            Me.ResizeLine = New CtrlPictureBox(Me.MainCanvas)
            Me.ResizeBack = New CtrlPictureBox(Me.MainCanvas)
            Dim i As Integer
            'Create resize line
            i = 0
            For Each Percent As SizableLine In [Enum].GetValues(GetType(SizableLine))
                Me.ResizeLine.Add()
                i = Me.ResizeLine.Count - 1
                Me.ResizeLine(i).Name = Percent.ToString
                Me.ResizeLine(i).BackColor = Trim_LineColor
                AddHandler Me.ResizeLine(i).Paint, AddressOf ResizePoint_Paint
                Me.ResizeLine(i).Visible = True
                Me.MainCanvas.Controls.Add(Me.ResizeLine(i))
            Next
            'Create resize point
            i = 0
            For Each abc As SizablePoint In [Enum].GetValues(GetType(SizablePoint))
                Me.ResizePoint.Add()
                i = Me.ResizePoint.Count - 1
                Me.ResizePoint(i).Name = abc.ToString
                Me.ResizePoint(i).BackColor = Trim_PointColor
                AddHandler Me.ResizePoint(i).MouseDown, AddressOf ResizePoint_MouseDown
                AddHandler Me.ResizePoint(i).MouseMove, AddressOf ResizePoint_MouseMove
                AddHandler Me.ResizePoint(i).MouseUp, AddressOf ResizePoint_MouseUp
                Me.ResizePoint(i).Visible = True
                Me.MainCanvas.Controls.Add(Me.ResizePoint(i))
            Next
            'Create resize back
            Me.ResizeBack.Add()
            Me.ResizeBack(0).BackColor = Trim_BarColor
            Me.ResizeBack(0).Visible = True
            AddHandler Me.ResizeBack(0).MouseDown, AddressOf ResizeBack_MouseDown
            AddHandler Me.ResizeBack(0).MouseMove, AddressOf ResizeBack_MouseMove
            AddHandler Me.ResizeBack(0).MouseUp, AddressOf ResizeBack_MouseUp
            Me.MainCanvas.Controls.Add(Me.ResizeBack(0))
            Me.ResizeBack(0).Parent = Me.MainCanvas
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message & "Error create trim control.", LogsSection.ErrorMsg)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Starts a bar drag only when moving was allowed through CanMovable; the grab point is in bar
    ''' coordinates.
    ''' </summary>
    Private Sub ResizeBack_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If Trim_CanMovable = False Then Return
        Try
            Trim_XYSelection.X = e.X
            Trim_XYSelection.Y = e.Y
            Trim_Back_MouseDown = True
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error handle event MouseDown, top=" & e.X.ToString & ", left=" & e.Y.ToString & ".", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Shifts the span by the drag distance and keeps its width. Because SelectPixel moves the bar
    ''' under the cursor, e.X stays relative to the bar's new place, so each event's distance is
    ''' only the motion since the last one and the anchor never needs updating.
    ''' </summary>
    Private Sub ResizeBack_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If Trim_CanMovable = False Then Return
        Dim Left, Width As Integer
        Try
            If Trim_Back_MouseDown = True Then
                Left = GetLeft()
                Width = GetWidth()
                ' Clamps to the canvas; e.g. canvas 534, width 267, left 250 and a move of +30
                ' would end at 547, so left becomes 267.
                If Left + (e.X - Trim_XYSelection.X) < 0 Then
                    Left = 0
                ElseIf Left + Width + (e.X - Trim_XYSelection.X) > Me.MainCanvas.Width Then
                    Left = Me.MainCanvas.Width - Width
                Else
                    Left = Left + (e.X - Trim_XYSelection.X)
                End If
                SelectPixel(Left, Width)
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error handle event MouseMove, top=" & e.X.ToString & ", left=" & e.Y.ToString & ".", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Ends the bar drag and redraws; it is also gated by CanMovable.
    ''' </summary>
    Private Sub ResizeBack_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If Trim_CanMovable = False Then Return
        Try
            Trim_Back_MouseDown = False
            Me.MainCanvas.Refresh()
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error handle event MouseUp.", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Draws each edge with a pen in the line colour, horizontal for Top and Bottom and vertical
    ''' for Left and Right, picked by the Name set in the constructor.
    ''' </summary>
    Private Sub ResizePoint_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs)
        Dim A As Object
        Dim pen As Pen
        Try
            pen = New Pen(Trim_LineColor, Trim_LineSize)
            A = sender
            ' Name is read through late binding on Object, which works because every sender here
            ' is a PictureBox.
            Select Case A.Name
                Case SizableLine.Top.ToString, SizableLine.Bottom.ToString
                    e.Graphics.DrawLine(pen, 0, 0, A.Width, 0)
                Case SizableLine.Left.ToString, SizableLine.Right.ToString
                    e.Graphics.DrawLine(pen, 0, 0, 0, A.Height)
            End Select
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error handle event Paint, name=" & sender.Name & ".", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a handle drag, swaps in the selected image and raises the matching Left or Right
    ''' event; the handle is told apart by the Name set in the constructor.
    ''' </summary>
    Private Sub ResizePoint_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim A As Object
        Try
            Trim_MouseDown = True
            ' Mouse coordinates are relative to the pressed handle, which moves with the span, so
            ' later moves measure from this point within it.
            Trim_XYSelection.X = e.X
            Trim_XYSelection.Y = e.Y
            A = sender
            If A.Name = SizablePoint.Left.ToString Then
                sender.Image = Trim_LeftPointSelected
                RaiseEvent Trim_Left_MouseDown(Me, e)
            End If
            If A.Name = SizablePoint.Right.ToString Then
                sender.Image = Trim_RightPointSelected
                RaiseEvent Trim_Right_MouseDown(Me, e)
            End If
            sender.BackColor = Trim_PointColor_Selected
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error handle event MouseDown, name=" & sender.Name & ".", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Resizes from the dragged side and keeps the opposite edge fixed, then lays out the result
    ''' through SelectPixel. As with the bar, the handle follows the cursor, so each delta is
    ''' incremental.
    ''' </summary>
    Private Sub ResizePoint_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim Left, Width As Integer
        Dim A As Object
        Try
            If Trim_MouseDown = True Then
                Left = GetLeft()
                Width = GetWidth()
                A = sender
                If A.Name = SizablePoint.Left.ToString Then

                    ' A shrink below the minimum pins the right edge; e.g. left 100, width 50 and
                    ' a move of +30 gives left 116 and width 34, so the right edge stays at 150.
                    If Width - (e.X - Trim_XYSelection.X) < Trim_MinWidth Then
                        Left = Left + Width - Trim_MinWidth
                        Width = Trim_MinWidth
                    ElseIf Left + (e.X - Trim_XYSelection.X) < 0 Then
                        Width = Width + Left
                        Left = 0
                    Else
                        Left = Left + (e.X - Trim_XYSelection.X)
                        Width = Width - (e.X - Trim_XYSelection.X)
                    End If

                    RaiseEvent Trim_Left_MouseMove(Me, e)
                End If
                If A.Name = SizablePoint.Right.ToString Then

                    ' The right handle only changes the width, capped below by the minimum and
                    ' above by the canvas width less the left edge.
                    If Width + (e.X - Trim_XYSelection.X) < Trim_MinWidth Then
                        Width = Trim_MinWidth
                    ElseIf Width + Left + (e.X - Trim_XYSelection.X) > Me.MainCanvas.Width Then
                        Width = Me.MainCanvas.Width - Left
                    Else
                        Width = Width + (e.X - Trim_XYSelection.X)
                    End If

                    RaiseEvent Trim_Right_MouseMove(Me, e)
                End If
                ' Runs for either handle after the events are raised, so the new span is cached
                ' only now.
                SelectPixel(Left, Width)
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error handle event MouseMove, name=" & sender.Name & ".", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the normal image and colour, raises the matching Left or Right event, ends the
    ''' handle drag and redraws.
    ''' </summary>
    Private Sub ResizePoint_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim A As Object
        Try
            sender.BackColor = Trim_PointColor
            A = sender
            If A.Name = SizablePoint.Left.ToString Then
                sender.Image = Trim_LeftPoint
                RaiseEvent Trim_Left_MouseUp(Me, e)
            ElseIf A.Name = SizablePoint.Right.ToString Then
                sender.Image = Trim_RightPoint
                RaiseEvent Trim_Right_MouseUp(Me, e)
            End If
            Trim_MouseDown = False
            Me.MainCanvas.Refresh()
        Catch ex As Exception
            LogsForm_Add(ex.Message & "Error handle event MouseUp, name=" & sender.Name & ".", LogsSection.ErrorMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Member order sets the creation and layout order of the lines, and the names become the
    ''' lines' Name values.
    ''' </summary>
    Private Enum SizableLine
        Top
        Left
        Bottom
        Right
    End Enum
    ''' <summary>
    ''' Left comes first, so the left handle is index 0 and the right handle index 1.
    ''' </summary>
    Private Enum SizablePoint
        Left
        Right
    End Enum
    Private Structure XYPoint
        Public X As Integer
        Public Y As Integer
    End Structure
    ''' <summary>
    ''' Typed list of picture boxes whose Add also places each new box on the host panel.
    ''' </summary>
    Private Class CtrlPictureBox
        Inherits CollectionBase
        Private ReadOnly HostForm As Panel
        Public Function Add() As PictureBox
            Dim item As PictureBox = New PictureBox
            List.Add(item)
            HostForm.Controls.Add(item)
            Return item
        End Function
        Public Sub New(ByVal host As Panel)
            HostForm = host
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Integer) As PictureBox
            Get
                Return CType(List(Index), PictureBox)
            End Get
        End Property
        ''' <summary>
        ''' Removes the most recently added box from both the panel and the list; with an empty list
        ''' it does nothing.
        ''' </summary>
        Public Sub Remove()
            If Count > 0 Then
                HostForm.Controls.Remove(Me(Count - 1))
                List.RemoveAt(Count - 1)
            End If
        End Sub
    End Class
    ''' <summary>
    ''' Disposing the host panel also disposes its child picture boxes, since a Control disposes its
    ''' children; the flag makes later calls do nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                MainCanvas.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
