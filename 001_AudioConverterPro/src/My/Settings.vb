Option Strict On
Option Explicit On

' The part of My.Settings that both programs share (this file is built into each): the shared instance, saved
' on My.Application.Shutdown when SaveMySettingsOnExit is set, as Visual Basic's settings designer writes it.
Namespace My

    Partial Friend NotInheritable Class MySettings

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        ' Mono 6.8 saves a setting that still holds its default as an empty value, and reads that back at once;
        ' each loaded value is set to itself first, so that it is saved as it stands.
        Public Overrides Sub Save()
            For Each Value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                Value.PropertyValue = Value.PropertyValue
            Next
            MyBase.Save()
        End Sub

    End Class
End Namespace
