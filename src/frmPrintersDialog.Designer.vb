Partial Class frmPrintersDialog
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
	''' <summary>
	''' Required method for Designer support - do not modify
	''' the contents of this method with the code editor.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.label1 = New System.Windows.Forms.Label()
		Me.cboPrinter = New System.Windows.Forms.ComboBox()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		' 
		' label1
		' 
		Me.label1.Location = New System.Drawing.Point(8, 8)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(280, 16)
		Me.label1.TabIndex = 0
		Me.label1.Text = "Choose the RFID printer to encode the tag on:"
		' 
		' cboPrinter
		' 
		Me.cboPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPrinter.Location = New System.Drawing.Point(8, 28)
		Me.cboPrinter.Name = "cboPrinter"
		Me.cboPrinter.Size = New System.Drawing.Size(280, 21)
		Me.cboPrinter.TabIndex = 1
		' 
		' cmdOK
		' 
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Location = New System.Drawing.Point(132, 60)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 24)
		Me.cmdOK.TabIndex = 2
		Me.cmdOK.Text = "OK"
		' 
		' cmdCancel
		' 
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(213, 60)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 24)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Text = "Cancel"
		' 
		' frmPrintersDialog
		' 
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(296, 92)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.cboPrinter)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.cmdCancel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmPrintersDialog"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Printers"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents label1 As System.Windows.Forms.Label
	Friend WithEvents cboPrinter As System.Windows.Forms.ComboBox
	Friend WithEvents cmdOK As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
#End Region
End Class
