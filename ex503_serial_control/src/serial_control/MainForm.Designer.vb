Option Strict Off
Option Explicit On
Namespace serial_control
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MainForm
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
	Public WithEvents SendButton As System.Windows.Forms.Button
	Public WithEvents SerialPortCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents ConDisconButton As System.Windows.Forms.Button
	Public WithEvents StaticStatusLabel As System.Windows.Forms.Label
	Public WithEvents StatusLabel As System.Windows.Forms.Label
	Public WithEvents ConnectionGroupBox As System.Windows.Forms.GroupBox
	Public WithEvents TextToSend As System.Windows.Forms.TextBox
	Public WithEvents DataText As System.Windows.Forms.TextBox
	Public WithEvents SetSerialButton As System.Windows.Forms.Button
	Public WithEvents GetSerialButton As System.Windows.Forms.Button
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
	Public WithEvents TeaKeysEdit As System.Windows.Forms.TextBox
	Public WithEvents TEACheckBox As System.Windows.Forms.CheckBox
	Public WithEvents NVTCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents SearchButton As System.Windows.Forms.Button
	Public WithEvents PortEdit As System.Windows.Forms.TextBox
	Public WithEvents IPEdit As System.Windows.Forms.TextBox
	Public WithEvents ModulesListBox As System.Windows.Forms.ListBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents FirmwareLabel As System.Windows.Forms.Label
	Public WithEvents DeviceTypeLabel As System.Windows.Forms.Label
	Public WithEvents PortLabel As System.Windows.Forms.Label
	Public WithEvents IPLabel As System.Windows.Forms.Label
	Public WithEvents MACLabel As System.Windows.Forms.Label
	Public WithEvents UDPSetupGroupBox As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.SendButton = New System.Windows.Forms.Button
    Me.ConnectionGroupBox = New System.Windows.Forms.GroupBox
    Me.SerialPortCheckBox = New System.Windows.Forms.CheckBox
    Me.ConDisconButton = New System.Windows.Forms.Button
    Me.StaticStatusLabel = New System.Windows.Forms.Label
    Me.StatusLabel = New System.Windows.Forms.Label
    Me.TextToSend = New System.Windows.Forms.TextBox
    Me.DataText = New System.Windows.Forms.TextBox
    Me.SerialParametersGroupBox = New System.Windows.Forms.GroupBox
    Me.SetSerialButton = New System.Windows.Forms.Button
    Me.GetSerialButton = New System.Windows.Forms.Button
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
    Me.UDPSetupGroupBox = New System.Windows.Forms.GroupBox
    Me.TeaKeysEdit = New System.Windows.Forms.TextBox
    Me.TEACheckBox = New System.Windows.Forms.CheckBox
    Me.NVTCheckBox = New System.Windows.Forms.CheckBox
    Me.SearchButton = New System.Windows.Forms.Button
    Me.PortEdit = New System.Windows.Forms.TextBox
    Me.IPEdit = New System.Windows.Forms.TextBox
    Me.ModulesListBox = New System.Windows.Forms.ListBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.FirmwareLabel = New System.Windows.Forms.Label
    Me.DeviceTypeLabel = New System.Windows.Forms.Label
    Me.PortLabel = New System.Windows.Forms.Label
    Me.IPLabel = New System.Windows.Forms.Label
    Me.MACLabel = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.ConnectionGroupBox.SuspendLayout()
    Me.SerialParametersGroupBox.SuspendLayout()
    Me.UDPSetupGroupBox.SuspendLayout()
    Me.SuspendLayout()
    '
    'SendButton
    '
    Me.SendButton.BackColor = System.Drawing.SystemColors.Control
    Me.SendButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.SendButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SendButton.Location = New System.Drawing.Point(432, 456)
    Me.SendButton.Name = "SendButton"
    Me.SendButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SendButton.Size = New System.Drawing.Size(81, 25)
    Me.SendButton.TabIndex = 25
    Me.SendButton.Text = "Send"
    Me.SendButton.UseVisualStyleBackColor = False
    '
    'ConnectionGroupBox
    '
    Me.ConnectionGroupBox.BackColor = System.Drawing.SystemColors.Control
    Me.ConnectionGroupBox.Controls.Add(Me.SerialPortCheckBox)
    Me.ConnectionGroupBox.Controls.Add(Me.ConDisconButton)
    Me.ConnectionGroupBox.Controls.Add(Me.StaticStatusLabel)
    Me.ConnectionGroupBox.Controls.Add(Me.StatusLabel)
    Me.ConnectionGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ConnectionGroupBox.Location = New System.Drawing.Point(352, 296)
    Me.ConnectionGroupBox.Name = "ConnectionGroupBox"
    Me.ConnectionGroupBox.Padding = New System.Windows.Forms.Padding(0)
    Me.ConnectionGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ConnectionGroupBox.Size = New System.Drawing.Size(161, 145)
    Me.ConnectionGroupBox.TabIndex = 21
    Me.ConnectionGroupBox.TabStop = False
    Me.ConnectionGroupBox.Text = " Connection "
    '
    'SerialPortCheckBox
    '
    Me.SerialPortCheckBox.BackColor = System.Drawing.SystemColors.Control
    Me.SerialPortCheckBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.SerialPortCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SerialPortCheckBox.Location = New System.Drawing.Point(11, 89)
    Me.SerialPortCheckBox.Name = "SerialPortCheckBox"
    Me.SerialPortCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SerialPortCheckBox.Size = New System.Drawing.Size(137, 17)
    Me.SerialPortCheckBox.TabIndex = 28
    Me.SerialPortCheckBox.Text = "Set serial port after con."
    Me.SerialPortCheckBox.UseVisualStyleBackColor = False
    '
    'ConDisconButton
    '
    Me.ConDisconButton.BackColor = System.Drawing.SystemColors.Control
    Me.ConDisconButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.ConDisconButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ConDisconButton.Location = New System.Drawing.Point(16, 112)
    Me.ConDisconButton.Name = "ConDisconButton"
    Me.ConDisconButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ConDisconButton.Size = New System.Drawing.Size(129, 25)
    Me.ConDisconButton.TabIndex = 22
    Me.ConDisconButton.Text = "Connect"
    Me.ConDisconButton.UseVisualStyleBackColor = False
    '
    'StaticStatusLabel
    '
    Me.StaticStatusLabel.BackColor = System.Drawing.SystemColors.Control
    Me.StaticStatusLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.StaticStatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.StaticStatusLabel.Location = New System.Drawing.Point(8, 32)
    Me.StaticStatusLabel.Name = "StaticStatusLabel"
    Me.StaticStatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StaticStatusLabel.Size = New System.Drawing.Size(145, 17)
    Me.StaticStatusLabel.TabIndex = 24
    Me.StaticStatusLabel.Text = "Status:"
    Me.StaticStatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'StatusLabel
    '
    Me.StatusLabel.BackColor = System.Drawing.SystemColors.Control
    Me.StatusLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.StatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.StatusLabel.Location = New System.Drawing.Point(8, 56)
    Me.StatusLabel.Name = "StatusLabel"
    Me.StatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StatusLabel.Size = New System.Drawing.Size(145, 17)
    Me.StatusLabel.TabIndex = 23
    Me.StatusLabel.Text = "Not connect"
    Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'TextToSend
    '
    Me.TextToSend.AcceptsReturn = True
    Me.TextToSend.BackColor = System.Drawing.SystemColors.Window
    Me.TextToSend.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.TextToSend.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TextToSend.Location = New System.Drawing.Point(8, 464)
    Me.TextToSend.MaxLength = 0
    Me.TextToSend.Name = "TextToSend"
    Me.TextToSend.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TextToSend.Size = New System.Drawing.Size(417, 19)
    Me.TextToSend.TabIndex = 20
    Me.TextToSend.Text = "Example data..."
    '
    'DataText
    '
    Me.DataText.AcceptsReturn = True
    Me.DataText.BackColor = System.Drawing.SystemColors.Window
    Me.DataText.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DataText.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DataText.Location = New System.Drawing.Point(8, 304)
    Me.DataText.MaxLength = 0
    Me.DataText.Multiline = True
    Me.DataText.Name = "DataText"
    Me.DataText.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DataText.Size = New System.Drawing.Size(337, 137)
    Me.DataText.TabIndex = 19
    '
    'SerialParametersGroupBox
    '
    Me.SerialParametersGroupBox.BackColor = System.Drawing.SystemColors.Control
    Me.SerialParametersGroupBox.Controls.Add(Me.SetSerialButton)
    Me.SerialParametersGroupBox.Controls.Add(Me.GetSerialButton)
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
    Me.SerialParametersGroupBox.Location = New System.Drawing.Point(352, 8)
    Me.SerialParametersGroupBox.Name = "SerialParametersGroupBox"
    Me.SerialParametersGroupBox.Padding = New System.Windows.Forms.Padding(0)
    Me.SerialParametersGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SerialParametersGroupBox.Size = New System.Drawing.Size(161, 273)
    Me.SerialParametersGroupBox.TabIndex = 9
    Me.SerialParametersGroupBox.TabStop = False
    Me.SerialParametersGroupBox.Text = " Serial parameters "
    '
    'SetSerialButton
    '
    Me.SetSerialButton.BackColor = System.Drawing.SystemColors.Control
    Me.SetSerialButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.SetSerialButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SetSerialButton.Location = New System.Drawing.Point(88, 232)
    Me.SetSerialButton.Name = "SetSerialButton"
    Me.SetSerialButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SetSerialButton.Size = New System.Drawing.Size(57, 25)
    Me.SetSerialButton.TabIndex = 31
    Me.SetSerialButton.Text = "Write"
    Me.SetSerialButton.UseVisualStyleBackColor = False
    '
    'GetSerialButton
    '
    Me.GetSerialButton.BackColor = System.Drawing.SystemColors.Control
    Me.GetSerialButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.GetSerialButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.GetSerialButton.Location = New System.Drawing.Point(16, 232)
    Me.GetSerialButton.Name = "GetSerialButton"
    Me.GetSerialButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.GetSerialButton.Size = New System.Drawing.Size(57, 25)
    Me.GetSerialButton.TabIndex = 30
    Me.GetSerialButton.Text = "Read"
    Me.GetSerialButton.UseVisualStyleBackColor = False
    '
    'StopbitsComboBox
    '
    Me.StopbitsComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.StopbitsComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.StopbitsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.StopbitsComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.StopbitsComboBox.Items.AddRange(New Object() {"1", "2"})
    Me.StopbitsComboBox.Location = New System.Drawing.Point(16, 200)
    Me.StopbitsComboBox.Name = "StopbitsComboBox"
    Me.StopbitsComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StopbitsComboBox.Size = New System.Drawing.Size(129, 21)
    Me.StopbitsComboBox.TabIndex = 27
    '
    'HandshakeComboBox
    '
    Me.HandshakeComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.HandshakeComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.HandshakeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.HandshakeComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.HandshakeComboBox.Items.AddRange(New Object() {"None", "RTS/CTS", "Xon/Xoff"})
    Me.HandshakeComboBox.Location = New System.Drawing.Point(16, 160)
    Me.HandshakeComboBox.Name = "HandshakeComboBox"
    Me.HandshakeComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.HandshakeComboBox.Size = New System.Drawing.Size(129, 21)
    Me.HandshakeComboBox.TabIndex = 16
    '
    'ParityComboBox
    '
    Me.ParityComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.ParityComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.ParityComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ParityComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.ParityComboBox.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark"})
    Me.ParityComboBox.Location = New System.Drawing.Point(16, 120)
    Me.ParityComboBox.Name = "ParityComboBox"
    Me.ParityComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ParityComboBox.Size = New System.Drawing.Size(129, 21)
    Me.ParityComboBox.TabIndex = 14
    '
    'DatasizeComboBox
    '
    Me.DatasizeComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.DatasizeComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.DatasizeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.DatasizeComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DatasizeComboBox.Items.AddRange(New Object() {"7", "8"})
    Me.DatasizeComboBox.Location = New System.Drawing.Point(16, 80)
    Me.DatasizeComboBox.Name = "DatasizeComboBox"
    Me.DatasizeComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DatasizeComboBox.Size = New System.Drawing.Size(129, 21)
    Me.DatasizeComboBox.TabIndex = 13
    '
    'BaudrateComboBox
    '
    Me.BaudrateComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.BaudrateComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.BaudrateComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.BaudrateComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.BaudrateComboBox.Items.AddRange(New Object() {"300", "600", "1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
    Me.BaudrateComboBox.Location = New System.Drawing.Point(16, 40)
    Me.BaudrateComboBox.Name = "BaudrateComboBox"
    Me.BaudrateComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.BaudrateComboBox.Size = New System.Drawing.Size(129, 21)
    Me.BaudrateComboBox.TabIndex = 11
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.SystemColors.Control
    Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.Location = New System.Drawing.Point(16, 184)
    Me.Label2.Name = "Label2"
    Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label2.Size = New System.Drawing.Size(73, 17)
    Me.Label2.TabIndex = 26
    Me.Label2.Text = "Stopbits:"
    '
    'HandshakeLabel
    '
    Me.HandshakeLabel.BackColor = System.Drawing.SystemColors.Control
    Me.HandshakeLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.HandshakeLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.HandshakeLabel.Location = New System.Drawing.Point(16, 144)
    Me.HandshakeLabel.Name = "HandshakeLabel"
    Me.HandshakeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.HandshakeLabel.Size = New System.Drawing.Size(129, 17)
    Me.HandshakeLabel.TabIndex = 17
    Me.HandshakeLabel.Text = "Handshake:"
    '
    'ParityLabel
    '
    Me.ParityLabel.BackColor = System.Drawing.SystemColors.Control
    Me.ParityLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.ParityLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ParityLabel.Location = New System.Drawing.Point(16, 104)
    Me.ParityLabel.Name = "ParityLabel"
    Me.ParityLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ParityLabel.Size = New System.Drawing.Size(129, 17)
    Me.ParityLabel.TabIndex = 15
    Me.ParityLabel.Text = "Parity:"
    '
    'DatasizeLabel
    '
    Me.DatasizeLabel.BackColor = System.Drawing.SystemColors.Control
    Me.DatasizeLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.DatasizeLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.DatasizeLabel.Location = New System.Drawing.Point(16, 64)
    Me.DatasizeLabel.Name = "DatasizeLabel"
    Me.DatasizeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DatasizeLabel.Size = New System.Drawing.Size(129, 17)
    Me.DatasizeLabel.TabIndex = 12
    Me.DatasizeLabel.Text = "Datasize:"
    '
    'BaudrateLabel
    '
    Me.BaudrateLabel.BackColor = System.Drawing.SystemColors.Control
    Me.BaudrateLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.BaudrateLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.BaudrateLabel.Location = New System.Drawing.Point(16, 24)
    Me.BaudrateLabel.Name = "BaudrateLabel"
    Me.BaudrateLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.BaudrateLabel.Size = New System.Drawing.Size(129, 17)
    Me.BaudrateLabel.TabIndex = 10
    Me.BaudrateLabel.Text = "Baudrate:"
    '
    'UDPSetupGroupBox
    '
    Me.UDPSetupGroupBox.BackColor = System.Drawing.SystemColors.Control
    Me.UDPSetupGroupBox.Controls.Add(Me.TeaKeysEdit)
    Me.UDPSetupGroupBox.Controls.Add(Me.TEACheckBox)
    Me.UDPSetupGroupBox.Controls.Add(Me.NVTCheckBox)
    Me.UDPSetupGroupBox.Controls.Add(Me.SearchButton)
    Me.UDPSetupGroupBox.Controls.Add(Me.PortEdit)
    Me.UDPSetupGroupBox.Controls.Add(Me.IPEdit)
    Me.UDPSetupGroupBox.Controls.Add(Me.ModulesListBox)
    Me.UDPSetupGroupBox.Controls.Add(Me.Label3)
    Me.UDPSetupGroupBox.Controls.Add(Me.FirmwareLabel)
    Me.UDPSetupGroupBox.Controls.Add(Me.DeviceTypeLabel)
    Me.UDPSetupGroupBox.Controls.Add(Me.PortLabel)
    Me.UDPSetupGroupBox.Controls.Add(Me.IPLabel)
    Me.UDPSetupGroupBox.Controls.Add(Me.MACLabel)
    Me.UDPSetupGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
    Me.UDPSetupGroupBox.Location = New System.Drawing.Point(8, 8)
    Me.UDPSetupGroupBox.Name = "UDPSetupGroupBox"
    Me.UDPSetupGroupBox.Padding = New System.Windows.Forms.Padding(0)
    Me.UDPSetupGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UDPSetupGroupBox.Size = New System.Drawing.Size(337, 273)
    Me.UDPSetupGroupBox.TabIndex = 0
    Me.UDPSetupGroupBox.TabStop = False
    Me.UDPSetupGroupBox.Text = " UDP search "
    '
    'TeaKeysEdit
    '
    Me.TeaKeysEdit.AcceptsReturn = True
    Me.TeaKeysEdit.BackColor = System.Drawing.SystemColors.Window
    Me.TeaKeysEdit.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.TeaKeysEdit.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TeaKeysEdit.Location = New System.Drawing.Point(72, 216)
    Me.TeaKeysEdit.MaxLength = 0
    Me.TeaKeysEdit.Name = "TeaKeysEdit"
    Me.TeaKeysEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TeaKeysEdit.Size = New System.Drawing.Size(257, 19)
    Me.TeaKeysEdit.TabIndex = 34
    Me.TeaKeysEdit.Text = "01020304:05060708:090A0B0C:0D0E0F10"
    '
    'TEACheckBox
    '
    Me.TEACheckBox.BackColor = System.Drawing.SystemColors.Control
    Me.TEACheckBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.TEACheckBox.ForeColor = System.Drawing.SystemColors.ControlText
    Me.TEACheckBox.Location = New System.Drawing.Point(200, 136)
    Me.TEACheckBox.Name = "TEACheckBox"
    Me.TEACheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TEACheckBox.Size = New System.Drawing.Size(121, 25)
    Me.TEACheckBox.TabIndex = 33
    Me.TEACheckBox.Text = "TEA enable"
    Me.TEACheckBox.UseVisualStyleBackColor = False
    '
    'NVTCheckBox
    '
    Me.NVTCheckBox.BackColor = System.Drawing.SystemColors.Control
    Me.NVTCheckBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.NVTCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
    Me.NVTCheckBox.Location = New System.Drawing.Point(200, 120)
    Me.NVTCheckBox.Name = "NVTCheckBox"
    Me.NVTCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.NVTCheckBox.Size = New System.Drawing.Size(121, 17)
    Me.NVTCheckBox.TabIndex = 8
    Me.NVTCheckBox.Text = "NVT enable"
    Me.NVTCheckBox.UseVisualStyleBackColor = False
    '
    'SearchButton
    '
    Me.SearchButton.BackColor = System.Drawing.SystemColors.Control
    Me.SearchButton.Cursor = System.Windows.Forms.Cursors.Default
    Me.SearchButton.ForeColor = System.Drawing.SystemColors.ControlText
    Me.SearchButton.Location = New System.Drawing.Point(200, 168)
    Me.SearchButton.Name = "SearchButton"
    Me.SearchButton.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.SearchButton.Size = New System.Drawing.Size(121, 25)
    Me.SearchButton.TabIndex = 7
    Me.SearchButton.Text = "Search"
    Me.SearchButton.UseVisualStyleBackColor = False
    '
    'PortEdit
    '
    Me.PortEdit.AcceptsReturn = True
    Me.PortEdit.BackColor = System.Drawing.SystemColors.Window
    Me.PortEdit.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.PortEdit.ForeColor = System.Drawing.SystemColors.WindowText
    Me.PortEdit.Location = New System.Drawing.Point(200, 88)
    Me.PortEdit.MaxLength = 0
    Me.PortEdit.Name = "PortEdit"
    Me.PortEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.PortEdit.Size = New System.Drawing.Size(121, 19)
    Me.PortEdit.TabIndex = 5
    '
    'IPEdit
    '
    Me.IPEdit.AcceptsReturn = True
    Me.IPEdit.BackColor = System.Drawing.SystemColors.Window
    Me.IPEdit.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.IPEdit.ForeColor = System.Drawing.SystemColors.WindowText
    Me.IPEdit.Location = New System.Drawing.Point(200, 48)
    Me.IPEdit.MaxLength = 0
    Me.IPEdit.Name = "IPEdit"
    Me.IPEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IPEdit.Size = New System.Drawing.Size(121, 19)
    Me.IPEdit.TabIndex = 3
    '
    'ModulesListBox
    '
    Me.ModulesListBox.BackColor = System.Drawing.SystemColors.Window
    Me.ModulesListBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.ModulesListBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.ModulesListBox.Location = New System.Drawing.Point(16, 48)
    Me.ModulesListBox.Name = "ModulesListBox"
    Me.ModulesListBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ModulesListBox.Size = New System.Drawing.Size(169, 147)
    Me.ModulesListBox.TabIndex = 2
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.SystemColors.Control
    Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label3.Location = New System.Drawing.Point(16, 216)
    Me.Label3.Name = "Label3"
    Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label3.Size = New System.Drawing.Size(49, 17)
    Me.Label3.TabIndex = 35
    Me.Label3.Text = "TEA keys:"
    '
    'FirmwareLabel
    '
    Me.FirmwareLabel.BackColor = System.Drawing.SystemColors.Control
    Me.FirmwareLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.FirmwareLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.FirmwareLabel.Location = New System.Drawing.Point(272, 248)
    Me.FirmwareLabel.Name = "FirmwareLabel"
    Me.FirmwareLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FirmwareLabel.Size = New System.Drawing.Size(49, 17)
    Me.FirmwareLabel.TabIndex = 32
    Me.FirmwareLabel.Text = "0.0.0"
    Me.FirmwareLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'DeviceTypeLabel
    '
    Me.DeviceTypeLabel.BackColor = System.Drawing.SystemColors.Control
    Me.DeviceTypeLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.DeviceTypeLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.DeviceTypeLabel.Location = New System.Drawing.Point(16, 248)
    Me.DeviceTypeLabel.Name = "DeviceTypeLabel"
    Me.DeviceTypeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DeviceTypeLabel.Size = New System.Drawing.Size(225, 17)
    Me.DeviceTypeLabel.TabIndex = 29
    Me.DeviceTypeLabel.Text = "-"
    '
    'PortLabel
    '
    Me.PortLabel.BackColor = System.Drawing.SystemColors.Control
    Me.PortLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.PortLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.PortLabel.Location = New System.Drawing.Point(200, 72)
    Me.PortLabel.Name = "PortLabel"
    Me.PortLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.PortLabel.Size = New System.Drawing.Size(121, 17)
    Me.PortLabel.TabIndex = 6
    Me.PortLabel.Text = "Port"
    '
    'IPLabel
    '
    Me.IPLabel.BackColor = System.Drawing.SystemColors.Control
    Me.IPLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.IPLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.IPLabel.Location = New System.Drawing.Point(200, 32)
    Me.IPLabel.Name = "IPLabel"
    Me.IPLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IPLabel.Size = New System.Drawing.Size(121, 17)
    Me.IPLabel.TabIndex = 4
    Me.IPLabel.Text = "IP:"
    '
    'MACLabel
    '
    Me.MACLabel.BackColor = System.Drawing.SystemColors.Control
    Me.MACLabel.Cursor = System.Windows.Forms.Cursors.Default
    Me.MACLabel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.MACLabel.Location = New System.Drawing.Point(16, 24)
    Me.MACLabel.Name = "MACLabel"
    Me.MACLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.MACLabel.Size = New System.Drawing.Size(129, 17)
    Me.MACLabel.TabIndex = 1
    Me.MACLabel.Text = "Device's MAC list:"
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(8, 288)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label1.Size = New System.Drawing.Size(129, 17)
    Me.Label1.TabIndex = 18
    Me.Label1.Text = "Received/send data:"
    '
    'MainForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(521, 491)
    Me.Controls.Add(Me.SendButton)
    Me.Controls.Add(Me.ConnectionGroupBox)
    Me.Controls.Add(Me.TextToSend)
    Me.Controls.Add(Me.DataText)
    Me.Controls.Add(Me.SerialParametersGroupBox)
    Me.Controls.Add(Me.UDPSetupGroupBox)
    Me.Controls.Add(Me.Label1)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Location = New System.Drawing.Point(4, 23)
    Me.Name = "MainForm"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Text = "EX403: Control Remote Serial Port"
    Me.ConnectionGroupBox.ResumeLayout(False)
    Me.SerialParametersGroupBox.ResumeLayout(False)
    Me.UDPSetupGroupBox.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
#End Region 
End Class
End Namespace
