Imports System.Runtime.CompilerServices

Namespace NewControls
    ''' <summary>
    ''' Text setters for controls and menu items that may be called from any thread.
    ''' </summary>
    Public Module ControlExtensions
        <Extension()>
        Public Sub SetText(ctrl As Control, text As String)
            If ctrl.InvokeRequired Then
                ctrl.Invoke(Sub() ctrl.Text = text)
            Else
                ctrl.Text = text
            End If
        End Sub

        <Extension()>
        Public Sub SetText(item As ToolStripItem, text As String)
            Dim owner As ToolStrip = item.Owner
            If owner IsNot Nothing AndAlso owner.InvokeRequired Then
                owner.Invoke(Sub() item.Text = text)
            Else
                item.Text = text
            End If
        End Sub
    End Module
End Namespace

''' <summary>
''' One-line description of an exception for the log: type, message and the method that threw.
''' </summary>
Public Module ExceptionExtensions
    <Extension()>
    Public Function GetExceptionData(ex As Exception) As String
        Dim where As String = ""
        If ex.TargetSite IsNot Nothing Then where = " (" & ex.TargetSite.DeclaringType?.Name & "." & ex.TargetSite.Name & ")"
        Return ex.GetType().Name & ": " & ex.Message & where
    End Function
End Module
