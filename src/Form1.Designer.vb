Partial Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Clean up any resources being used.
	''' </summary>
	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub 'Dispose

	Private components As System.ComponentModel.IContainer

#Region "Windows Form Designer generated code"
	''' <summary>
	''' Required method for Designer support - do not modify
	''' the contents of this method with the code editor.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.cboEncoderDeviceType = New System.Windows.Forms.ComboBox()
		Me.label7 = New System.Windows.Forms.Label()
		Me.txtTagBitSize = New System.Windows.Forms.TextBox()
		Me.cmdToPrinter = New System.Windows.Forms.Button()
		Me.label3 = New System.Windows.Forms.Label()
		Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txtTagData = New System.Windows.Forms.TextBox()
		Me.chkPrintData = New System.Windows.Forms.CheckBox()
		Me.groupBox1 = New System.Windows.Forms.GroupBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.txtPrinterCommand = New System.Windows.Forms.TextBox()
		Me.txtErrorMessage = New System.Windows.Forms.TextBox()
		Me.label6 = New System.Windows.Forms.Label()
		Me.txtEncoderCommand = New System.Windows.Forms.TextBox()
		Me.label5 = New System.Windows.Forms.Label()
		Me.txtEncoderSuffix = New System.Windows.Forms.TextBox()
		Me.label4 = New System.Windows.Forms.Label()
		Me.txtEncoderPrefix = New System.Windows.Forms.TextBox()
		Me.label2 = New System.Windows.Forms.Label()
		Me.txtHexToEncode = New System.Windows.Forms.TextBox()
		Me.label1 = New System.Windows.Forms.Label()
		Me.txtBinaryToEncode = New System.Windows.Forms.TextBox()
		Me.cmdRefreshData = New System.Windows.Forms.Button()
		Me.PictureBox2 = New System.Windows.Forms.PictureBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.groupBox1.SuspendLayout()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		' 
		' cboEncoderDeviceType
		' 
		Me.cboEncoderDeviceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEncoderDeviceType.Location = New System.Drawing.Point(360, 104)
		Me.cboEncoderDeviceType.Name = "cboEncoderDeviceType"
		Me.cboEncoderDeviceType.Size = New System.Drawing.Size(280, 21)
		Me.cboEncoderDeviceType.TabIndex = 32
		' 
		' label7
		' 
		Me.label7.Location = New System.Drawing.Point(8, 88)
		Me.label7.Name = "label7"
		Me.label7.Size = New System.Drawing.Size(88, 16)
		Me.label7.TabIndex = 31
		Me.label7.Text = "Tag size in bits:"
		' 
		' txtTagBitSize
		' 
		Me.txtTagBitSize.Location = New System.Drawing.Point(8, 104)
		Me.txtTagBitSize.Multiline = True
		Me.txtTagBitSize.Name = "txtTagBitSize"
		Me.txtTagBitSize.Size = New System.Drawing.Size(80, 24)
		Me.txtTagBitSize.TabIndex = 30
		Me.txtTagBitSize.Text = "0"
		' 
		' cmdToPrinter
		' 
		Me.cmdToPrinter.BackColor = System.Drawing.Color.Silver
		Me.cmdToPrinter.Location = New System.Drawing.Point(8, 136)
		Me.cmdToPrinter.Name = "cmdToPrinter"
		Me.cmdToPrinter.Size = New System.Drawing.Size(144, 24)
		Me.cmdToPrinter.TabIndex = 25
		Me.cmdToPrinter.Text = "Encode RFID Tag"
		Me.cmdToPrinter.UseVisualStyleBackColor = False
		' 
		' label3
		' 
		Me.label3.Location = New System.Drawing.Point(8, 24)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(520, 16)
		Me.label3.TabIndex = 27
		Me.label3.Text = "Data to encode in RFID tag  (see manaul for syntax and conversion options)"
		' 
		' txtTagData
		' 
		Me.txtTagData.Location = New System.Drawing.Point(8, 40)
		Me.txtTagData.Multiline = True
		Me.txtTagData.Name = "txtTagData"
		Me.txtTagData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtTagData.Size = New System.Drawing.Size(632, 40)
		Me.txtTagData.TabIndex = 26
		' 
		' chkPrintData
		' 
		Me.chkPrintData.Checked = True
		Me.chkPrintData.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkPrintData.Location = New System.Drawing.Point(160, 137)
		Me.chkPrintData.Name = "chkPrintData"
		Me.chkPrintData.Size = New System.Drawing.Size(328, 24)
		Me.chkPrintData.TabIndex = 28
		Me.chkPrintData.Text = "Print sample text with label."
		' 
		' groupBox1
		' 
		Me.groupBox1.Controls.Add(Me.Label9)
		Me.groupBox1.Controls.Add(Me.txtPrinterCommand)
		Me.groupBox1.Controls.Add(Me.txtErrorMessage)
		Me.groupBox1.Controls.Add(Me.label6)
		Me.groupBox1.Controls.Add(Me.txtEncoderCommand)
		Me.groupBox1.Controls.Add(Me.label5)
		Me.groupBox1.Controls.Add(Me.txtEncoderSuffix)
		Me.groupBox1.Controls.Add(Me.label4)
		Me.groupBox1.Controls.Add(Me.txtEncoderPrefix)
		Me.groupBox1.Controls.Add(Me.label2)
		Me.groupBox1.Controls.Add(Me.txtHexToEncode)
		Me.groupBox1.Controls.Add(Me.label1)
		Me.groupBox1.Controls.Add(Me.txtBinaryToEncode)
		Me.groupBox1.Controls.Add(Me.cmdRefreshData)
		Me.groupBox1.Controls.Add(Me.PictureBox2)
		Me.groupBox1.Location = New System.Drawing.Point(8, 168)
		Me.groupBox1.Name = "groupBox1"
		Me.groupBox1.Size = New System.Drawing.Size(640, 464)
		Me.groupBox1.TabIndex = 29
		Me.groupBox1.TabStop = False
		Me.groupBox1.Text = "Technical view of data encoded in RFID tag"
		' 
		' Label9
		' 
		Me.Label9.Location = New System.Drawing.Point(8, 263)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(232, 16)
		Me.Label9.TabIndex = 37
		Me.Label9.Text = "Printer Command:"
		' 
		' txtPrinterCommand
		' 
		Me.txtPrinterCommand.Location = New System.Drawing.Point(8, 282)
		Me.txtPrinterCommand.Multiline = True
		Me.txtPrinterCommand.Name = "txtPrinterCommand"
		Me.txtPrinterCommand.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtPrinterCommand.Size = New System.Drawing.Size(624, 20)
		Me.txtPrinterCommand.TabIndex = 36
		' 
		' txtErrorMessage
		' 
		Me.txtErrorMessage.Location = New System.Drawing.Point(8, 400)
		Me.txtErrorMessage.Multiline = True
		Me.txtErrorMessage.Name = "txtErrorMessage"
		Me.txtErrorMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtErrorMessage.Size = New System.Drawing.Size(624, 56)
		Me.txtErrorMessage.TabIndex = 34
		Me.txtErrorMessage.Visible = False
		' 
		' label6
		' 
		Me.label6.Location = New System.Drawing.Point(8, 316)
		Me.label6.Name = "label6"
		Me.label6.Size = New System.Drawing.Size(200, 16)
		Me.label6.TabIndex = 13
		Me.label6.Text = "Complete encoder command string:"
		' 
		' txtEncoderCommand
		' 
		Me.txtEncoderCommand.Location = New System.Drawing.Point(8, 335)
		Me.txtEncoderCommand.Multiline = True
		Me.txtEncoderCommand.Name = "txtEncoderCommand"
		Me.txtEncoderCommand.ReadOnly = True
		Me.txtEncoderCommand.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtEncoderCommand.Size = New System.Drawing.Size(624, 59)
		Me.txtEncoderCommand.TabIndex = 12
		' 
		' label5
		' 
		Me.label5.Location = New System.Drawing.Point(8, 199)
		Me.label5.Name = "label5"
		Me.label5.Size = New System.Drawing.Size(232, 16)
		Me.label5.TabIndex = 11
		Me.label5.Text = "Encoder Suffix:"
		' 
		' txtEncoderSuffix
		' 
		Me.txtEncoderSuffix.Location = New System.Drawing.Point(8, 218)
		Me.txtEncoderSuffix.Multiline = True
		Me.txtEncoderSuffix.Name = "txtEncoderSuffix"
		Me.txtEncoderSuffix.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtEncoderSuffix.Size = New System.Drawing.Size(624, 42)
		Me.txtEncoderSuffix.TabIndex = 10
		' 
		' label4
		' 
		Me.label4.Location = New System.Drawing.Point(8, 135)
		Me.label4.Name = "label4"
		Me.label4.Size = New System.Drawing.Size(200, 16)
		Me.label4.TabIndex = 9
		Me.label4.Text = "Encoder Prefix:"
		' 
		' txtEncoderPrefix
		' 
		Me.txtEncoderPrefix.Location = New System.Drawing.Point(8, 154)
		Me.txtEncoderPrefix.Multiline = True
		Me.txtEncoderPrefix.Name = "txtEncoderPrefix"
		Me.txtEncoderPrefix.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtEncoderPrefix.Size = New System.Drawing.Size(624, 42)
		Me.txtEncoderPrefix.TabIndex = 8
		' 
		' label2
		' 
		Me.label2.Location = New System.Drawing.Point(8, 91)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(224, 16)
		Me.label2.TabIndex = 7
		Me.label2.Text = "Hexadecimal data to be encoded in tag:"
		' 
		' txtHexToEncode
		' 
		Me.txtHexToEncode.Location = New System.Drawing.Point(8, 110)
		Me.txtHexToEncode.Multiline = True
		Me.txtHexToEncode.Name = "txtHexToEncode"
		Me.txtHexToEncode.ReadOnly = True
		Me.txtHexToEncode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtHexToEncode.Size = New System.Drawing.Size(624, 22)
		Me.txtHexToEncode.TabIndex = 6
		' 
		' label1
		' 
		Me.label1.Location = New System.Drawing.Point(8, 32)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(200, 16)
		Me.label1.TabIndex = 5
		Me.label1.Text = "Binary data to be encoded in tag:"
		' 
		' txtBinaryToEncode
		' 
		Me.txtBinaryToEncode.Location = New System.Drawing.Point(8, 48)
		Me.txtBinaryToEncode.Multiline = True
		Me.txtBinaryToEncode.Name = "txtBinaryToEncode"
		Me.txtBinaryToEncode.ReadOnly = True
		Me.txtBinaryToEncode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtBinaryToEncode.Size = New System.Drawing.Size(624, 40)
		Me.txtBinaryToEncode.TabIndex = 4
		' 
		' cmdRefreshData
		' 
		Me.cmdRefreshData.BackColor = System.Drawing.Color.Silver
		Me.cmdRefreshData.Location = New System.Drawing.Point(240, 16)
		Me.cmdRefreshData.Name = "cmdRefreshData"
		Me.cmdRefreshData.Size = New System.Drawing.Size(144, 24)
		Me.cmdRefreshData.TabIndex = 33
		Me.cmdRefreshData.Text = "Refresh Data"
		Me.cmdRefreshData.UseVisualStyleBackColor = False
		' 
		' PictureBox2
		' 
		Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
		Me.PictureBox2.Location = New System.Drawing.Point(8, 400)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(472, 56)
		Me.PictureBox2.TabIndex = 35
		Me.PictureBox2.TabStop = False
		' 
		' Label8
		' 
		Me.Label8.Location = New System.Drawing.Point(360, 88)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(88, 16)
		Me.Label8.TabIndex = 33
		Me.Label8.Text = "Encoder Type:"
		' 
		' Form1
		' 
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(230, 230, 230)
		Me.ClientSize = New System.Drawing.Size(656, 637)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.label7)
		Me.Controls.Add(Me.txtTagBitSize)
		Me.Controls.Add(Me.cmdToPrinter)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.txtTagData)
		Me.Controls.Add(Me.chkPrintData)
		Me.Controls.Add(Me.groupBox1)
		Me.Controls.Add(Me.cboEncoderDeviceType)
		Me.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "Form1"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = " Contoso RFID Encoder Example"
		Me.groupBox1.ResumeLayout(False)
		Me.groupBox1.PerformLayout()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents cboEncoderDeviceType As System.Windows.Forms.ComboBox
	Friend WithEvents label7 As System.Windows.Forms.Label
	Friend WithEvents txtTagBitSize As System.Windows.Forms.TextBox
	Friend WithEvents cmdToPrinter As System.Windows.Forms.Button
	Friend WithEvents label3 As System.Windows.Forms.Label
	Friend WithEvents toolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents txtTagData As System.Windows.Forms.TextBox
	Friend WithEvents chkPrintData As System.Windows.Forms.CheckBox
	Friend WithEvents groupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents label6 As System.Windows.Forms.Label
	Friend WithEvents txtEncoderCommand As System.Windows.Forms.TextBox
	Friend WithEvents label5 As System.Windows.Forms.Label
	Friend WithEvents txtEncoderSuffix As System.Windows.Forms.TextBox
	Friend WithEvents label4 As System.Windows.Forms.Label
	Friend WithEvents txtEncoderPrefix As System.Windows.Forms.TextBox
	Friend WithEvents label2 As System.Windows.Forms.Label
	Friend WithEvents txtHexToEncode As System.Windows.Forms.TextBox
	Friend WithEvents label1 As System.Windows.Forms.Label
	Friend WithEvents txtBinaryToEncode As System.Windows.Forms.TextBox
	Friend WithEvents cmdRefreshData As System.Windows.Forms.Button
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents txtErrorMessage As System.Windows.Forms.TextBox
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents txtPrinterCommand As System.Windows.Forms.TextBox
#End Region
End Class
