' Drives the main form's conversion progress display and its priority menu. The four priority
' items share one click handler that maps the sender's name to the converter's process priority.
' The total progress bar is a panel whose width follows a percentage: either computed from a value
' and the file count, or raised by one on each progress timer tick. A second timer counts the
' elapsed seconds shown in a label.
Imports System.ComponentModel
Imports AudioConverterPro.MainModule

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Required by the Windows Form Designer
    ''' </summary>
    Private components As IContainer

    ''' <summary>
    ''' Sender is typed Object, so Name and Checked are resolved late at run time; any failure there
    ''' is caught and logged.
    ''' </summary>
    Private Sub ConversionPriority_Highest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConversionPriority_Highest.Click, ConversionPriority_AboveNormal.Click, ConversionPriority_Normal.Click, ConversionPriority_BelowNormal.Click
        'RETIRAR VISTO DE TODOS OS MENUS DE PRIORIDADE
        ConversionPriority_Highest.Checked = False
        ConversionPriority_AboveNormal.Checked = False
        ConversionPriority_Normal.Checked = False
        ConversionPriority_BelowNormal.Checked = False
        Try
            Select Case sender.Name
                'IF NAME OF ITEM CLICKED IF HIGH, ABOVE-NORMAL, NORMAL OR BELOW-NORMAL THEN ENABLE CHECKED PROPERTY
                Case "ConversionPriority_Highest"
                    Converter.ProcessPriority = ProcessPriorityClass.High
                Case "ConversionPriority_AboveNormal"
                    Converter.ProcessPriority = ProcessPriorityClass.AboveNormal
                Case "ConversionPriority_Normal"
                    Converter.ProcessPriority = ProcessPriorityClass.Normal
                Case "ConversionPriority_BelowNormal"
                    Converter.ProcessPriority = ProcessPriorityClass.BelowNormal
            End Select
            sender.Checked = True
        Catch ex As Exception
            'Return error description on logs
            LogsForm_Add(ex.Message & "", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub ConvertToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertToolStripMenuItem.DropDownOpening
        Try
            ' Enables every item except the last two, which keep their state. With 6 items Total
            ' is 3, so indexes 0 to 3 are enabled; with fewer than 3 items the loop does not run.
            Dim Total As Integer = ConvertToolStripMenuItem.DropDownItems.Count - 3
            For i As Integer = 0 To Total
                ConvertToolStripMenuItem.DropDownItems(i).Enabled = True
            Next
        Catch ex As Exception
            'Return error description on logs
            LogsForm_Add(ex.Message & "", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub ShowProgressMessage(ByVal Name As String)
        Label_ProgressMessage.Text = Name
    End Sub

    Private Sub TotalProgreesbar(ByVal Value As Integer,
                                 Optional ByVal CountAutomatically As Boolean = False)
        Try
            Dim files_count As Integer = FileList.Count()
            ' An empty output format type adds one unit to the divisor.
            If Converter.Output_FormatType = "" Then
                files_count += 1
            End If
            Dim valuePercent As Long = files_count * 100
            ' Sets a floor of 1 so the division below can never be by zero.
            If Not valuePercent > 0 Then
                valuePercent = 1
            End If

            Dim newValue As Integer
            If CountAutomatically Then
                ' Automatic mode ignores Value, adds one to the stored percent and caps it at 100.
                newValue = TotalProgressPercent + 1
                If newValue > 100 Then
                    newValue = 100
                End If
            Else
                ' This divides Value by the file count. With 4 files and Value 250 it gives 62.5,
                ' which CInt rounds to even, giving 62. This path has no cap at 100.
                newValue = CInt(Value / (valuePercent / 100))
            End If

            Label_TotalProgressPercent.Text = newValue.ToString & "%"
            TotalProgressPercent = newValue

            ' Scales the percent to the outer panel's width; at 50% of 300 pixels this gives 150.
            Panel_TotalProgress.Width = CInt(newValue * (Panel_TotalProgressMain.Width / 100))

        Catch ex As Exception
            'Return error description on logs
            LogsForm_Add(ex.Message & "." & Value.ToString & "." & CountAutomatically.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub Timer_Progress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Progress.Tick
        'ADD PERCENTS AUTOMATICALLY WHILE CONVERTING TO ADD PROGRESS TO PROGRESS BAR
        TotalProgreesbar(0, True)
        ' Below 80% the bar advances every 350 ms; after that it slows to every 1500 ms.
        If TotalProgressPercent < 80 Then
            Timer_Progress.Interval = 350
        Else
            Timer_Progress.Interval = 1500
        End If
    End Sub

    Private Sub ShowElapsedTime(ByVal ShowTime As Boolean)
        'RESTART ELAPSED TIME TO ZERO AFTER FINNISH OPERATION
        ElapsedTime = 0
        Label_ProgressTimeElapsed.Text = My.Resources.GlobalString.FrmMain_ShowElapsedTime_Elapsed & ": "
        ' The timer only runs when ShowTime is True, and the label is reset to the bare prefix.
        Timer_Elapsed.Enabled = ShowTime
    End Sub

    Private Sub Timer_Elapsed_Tick(ByVal sender As Object,
                                   ByVal e As EventArgs) Handles Timer_Elapsed.Tick
        Try
            ElapsedTime += 1
            ' Treats each tick as one second. Hours wraps past a day, so 90000 seconds shows
            ' 01:00:00.
            Dim Time As TimeSpan = TimeSpan.FromSeconds(ElapsedTime)
            Label_ProgressTimeElapsed.Text = My.Resources.GlobalString.FrmMain_ShowElapsedTime_Elapsed & ": " &
                                             String.Format("{0:00}:{1:00}:{2:00}", Time.Hours, Time.Minutes, Time.Seconds)
        Catch ex As Exception
        End Try
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The converter and TrainingMotion are only released when disposing with a designer
            ' container. The Finally block still runs the base Dispose if one of them throws.
            If disposing AndAlso components IsNot Nothing Then
                TrainingMotion.Dispose()
                Converter.Dispose()
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
