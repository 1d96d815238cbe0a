<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MainForm
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents IPEdit As System.Windows.Forms.TextBox
	Public WithEvents ReadButton As System.Windows.Forms.Button
	Public WithEvents IPLabel As System.Windows.Forms.Label
	Public WithEvents StaticStatusLabel As System.Windows.Forms.Label
	Public WithEvents StatusLabel As System.Windows.Forms.Label
	Public WithEvents ConnectionGroupBox As System.Windows.Forms.GroupBox
	Public WithEvents StopbitsComboBox As System.Windows.Forms.ComboBox
	Public WithEvents HandshakeComboBox As System.Windows.Forms.ComboBox
	Public WithEvents ParityComboBox As System.Windows.Forms.ComboBox
	Public WithEvents DatasizeComboBox As System.Windows.Forms.ComboBox
	Public WithEvents BaudrateComboBox As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents HandshakeLabel As System.Windows.Forms.Label
	Public WithEvents ParityLabel As System.Windows.Forms.Label
	Public WithEvents DatasizeLabel As System.Windows.Forms.Label
	Public WithEvents BaudrateLabel As System.Windows.Forms.Label
	Public WithEvents SerialParametersGroupBox As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ConnectionGroupBox = New System.Windows.Forms.GroupBox
		Me.IPEdit = New System.Windows.Forms.TextBox
		Me.ReadButton = New System.Windows.Forms.Button
		Me.IPLabel = New System.Windows.Forms.Label
		Me.StaticStatusLabel = New System.Windows.Forms.Label
		Me.StatusLabel = New System.Windows.Forms.Label
		Me.SerialParametersGroupBox = New System.Windows.Forms.GroupBox
		Me.StopbitsComboBox = New System.Windows.Forms.ComboBox
		Me.HandshakeComboBox = New System.Windows.Forms.ComboBox
		Me.ParityComboBox = New System.Windows.Forms.ComboBox
		Me.DatasizeComboBox = New System.Windows.Forms.ComboBox
		Me.BaudrateComboBox = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.HandshakeLabel = New System.Windows.Forms.Label
		Me.ParityLabel = New System.Windows.Forms.Label
		Me.DatasizeLabel = New System.Windows.Forms.Label
		Me.BaudrateLabel = New System.Windows.Forms.Label
		Me.ConnectionGroupBox.SuspendLayout()
		Me.SerialParametersGroupBox.SuspendLayout()
		Me.SuspendLayout()
		Me.ConnectionGroupBox.BackColor = System.Drawing.SystemColors.Control
		Me.ConnectionGroupBox.Controls.Add(Me.IPEdit)
		Me.ConnectionGroupBox.Controls.Add(Me.ReadButton)
		Me.ConnectionGroupBox.Controls.Add(Me.IPLabel)
		Me.ConnectionGroupBox.Controls.Add(Me.StaticStatusLabel)
		Me.ConnectionGroupBox.Controls.Add(Me.StatusLabel)
		Me.ConnectionGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ConnectionGroupBox.Location = New System.Drawing.Point(8, 8)
		Me.ConnectionGroupBox.Name = "ConnectionGroupBox"
		Me.ConnectionGroupBox.Padding = New System.Windows.Forms.Padding(0)
		Me.ConnectionGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ConnectionGroupBox.Size = New System.Drawing.Size(185, 241)
		Me.ConnectionGroupBox.TabIndex = 9
		Me.ConnectionGroupBox.TabStop = False
		Me.ConnectionGroupBox.Text = " Device "
		Me.IPEdit.AcceptsReturn = True
		Me.IPEdit.BackColor = System.Drawing.SystemColors.Window
		Me.IPEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.IPEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.IPEdit.Location = New System.Drawing.Point(16, 40)
		Me.IPEdit.MaxLength = 0
		Me.IPEdit.Name = "IPEdit"
		Me.IPEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IPEdit.Size = New System.Drawing.Size(153, 19)
		Me.IPEdit.TabIndex = 15
		Me.IPEdit.Text = "192.168.1.42"
		Me.ReadButton.BackColor = System.Drawing.SystemColors.Control
		Me.ReadButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.ReadButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ReadButton.Location = New System.Drawing.Point(16, 160)
		Me.ReadButton.Name = "ReadButton"
		Me.ReadButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ReadButton.Size = New System.Drawing.Size(153, 25)
		Me.ReadButton.TabIndex = 10
		Me.ReadButton.Text = "Read"
		Me.ReadButton.UseVisualStyleBackColor = False
		Me.IPLabel.BackColor = System.Drawing.SystemColors.Control
		Me.IPLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.IPLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IPLabel.Location = New System.Drawing.Point(16, 24)
		Me.IPLabel.Name = "IPLabel"
		Me.IPLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IPLabel.Size = New System.Drawing.Size(121, 17)
		Me.IPLabel.TabIndex = 16
		Me.IPLabel.Text = "IP:"
		Me.StaticStatusLabel.BackColor = System.Drawing.SystemColors.Control
		Me.StaticStatusLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.StaticStatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StaticStatusLabel.Location = New System.Drawing.Point(16, 96)
		Me.StaticStatusLabel.Name = "StaticStatusLabel"
		Me.StaticStatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StaticStatusLabel.Size = New System.Drawing.Size(153, 17)
		Me.StaticStatusLabel.TabIndex = 12
		Me.StaticStatusLabel.Text = "Status:"
		Me.StaticStatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.StatusLabel.BackColor = System.Drawing.SystemColors.Control
		Me.StatusLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.StatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StatusLabel.Location = New System.Drawing.Point(16, 120)
		Me.StatusLabel.Name = "StatusLabel"
		Me.StatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StatusLabel.Size = New System.Drawing.Size(153, 17)
		Me.StatusLabel.TabIndex = 11
		Me.StatusLabel.Text = "Done"
		Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.SerialParametersGroupBox.BackColor = System.Drawing.SystemColors.Control
		Me.SerialParametersGroupBox.Controls.Add(Me.StopbitsComboBox)
		Me.SerialParametersGroupBox.Controls.Add(Me.HandshakeComboBox)
		Me.SerialParametersGroupBox.Controls.Add(Me.ParityComboBox)
		Me.SerialParametersGroupBox.Controls.Add(Me.DatasizeComboBox)
		Me.SerialParametersGroupBox.Controls.Add(Me.BaudrateComboBox)
		Me.SerialParametersGroupBox.Controls.Add(Me.Label2)
		Me.SerialParametersGroupBox.Controls.Add(Me.HandshakeLabel)
		Me.SerialParametersGroupBox.Controls.Add(Me.ParityLabel)
		Me.SerialParametersGroupBox.Controls.Add(Me.DatasizeLabel)
		Me.SerialParametersGroupBox.Controls.Add(Me.BaudrateLabel)
		Me.SerialParametersGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SerialParametersGroupBox.Location = New System.Drawing.Point(208, 8)
		Me.SerialParametersGroupBox.Name = "SerialParametersGroupBox"
		Me.SerialParametersGroupBox.Padding = New System.Windows.Forms.Padding(0)
		Me.SerialParametersGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SerialParametersGroupBox.Size = New System.Drawing.Size(177, 241)
		Me.SerialParametersGroupBox.TabIndex = 0
		Me.SerialParametersGroupBox.TabStop = False
		Me.SerialParametersGroupBox.Text = " Settings "
		Me.StopbitsComboBox.BackColor = System.Drawing.SystemColors.Window
		Me.StopbitsComboBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.StopbitsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.StopbitsComboBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.StopbitsComboBox.Items.AddRange(New Object(){"1", "2"})
		Me.StopbitsComboBox.Location = New System.Drawing.Point(16, 160)
		Me.StopbitsComboBox.Name = "StopbitsComboBox"
		Me.StopbitsComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StopbitsComboBox.Size = New System.Drawing.Size(145, 21)
		Me.StopbitsComboBox.TabIndex = 14
		Me.HandshakeComboBox.BackColor = System.Drawing.SystemColors.Window
		Me.HandshakeComboBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.HandshakeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.HandshakeComboBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.HandshakeComboBox.Items.AddRange(New Object(){"None", "RTS/CTS", "Xon/Xoff"})
		Me.HandshakeComboBox.Location = New System.Drawing.Point(16, 200)
		Me.HandshakeComboBox.Name = "HandshakeComboBox"
		Me.HandshakeComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HandshakeComboBox.Size = New System.Drawing.Size(145, 21)
		Me.HandshakeComboBox.TabIndex = 7
		Me.ParityComboBox.BackColor = System.Drawing.SystemColors.Window
		Me.ParityComboBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.ParityComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ParityComboBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ParityComboBox.Items.AddRange(New Object(){"None", "Odd", "Even", "Mark"})
		Me.ParityComboBox.Location = New System.Drawing.Point(16, 120)
		Me.ParityComboBox.Name = "ParityComboBox"
		Me.ParityComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ParityComboBox.Size = New System.Drawing.Size(145, 21)
		Me.ParityComboBox.TabIndex = 5
		Me.DatasizeComboBox.BackColor = System.Drawing.SystemColors.Window
		Me.DatasizeComboBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.DatasizeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.DatasizeComboBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DatasizeComboBox.Items.AddRange(New Object(){"7", "8"})
		Me.DatasizeComboBox.Location = New System.Drawing.Point(16, 80)
		Me.DatasizeComboBox.Name = "DatasizeComboBox"
		Me.DatasizeComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DatasizeComboBox.Size = New System.Drawing.Size(145, 21)
		Me.DatasizeComboBox.TabIndex = 4
		Me.BaudrateComboBox.BackColor = System.Drawing.SystemColors.Window
		Me.BaudrateComboBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.BaudrateComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.BaudrateComboBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.BaudrateComboBox.Items.AddRange(New Object(){"300", "600", "1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
		Me.BaudrateComboBox.Location = New System.Drawing.Point(16, 40)
		Me.BaudrateComboBox.Name = "BaudrateComboBox"
		Me.BaudrateComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BaudrateComboBox.Size = New System.Drawing.Size(145, 21)
		Me.BaudrateComboBox.TabIndex = 2
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(16, 144)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(73, 17)
		Me.Label2.TabIndex = 13
		Me.Label2.Text = "Stopbits:"
		Me.HandshakeLabel.BackColor = System.Drawing.SystemColors.Control
		Me.HandshakeLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.HandshakeLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.HandshakeLabel.Location = New System.Drawing.Point(16, 184)
		Me.HandshakeLabel.Name = "HandshakeLabel"
		Me.HandshakeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HandshakeLabel.Size = New System.Drawing.Size(129, 17)
		Me.HandshakeLabel.TabIndex = 8
		Me.HandshakeLabel.Text = "Handshake:"
		Me.ParityLabel.BackColor = System.Drawing.SystemColors.Control
		Me.ParityLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.ParityLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ParityLabel.Location = New System.Drawing.Point(16, 104)
		Me.ParityLabel.Name = "ParityLabel"
		Me.ParityLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ParityLabel.Size = New System.Drawing.Size(129, 17)
		Me.ParityLabel.TabIndex = 6
		Me.ParityLabel.Text = "Parity:"
		Me.DatasizeLabel.BackColor = System.Drawing.SystemColors.Control
		Me.DatasizeLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.DatasizeLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DatasizeLabel.Location = New System.Drawing.Point(16, 64)
		Me.DatasizeLabel.Name = "DatasizeLabel"
		Me.DatasizeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DatasizeLabel.Size = New System.Drawing.Size(129, 17)
		Me.DatasizeLabel.TabIndex = 3
		Me.DatasizeLabel.Text = "Datasize:"
		Me.BaudrateLabel.BackColor = System.Drawing.SystemColors.Control
		Me.BaudrateLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.BaudrateLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BaudrateLabel.Location = New System.Drawing.Point(16, 24)
		Me.BaudrateLabel.Name = "BaudrateLabel"
		Me.BaudrateLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BaudrateLabel.Size = New System.Drawing.Size(129, 17)
		Me.BaudrateLabel.TabIndex = 1
		Me.BaudrateLabel.Text = "Baudrate:"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(394, 255)
		Me.Controls.Add(ConnectionGroupBox)
		Me.Controls.Add(SerialParametersGroupBox)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "MainForm"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "EX413: TCP Setup"
		Me.ConnectionGroupBox.ResumeLayout(False)
		Me.SerialParametersGroupBox.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
