Imports System.ComponentModel

''' <summary>
''' The three colours of a MyTrackBar thumb in one state (up, hover, down) or of its buttons.
''' </summary>
<TypeConverter(GetType(ExpandableObjectConverter))>
Public Class ColorPack
    Public Property Face As Color = Color.White
    Public Property Highlight As Color = Color.White
    Public Property Border As Color = Color.DimGray
End Class
