' Bobs a control back and forth by rewriting its Margin on each tick of a Windows Forms timer. The
' constructor records the control's starting margin and sets the timer to the start delay. Start
' enables the timer. The first tick switches the interval to the animation delay, and every tick
' moves the control one pixel and reverses direction at the end of its range. Hide stops the timer
' without resetting position or direction, and Dispose releases the timer.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Public Class TrainingMotionImage
    Implements IDisposable

#Region "Variables and Constants"
    Enum DirectionType
        UpDown 'Y+
        DownUp 'Y-
        LeftRight 'X+
        RightLeft 'X-
    End Enum

    Private Start_X As Integer
    Private Start_Y As Integer
    Private Movement_Size As Integer
    Private CurrentPos As Point
    ''' <summary>
    ''' Late-bound, so the object only needs Margin and Visible members at run time. Errors when
    ''' using them inside Show or Hide are caught and logged.
    ''' </summary>
    Private Canvas As Object
    Private MoveDirection As DirectionType = DirectionType.DownUp
    Private Animation_Delay As Long
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so Show can change the control directly.
    ''' </summary>
    Private TimerAnimation As Timer
    Private disposedValue As Boolean

#End Region

#Region "Start/Show/Hide/Disposeing"

    Sub New(CanvasName As Object,
            MovementDirection As DirectionType,
            MovementSize As Integer,
            StartDelay As Long,
            AnimationDelay As Long)

        Try
            Canvas = CanvasName
            Movement_Size = MovementSize
            Start_X = CanvasName.Margin.Left
            Start_Y = CanvasName.Margin.Top
            CurrentPos = New Point(Start_X, Start_Y)
            MoveDirection = MovementDirection
            Animation_Delay = AnimationDelay

            TimerAnimation = New Timer()
            TimerAnimation.Interval = StartDelay
            AddHandler TimerAnimation.Tick, AddressOf TimerAnimation_Tick

        Catch ex12 As Exception
            MainModule.LogsForm_Add(ex12.Message & TxtGd.AppendMsg91, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub TimerAnimation_Tick(sender As Object, e As EventArgs)
        Show()
    End Sub

    ''' <summary>
    ''' A value of -1 keeps the current interval. That is the start delay until the first tick, and
    ''' the animation delay after it.
    ''' </summary>
    Public Sub Start(Optional StartDelay As Long = -1)
        If StartDelay <> -1 Then TimerAnimation.Interval = StartDelay
        TimerAnimation.Enabled = True
    End Sub
    Public Sub Show()

        Try
            Canvas.Visible = True
            ' Reset on every tick, so only the first step waits for the start delay.
            TimerAnimation.Interval = Animation_Delay

            Select Case MoveDirection
                Case DirectionType.UpDown
                    CurrentPos.Y += 1

                Case DirectionType.DownUp
                    CurrentPos.Y -= 1

                Case DirectionType.LeftRight
                    CurrentPos.X += 1

                Case DirectionType.RightLeft
                    CurrentPos.X -= 1

                Case Else
            End Select

            ' The right and bottom margins are always forced to 0, whatever the control had
            ' before.
            Canvas.Margin = New Padding(CurrentPos.X, CurrentPos.Y, 0, 0)

            ' Bounds are checked after moving. For example, with Start_Y 10, size 5 and UpDown, Y
            ' runs 11 to 15 and flips at 15. It then falls to 5 and flips again, so the control
            ' swings across Start-size..Start+size.
            Select Case MoveDirection
                Case DirectionType.UpDown
                    If CurrentPos.Y >= Start_Y + Movement_Size Then
                        MoveDirection = DirectionType.DownUp
                    End If

                Case DirectionType.DownUp
                    If CurrentPos.Y <= Start_Y - Movement_Size Then
                        MoveDirection = DirectionType.UpDown
                    End If

                Case DirectionType.LeftRight
                    If CurrentPos.X >= Start_X + Movement_Size Then
                        MoveDirection = DirectionType.RightLeft
                    End If

                Case DirectionType.RightLeft
                    If CurrentPos.X <= Start_X - Movement_Size Then
                        MoveDirection = DirectionType.LeftRight
                    End If

            End Select

        Catch ex3 As Exception
            MainModule.LogsForm_Add(ex3.Message & TxtGd.AppendMsg92, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' CurrentPos and MoveDirection are kept, so calling Start again resumes from the same point at
    ''' the animation delay.
    ''' </summary>
    Public Sub Hide()
        Try
            Canvas.Visible = False
            TimerAnimation.Enabled = False
        Catch ex12 As Exception
            MainModule.LogsForm_Add(ex12.Message & TxtGd.AppendMsg93, LogsSection.ErrorMsg)
        End Try
    End Sub


    ''' <summary>
    ''' The flag is set even when disposing is False, so a later call does not dispose the timer.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                TimerAnimation.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
