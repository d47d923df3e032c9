Imports System.Reflection

' The stand-in web service (stubs/WebService) on the address the programs' settings name.
Friend Module WebStandIn

    Friend ReadOnly Web As WebService.Server = StartWeb()

    Private Function StartWeb() As WebService.Server
        Dim web As New WebService.Server("http://127.0.0.1:8787/")
        web.Start()
        Return web
    End Function

End Module

' Helpers for jobs that open modal windows.
Friend Module Dialogs

    ''' <summary>Runs an action that opens modal windows; each window that opens is handed to answer,
    ''' which closes it. Gives back the text of each message box that was shown. Only the innermost
    ''' window is answered, so one that a message box interrupts (in its Load, say) is answered after it.</summary>
    Function Answering(action As Action, answer As Action(Of Form)) As List(Of String)
        Dim shown As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Using ticker As New Timer With {.Interval = 200}
            AddHandler ticker.Tick,
                Sub()
                    Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal AndAlso o.Visible)
                    If f IsNot Nothing AndAlso handled.Add(f) Then
                        If f.GetType().Name = "MessageBoxForm" Then shown.Add(MessageText(f))
                        f.BeginInvoke(answer, f)
                    End If
                End Sub
            ticker.Start()
            action()
        End Using
        Return shown
    End Function

    Function MessageText(box As Form) As String
        Return box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)
    End Function

    ''' <summary>Pumps the message loop until the condition holds or the time is up.</summary>
    Function WaitFor(condition As Func(Of Boolean), Optional milliseconds As Integer = 5000) As Boolean
        Dim limit As Date = Now.AddMilliseconds(milliseconds)
        Do Until condition() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ' Mono's dialogs are forms: type the names and press the accept button. Message boxes: OK.
    Sub Accept(f As Form, Optional fileNames As String = "")
        If f.GetType().Name = "MessageBoxForm" Then f.DialogResult = DialogResult.OK : Return
        If fileNames <> "" Then AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileNames
        AllControls(f).OfType(Of Button)().First(Function(b) b.Visible AndAlso {"Open", "OK"}.Contains(b.Text.Replace("&", ""))).PerformClick()
    End Sub

    Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

End Module
