Imports System.ComponentModel
Imports System.Drawing.Design

''' <summary>
''' Two colours of a horizontal gradient, used for the two halves of the MyTrackBar track.
''' ToString gives the text ColorLinearGradientConverter.ConvertFrom reads back.
''' </summary>
<TypeConverter(GetType(ColorLinearGradientConverter))>
<Editor(GetType(ColorLinearGradientEditor), GetType(UITypeEditor))>
Public Class ColorLinearGradient
    Public Property ColorA As Color = Color.DodgerBlue
    Public Property ColorB As Color = Color.DodgerBlue

    Public Sub New()
    End Sub

    Public Sub New(colorA As Color, colorB As Color)
        Me.ColorA = colorA
        Me.ColorB = colorB
    End Sub

    ' A named colour is written by name, any other as its ARGB number: neither contains the
    ' separator, and the Color converter reads both back.
    Public Overrides Function ToString() As String
        Return ColorText(ColorA) & TxtGd.SpaceChar & ColorText(ColorB)
    End Function

    Private Shared Function ColorText(c As Color) As String
        If c.IsNamedColor Then Return c.Name
        Return c.ToArgb().ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
