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
		''' Draws the barcode at x, y in the Graphics' page units, one module per 1/96 inch, half an inch tall. </summary>
		Public Sub PaintOnGraphics(g As Graphics, x As Single, y As Single)
			' Millimetres, as the label page uses; any other unit counts as 1/96 inch.
			Dim moduleWidth As Single = If(g.PageUnit = GraphicsUnit.Millimeter, 25.4F / 96, 1) / g.PageScale
			Dim modules As Boolean() = New Code128Writer().encode(DataToEncode)
			For i As Integer = 0 To modules.Length - 1
				If modules(i) Then g.FillRectangle(Brushes.Black, x + i * moduleWidth, y, moduleWidth, 48 * moduleWidth)
			Next
		End Sub 'PaintOnGraphics
	End Class
End Namespace
