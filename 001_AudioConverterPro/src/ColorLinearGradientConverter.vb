' Lets a property grid show a ColorLinearGradient as text, parse it back, and rebuild it from its
' edited child properties. Text is split on TxtGd.SpaceChar, and each piece is parsed by the
' standard Color converter. Exactly two colors make a gradient. Any other count, or any parse
' failure, is logged and raised as an ArgumentException. ConvertTo relies on
' ColorLinearGradient.ToString for the opposite direction.
Imports System.ComponentModel
Imports System.Globalization

Class ColorLinearGradientConverter
	Inherits ExpandableObjectConverter

	Public Overrides Function GetCreateInstanceSupported(context As ITypeDescriptorContext) As Boolean
		Return True
	End Function

	''' <summary>
	''' Because GetCreateInstanceSupported returns True, editing a child property builds a new
	''' gradient here. The entries under Dg.C1 and Dg.C2 become ColorA and ColorB.
	''' </summary>
	Public Overrides Function CreateInstance(context As ITypeDescriptorContext, propertyValues As System.Collections.IDictionary) As Object
		Return New ColorLinearGradient With {
			.ColorA = propertyValues(Dg.C1),
			.ColorB = propertyValues(Dg.C2)
		}
	End Function

	Public Overrides Function CanConvertFrom(context As ITypeDescriptorContext, sourceType As Type) As Boolean
		If sourceType Is GetType(String) Then Return True
		Return MyBase.CanConvertFrom(context, sourceType)
	End Function
	Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As CultureInfo, value As Object) As Object
		If TypeOf value Is String Then
			Try
				Dim colorLinearGradientValues As New List(Of Color)()
				For Each xValue As String In Split(value, TxtGd.SpaceChar)
					colorLinearGradientValues.Add(TypeDescriptor.GetConverter(GetType(Color)).ConvertFromString(xValue))
				Next
				' Three tokens give Count 3 and throw, and so does a single token.
				If Not IsNothing(colorLinearGradientValues) AndAlso colorLinearGradientValues.Count <> 2 Then Throw New ArgumentException()
				Return New ColorLinearGradient(colorLinearGradientValues(0), colorLinearGradientValues(1))
			Catch ex As Exception
				' Every failure, including the count check above, ends as a new ArgumentException
				' built from Dg.E36 and the original text.
				MainModule.LogsForm_Add(ex.Message & TxtGd.AppendMsg91, LogsSection.ErrorMsg)
				Throw New ArgumentException(String.Format(Dg.E36, CStr(value)))
			End Try
		Else
			' Input that is not a string gives a default gradient rather than going to the base
			' converter.
			Return New ColorLinearGradient()
		End If
	End Function
	Public Overrides Function ConvertTo(context As ITypeDescriptorContext, culture As CultureInfo, value As Object, destinationType As Type) As Object
		If destinationType Is GetType(String) AndAlso TypeOf value Is ColorLinearGradient Then Return (DirectCast(value, ColorLinearGradient)).ToString()
		Return MyBase.ConvertTo(context, culture, value, destinationType)
	End Function
End Class
