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
			Dim perInch As Single = 96
			Select Case g.PageUnit
				Case GraphicsUnit.Millimeter : perInch = 25.4F
				Case GraphicsUnit.Point : perInch = 72
				Case GraphicsUnit.Inch : perInch = 1
				Case GraphicsUnit.Document : perInch = 300
			End Select
			Dim moduleWidth As Single = perInch / 96 / g.PageScale
			Dim modules As Boolean() = New Code128Writer().encode(DataToEncode)
			For i As Integer = 0 To modules.Length - 1
				If modules(i) Then g.FillRectangle(Brushes.Black, x + i * moduleWidth, y, moduleWidth, 48 * moduleWidth)
			Next
		End Sub 'PaintOnGraphics
	End Class
End Namespace
