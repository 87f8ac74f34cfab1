Imports System.Drawing.Printing

''' <summary>
''' Lets the user choose the printer to encode the tag on.
''' </summary>
Public Class frmPrintersDialog

	''' <summary>
	''' Lists the installed printers and selects printerName, else the default printer. </summary>
	''' <param name="printerName"></param>
	Public Sub New(printerName As String)
		InitializeComponent()
		For Each p As String In PrinterSettings.InstalledPrinters
			cboPrinter.Items.Add(p)
		Next p
		' Mono's Items.Contains throws on Nothing, so Nothing is looked up as "".
		Dim selected As String = If(printerName, "")
		If Not cboPrinter.Items.Contains(selected) Then selected = If(New PrinterSettings().PrinterName, "")
		If cboPrinter.Items.Contains(selected) Then cboPrinter.SelectedItem = selected
	End Sub 'New
End Class
