' Paints the preview swatch for a ColorLinearGradient in the property grid. It fills the box
' white, then fills it with a horizontal gradient running from ColorA on the left to ColorB on the
' right, and then draws a black one-pixel frame.
Imports System.Drawing.Design
Imports System.Drawing.Drawing2D
Imports System.ComponentModel


Public Class ColorLinearGradientEditor
	Inherits UITypeEditor

	Public Overrides Function GetPaintValueSupported(context As ITypeDescriptorContext) As Boolean
		Return True
	End Function

	Public Overrides Sub PaintValue(e As PaintValueEventArgs)
		Dim cLinearGradient As ColorLinearGradient
		e.Graphics.FillRectangle(Brushes.White, e.Bounds)
		' With no context a default gradient is drawn. Otherwise e.Value must be a
		' ColorLinearGradient, or the cast throws.
		If IsNothing(e.Context) Then
			cLinearGradient = New ColorLinearGradient()
		Else
			cLinearGradient = DirectCast(e.Value, ColorLinearGradient)
		End If

		Using blackPen As Pen = New Pen(Color.Black, 1F)
			Using lgBrush As LinearGradientBrush = New LinearGradientBrush(e.Bounds,
																		   cLinearGradient.ColorA,
																		   cLinearGradient.ColorB,
																		   LinearGradientMode.Horizontal)
				e.Graphics.FillRectangle(lgBrush, e.Bounds)
			End Using
			e.Graphics.DrawRectangle(blackPen, 1, 1, e.Bounds.Width - 1, e.Bounds.Height - 1)
		End Using
	End Sub

End Class
