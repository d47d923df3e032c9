' Declares, inside the partial main form class, an Integer-backed enum whose four members name
' mouse enter, mouse leave, selected and deselect-all events for output buttons.
Imports System
Imports Microsoft.Win32
Imports System.Windows.Forms.ListView
Imports System.Windows.Forms
Imports System.Media
Imports AudioConverterPro.ConstantsModule
Imports AudioConverterPro.ComponentsModule
Imports AudioConverterPro.ImagesModule
Imports AudioConverterPro.MethodsModule
Imports AudioConverterPro.SettingsModule
Imports System.Security.Permissions
Imports AudioConverterPro.DSPQuality

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Enumeraciones
    ''' </summary>
    ''' <remarks></remarks>
    #Region " "

    ''' <summary>
    ''' Values run 0 through 3 with no gaps, so casting an Integer in that range gives a named
    ''' member; other integers still convert but match no member.
    ''' </summary>
    Public Enum OutButtonEvent As Integer
        MouseEnter = 0
        MouseLeave = 1
        Selected = 2
        DeselectAll = 3
    End Enum

    #End Region


End Class
