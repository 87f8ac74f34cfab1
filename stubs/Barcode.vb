' Stand-in for the outside linear barcode component: draws DataToEncode as a Code 128 barcode,
' with the modules from ZXing.Net.
Imports System.Drawing
Imports ZXing.OneD

Namespace IDAutomation.Windows.Forms.LinearBarCode
	''' <summary>
	''' Paints a Code 128 barcode. </summary>
	Public Class Barcode
		Public DataToEncode As String = ""

		''' <summary>
		''' Draws the barcode at x, y in 1/96 inch, one module per 1/96 inch, half an inch tall. </summary>
		Public Sub PaintOnGraphics(g As Graphics, x As Single, y As Single)
			Dim unit As GraphicsUnit = g.PageUnit
			Dim scale As Single = g.PageScale
			g.PageUnit = GraphicsUnit.Point
			g.PageScale = 0.75F
			Dim modules As Boolean() = New Code128Writer().encode(DataToEncode)
			For i As Integer = 0 To modules.Length - 1
				If modules(i) Then g.FillRectangle(Brushes.Black, x + i, y, 1, 48)
			Next
			g.PageUnit = unit
			g.PageScale = scale
		End Sub 'PaintOnGraphics
	End Class
End Namespace
