Imports System.IO
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as a user does: sets its boxes, clicks its buttons and reads what it shows.
''' </summary>
Public Class Form1Tests
	''' <summary>
	''' Hex form of the sample tag data at the default 96-bit tag size: 24 hex digits of four bits
	''' each.
	''' </summary>
	Private Const SampleHex As String = "3074257BF4625F8000000002"
	Private Const ZebraCommand As String = "^XA^RFW,H^FD" & SampleHex & "^FS^XZ"
	''' <summary>
	''' File that receives whatever the RFIDPrinter queue prints. Encode returns only the bytes
	''' appended after it starts.
	''' </summary>
	Private Const PrinterFile As String = "/tmp/RFIDPrinter.out"

	Private Shared Function ShowForm1() As Form1
		Dim f As New Form1()
		f.Show()
		' Lets pending window messages run so the form is fully shown before a test sets its
		' boxes.
		Application.DoEvents()
		Return f
	End Function 'ShowForm1

	''' <summary>
	''' Clicks "Encode RFID Tag", answers the printers dialog with RFIDPrinter and the given button,
	''' closes any other window it opens, and returns what the printer received. </summary>
	Private Shared Function Encode(f As Form1, answer As DialogResult, ByRef closedTitles As String) As String
		' The file length before the click marks where this encode's output begins, so output from
		' earlier tests is skipped.
		Dim before As Long = New FileInfo(PrinterFile).Length
		Dim closed As String = ""
		' A Windows Forms Timer ticks through this thread's message loop. It keeps firing while
		' the click waits on a dialog it opens, so its handler can answer that dialog.
		Dim timer As New Timer()
		timer.Interval = 200
		AddHandler timer.Tick, Sub()
								   ' ToArray takes a snapshot, because closing a form changes
								   ' OpenForms during the loop.
								   For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
									   Dim dialog As frmPrintersDialog = TryCast(open, frmPrintersDialog)
									   If dialog IsNot Nothing Then
										   ' The printer is chosen before the button is clicked,
										   ' so an OK answer always encodes on RFIDPrinter.
										   dialog.cboPrinter.SelectedItem = "RFIDPrinter"
										   If answer = DialogResult.OK Then dialog.cmdOK.PerformClick() Else dialog.cmdCancel.PerformClick()
									   ElseIf open IsNot f Then
										   closed &= open.Text
										   open.Close()
									   End If
								   Next
							   End Sub
		timer.Start()
		f.cmdToPrinter.PerformClick()
		timer.Stop()
		closedTitles = closed
		' Polls up to 100 times, 200 ms apart, about 20 seconds in all. It stops once lpstat lists
		' no jobs for RFIDPrinter, so the job has reached the file before it is read.
		For i As Integer = 1 To 100
			Dim lpstat As Process = Process.Start(New ProcessStartInfo("lpstat", "-o RFIDPrinter") With {.UseShellExecute = False, .RedirectStandardOutput = True})
			If lpstat.StandardOutput.ReadToEnd() = "" Then Exit For
			Threading.Thread.Sleep(200)
		Next
		' FileShare.ReadWrite allows reading while the printer side may still hold the file open
		' for writing.
		Using s As New FileStream(PrinterFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
			s.Position = before
			' Code page 28591 maps each byte to the character of the same code, as SendRaw wrote
			' them. Escape codes and PostScript therefore come back unchanged.
			Return New StreamReader(s, Text.Encoding.GetEncoding(28591)).ReadToEnd()
		End Using
	End Function 'Encode

	<Fact>
	Public Sub StartShowsSampleDataAndEncoderTypes()
		Using f As Form1 = ShowForm1()
			Assert.Equal("~b00800110000~n0033~n0035~n0240614141~n020100734~n0380002", f.txtTagData.Text)
			Assert.Equal("96", f.txtTagBitSize.Text)
			Assert.Equal({"ZebraZPL", "SatoSBPL", "GenericHex"}, f.cboEncoderDeviceType.Items.Cast(Of String)())
		End Using
	End Sub

	<Fact>
	Public Sub RefreshDataShowsBitsHexAndZebraCommand()
		Using f As Form1 = ShowForm1()
			f.cmdRefreshData.PerformClick()
			Assert.Equal("001100000111010000100101011110111111010001100010010111111000000000000000000000000000000000000010", f.txtBinaryToEncode.Text)
			Assert.Equal(SampleHex, f.txtHexToEncode.Text)
			Assert.Equal(ZebraCommand, f.txtEncoderCommand.Text)
			Assert.Equal("^XA^RS8^XZ", f.txtPrinterCommand.Text)
			Assert.False(f.txtErrorMessage.Visible)
		End Using
	End Sub

	<Fact>
	Public Sub ChoosingSatoShowsItsCommands()
		Using f As Form1 = ShowForm1()
			Dim esc As String = Chr(27)
			f.cboEncoderDeviceType.SelectedItem = "SatoSBPL"
			Assert.Equal(esc & "A" & esc & "IP0e:h,epc:", f.txtEncoderPrefix.Text)
			Assert.Equal(";" & esc & "Q1" & esc & "Z", f.txtEncoderSuffix.Text)
			Assert.Equal(esc & "A" & esc & "IP0e:h,epc:" & SampleHex & ";" & esc & "Q1" & esc & "Z", f.txtEncoderCommand.Text)
			Assert.Equal("", f.txtPrinterCommand.Text)
		End Using
	End Sub

	<Fact>
	Public Sub EditedPrefixAndTagSizeComeOutInCommand()
		Using f As Form1 = ShowForm1()
			f.txtEncoderPrefix.Text = "<start>"
			f.txtTagBitSize.Text = "128"
			f.cmdRefreshData.PerformClick()
			' At 128 bits the tag needs 32 hex digits. The sample fills 24, and the 32 padding
			' zero bits add 8 zeros.
			Assert.Equal("<start>" & SampleHex & "00000000^FS^XZ", f.txtEncoderCommand.Text)
		End Using
	End Sub

	<Fact>
	Public Sub BadDataShowsErrorAndNoCommand()
		Using f As Form1 = ShowForm1()
			f.txtTagData.Text = "~n003x"
			f.cmdRefreshData.PerformClick()
			Assert.True(f.txtErrorMessage.Visible)
			Assert.Contains("~n003x", f.txtErrorMessage.Text)
			Assert.Equal("", f.txtEncoderCommand.Text)
		End Using
	End Sub

	<Fact>
	Public Sub LongDataRaisesTagSize()
		Using f As Form1 = ShowForm1()
			f.txtTagBitSize.Text = "64"
			f.cmdRefreshData.PerformClick()
			' The data needs 96 bits, more than 64, so the size becomes ((96 + 15) \ 16) * 16 = 6
			' * 16 = 96.
			Assert.Equal("96", f.txtTagBitSize.Text)
			Assert.True(f.txtErrorMessage.Visible)
			Assert.Contains("96 bits", f.txtErrorMessage.Text)
			Assert.Equal(ZebraCommand, f.txtEncoderCommand.Text)
		End Using
	End Sub

	<Fact>
	Public Sub EncodeSendsCommandsWithoutLabel()
		Using f As Form1 = ShowForm1()
			f.chkPrintData.Checked = False
			Dim closed As String = Nothing
			' With label printing off, the printer receives only the start command followed by the
			' encoder command.
			Assert.Equal("^XA^RS8^XZ" & ZebraCommand, Encode(f, DialogResult.OK, closed))
			Assert.Equal("", closed)
		End Using
	End Sub

	<Fact>
	Public Sub EncodeWithLabelSendsCommandThenPostScriptPage()
		Using f As Form1 = ShowForm1()
			Dim closed As String = Nothing
			Dim printed As String = Encode(f, DialogResult.OK, closed)
			' The label page follows the encoder command in the same output, as PostScript.
			Assert.StartsWith("^XA^RS8^XZ" & ZebraCommand & "%!PS", printed)
			Assert.Contains("showpage", printed)
			Assert.Equal("", closed)

			' The page, rendered as on the printer, shows the barcode: bars half an inch tall.
			File.WriteAllText("/tmp/label.ps", printed.Substring(printed.IndexOf("%!PS")), Text.Encoding.GetEncoding(28591))
			' Rendering at 96 dpi makes one pixel equal one barcode module of 1/96 inch.
			Process.Start(New ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=pnggray -r96 -sOutputFile=/tmp/label.png /tmp/label.ps") With {.UseShellExecute = False}).WaitForExit()
			Dim tallest As Integer = 0
			Using page As New System.Drawing.Bitmap("/tmp/label.png")
				For x As Integer = 0 To page.Width - 1
					Dim run As Integer = 0
					For y As Integer = 0 To page.Height - 1
						' Tracks the longest vertical run of black pixels in any column. Bars are
						' 48 modules tall, so about 48 pixels, and the range allows for edge
						' rounding.
						run = If(page.GetPixel(x, y).R = 0, run + 1, 0)
						tallest = Math.Max(tallest, run)
					Next
				Next
			End Using
			Assert.InRange(tallest, 44, 52)
		End Using
	End Sub

	<Fact>
	Public Sub CancelledPrinterDialogShowsErrorAndSendsNothing()
		Using f As Form1 = ShowForm1()
			Dim closed As String = Nothing
			' On Cancel nothing reaches the printer, and the only other window that opens is
			' titled "ERROR:".
			Assert.Equal("", Encode(f, DialogResult.Cancel, closed))
			Assert.Equal("ERROR:", closed)
		End Using
	End Sub
End Class
