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
        main.Show()
        Application.DoEvents()
        ' Under Xvfb no window manager activates the window, so the test raises Activated as one would.
        GetType(Form).GetMethod("OnActivated", flags).Invoke(main, {EventArgs.Empty})
        Return main
    End Function

End Module
