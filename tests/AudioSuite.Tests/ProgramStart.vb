Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

' Runs a program's own start (My.MyApplication: Startup with the command line, then OnCreateMainForm)
' without entering its message loop, and gives back the main form it picked.
Friend Module ProgramStart

    Function StartMainForm(app As WindowsFormsApplicationBase, ParamArray args() As String) As Form
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        GetType(WindowsFormsApplicationBase).GetMethod("OnStartup", flags).Invoke(app, {New StartupEventArgs(New ReadOnlyCollection(Of String)(args))})
        Dim mainForm As PropertyInfo = GetType(WindowsFormsApplicationBase).GetProperty("MainForm", flags)
        If mainForm.GetValue(app) Is Nothing Then GetType(WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim main As Form = mainForm.GetValue(app)
        ShowActivated(main)
        Return main
    End Function

    ' Under Xvfb no window manager activates a window, so the test raises Activated as one would.
    Sub ShowActivated(window As Form)
        window.Show()
        Application.DoEvents()
        GetType(Form).GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(window, {EventArgs.Empty})
    End Sub

End Module
