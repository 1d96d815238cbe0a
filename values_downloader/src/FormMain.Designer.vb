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
			Static fTerminateCalled As Boolean
			If Not fTerminateCalled Then
				Form_Terminate_Renamed()
				fTerminateCalled = True
			End If
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents EditCalibButton As System.Windows.Forms.Button
	Public WithEvents EditRangeButton As System.Windows.Forms.Button
	Public WithEvents EditNameButton As System.Windows.Forms.Button
	Public WithEvents SetOutputButton As System.Windows.Forms.Button
	Public WithEvents ReadButton As System.Windows.Forms.Button
	Public WithEvents XmlComboBox As System.Windows.Forms.ComboBox
	Public WithEvents IntervalEdit As System.Windows.Forms.TextBox
	Public WithEvents ReadCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents MainTimer As System.Windows.Forms.Timer
	Public WithEvents LogListBox As System.Windows.Forms.ListBox
	Public WithEvents StatusBar As System.Windows.Forms.TextBox
	Public WithEvents OldXmlCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents PassEdit As System.Windows.Forms.TextBox
	Public WithEvents UserEdit As System.Windows.Forms.TextBox
	Public WithEvents OpenCloseButton As System.Windows.Forms.Button
	Public WithEvents SearchButton As System.Windows.Forms.Button
	Public WithEvents PortEdit As System.Windows.Forms.TextBox
	Public WithEvents IPEdit As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _LabelList2_0 As System.Windows.Forms.Label
	Public WithEvents FramePoseidonList As System.Windows.Forms.GroupBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents LabelList2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.EditCalibButton = New System.Windows.Forms.Button
		Me.EditRangeButton = New System.Windows.Forms.Button
		Me.EditNameButton = New System.Windows.Forms.Button
		Me.SetOutputButton = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.ReadButton = New System.Windows.Forms.Button
		Me.XmlComboBox = New System.Windows.Forms.ComboBox
		Me.IntervalEdit = New System.Windows.Forms.TextBox
		Me.ReadCheckBox = New System.Windows.Forms.CheckBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.MainTimer = New System.Windows.Forms.Timer(Me.components)
		Me.LogListBox = New System.Windows.Forms.ListBox
		Me.StatusBar = New System.Windows.Forms.TextBox
		Me.FramePoseidonList = New System.Windows.Forms.GroupBox
		Me.OldXmlCheckBox = New System.Windows.Forms.CheckBox
		Me.PassEdit = New System.Windows.Forms.TextBox
		Me.UserEdit = New System.Windows.Forms.TextBox
		Me.OpenCloseButton = New System.Windows.Forms.Button
		Me.SearchButton = New System.Windows.Forms.Button
		Me.PortEdit = New System.Windows.Forms.TextBox
		Me.IPEdit = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me._LabelList2_0 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.LabelList2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.SensorFlexGrid = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
		Me.Frame1.SuspendLayout()
		Me.FramePoseidonList.SuspendLayout()
		CType(Me.LabelList2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'EditCalibButton
		'
		Me.EditCalibButton.BackColor = System.Drawing.SystemColors.Control
		Me.EditCalibButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.EditCalibButton.Enabled = False
		Me.EditCalibButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EditCalibButton.Location = New System.Drawing.Point(517, 457)
		Me.EditCalibButton.Name = "EditCalibButton"
		Me.EditCalibButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EditCalibButton.Size = New System.Drawing.Size(108, 25)
		Me.EditCalibButton.TabIndex = 24
		Me.EditCalibButton.Text = "Edit calibration..."
		Me.EditCalibButton.UseVisualStyleBackColor = False
		'
		'EditRangeButton
		'
		Me.EditRangeButton.BackColor = System.Drawing.SystemColors.Control
		Me.EditRangeButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.EditRangeButton.Enabled = False
		Me.EditRangeButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EditRangeButton.Location = New System.Drawing.Point(403, 457)
		Me.EditRangeButton.Name = "EditRangeButton"
		Me.EditRangeButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EditRangeButton.Size = New System.Drawing.Size(108, 25)
		Me.EditRangeButton.TabIndex = 23
		Me.EditRangeButton.Text = "Edit safe range..."
		Me.EditRangeButton.UseVisualStyleBackColor = False
		'
		'EditNameButton
		'
		Me.EditNameButton.BackColor = System.Drawing.SystemColors.Control
		Me.EditNameButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.EditNameButton.Enabled = False
		Me.EditNameButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EditNameButton.Location = New System.Drawing.Point(175, 457)
		Me.EditNameButton.Name = "EditNameButton"
		Me.EditNameButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EditNameButton.Size = New System.Drawing.Size(108, 25)
		Me.EditNameButton.TabIndex = 22
		Me.EditNameButton.Text = "Edit name..."
		Me.EditNameButton.UseVisualStyleBackColor = False
		'
		'SetOutputButton
		'
		Me.SetOutputButton.BackColor = System.Drawing.SystemColors.Control
		Me.SetOutputButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.SetOutputButton.Enabled = False
		Me.SetOutputButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SetOutputButton.Location = New System.Drawing.Point(289, 457)
		Me.SetOutputButton.Name = "SetOutputButton"
		Me.SetOutputButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SetOutputButton.Size = New System.Drawing.Size(108, 25)
		Me.SetOutputButton.TabIndex = 21
		Me.SetOutputButton.Text = "Set output..."
		Me.SetOutputButton.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.ReadButton)
		Me.Frame1.Controls.Add(Me.XmlComboBox)
		Me.Frame1.Controls.Add(Me.IntervalEdit)
		Me.Frame1.Controls.Add(Me.ReadCheckBox)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 152)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(281, 97)
		Me.Frame1.TabIndex = 14
		Me.Frame1.TabStop = False
		Me.Frame1.Text = " Download manager "
		'
		'ReadButton
		'
		Me.ReadButton.BackColor = System.Drawing.SystemColors.Control
		Me.ReadButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.ReadButton.Enabled = False
		Me.ReadButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ReadButton.Location = New System.Drawing.Point(187, 56)
		Me.ReadButton.Name = "ReadButton"
		Me.ReadButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ReadButton.Size = New System.Drawing.Size(78, 25)
		Me.ReadButton.TabIndex = 19
		Me.ReadButton.Text = "Read now"
		Me.ReadButton.UseVisualStyleBackColor = False
		'
		'XmlComboBox
		'
		Me.XmlComboBox.BackColor = System.Drawing.SystemColors.Window
		Me.XmlComboBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.XmlComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.XmlComboBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.XmlComboBox.Items.AddRange(New Object() {"VALUES.XML", "SETUP.XML (not PeldeZa-STE)"})
		Me.XmlComboBox.Location = New System.Drawing.Point(16, 56)
		Me.XmlComboBox.Name = "XmlComboBox"
		Me.XmlComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.XmlComboBox.Size = New System.Drawing.Size(161, 21)
		Me.XmlComboBox.TabIndex = 18
		'
		'IntervalEdit
		'
		Me.IntervalEdit.AcceptsReturn = True
		Me.IntervalEdit.BackColor = System.Drawing.SystemColors.Window
		Me.IntervalEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.IntervalEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.IntervalEdit.Location = New System.Drawing.Point(128, 24)
		Me.IntervalEdit.MaxLength = 0
		Me.IntervalEdit.Name = "IntervalEdit"
		Me.IntervalEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IntervalEdit.Size = New System.Drawing.Size(49, 20)
		Me.IntervalEdit.TabIndex = 16
		Me.IntervalEdit.Text = "10"
		'
		'ReadCheckBox
		'
		Me.ReadCheckBox.BackColor = System.Drawing.SystemColors.Control
		Me.ReadCheckBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.ReadCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ReadCheckBox.Location = New System.Drawing.Point(16, 24)
		Me.ReadCheckBox.Name = "ReadCheckBox"
		Me.ReadCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ReadCheckBox.Size = New System.Drawing.Size(113, 17)
		Me.ReadCheckBox.TabIndex = 15
		Me.ReadCheckBox.Text = "Read values every"
		Me.ReadCheckBox.UseVisualStyleBackColor = False
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(184, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(49, 17)
		Me.Label3.TabIndex = 17
		Me.Label3.Text = "seconds"
		'
		'MainTimer
		'
		Me.MainTimer.Interval = 2000
		'
		'LogListBox
		'
		Me.LogListBox.BackColor = System.Drawing.SystemColors.Window
		Me.LogListBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.LogListBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LogListBox.Location = New System.Drawing.Point(304, 16)
		Me.LogListBox.Name = "LogListBox"
		Me.LogListBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LogListBox.Size = New System.Drawing.Size(321, 238)
		Me.LogListBox.TabIndex = 8
		'
		'StatusBar
		'
		Me.StatusBar.AcceptsReturn = True
		Me.StatusBar.BackColor = System.Drawing.SystemColors.Window
		Me.StatusBar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.StatusBar.Enabled = False
		Me.StatusBar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.StatusBar.Location = New System.Drawing.Point(0, 488)
		Me.StatusBar.MaxLength = 0
		Me.StatusBar.Name = "StatusBar"
		Me.StatusBar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StatusBar.Size = New System.Drawing.Size(633, 20)
		Me.StatusBar.TabIndex = 3
		Me.StatusBar.Text = "Done"
		'
		'FramePoseidonList
		'
		Me.FramePoseidonList.BackColor = System.Drawing.SystemColors.Control
		Me.FramePoseidonList.Controls.Add(Me.OldXmlCheckBox)
		Me.FramePoseidonList.Controls.Add(Me.PassEdit)
		Me.FramePoseidonList.Controls.Add(Me.UserEdit)
		Me.FramePoseidonList.Controls.Add(Me.OpenCloseButton)
		Me.FramePoseidonList.Controls.Add(Me.SearchButton)
		Me.FramePoseidonList.Controls.Add(Me.PortEdit)
		Me.FramePoseidonList.Controls.Add(Me.IPEdit)
		Me.FramePoseidonList.Controls.Add(Me.Label2)
		Me.FramePoseidonList.Controls.Add(Me.Label1)
		Me.FramePoseidonList.Controls.Add(Me._LabelList2_0)
		Me.FramePoseidonList.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FramePoseidonList.Location = New System.Drawing.Point(8, 8)
		Me.FramePoseidonList.Name = "FramePoseidonList"
		Me.FramePoseidonList.Padding = New System.Windows.Forms.Padding(0)
		Me.FramePoseidonList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FramePoseidonList.Size = New System.Drawing.Size(281, 137)
		Me.FramePoseidonList.TabIndex = 0
		Me.FramePoseidonList.TabStop = False
		Me.FramePoseidonList.Text = " Poseidon "
		'
		'OldXmlCheckBox
		'
		Me.OldXmlCheckBox.BackColor = System.Drawing.SystemColors.Control
		Me.OldXmlCheckBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.OldXmlCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OldXmlCheckBox.Location = New System.Drawing.Point(16, 96)
		Me.OldXmlCheckBox.Name = "OldXmlCheckBox"
		Me.OldXmlCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OldXmlCheckBox.Size = New System.Drawing.Size(121, 17)
		Me.OldXmlCheckBox.TabIndex = 13
		Me.OldXmlCheckBox.Text = "Support old XML"
		Me.OldXmlCheckBox.UseVisualStyleBackColor = False
		'
		'PassEdit
		'
		Me.PassEdit.AcceptsReturn = True
		Me.PassEdit.BackColor = System.Drawing.SystemColors.Window
		Me.PassEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PassEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PassEdit.Location = New System.Drawing.Point(152, 64)
		Me.PassEdit.MaxLength = 0
		Me.PassEdit.Name = "PassEdit"
		Me.PassEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PassEdit.Size = New System.Drawing.Size(113, 20)
		Me.PassEdit.TabIndex = 12
		'
		'UserEdit
		'
		Me.UserEdit.AcceptsReturn = True
		Me.UserEdit.BackColor = System.Drawing.SystemColors.Window
		Me.UserEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.UserEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UserEdit.Location = New System.Drawing.Point(16, 64)
		Me.UserEdit.MaxLength = 0
		Me.UserEdit.Name = "UserEdit"
		Me.UserEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UserEdit.Size = New System.Drawing.Size(121, 20)
		Me.UserEdit.TabIndex = 9
		'
		'OpenCloseButton
		'
		Me.OpenCloseButton.BackColor = System.Drawing.SystemColors.Control
		Me.OpenCloseButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.OpenCloseButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpenCloseButton.Location = New System.Drawing.Point(152, 96)
		Me.OpenCloseButton.Name = "OpenCloseButton"
		Me.OpenCloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OpenCloseButton.Size = New System.Drawing.Size(113, 25)
		Me.OpenCloseButton.TabIndex = 7
		Me.OpenCloseButton.Text = "Open this device"
		Me.OpenCloseButton.UseVisualStyleBackColor = False
		'
		'SearchButton
		'
		Me.SearchButton.BackColor = System.Drawing.SystemColors.Control
		Me.SearchButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.SearchButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SearchButton.Location = New System.Drawing.Point(192, 24)
		Me.SearchButton.Name = "SearchButton"
		Me.SearchButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SearchButton.Size = New System.Drawing.Size(73, 25)
		Me.SearchButton.TabIndex = 6
		Me.SearchButton.Text = "Search..."
		Me.SearchButton.UseVisualStyleBackColor = False
		'
		'PortEdit
		'
		Me.PortEdit.AcceptsReturn = True
		Me.PortEdit.BackColor = System.Drawing.SystemColors.Window
		Me.PortEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PortEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PortEdit.Location = New System.Drawing.Point(128, 24)
		Me.PortEdit.MaxLength = 0
		Me.PortEdit.Name = "PortEdit"
		Me.PortEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PortEdit.Size = New System.Drawing.Size(49, 20)
		Me.PortEdit.TabIndex = 5
		Me.PortEdit.Text = "80"
		'
		'IPEdit
		'
		Me.IPEdit.AcceptsReturn = True
		Me.IPEdit.BackColor = System.Drawing.SystemColors.Window
		Me.IPEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.IPEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.IPEdit.Location = New System.Drawing.Point(16, 24)
		Me.IPEdit.MaxLength = 0
		Me.IPEdit.Name = "IPEdit"
		Me.IPEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IPEdit.Size = New System.Drawing.Size(97, 20)
		Me.IPEdit.TabIndex = 4
		Me.IPEdit.Text = "poseidon-device.example"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(152, 48)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(81, 17)
		Me.Label2.TabIndex = 11
		Me.Label2.Text = "Password:"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 48)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(57, 17)
		Me.Label1.TabIndex = 10
		Me.Label1.Text = "Username:"
		'
		'_LabelList2_0
		'
		Me._LabelList2_0.BackColor = System.Drawing.SystemColors.Control
		Me._LabelList2_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelList2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelList2.SetIndex(Me._LabelList2_0, CType(0, Short))
		Me._LabelList2_0.Location = New System.Drawing.Point(120, 24)
		Me._LabelList2_0.Name = "_LabelList2_0"
		Me._LabelList2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelList2_0.Size = New System.Drawing.Size(9, 17)
		Me._LabelList2_0.TabIndex = 1
		Me._LabelList2_0.Text = ":"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 256)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(81, 17)
		Me.Label4.TabIndex = 20
		Me.Label4.Text = "Sensor list:"
		'
		'SensorFlexGrid
		'
		Me.SensorFlexGrid.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader16, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader17, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
		Me.SensorFlexGrid.Location = New System.Drawing.Point(8, 276)
		Me.SensorFlexGrid.Name = "SensorFlexGrid"
		Me.SensorFlexGrid.Size = New System.Drawing.Size(617, 175)
		Me.SensorFlexGrid.TabIndex = 25
		Me.SensorFlexGrid.UseCompatibleStateImageBehavior = False
		Me.SensorFlexGrid.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "Device name"
		'
		'ColumnHeader16
		'
		Me.ColumnHeader16.Text = "MAC"
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "Device address"
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "Sensor name"
		'
		'ColumnHeader4
		'
		Me.ColumnHeader4.Text = "Sensor ID"
		'
		'ColumnHeader5
		'
		Me.ColumnHeader5.Text = "Current value"
		'
		'ColumnHeader6
		'
		Me.ColumnHeader6.Text = "Units"
		'
		'ColumnHeader7
		'
		Me.ColumnHeader7.Text = "Counter"
		'
		'ColumnHeader8
		'
		Me.ColumnHeader8.Text = "Min"
		'
		'ColumnHeader9
		'
		Me.ColumnHeader9.Text = "Max"
		'
		'ColumnHeader10
		'
		Me.ColumnHeader10.Text = "Hyst"
		'
		'ColumnHeader17
		'
		Me.ColumnHeader17.Text = "Calib"
		'
		'ColumnHeader11
		'
		Me.ColumnHeader11.Text = "Type"
		'
		'ColumnHeader12
		'
		Me.ColumnHeader12.Text = "Mode"
		'
		'ColumnHeader13
		'
		Me.ColumnHeader13.Text = "Alarm"
		'
		'ColumnHeader14
		'
		Me.ColumnHeader14.Text = "State"
		'
		'ColumnHeader15
		'
		Me.ColumnHeader15.Text = "Time"
		'
		'FormMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(633, 509)
		Me.Controls.Add(Me.SensorFlexGrid)
		Me.Controls.Add(Me.EditCalibButton)
		Me.Controls.Add(Me.EditRangeButton)
		Me.Controls.Add(Me.EditNameButton)
		Me.Controls.Add(Me.SetOutputButton)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.LogListBox)
		Me.Controls.Add(Me.StatusBar)
		Me.Controls.Add(Me.FramePoseidonList)
		Me.Controls.Add(Me.Label4)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "FormMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "EX404: Poseidon & Damocles XML"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.FramePoseidonList.ResumeLayout(False)
		Me.FramePoseidonList.PerformLayout()
		CType(Me.LabelList2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents SensorFlexGrid As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
#End Region
End Class
