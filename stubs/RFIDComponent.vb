' Stand-in for the outside RFID encoder component: turns tilde-syntax tag data into bits, hex and
' an encoder command, and sends that command raw to a CUPS printer through lp.
Imports System.Diagnostics
Imports System.Drawing.Printing
Imports System.Numerics
Imports System.Text

Namespace IDAutomation.Windows.Forms.RFID
	''' <summary>
	''' Encodes tag data for an RFID printer's encoder. </summary>
	Public Class RFIDComponent
		Public Enum EncoderDeviceTypes
			ZebraZPL = 0
			SatoSBPL = 1
			GenericHex = 2
		End Enum

		Public DataToEncode As String = ""
		Public TagBitSize As Integer
		Public EncoderPrefix As String
		Public EncoderSuffix As String
		Public RFIDPrinter_PrintStartCommand As String
		Public BinaryToEncode As String = ""
		Public HexToEncode As String = ""
		Public EncoderCommand As String = ""
		Public Alert As Boolean
		Public AlertMessage As String = ""
		Private _encoderDeviceType As EncoderDeviceTypes
		Private badData As Boolean

		Public Sub New()
			EncoderDeviceType = EncoderDeviceTypes.ZebraZPL
		End Sub 'New

		''' <summary>
		''' Choosing a type sets its prefix, suffix and printer start command. </summary>
		Public Property EncoderDeviceType() As EncoderDeviceTypes
			Get
				Return _encoderDeviceType
			End Get
			Set(value As EncoderDeviceTypes)
				_encoderDeviceType = value
				Dim esc As String = Chr(27)
				Select Case value
					Case EncoderDeviceTypes.ZebraZPL
						SetCommands("^XA^RFW,H^FD", "^FS^XZ", "^XA^RS8^XZ")
					Case EncoderDeviceTypes.SatoSBPL
						SetCommands(esc & "A" & esc & "IP0e:h,epc:", ";" & esc & "Q1" & esc & "Z", "")
					Case Else
						SetCommands("", vbCrLf, "")
				End Select
			End Set
		End Property

		Private Sub SetCommands(prefix As String, suffix As String, startCommand As String)
			EncoderPrefix = prefix
			EncoderSuffix = suffix
			RFIDPrinter_PrintStartCommand = startCommand
		End Sub 'SetCommands

		''' <summary>
		''' Encodes DataToEncode and, unless printerName is "NoPrinter", sends the command to that printer. </summary>
		Public Sub EncodeTag(printerName As String)
			Dim bits As String = ""
			badData = Not ReadBits(DataToEncode, bits)
			If badData Then
				BinaryToEncode = ""
				HexToEncode = ""
				EncoderCommand = ""
				Alert = True
				Return
			End If
			Alert = False
			AlertMessage = ""
			If bits.Length > TagBitSize Then
				TagBitSize = ((bits.Length + 15) \ 16) * 16
				Alert = True
				AlertMessage = "The data needs more bits than the tag size; the tag size was raised to " & TagBitSize & " bits."
			End If
			BinaryToEncode = bits.PadRight(TagBitSize, "0"c)
			Dim hex As New StringBuilder()
			Dim padded As String = BinaryToEncode.PadRight(((BinaryToEncode.Length + 3) \ 4) * 4, "0"c)
			For i As Integer = 0 To padded.Length - 1 Step 4
				hex.Append(Convert.ToInt32(padded.Substring(i, 4), 2).ToString("X"))
			Next
			HexToEncode = hex.ToString()
			EncoderCommand = EncoderPrefix & HexToEncode & EncoderSuffix
			If printerName <> "NoPrinter" Then SendRaw(printerName, RFIDPrinter_PrintStartCommand & EncoderCommand)
		End Sub 'EncodeTag

		''' <summary>
		''' Encodes the tag on the document's printer, then prints the document. </summary>
		Public Sub EncodeTagAndPrint(document As PrintDocument)
			EncodeTag(document.PrinterSettings.PrinterName)
			If Not badData Then document.Print()
		End Sub 'EncodeTagAndPrint

		''' <summary>
		''' Reads tilde-syntax data into bits; on bad data sets AlertMessage and returns False. </summary>
		Private Function ReadBits(data As String, ByRef bits As String) As Boolean
			Dim result As New StringBuilder()
			Dim i As Integer = 0
			While i < data.Length
				If data(i) <> "~"c Then
					If AscW(data(i)) > 255 Then Return Bad("The character '" & data(i) & "' has no 8-bit code.")
					result.Append(Convert.ToString(AscW(data(i)), 2).PadLeft(8, "0"c))
					i += 1
					Continue While
				End If
				Dim fieldEnd As Integer = data.IndexOf("~"c, i + 1)
				If fieldEnd < 0 Then fieldEnd = data.Length
				Dim field As String = data.Substring(i, fieldEnd - i)
				i = fieldEnd
				If field.Length < 2 OrElse (field(1) <> "b"c AndAlso field(1) <> "n"c) Then Return Bad("The field '" & field & "' does not start with ~b or ~n.")
				If field.Length < 5 OrElse Not IsDigits(field.Substring(2, 3)) Then Return Bad("The field '" & field & "' needs a three-digit bit count.")
				Dim count As Integer = CInt(field.Substring(2, 3))
				Dim value As String = field.Substring(5)
				If field(1) = "b"c Then
					If value.Replace("0", "").Replace("1", "") <> "" Then Return Bad("The binary field '" & field & "' holds something other than 0 and 1.")
				Else
					If value = "" OrElse Not IsDigits(value) Then Return Bad("The number field '" & field & "' holds something other than digits.")
					Dim number As BigInteger = BigInteger.Parse(value)
					value = ""
					While number > 0
						value = (number Mod 2).ToString() & value
						number /= 2
					End While
				End If
				If value.Length > count Then Return Bad("The field '" & field & "' does not fit in " & count & " bits.")
				result.Append(value.PadLeft(count, "0"c))
			End While
			bits = result.ToString()
			Return True
		End Function 'ReadBits

		Private Function Bad(message As String) As Boolean
			AlertMessage = message
			Return False
		End Function 'Bad

		Private Shared Function IsDigits(s As String) As Boolean
			For Each c As Char In s
				If c < "0"c OrElse c > "9"c Then Return False
			Next
			Return True
		End Function 'IsDigits

		''' <summary>
		''' Sends text raw to a CUPS printer through lp; throws with lp's error text when it fails. </summary>
		Private Shared Sub SendRaw(printerName As String, text As String)
			Dim info As New ProcessStartInfo("lp", "-d """ & printerName & """ -o raw")
			info.UseShellExecute = False
			info.RedirectStandardInput = True
			info.RedirectStandardError = True
			Using lp As Process = Process.Start(info)
				Dim bytes As Byte() = Encoding.GetEncoding(28591).GetBytes(text)
				lp.StandardInput.BaseStream.Write(bytes, 0, bytes.Length)
				lp.StandardInput.Close()
				Dim errorText As String = lp.StandardError.ReadToEnd()
				lp.WaitForExit()
				If lp.ExitCode <> 0 Then Throw New Exception(errorText)
			End Using
		End Sub 'SendRaw
	End Class
End Namespace
