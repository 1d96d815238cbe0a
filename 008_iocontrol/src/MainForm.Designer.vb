Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class MainForm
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
	Public WithEvents SetOutputsButton As System.Windows.Forms.Button
	Public WithEvents OutEdit As System.Windows.Forms.TextBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents ReadOutputsButton As System.Windows.Forms.Button
	Public WithEvents _OutCheckBox_3 As System.Windows.Forms.CheckBox
	Public WithEvents _OutCheckBox_2 As System.Windows.Forms.CheckBox
	Public WithEvents _OutCheckBox_1 As System.Windows.Forms.CheckBox
	Public WithEvents _OutCheckBox_0 As System.Windows.Forms.CheckBox
	Public WithEvents OutputsGroupBox As System.Windows.Forms.GroupBox
	Public WithEvents _InCheckBox_8 As System.Windows.Forms.CheckBox
	Public WithEvents _InCheckBox_9 As System.Windows.Forms.CheckBox
	Public WithEvents _InCheckBox_10 As System.Windows.Forms.CheckBox
	Public WithEvents _InCheckBox_11 As System.Windows.Forms.CheckBox
	Public WithEvents ReadInputsButton As System.Windows.Forms.Button
	Public WithEvents _InCheckBox_7 As System.Windows.Forms.CheckBox
	Public WithEvents _InCheckBox_6 As System.Windows.Forms.CheckBox
	Public WithEvents _InCheckBox_5 As System.Windows.Forms.CheckBox
	Public WithEvents _InCheckBox_4 As System.Windows.Forms.CheckBox
	Public WithEvents _InCheckBox_3 As System.Windows.Forms.CheckBox
	Public WithEvents _InCheckBox_2 As System.Windows.Forms.CheckBox
	Public WithEvents _InCheckBox_1 As System.Windows.Forms.CheckBox
	Public WithEvents _InCheckBox_0 As System.Windows.Forms.CheckBox
	Public WithEvents InputsGroupBox As System.Windows.Forms.GroupBox
	Public WithEvents ConDisconButton As System.Windows.Forms.Button
	Public WithEvents StatusLabel As System.Windows.Forms.Label
	Public WithEvents StaticStatusLabel As System.Windows.Forms.Label
	Public WithEvents ConnectionGroupBox As System.Windows.Forms.GroupBox
	Public WithEvents TeaKeysEdit As System.Windows.Forms.TextBox
	Public WithEvents TEACheckBox As System.Windows.Forms.CheckBox
	Public WithEvents NVTCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents SearchButton As System.Windows.Forms.Button
	Public WithEvents PortEdit As System.Windows.Forms.TextBox
	Public WithEvents IPEdit As System.Windows.Forms.TextBox
	Public WithEvents ModulesListBox As System.Windows.Forms.ListBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents FirmwareLabel As System.Windows.Forms.Label
	Public WithEvents DeviceTypeLabel As System.Windows.Forms.Label
	Public WithEvents PortLabel As System.Windows.Forms.Label
	Public WithEvents IPLabel As System.Windows.Forms.Label
	Public WithEvents MACLabel As System.Windows.Forms.Label
	Public WithEvents UDPSetupGroupBox As System.Windows.Forms.GroupBox
	Public WithEvents InCheckBox As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents OutCheckBox As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.SetOutputsButton = New System.Windows.Forms.Button
        Me.OutEdit = New System.Windows.Forms.TextBox
        Me.OutputsGroupBox = New System.Windows.Forms.GroupBox
        Me.ReadOutputsButton = New System.Windows.Forms.Button
        Me._OutCheckBox_3 = New System.Windows.Forms.CheckBox
        Me._OutCheckBox_2 = New System.Windows.Forms.CheckBox
        Me._OutCheckBox_1 = New System.Windows.Forms.CheckBox
        Me._OutCheckBox_0 = New System.Windows.Forms.CheckBox
        Me.InputsGroupBox = New System.Windows.Forms.GroupBox
        Me._InCheckBox_8 = New System.Windows.Forms.CheckBox
        Me._InCheckBox_9 = New System.Windows.Forms.CheckBox
        Me._InCheckBox_10 = New System.Windows.Forms.CheckBox
        Me._InCheckBox_11 = New System.Windows.Forms.CheckBox
        Me.ReadInputsButton = New System.Windows.Forms.Button
        Me._InCheckBox_7 = New System.Windows.Forms.CheckBox
        Me._InCheckBox_6 = New System.Windows.Forms.CheckBox
        Me._InCheckBox_5 = New System.Windows.Forms.CheckBox
        Me._InCheckBox_4 = New System.Windows.Forms.CheckBox
        Me._InCheckBox_3 = New System.Windows.Forms.CheckBox
        Me._InCheckBox_2 = New System.Windows.Forms.CheckBox
        Me._InCheckBox_1 = New System.Windows.Forms.CheckBox
        Me._InCheckBox_0 = New System.Windows.Forms.CheckBox
        Me.ConnectionGroupBox = New System.Windows.Forms.GroupBox
        Me.ConDisconButton = New System.Windows.Forms.Button
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.StaticStatusLabel = New System.Windows.Forms.Label
        Me.UDPSetupGroupBox = New System.Windows.Forms.GroupBox
        Me.TeaKeysEdit = New System.Windows.Forms.TextBox
        Me.TEACheckBox = New System.Windows.Forms.CheckBox
        Me.NVTCheckBox = New System.Windows.Forms.CheckBox
        Me.SearchButton = New System.Windows.Forms.Button
        Me.PortEdit = New System.Windows.Forms.TextBox
        Me.IPEdit = New System.Windows.Forms.TextBox
        Me.ModulesListBox = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.FirmwareLabel = New System.Windows.Forms.Label
        Me.DeviceTypeLabel = New System.Windows.Forms.Label
        Me.PortLabel = New System.Windows.Forms.Label
        Me.IPLabel = New System.Windows.Forms.Label
        Me.MACLabel = New System.Windows.Forms.Label
        Me.InCheckBox = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.OutCheckBox = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Frame1.SuspendLayout()
        Me.OutputsGroupBox.SuspendLayout()
        Me.InputsGroupBox.SuspendLayout()
        Me.ConnectionGroupBox.SuspendLayout()
        Me.UDPSetupGroupBox.SuspendLayout()
        CType(Me.InCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OutCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.SetOutputsButton)
        Me.Frame1.Controls.Add(Me.OutEdit)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 264)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(145, 73)
        Me.Frame1.TabIndex = 31
        Me.Frame1.TabStop = False
        Me.Frame1.Text = " Outputs "
        '
        'SetOutputsButton
        '
        Me.SetOutputsButton.BackColor = System.Drawing.SystemColors.Control
        Me.SetOutputsButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SetOutputsButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SetOutputsButton.Location = New System.Drawing.Point(67, 29)
        Me.SetOutputsButton.Name = "SetOutputsButton"
        Me.SetOutputsButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SetOutputsButton.Size = New System.Drawing.Size(70, 25)
        Me.SetOutputsButton.TabIndex = 33
        Me.SetOutputsButton.Text = "Set outputs"
        Me.SetOutputsButton.UseVisualStyleBackColor = False
        '
        'OutEdit
        '
        Me.OutEdit.AcceptsReturn = True
        Me.OutEdit.BackColor = System.Drawing.SystemColors.Window
        Me.OutEdit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OutEdit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OutEdit.Location = New System.Drawing.Point(16, 32)
        Me.OutEdit.MaxLength = 0
        Me.OutEdit.Name = "OutEdit"
        Me.OutEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutEdit.Size = New System.Drawing.Size(41, 19)
        Me.OutEdit.TabIndex = 32
        Me.OutEdit.Text = "0"
        '
        'OutputsGroupBox
        '
        Me.OutputsGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.OutputsGroupBox.Controls.Add(Me.ReadOutputsButton)
        Me.OutputsGroupBox.Controls.Add(Me._OutCheckBox_3)
        Me.OutputsGroupBox.Controls.Add(Me._OutCheckBox_2)
        Me.OutputsGroupBox.Controls.Add(Me._OutCheckBox_1)
        Me.OutputsGroupBox.Controls.Add(Me._OutCheckBox_0)
        Me.OutputsGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutputsGroupBox.Location = New System.Drawing.Point(256, 264)
        Me.OutputsGroupBox.Name = "OutputsGroupBox"
        Me.OutputsGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.OutputsGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputsGroupBox.Size = New System.Drawing.Size(89, 257)
        Me.OutputsGroupBox.TabIndex = 16
        Me.OutputsGroupBox.TabStop = False
        Me.OutputsGroupBox.Text = "Outputs"
        '
        'ReadOutputsButton
        '
        Me.ReadOutputsButton.BackColor = System.Drawing.SystemColors.Control
        Me.ReadOutputsButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReadOutputsButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReadOutputsButton.Location = New System.Drawing.Point(8, 224)
        Me.ReadOutputsButton.Name = "ReadOutputsButton"
        Me.ReadOutputsButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReadOutputsButton.Size = New System.Drawing.Size(78, 25)
        Me.ReadOutputsButton.TabIndex = 30
        Me.ReadOutputsButton.Text = "Read values"
        Me.ReadOutputsButton.UseVisualStyleBackColor = False
        '
        '_OutCheckBox_3
        '
        Me._OutCheckBox_3.BackColor = System.Drawing.SystemColors.Control
        Me._OutCheckBox_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._OutCheckBox_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutCheckBox.SetIndex(Me._OutCheckBox_3, CType(3, Short))
        Me._OutCheckBox_3.Location = New System.Drawing.Point(16, 72)
        Me._OutCheckBox_3.Name = "_OutCheckBox_3"
        Me._OutCheckBox_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OutCheckBox_3.Size = New System.Drawing.Size(57, 17)
        Me._OutCheckBox_3.TabIndex = 28
        Me._OutCheckBox_3.Text = "Out 4"
        Me._OutCheckBox_3.UseVisualStyleBackColor = False
        '
        '_OutCheckBox_2
        '
        Me._OutCheckBox_2.BackColor = System.Drawing.SystemColors.Control
        Me._OutCheckBox_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OutCheckBox_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutCheckBox.SetIndex(Me._OutCheckBox_2, CType(2, Short))
        Me._OutCheckBox_2.Location = New System.Drawing.Point(16, 56)
        Me._OutCheckBox_2.Name = "_OutCheckBox_2"
        Me._OutCheckBox_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OutCheckBox_2.Size = New System.Drawing.Size(57, 17)
        Me._OutCheckBox_2.TabIndex = 27
        Me._OutCheckBox_2.Text = "Out 3"
        Me._OutCheckBox_2.UseVisualStyleBackColor = False
        '
        '_OutCheckBox_1
        '
        Me._OutCheckBox_1.BackColor = System.Drawing.SystemColors.Control
        Me._OutCheckBox_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OutCheckBox_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutCheckBox.SetIndex(Me._OutCheckBox_1, CType(1, Short))
        Me._OutCheckBox_1.Location = New System.Drawing.Point(16, 40)
        Me._OutCheckBox_1.Name = "_OutCheckBox_1"
        Me._OutCheckBox_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OutCheckBox_1.Size = New System.Drawing.Size(57, 17)
        Me._OutCheckBox_1.TabIndex = 26
        Me._OutCheckBox_1.Text = "Out 2"
        Me._OutCheckBox_1.UseVisualStyleBackColor = False
        '
        '_OutCheckBox_0
        '
        Me._OutCheckBox_0.BackColor = System.Drawing.SystemColors.Control
        Me._OutCheckBox_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OutCheckBox_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutCheckBox.SetIndex(Me._OutCheckBox_0, CType(0, Short))
        Me._OutCheckBox_0.Location = New System.Drawing.Point(16, 24)
        Me._OutCheckBox_0.Name = "_OutCheckBox_0"
        Me._OutCheckBox_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OutCheckBox_0.Size = New System.Drawing.Size(57, 17)
        Me._OutCheckBox_0.TabIndex = 18
        Me._OutCheckBox_0.Text = "Out 1"
        Me._OutCheckBox_0.UseVisualStyleBackColor = False
        '
        'InputsGroupBox
        '
        Me.InputsGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_8)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_9)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_10)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_11)
        Me.InputsGroupBox.Controls.Add(Me.ReadInputsButton)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_7)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_6)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_5)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_4)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_3)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_2)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_1)
        Me.InputsGroupBox.Controls.Add(Me._InCheckBox_0)
        Me.InputsGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InputsGroupBox.Location = New System.Drawing.Point(160, 264)
        Me.InputsGroupBox.Name = "InputsGroupBox"
        Me.InputsGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.InputsGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputsGroupBox.Size = New System.Drawing.Size(89, 257)
        Me.InputsGroupBox.TabIndex = 15
        Me.InputsGroupBox.TabStop = False
        Me.InputsGroupBox.Text = "Inputs"
        '
        '_InCheckBox_8
        '
        Me._InCheckBox_8.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_8.Enabled = False
        Me._InCheckBox_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_8, CType(8, Short))
        Me._InCheckBox_8.Location = New System.Drawing.Point(16, 152)
        Me._InCheckBox_8.Name = "_InCheckBox_8"
        Me._InCheckBox_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_8.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_8.TabIndex = 40
        Me._InCheckBox_8.Text = "In 9"
        Me._InCheckBox_8.UseVisualStyleBackColor = False
        '
        '_InCheckBox_9
        '
        Me._InCheckBox_9.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_9.Enabled = False
        Me._InCheckBox_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_9, CType(9, Short))
        Me._InCheckBox_9.Location = New System.Drawing.Point(16, 168)
        Me._InCheckBox_9.Name = "_InCheckBox_9"
        Me._InCheckBox_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_9.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_9.TabIndex = 39
        Me._InCheckBox_9.Text = "In 10"
        Me._InCheckBox_9.UseVisualStyleBackColor = False
        '
        '_InCheckBox_10
        '
        Me._InCheckBox_10.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_10.Enabled = False
        Me._InCheckBox_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_10, CType(10, Short))
        Me._InCheckBox_10.Location = New System.Drawing.Point(16, 184)
        Me._InCheckBox_10.Name = "_InCheckBox_10"
        Me._InCheckBox_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_10.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_10.TabIndex = 38
        Me._InCheckBox_10.Text = "In 11"
        Me._InCheckBox_10.UseVisualStyleBackColor = False
        '
        '_InCheckBox_11
        '
        Me._InCheckBox_11.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_11.Enabled = False
        Me._InCheckBox_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_11, CType(11, Short))
        Me._InCheckBox_11.Location = New System.Drawing.Point(16, 200)
        Me._InCheckBox_11.Name = "_InCheckBox_11"
        Me._InCheckBox_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_11.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_11.TabIndex = 37
        Me._InCheckBox_11.Text = "In 12"
        Me._InCheckBox_11.UseVisualStyleBackColor = False
        '
        'ReadInputsButton
        '
        Me.ReadInputsButton.BackColor = System.Drawing.SystemColors.Control
        Me.ReadInputsButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReadInputsButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReadInputsButton.Location = New System.Drawing.Point(8, 224)
        Me.ReadInputsButton.Name = "ReadInputsButton"
        Me.ReadInputsButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReadInputsButton.Size = New System.Drawing.Size(78, 25)
        Me.ReadInputsButton.TabIndex = 29
        Me.ReadInputsButton.Text = "Read values"
        Me.ReadInputsButton.UseVisualStyleBackColor = False
        '
        '_InCheckBox_7
        '
        Me._InCheckBox_7.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_7.Enabled = False
        Me._InCheckBox_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_7, CType(7, Short))
        Me._InCheckBox_7.Location = New System.Drawing.Point(16, 136)
        Me._InCheckBox_7.Name = "_InCheckBox_7"
        Me._InCheckBox_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_7.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_7.TabIndex = 25
        Me._InCheckBox_7.Text = "In 8"
        Me._InCheckBox_7.UseVisualStyleBackColor = False
        '
        '_InCheckBox_6
        '
        Me._InCheckBox_6.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_6.Enabled = False
        Me._InCheckBox_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_6, CType(6, Short))
        Me._InCheckBox_6.Location = New System.Drawing.Point(16, 120)
        Me._InCheckBox_6.Name = "_InCheckBox_6"
        Me._InCheckBox_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_6.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_6.TabIndex = 24
        Me._InCheckBox_6.Text = "In 7"
        Me._InCheckBox_6.UseVisualStyleBackColor = False
        '
        '_InCheckBox_5
        '
        Me._InCheckBox_5.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_5.Enabled = False
        Me._InCheckBox_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_5, CType(5, Short))
        Me._InCheckBox_5.Location = New System.Drawing.Point(16, 104)
        Me._InCheckBox_5.Name = "_InCheckBox_5"
        Me._InCheckBox_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_5.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_5.TabIndex = 23
        Me._InCheckBox_5.Text = "In 6"
        Me._InCheckBox_5.UseVisualStyleBackColor = False
        '
        '_InCheckBox_4
        '
        Me._InCheckBox_4.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_4.Enabled = False
        Me._InCheckBox_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_4, CType(4, Short))
        Me._InCheckBox_4.Location = New System.Drawing.Point(16, 88)
        Me._InCheckBox_4.Name = "_InCheckBox_4"
        Me._InCheckBox_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_4.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_4.TabIndex = 22
        Me._InCheckBox_4.Text = "In 5"
        Me._InCheckBox_4.UseVisualStyleBackColor = False
        '
        '_InCheckBox_3
        '
        Me._InCheckBox_3.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_3.Enabled = False
        Me._InCheckBox_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_3, CType(3, Short))
        Me._InCheckBox_3.Location = New System.Drawing.Point(16, 72)
        Me._InCheckBox_3.Name = "_InCheckBox_3"
        Me._InCheckBox_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_3.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_3.TabIndex = 21
        Me._InCheckBox_3.Text = "In 4"
        Me._InCheckBox_3.UseVisualStyleBackColor = False
        '
        '_InCheckBox_2
        '
        Me._InCheckBox_2.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_2.Enabled = False
        Me._InCheckBox_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_2, CType(2, Short))
        Me._InCheckBox_2.Location = New System.Drawing.Point(16, 56)
        Me._InCheckBox_2.Name = "_InCheckBox_2"
        Me._InCheckBox_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_2.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_2.TabIndex = 20
        Me._InCheckBox_2.Text = "In 3"
        Me._InCheckBox_2.UseVisualStyleBackColor = False
        '
        '_InCheckBox_1
        '
        Me._InCheckBox_1.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_1.Enabled = False
        Me._InCheckBox_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_1, CType(1, Short))
        Me._InCheckBox_1.Location = New System.Drawing.Point(16, 40)
        Me._InCheckBox_1.Name = "_InCheckBox_1"
        Me._InCheckBox_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_1.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_1.TabIndex = 19
        Me._InCheckBox_1.Text = "In 2"
        Me._InCheckBox_1.UseVisualStyleBackColor = False
        '
        '_InCheckBox_0
        '
        Me._InCheckBox_0.BackColor = System.Drawing.SystemColors.Control
        Me._InCheckBox_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._InCheckBox_0.Enabled = False
        Me._InCheckBox_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InCheckBox.SetIndex(Me._InCheckBox_0, CType(0, Short))
        Me._InCheckBox_0.Location = New System.Drawing.Point(16, 24)
        Me._InCheckBox_0.Name = "_InCheckBox_0"
        Me._InCheckBox_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._InCheckBox_0.Size = New System.Drawing.Size(57, 17)
        Me._InCheckBox_0.TabIndex = 17
        Me._InCheckBox_0.Text = "In 1"
        Me._InCheckBox_0.UseVisualStyleBackColor = False
        '
        'ConnectionGroupBox
        '
        Me.ConnectionGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.ConnectionGroupBox.Controls.Add(Me.ConDisconButton)
        Me.ConnectionGroupBox.Controls.Add(Me.StatusLabel)
        Me.ConnectionGroupBox.Controls.Add(Me.StaticStatusLabel)
        Me.ConnectionGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ConnectionGroupBox.Location = New System.Drawing.Point(8, 344)
        Me.ConnectionGroupBox.Name = "ConnectionGroupBox"
        Me.ConnectionGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.ConnectionGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ConnectionGroupBox.Size = New System.Drawing.Size(145, 177)
        Me.ConnectionGroupBox.TabIndex = 11
        Me.ConnectionGroupBox.TabStop = False
        Me.ConnectionGroupBox.Text = "Connection"
        '
        'ConDisconButton
        '
        Me.ConDisconButton.BackColor = System.Drawing.SystemColors.Control
        Me.ConDisconButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ConDisconButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ConDisconButton.Location = New System.Drawing.Point(8, 144)
        Me.ConDisconButton.Name = "ConDisconButton"
        Me.ConDisconButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ConDisconButton.Size = New System.Drawing.Size(129, 25)
        Me.ConDisconButton.TabIndex = 14
        Me.ConDisconButton.Text = "Connect"
        Me.ConDisconButton.UseVisualStyleBackColor = False
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.StatusLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StatusLabel.Location = New System.Drawing.Point(8, 88)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusLabel.Size = New System.Drawing.Size(129, 17)
        Me.StatusLabel.TabIndex = 13
        Me.StatusLabel.Text = "Disconnected"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StaticStatusLabel
        '
        Me.StaticStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.StaticStatusLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.StaticStatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StaticStatusLabel.Location = New System.Drawing.Point(8, 48)
        Me.StaticStatusLabel.Name = "StaticStatusLabel"
        Me.StaticStatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StaticStatusLabel.Size = New System.Drawing.Size(129, 17)
        Me.StaticStatusLabel.TabIndex = 12
        Me.StaticStatusLabel.Text = "Status:"
        Me.StaticStatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.UDPSetupGroupBox.Controls.Add(Me.Label1)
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
        Me.UDPSetupGroupBox.Size = New System.Drawing.Size(337, 249)
        Me.UDPSetupGroupBox.TabIndex = 0
        Me.UDPSetupGroupBox.TabStop = False
        Me.UDPSetupGroupBox.Text = "UDP setup"
        '
        'TeaKeysEdit
        '
        Me.TeaKeysEdit.AcceptsReturn = True
        Me.TeaKeysEdit.BackColor = System.Drawing.SystemColors.Window
        Me.TeaKeysEdit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TeaKeysEdit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TeaKeysEdit.Location = New System.Drawing.Point(80, 192)
        Me.TeaKeysEdit.MaxLength = 0
        Me.TeaKeysEdit.Name = "TeaKeysEdit"
        Me.TeaKeysEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TeaKeysEdit.Size = New System.Drawing.Size(241, 19)
        Me.TeaKeysEdit.TabIndex = 35
        Me.TeaKeysEdit.Text = "01020304:05060708:090A0B0C:0D0E0F10"
        '
        'TEACheckBox
        '
        Me.TEACheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.TEACheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TEACheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TEACheckBox.Location = New System.Drawing.Point(200, 120)
        Me.TEACheckBox.Name = "TEACheckBox"
        Me.TEACheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEACheckBox.Size = New System.Drawing.Size(121, 25)
        Me.TEACheckBox.TabIndex = 34
        Me.TEACheckBox.Text = "TEA enable"
        Me.TEACheckBox.UseVisualStyleBackColor = False
        '
        'NVTCheckBox
        '
        Me.NVTCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.NVTCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.NVTCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NVTCheckBox.Location = New System.Drawing.Point(200, 104)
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
        Me.SearchButton.Location = New System.Drawing.Point(200, 152)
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
        Me.PortEdit.Location = New System.Drawing.Point(200, 80)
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
        Me.IPEdit.Location = New System.Drawing.Point(200, 40)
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
        Me.ModulesListBox.Location = New System.Drawing.Point(16, 40)
        Me.ModulesListBox.Name = "ModulesListBox"
        Me.ModulesListBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModulesListBox.Size = New System.Drawing.Size(169, 134)
        Me.ModulesListBox.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "TEA keys:"
        '
        'FirmwareLabel
        '
        Me.FirmwareLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FirmwareLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirmwareLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirmwareLabel.Location = New System.Drawing.Point(248, 224)
        Me.FirmwareLabel.Name = "FirmwareLabel"
        Me.FirmwareLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirmwareLabel.Size = New System.Drawing.Size(73, 17)
        Me.FirmwareLabel.TabIndex = 10
        Me.FirmwareLabel.Text = "0.0.0"
        Me.FirmwareLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DeviceTypeLabel
        '
        Me.DeviceTypeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.DeviceTypeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DeviceTypeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DeviceTypeLabel.Location = New System.Drawing.Point(16, 224)
        Me.DeviceTypeLabel.Name = "DeviceTypeLabel"
        Me.DeviceTypeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DeviceTypeLabel.Size = New System.Drawing.Size(249, 17)
        Me.DeviceTypeLabel.TabIndex = 9
        Me.DeviceTypeLabel.Text = "-"
        '
        'PortLabel
        '
        Me.PortLabel.BackColor = System.Drawing.SystemColors.Control
        Me.PortLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PortLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PortLabel.Location = New System.Drawing.Point(200, 64)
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
        Me.IPLabel.Location = New System.Drawing.Point(200, 24)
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
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(354, 530)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.OutputsGroupBox)
        Me.Controls.Add(Me.InputsGroupBox)
        Me.Controls.Add(Me.ConnectionGroupBox)
        Me.Controls.Add(Me.UDPSetupGroupBox)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "EX424: I/O Controller 1204"
        Me.Frame1.ResumeLayout(False)
        Me.OutputsGroupBox.ResumeLayout(False)
        Me.InputsGroupBox.ResumeLayout(False)
        Me.ConnectionGroupBox.ResumeLayout(False)
        Me.UDPSetupGroupBox.ResumeLayout(False)
        CType(Me.InCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OutCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
