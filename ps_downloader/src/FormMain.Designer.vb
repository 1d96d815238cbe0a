<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormMain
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
	Public WithEvents FileNameEdit As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents _ModeRadioGroup_0 As System.Windows.Forms.RadioButton
	Public WithEvents _ModeRadioGroup_1 As System.Windows.Forms.RadioButton
	Public WithEvents _ModeRadioGroup_2 As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents KeysEdit As System.Windows.Forms.TextBox
	Public WithEvents TeaCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents NvtCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents ServerCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents CountLabel As System.Windows.Forms.Label
	Public WithEvents AutoLabel As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents PortEdit As System.Windows.Forms.TextBox
	Public WithEvents IPEdit As System.Windows.Forms.TextBox
	Public WithEvents SearchButton As System.Windows.Forms.Button
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents StatusBar As System.Windows.Forms.TextBox
	Public WithEvents LogListBox As System.Windows.Forms.ListBox
	Public WithEvents DeleteButton As System.Windows.Forms.Button
	Public WithEvents GetAllButton As System.Windows.Forms.Button
	Public WithEvents GetButton As System.Windows.Forms.Button
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents ModeRadioGroup As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMain))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.FileNameEdit = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me._ModeRadioGroup_0 = New System.Windows.Forms.RadioButton
		Me._ModeRadioGroup_1 = New System.Windows.Forms.RadioButton
		Me._ModeRadioGroup_2 = New System.Windows.Forms.RadioButton
		Me.KeysEdit = New System.Windows.Forms.TextBox
		Me.TeaCheckBox = New System.Windows.Forms.CheckBox
		Me.NvtCheckBox = New System.Windows.Forms.CheckBox
		Me.ServerCheckBox = New System.Windows.Forms.CheckBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.CountLabel = New System.Windows.Forms.Label
		Me.AutoLabel = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.PortEdit = New System.Windows.Forms.TextBox
		Me.IPEdit = New System.Windows.Forms.TextBox
		Me.SearchButton = New System.Windows.Forms.Button
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.StatusBar = New System.Windows.Forms.TextBox
		Me.LogListBox = New System.Windows.Forms.ListBox
		Me.DeleteButton = New System.Windows.Forms.Button
		Me.GetAllButton = New System.Windows.Forms.Button
		Me.GetButton = New System.Windows.Forms.Button
		Me.Label2 = New System.Windows.Forms.Label
		Me.ModeRadioGroup = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(components)
		Me.Frame5.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		CType(Me.ModeRadioGroup, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Text = "EX418: PortStore Downloader"
		Me.ClientSize = New System.Drawing.Size(651, 376)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.MaximizeBox = True
		Me.MinimizeBox = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "FormMain"
		Me.Frame5.Text = " Output File: "
		Me.Frame5.Size = New System.Drawing.Size(321, 73)
		Me.Frame5.Location = New System.Drawing.Point(312, 232)
		Me.Frame5.TabIndex = 27
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Enabled = True
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Visible = True
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.Name = "Frame5"
		Me.FileNameEdit.AutoSize = False
		Me.FileNameEdit.Size = New System.Drawing.Size(289, 19)
		Me.FileNameEdit.Location = New System.Drawing.Point(16, 40)
		Me.FileNameEdit.TabIndex = 28
		Me.FileNameEdit.AcceptsReturn = True
		Me.FileNameEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.FileNameEdit.BackColor = System.Drawing.SystemColors.Window
		Me.FileNameEdit.CausesValidation = True
		Me.FileNameEdit.Enabled = True
		Me.FileNameEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FileNameEdit.HideSelection = True
		Me.FileNameEdit.ReadOnly = False
		Me.FileNameEdit.MaxLength = 0
		Me.FileNameEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FileNameEdit.MultiLine = False
		Me.FileNameEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FileNameEdit.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.FileNameEdit.TabStop = True
		Me.FileNameEdit.Visible = True
		Me.FileNameEdit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.FileNameEdit.Name = "FileNameEdit"
		Me.Label4.Text = "Filename:"
		Me.Label4.Size = New System.Drawing.Size(73, 17)
		Me.Label4.Location = New System.Drawing.Point(16, 24)
		Me.Label4.TabIndex = 29
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Enabled = True
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.UseMnemonic = True
		Me.Label4.Visible = True
		Me.Label4.AutoSize = False
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label4.Name = "Label4"
		Me.Frame4.Text = " Settings "
		Me.Frame4.Size = New System.Drawing.Size(289, 169)
		Me.Frame4.Location = New System.Drawing.Point(8, 96)
		Me.Frame4.TabIndex = 18
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Enabled = True
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Visible = True
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.Name = "Frame4"
		Me.Frame1.Text = " Mode "
		Me.Frame1.Size = New System.Drawing.Size(257, 57)
		Me.Frame1.Location = New System.Drawing.Point(16, 24)
		Me.Frame1.TabIndex = 23
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Enabled = True
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Visible = True
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.Name = "Frame1"
		Me._ModeRadioGroup_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._ModeRadioGroup_0.Text = "Raw"
		Me._ModeRadioGroup_0.Size = New System.Drawing.Size(65, 17)
		Me._ModeRadioGroup_0.Location = New System.Drawing.Point(16, 24)
		Me._ModeRadioGroup_0.TabIndex = 26
		Me._ModeRadioGroup_0.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._ModeRadioGroup_0.BackColor = System.Drawing.SystemColors.Control
		Me._ModeRadioGroup_0.CausesValidation = True
		Me._ModeRadioGroup_0.Enabled = True
		Me._ModeRadioGroup_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ModeRadioGroup_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._ModeRadioGroup_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ModeRadioGroup_0.Appearance = System.Windows.Forms.Appearance.Normal
		Me._ModeRadioGroup_0.TabStop = True
		Me._ModeRadioGroup_0.Checked = False
		Me._ModeRadioGroup_0.Visible = True
		Me._ModeRadioGroup_0.Name = "_ModeRadioGroup_0"
		Me._ModeRadioGroup_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._ModeRadioGroup_1.Text = "RepBuf"
		Me._ModeRadioGroup_1.Size = New System.Drawing.Size(57, 17)
		Me._ModeRadioGroup_1.Location = New System.Drawing.Point(88, 24)
		Me._ModeRadioGroup_1.TabIndex = 25
		Me._ModeRadioGroup_1.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._ModeRadioGroup_1.BackColor = System.Drawing.SystemColors.Control
		Me._ModeRadioGroup_1.CausesValidation = True
		Me._ModeRadioGroup_1.Enabled = True
		Me._ModeRadioGroup_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ModeRadioGroup_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._ModeRadioGroup_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ModeRadioGroup_1.Appearance = System.Windows.Forms.Appearance.Normal
		Me._ModeRadioGroup_1.TabStop = True
		Me._ModeRadioGroup_1.Checked = False
		Me._ModeRadioGroup_1.Visible = True
		Me._ModeRadioGroup_1.Name = "_ModeRadioGroup_1"
		Me._ModeRadioGroup_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._ModeRadioGroup_2.Text = "Autodetect"
		Me._ModeRadioGroup_2.Size = New System.Drawing.Size(81, 17)
		Me._ModeRadioGroup_2.Location = New System.Drawing.Point(168, 24)
		Me._ModeRadioGroup_2.TabIndex = 24
		Me._ModeRadioGroup_2.Checked = True
		Me._ModeRadioGroup_2.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._ModeRadioGroup_2.BackColor = System.Drawing.SystemColors.Control
		Me._ModeRadioGroup_2.CausesValidation = True
		Me._ModeRadioGroup_2.Enabled = True
		Me._ModeRadioGroup_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ModeRadioGroup_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._ModeRadioGroup_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ModeRadioGroup_2.Appearance = System.Windows.Forms.Appearance.Normal
		Me._ModeRadioGroup_2.TabStop = True
		Me._ModeRadioGroup_2.Visible = True
		Me._ModeRadioGroup_2.Name = "_ModeRadioGroup_2"
		Me.KeysEdit.AutoSize = False
		Me.KeysEdit.Enabled = False
		Me.KeysEdit.Size = New System.Drawing.Size(241, 19)
		Me.KeysEdit.Location = New System.Drawing.Point(32, 136)
		Me.KeysEdit.TabIndex = 22
		Me.KeysEdit.Text = "01020304:05060708:090A0B0C:0D0E0F10"
		Me.KeysEdit.AcceptsReturn = True
		Me.KeysEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.KeysEdit.BackColor = System.Drawing.SystemColors.Window
		Me.KeysEdit.CausesValidation = True
		Me.KeysEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.KeysEdit.HideSelection = True
		Me.KeysEdit.ReadOnly = False
		Me.KeysEdit.MaxLength = 0
		Me.KeysEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.KeysEdit.MultiLine = False
		Me.KeysEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KeysEdit.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.KeysEdit.TabStop = True
		Me.KeysEdit.Visible = True
		Me.KeysEdit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.KeysEdit.Name = "KeysEdit"
		Me.TeaCheckBox.Text = "TEA Enable"
		Me.TeaCheckBox.Size = New System.Drawing.Size(81, 17)
		Me.TeaCheckBox.Location = New System.Drawing.Point(16, 112)
		Me.TeaCheckBox.TabIndex = 21
		Me.TeaCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.TeaCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Standard
		Me.TeaCheckBox.BackColor = System.Drawing.SystemColors.Control
		Me.TeaCheckBox.CausesValidation = True
		Me.TeaCheckBox.Enabled = True
		Me.TeaCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TeaCheckBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.TeaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TeaCheckBox.Appearance = System.Windows.Forms.Appearance.Normal
		Me.TeaCheckBox.TabStop = True
        Me.TeaCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.TeaCheckBox.Visible = True
		Me.TeaCheckBox.Name = "TeaCheckBox"
		Me.NvtCheckBox.Text = "NVT Enable"
		Me.NvtCheckBox.Size = New System.Drawing.Size(81, 17)
		Me.NvtCheckBox.Location = New System.Drawing.Point(16, 88)
		Me.NvtCheckBox.TabIndex = 20
		Me.NvtCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.NvtCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Standard
		Me.NvtCheckBox.BackColor = System.Drawing.SystemColors.Control
		Me.NvtCheckBox.CausesValidation = True
		Me.NvtCheckBox.Enabled = True
		Me.NvtCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NvtCheckBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.NvtCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NvtCheckBox.Appearance = System.Windows.Forms.Appearance.Normal
        Me.NvtCheckBox.TabStop = True
        Me.NvtCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.NvtCheckBox.Visible = True
		Me.NvtCheckBox.Name = "NvtCheckBox"
		Me.ServerCheckBox.Text = "TCP Server"
		Me.ServerCheckBox.Size = New System.Drawing.Size(89, 17)
		Me.ServerCheckBox.Location = New System.Drawing.Point(152, 88)
		Me.ServerCheckBox.TabIndex = 19
		Me.ServerCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ServerCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Standard
		Me.ServerCheckBox.BackColor = System.Drawing.SystemColors.Control
		Me.ServerCheckBox.CausesValidation = True
		Me.ServerCheckBox.Enabled = True
		Me.ServerCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ServerCheckBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.ServerCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ServerCheckBox.Appearance = System.Windows.Forms.Appearance.Normal
        Me.ServerCheckBox.TabStop = True
        Me.ServerCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.ServerCheckBox.Visible = True
		Me.ServerCheckBox.Name = "ServerCheckBox"
		Me.Frame3.Text = " Status "
		Me.Frame3.Size = New System.Drawing.Size(289, 73)
		Me.Frame3.Location = New System.Drawing.Point(8, 272)
		Me.Frame3.TabIndex = 13
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Enabled = True
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Visible = True
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.Name = "Frame3"
		Me.Label6.Text = "Data Size:"
		Me.Label6.Size = New System.Drawing.Size(57, 17)
		Me.Label6.Location = New System.Drawing.Point(16, 48)
		Me.Label6.TabIndex = 17
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Enabled = True
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.UseMnemonic = True
		Me.Label6.Visible = True
		Me.Label6.AutoSize = False
		Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label6.Name = "Label6"
		Me.CountLabel.Text = "0 bytes"
		Me.CountLabel.Size = New System.Drawing.Size(193, 17)
		Me.CountLabel.Location = New System.Drawing.Point(80, 48)
		Me.CountLabel.TabIndex = 16
		Me.CountLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.CountLabel.BackColor = System.Drawing.SystemColors.Control
		Me.CountLabel.Enabled = True
		Me.CountLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CountLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.CountLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CountLabel.UseMnemonic = True
		Me.CountLabel.Visible = True
		Me.CountLabel.AutoSize = False
		Me.CountLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.CountLabel.Name = "CountLabel"
		Me.AutoLabel.Text = "-"
		Me.AutoLabel.Size = New System.Drawing.Size(193, 17)
		Me.AutoLabel.Location = New System.Drawing.Point(80, 24)
		Me.AutoLabel.TabIndex = 15
		Me.AutoLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.AutoLabel.BackColor = System.Drawing.SystemColors.Control
		Me.AutoLabel.Enabled = True
		Me.AutoLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.AutoLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.AutoLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AutoLabel.UseMnemonic = True
		Me.AutoLabel.Visible = True
		Me.AutoLabel.AutoSize = False
		Me.AutoLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.AutoLabel.Name = "AutoLabel"
		Me.Label8.Text = "Autodetect:"
		Me.Label8.Size = New System.Drawing.Size(65, 17)
		Me.Label8.Location = New System.Drawing.Point(16, 24)
		Me.Label8.TabIndex = 14
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Enabled = True
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.UseMnemonic = True
		Me.Label8.Visible = True
		Me.Label8.AutoSize = False
		Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label8.Name = "Label8"
		Me.Frame2.Text = " Device "
		Me.Frame2.Size = New System.Drawing.Size(289, 81)
		Me.Frame2.Location = New System.Drawing.Point(8, 8)
		Me.Frame2.TabIndex = 5
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Enabled = True
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Visible = True
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.Name = "Frame2"
		Me.PortEdit.AutoSize = False
		Me.PortEdit.Size = New System.Drawing.Size(49, 19)
		Me.PortEdit.Location = New System.Drawing.Point(136, 40)
		Me.PortEdit.TabIndex = 8
		Me.PortEdit.Text = "23"
		Me.PortEdit.AcceptsReturn = True
		Me.PortEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.PortEdit.BackColor = System.Drawing.SystemColors.Window
		Me.PortEdit.CausesValidation = True
		Me.PortEdit.Enabled = True
		Me.PortEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PortEdit.HideSelection = True
		Me.PortEdit.ReadOnly = False
		Me.PortEdit.MaxLength = 0
		Me.PortEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PortEdit.MultiLine = False
		Me.PortEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PortEdit.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.PortEdit.TabStop = True
		Me.PortEdit.Visible = True
		Me.PortEdit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PortEdit.Name = "PortEdit"
		Me.IPEdit.AutoSize = False
		Me.IPEdit.Size = New System.Drawing.Size(105, 19)
		Me.IPEdit.Location = New System.Drawing.Point(16, 40)
		Me.IPEdit.TabIndex = 7
		Me.IPEdit.Text = "192.168.1.42"
		Me.IPEdit.AcceptsReturn = True
		Me.IPEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.IPEdit.BackColor = System.Drawing.SystemColors.Window
		Me.IPEdit.CausesValidation = True
		Me.IPEdit.Enabled = True
		Me.IPEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.IPEdit.HideSelection = True
		Me.IPEdit.ReadOnly = False
		Me.IPEdit.MaxLength = 0
		Me.IPEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.IPEdit.MultiLine = False
		Me.IPEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IPEdit.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.IPEdit.TabStop = True
		Me.IPEdit.Visible = True
		Me.IPEdit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IPEdit.Name = "IPEdit"
		Me.SearchButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.SearchButton.Text = "&Search..."
		Me.SearchButton.Size = New System.Drawing.Size(73, 25)
		Me.SearchButton.Location = New System.Drawing.Point(200, 40)
		Me.SearchButton.TabIndex = 6
		Me.SearchButton.BackColor = System.Drawing.SystemColors.Control
		Me.SearchButton.CausesValidation = True
		Me.SearchButton.Enabled = True
		Me.SearchButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SearchButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.SearchButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SearchButton.TabStop = True
		Me.SearchButton.Name = "SearchButton"
		Me.Label3.Text = "Port:"
		Me.Label3.Size = New System.Drawing.Size(33, 17)
		Me.Label3.Location = New System.Drawing.Point(136, 24)
		Me.Label3.TabIndex = 11
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Enabled = True
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.UseMnemonic = True
		Me.Label3.Visible = True
		Me.Label3.AutoSize = False
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label3.Name = "Label3"
		Me.Label1.Text = "IP:"
		Me.Label1.Size = New System.Drawing.Size(41, 17)
		Me.Label1.Location = New System.Drawing.Point(16, 24)
		Me.Label1.TabIndex = 10
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.Label7.Text = ":"
		Me.Label7.Size = New System.Drawing.Size(9, 17)
		Me.Label7.Location = New System.Drawing.Point(128, 40)
		Me.Label7.TabIndex = 9
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Enabled = True
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.UseMnemonic = True
		Me.Label7.Visible = True
		Me.Label7.AutoSize = False
		Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label7.Name = "Label7"
		Me.StatusBar.AutoSize = False
		Me.StatusBar.Enabled = False
		Me.StatusBar.Size = New System.Drawing.Size(657, 19)
		Me.StatusBar.Location = New System.Drawing.Point(0, 360)
		Me.StatusBar.TabIndex = 4
		Me.StatusBar.Text = "Done"
		Me.StatusBar.AcceptsReturn = True
		Me.StatusBar.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.StatusBar.BackColor = System.Drawing.SystemColors.Window
		Me.StatusBar.CausesValidation = True
		Me.StatusBar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.StatusBar.HideSelection = True
		Me.StatusBar.ReadOnly = False
		Me.StatusBar.MaxLength = 0
		Me.StatusBar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.StatusBar.MultiLine = False
		Me.StatusBar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StatusBar.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.StatusBar.TabStop = True
		Me.StatusBar.Visible = True
		Me.StatusBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.StatusBar.Name = "StatusBar"
		Me.LogListBox.Size = New System.Drawing.Size(329, 189)
		Me.LogListBox.Location = New System.Drawing.Point(312, 24)
		Me.LogListBox.TabIndex = 3
		Me.LogListBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LogListBox.BackColor = System.Drawing.SystemColors.Window
		Me.LogListBox.CausesValidation = True
		Me.LogListBox.Enabled = True
		Me.LogListBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LogListBox.IntegralHeight = True
		Me.LogListBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.LogListBox.SelectionMode = System.Windows.Forms.SelectionMode.One
		Me.LogListBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LogListBox.Sorted = False
		Me.LogListBox.TabStop = True
		Me.LogListBox.Visible = True
		Me.LogListBox.MultiColumn = False
		Me.LogListBox.Name = "LogListBox"
		Me.DeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.DeleteButton.BackColor = System.Drawing.SystemColors.Control
		Me.DeleteButton.Text = "&Delete"
		Me.DeleteButton.Size = New System.Drawing.Size(105, 25)
		Me.DeleteButton.Location = New System.Drawing.Point(536, 320)
		Me.DeleteButton.TabIndex = 2
		Me.DeleteButton.CausesValidation = True
		Me.DeleteButton.Enabled = True
		Me.DeleteButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DeleteButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.DeleteButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DeleteButton.TabStop = True
		Me.DeleteButton.Name = "DeleteButton"
		Me.GetAllButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.GetAllButton.Text = "Download &All"
		Me.GetAllButton.Size = New System.Drawing.Size(105, 25)
		Me.GetAllButton.Location = New System.Drawing.Point(424, 320)
		Me.GetAllButton.TabIndex = 1
		Me.GetAllButton.BackColor = System.Drawing.SystemColors.Control
		Me.GetAllButton.CausesValidation = True
		Me.GetAllButton.Enabled = True
		Me.GetAllButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GetAllButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.GetAllButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GetAllButton.TabStop = True
		Me.GetAllButton.Name = "GetAllButton"
		Me.GetButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.GetButton.Text = "Down&load"
		Me.GetButton.Size = New System.Drawing.Size(105, 25)
		Me.GetButton.Location = New System.Drawing.Point(312, 320)
		Me.GetButton.TabIndex = 0
		Me.GetButton.BackColor = System.Drawing.SystemColors.Control
		Me.GetButton.CausesValidation = True
		Me.GetButton.Enabled = True
		Me.GetButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GetButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.GetButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GetButton.TabStop = True
		Me.GetButton.Name = "GetButton"
		Me.Label2.Text = "Log List:"
		Me.Label2.Size = New System.Drawing.Size(57, 17)
		Me.Label2.Location = New System.Drawing.Point(312, 8)
		Me.Label2.TabIndex = 12
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Enabled = True
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = False
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Controls.Add(Frame5)
		Me.Controls.Add(Frame4)
		Me.Controls.Add(Frame3)
		Me.Controls.Add(Frame2)
		Me.Controls.Add(StatusBar)
		Me.Controls.Add(LogListBox)
		Me.Controls.Add(DeleteButton)
		Me.Controls.Add(GetAllButton)
		Me.Controls.Add(GetButton)
		Me.Controls.Add(Label2)
		Me.Frame5.Controls.Add(FileNameEdit)
		Me.Frame5.Controls.Add(Label4)
		Me.Frame4.Controls.Add(Frame1)
		Me.Frame4.Controls.Add(KeysEdit)
		Me.Frame4.Controls.Add(TeaCheckBox)
		Me.Frame4.Controls.Add(NvtCheckBox)
		Me.Frame4.Controls.Add(ServerCheckBox)
		Me.Frame1.Controls.Add(_ModeRadioGroup_0)
		Me.Frame1.Controls.Add(_ModeRadioGroup_1)
		Me.Frame1.Controls.Add(_ModeRadioGroup_2)
		Me.Frame3.Controls.Add(Label6)
		Me.Frame3.Controls.Add(CountLabel)
		Me.Frame3.Controls.Add(AutoLabel)
		Me.Frame3.Controls.Add(Label8)
		Me.Frame2.Controls.Add(PortEdit)
		Me.Frame2.Controls.Add(IPEdit)
		Me.Frame2.Controls.Add(SearchButton)
		Me.Frame2.Controls.Add(Label3)
		Me.Frame2.Controls.Add(Label1)
		Me.Frame2.Controls.Add(Label7)
		Me.ModeRadioGroup.SetIndex(_ModeRadioGroup_0, CType(0, Short))
		Me.ModeRadioGroup.SetIndex(_ModeRadioGroup_1, CType(1, Short))
		Me.ModeRadioGroup.SetIndex(_ModeRadioGroup_2, CType(2, Short))
		CType(Me.ModeRadioGroup, System.ComponentModel.ISupportInitialize).EndInit()
		Frame5.ResumeLayout(False)
		Frame4.ResumeLayout(False)
		Frame1.ResumeLayout(False)
		Frame3.ResumeLayout(False)
		Frame2.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
