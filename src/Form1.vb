' A window for building and sending RFID tag encodings. Edits to the tag data, bit size, device
' type, prefix, suffix and printer start command are pushed into one shared RFID component.
' RefreshData encodes the current data and copies the component's computed binary, hex and command
' strings back into the form. The print button asks for a printer, refreshes, and then either
' encodes and prints a label page or only encodes to that printer.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports IDAutomation.Windows.Forms.RFID

''' <summary>
''' Summary description for Form1.
''' </summary>
Public Class Form1
	''' <summary>
	''' Shared by every handler: text boxes write settings into it, and RefreshData reads its
	''' computed results back out.
	''' </summary>
	Private rfidWriter As New RFIDComponent()
	Private WithEvents PrintDocument1 As New PrintDocument()
	Private Barcode1 As New IDAutomation.Windows.Forms.LinearBarCode.Barcode()

	<STAThread()> _
	Public Shared Sub Main()
		System.Windows.Forms.Application.Run(My.Forms.Form1)
	End Sub 'Main


	Public Sub New()
		'
		' Required for Windows Form Designer support
		'
		InitializeComponent()
	End Sub 'New

	Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Sample tag data and bit size shown at startup; RefreshData later replaces the bit size
		' with the value the component reports.
		txtTagData.Text = "~b00800110000~n0033~n0035~n0240614141~n020100734~n0380002"
		txtTagBitSize.Text = "96"

		' Items are added in enum declaration order, so cboEncoderDeviceType_SelectedIndexChanged
		' can cast the selected index straight back to the enum.
		For Each s As String In System.Enum.GetNames(GetType(RFIDComponent.EncoderDeviceTypes))
			cboEncoderDeviceType.Items.Add(s)
		Next s
	End Sub 'Form1_Load

	''' <summary>
	''' Send data to encoder </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	Private Sub cmdToPrinter_Click(sender As Object, e As EventArgs) Handles cmdToPrinter.Click
		rfidWriter.DataToEncode = txtTagData.Text
		Dim printername As String
		Try
			Dim frmPrinters As New frmPrintersDialog(printername)
			frmPrinters.ShowDialog(Me)
			' Cancelling the dialog or leaving the printer box empty falls through to the error
			' message below.
			If frmPrinters.DialogResult = System.Windows.Forms.DialogResult.OK And frmPrinters.cboPrinter.Text <> "" Then
				printername = frmPrinters.cboPrinter.Text

				' Rebuilds the preview and alert from the current input before anything is sent to
				' the printer.
				RefreshData()


				If rfidWriter.Alert Then
					txtErrorMessage.Text = rfidWriter.AlertMessage
					txtErrorMessage.Visible = True
				Else
					txtErrorMessage.Visible = False
				End If

				' When checked, a page is printed through PrintDocument1, whose PrintPage handler
				' draws the label; otherwise the tag is only encoded to the named printer.
				If chkPrintData.Checked Then
					PrintDocument1.PrinterSettings.PrinterName = printername
					PrintDocument1.DocumentName = "DocumentName: contoso.example RFID Encoder Example"

					rfidWriter.EncodeTagAndPrint(PrintDocument1)
				Else
					PrintDocument1.DocumentName = "DocumentName: contoso.example RFID Encoder Example"

					rfidWriter.EncodeTag(printername)
				End If
			Else
				MsgBox("An error occurred while trying to print; Check to make sure a printer is installed and working properly.", MsgBoxStyle.OkOnly, "ERROR:")
			End If
			frmPrinters.Dispose()
			frmPrinters = Nothing
		Catch ex As Exception
			MsgBox("An error occurred while trying to print; Check to make sure a printer is installed and working properly." & vbCr & vbLf & ex.Message, MsgBoxStyle.OkOnly, "ERROR:")
		End Try
	End Sub 'cmdToPrinter_Click

	Private Sub cmdRefreshData_Click(sender As Object, e As EventArgs) Handles cmdRefreshData.Click
		RefreshData()
	End Sub

	Private Sub txtEncoderPrefix_TextChanged(sender As Object, e As EventArgs) Handles txtEncoderPrefix.TextChanged
		rfidWriter.EncoderPrefix = txtEncoderPrefix.Text
	End Sub

	Private Sub txtEncoderSuffix_TextChanged(sender As Object, e As EventArgs) Handles txtEncoderSuffix.TextChanged
		rfidWriter.EncoderSuffix = txtEncoderSuffix.Text
	End Sub

	Private Sub cboEncoderDeviceType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEncoderDeviceType.SelectedIndexChanged
		' The cast works only if each enum value equals its position in the list.
		rfidWriter.EncoderDeviceType = CType(cboEncoderDeviceType.SelectedIndex, RFIDComponent.EncoderDeviceTypes)
		RefreshData()
	End Sub

	Private Sub txtTagBitSize_TextChanged(sender As Object, e As EventArgs) Handles txtTagBitSize.TextChanged
		' Val reads a leading number, so "96abc" gives 96 and text with no leading digits gives 0.
		rfidWriter.TagBitSize = CInt(Val(txtTagBitSize.Text))
	End Sub


	Private Sub RefreshData()
		rfidWriter.DataToEncode = txtTagData.Text
		Try
			' Encodes against the name "NoPrinter" so the component's computed properties can be
			' read back below.
			rfidWriter.EncodeTag("NoPrinter")
			' Setting these text boxes fires their TextChanged handlers, which write the same
			' values back into the component.
			txtTagBitSize.Text = CStr(rfidWriter.TagBitSize)
			txtBinaryToEncode.Text = rfidWriter.BinaryToEncode
			txtHexToEncode.Text = rfidWriter.HexToEncode

			txtEncoderPrefix.Text = rfidWriter.EncoderPrefix
			txtEncoderSuffix.Text = rfidWriter.EncoderSuffix
			txtEncoderCommand.Text = rfidWriter.EncoderCommand
			txtPrinterCommand.Text = rfidWriter.RFIDPrinter_PrintStartCommand

			If rfidWriter.Alert Then
				txtErrorMessage.Text = rfidWriter.AlertMessage
				txtErrorMessage.Visible = True
			Else
				txtErrorMessage.Visible = False
			End If
		Catch
			MsgBox("An error occurred while printing or refreshing data.", MsgBoxStyle.OkOnly, "ERROR:")
		End Try

	End Sub

	''' <summary>
	''' Creates the graphic for the label when printer </summary>
	''' <param name="sender"></param>
	''' <param name="ppea"></param>
	Private Sub PrintDocumentOnPrintPage(sender As Object, ppea As PrintPageEventArgs) Handles PrintDocument1.PrintPage
		Dim g As Graphics = ppea.Graphics

		' Coordinates below are in millimetres, so (20, 90) is 20 mm from the left and 90 mm down.
		g.PageUnit = GraphicsUnit.Millimeter
		g.PageScale = 1

		g.DrawString(Me.Text, Me.Font, Brushes.Black, 0, 0)
		Using labelFont As New Font("Arial", 10)
			g.DrawString("contoso.example RFID Example", labelFont, Brushes.Black, 20, 90)
		End Using

		Barcode1.DataToEncode = "Component Barcode1"
		' The barcode is drawn 10 mm below the caption text.
		Barcode1.PaintOnGraphics(g, 20, 100)
	End Sub

	Private Sub txtPrinterCommand_TextChanged(sender As Object, e As EventArgs) Handles txtPrinterCommand.TextChanged
		' Keeps user edits of the start command on the component for the next encode.
		rfidWriter.RFIDPrinter_PrintStartCommand = txtPrinterCommand.Text
	End Sub
End Class
