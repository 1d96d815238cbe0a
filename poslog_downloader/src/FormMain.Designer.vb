<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
	Public WithEvents ClearButton As System.Windows.Forms.Button
	Public WithEvents CountLabel As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents FilenameEdit As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents _GroupRadioGroup_4 As System.Windows.Forms.RadioButton
	Public WithEvents _GroupRadioGroup_3 As System.Windows.Forms.RadioButton
	Public WithEvents _GroupRadioGroup_2 As System.Windows.Forms.RadioButton
	Public WithEvents _GroupRadioGroup_1 As System.Windows.Forms.RadioButton
	Public WithEvents _GroupRadioGroup_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents _TypeRadioGroup_2 As System.Windows.Forms.RadioButton
	Public WithEvents _TypeRadioGroup_1 As System.Windows.Forms.RadioButton
	Public WithEvents _TypeRadioGroup_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents CsvCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents GetLogfileButton As System.Windows.Forms.Button
	Public WithEvents DeleteButton As System.Windows.Forms.Button
	Public WithEvents DeleteAllButton As System.Windows.Forms.Button
	Public WithEvents LogListBox As System.Windows.Forms.ListBox
	Public WithEvents StatusBar As System.Windows.Forms.TextBox
	Public WithEvents PassEdit As System.Windows.Forms.TextBox
	Public WithEvents UserEdit As System.Windows.Forms.TextBox
	Public WithEvents OpenCloseButton As System.Windows.Forms.Button
	Public WithEvents SearchButton As System.Windows.Forms.Button
	Public WithEvents PortEdit As System.Windows.Forms.TextBox
	Public WithEvents IPEdit As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _LabelList2_0 As System.Windows.Forms.Label
	Public WithEvents FramePoseidonList As System.Windows.Forms.GroupBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents GroupRadioGroup As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents LabelList2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents TypeRadioGroup As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ClearButton = New System.Windows.Forms.Button
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.CountLabel = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.FilenameEdit = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me._GroupRadioGroup_4 = New System.Windows.Forms.RadioButton
		Me._GroupRadioGroup_3 = New System.Windows.Forms.RadioButton
		Me._GroupRadioGroup_2 = New System.Windows.Forms.RadioButton
		Me._GroupRadioGroup_1 = New System.Windows.Forms.RadioButton
		Me._GroupRadioGroup_0 = New System.Windows.Forms.RadioButton
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me._TypeRadioGroup_2 = New System.Windows.Forms.RadioButton
		Me._TypeRadioGroup_1 = New System.Windows.Forms.RadioButton
		Me._TypeRadioGroup_0 = New System.Windows.Forms.RadioButton
		Me.CsvCheckBox = New System.Windows.Forms.CheckBox
		Me.GetLogfileButton = New System.Windows.Forms.Button
		Me.DeleteButton = New System.Windows.Forms.Button
		Me.DeleteAllButton = New System.Windows.Forms.Button
		Me.LogListBox = New System.Windows.Forms.ListBox
		Me.StatusBar = New System.Windows.Forms.TextBox
		Me.FramePoseidonList = New System.Windows.Forms.GroupBox
		Me.PassEdit = New System.Windows.Forms.TextBox
		Me.UserEdit = New System.Windows.Forms.TextBox
		Me.OpenCloseButton = New System.Windows.Forms.Button
		Me.SearchButton = New System.Windows.Forms.Button
		Me.PortEdit = New System.Windows.Forms.TextBox
		Me.IPEdit = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me._LabelList2_0 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.GroupRadioGroup = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.LabelList2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.TypeRadioGroup = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.Frame5.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.FramePoseidonList.SuspendLayout()
		CType(Me.GroupRadioGroup, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelList2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TypeRadioGroup, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ClearButton
		'
		Me.ClearButton.BackColor = System.Drawing.SystemColors.Control
		Me.ClearButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.ClearButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ClearButton.Location = New System.Drawing.Point(528, 144)
		Me.ClearButton.Name = "ClearButton"
		Me.ClearButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ClearButton.Size = New System.Drawing.Size(105, 25)
		Me.ClearButton.TabIndex = 36
		Me.ClearButton.Text = "Clear"
		Me.ClearButton.UseVisualStyleBackColor = False
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.CountLabel)
		Me.Frame5.Controls.Add(Me.Label5)
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(304, 264)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(329, 65)
		Me.Frame5.TabIndex = 30
		Me.Frame5.TabStop = False
		Me.Frame5.Text = " Status "
		'
		'CountLabel
		'
		Me.CountLabel.BackColor = System.Drawing.SystemColors.Control
		Me.CountLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.CountLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CountLabel.Location = New System.Drawing.Point(82, 32)
		Me.CountLabel.Name = "CountLabel"
		Me.CountLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CountLabel.Size = New System.Drawing.Size(161, 17)
		Me.CountLabel.TabIndex = 32
		Me.CountLabel.Text = "0 bytes"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(16, 32)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(60, 17)
		Me.Label5.TabIndex = 31
		Me.Label5.Text = "Data size:"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.FilenameEdit)
		Me.Frame4.Controls.Add(Me.Label7)
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(304, 176)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(329, 81)
		Me.Frame4.TabIndex = 29
		Me.Frame4.TabStop = False
		Me.Frame4.Text = " Output file "
		'
		'FilenameEdit
		'
		Me.FilenameEdit.AcceptsReturn = True
		Me.FilenameEdit.BackColor = System.Drawing.SystemColors.Window
		Me.FilenameEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FilenameEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FilenameEdit.Location = New System.Drawing.Point(16, 40)
		Me.FilenameEdit.MaxLength = 0
		Me.FilenameEdit.Name = "FilenameEdit"
		Me.FilenameEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FilenameEdit.Size = New System.Drawing.Size(297, 20)
		Me.FilenameEdit.TabIndex = 33
		Me.FilenameEdit.Text = ".\spilog.csv"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(16, 24)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(105, 17)
		Me.Label7.TabIndex = 34
		Me.Label7.Text = "Filename:"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Frame3)
		Me.Frame1.Controls.Add(Me.Frame2)
		Me.Frame1.Controls.Add(Me.CsvCheckBox)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 176)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(281, 193)
		Me.Frame1.TabIndex = 17
		Me.Frame1.TabStop = False
		Me.Frame1.Text = " Settings "
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me._GroupRadioGroup_4)
		Me.Frame3.Controls.Add(Me._GroupRadioGroup_3)
		Me.Frame3.Controls.Add(Me._GroupRadioGroup_2)
		Me.Frame3.Controls.Add(Me._GroupRadioGroup_1)
		Me.Frame3.Controls.Add(Me._GroupRadioGroup_0)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(152, 24)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(113, 153)
		Me.Frame3.TabIndex = 23
		Me.Frame3.TabStop = False
		Me.Frame3.Text = " Group "
		'
		'_GroupRadioGroup_4
		'
		Me._GroupRadioGroup_4.BackColor = System.Drawing.SystemColors.Control
		Me._GroupRadioGroup_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._GroupRadioGroup_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupRadioGroup.SetIndex(Me._GroupRadioGroup_4, CType(4, Short))
		Me._GroupRadioGroup_4.Location = New System.Drawing.Point(16, 120)
		Me._GroupRadioGroup_4.Name = "_GroupRadioGroup_4"
		Me._GroupRadioGroup_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._GroupRadioGroup_4.Size = New System.Drawing.Size(73, 17)
		Me._GroupRadioGroup_4.TabIndex = 28
		Me._GroupRadioGroup_4.TabStop = True
		Me._GroupRadioGroup_4.Text = "Outputs"
		Me._GroupRadioGroup_4.UseVisualStyleBackColor = False
		'
		'_GroupRadioGroup_3
		'
		Me._GroupRadioGroup_3.BackColor = System.Drawing.SystemColors.Control
		Me._GroupRadioGroup_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._GroupRadioGroup_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupRadioGroup.SetIndex(Me._GroupRadioGroup_3, CType(3, Short))
		Me._GroupRadioGroup_3.Location = New System.Drawing.Point(16, 96)
		Me._GroupRadioGroup_3.Name = "_GroupRadioGroup_3"
		Me._GroupRadioGroup_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._GroupRadioGroup_3.Size = New System.Drawing.Size(73, 17)
		Me._GroupRadioGroup_3.TabIndex = 27
		Me._GroupRadioGroup_3.TabStop = True
		Me._GroupRadioGroup_3.Text = "Inputs"
		Me._GroupRadioGroup_3.UseVisualStyleBackColor = False
		'
		'_GroupRadioGroup_2
		'
		Me._GroupRadioGroup_2.BackColor = System.Drawing.SystemColors.Control
		Me._GroupRadioGroup_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._GroupRadioGroup_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupRadioGroup.SetIndex(Me._GroupRadioGroup_2, CType(2, Short))
		Me._GroupRadioGroup_2.Location = New System.Drawing.Point(16, 72)
		Me._GroupRadioGroup_2.Name = "_GroupRadioGroup_2"
		Me._GroupRadioGroup_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._GroupRadioGroup_2.Size = New System.Drawing.Size(73, 17)
		Me._GroupRadioGroup_2.TabIndex = 26
		Me._GroupRadioGroup_2.TabStop = True
		Me._GroupRadioGroup_2.Text = "Binaries"
		Me._GroupRadioGroup_2.UseVisualStyleBackColor = False
		'
		'_GroupRadioGroup_1
		'
		Me._GroupRadioGroup_1.BackColor = System.Drawing.SystemColors.Control
		Me._GroupRadioGroup_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._GroupRadioGroup_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupRadioGroup.SetIndex(Me._GroupRadioGroup_1, CType(1, Short))
		Me._GroupRadioGroup_1.Location = New System.Drawing.Point(16, 48)
		Me._GroupRadioGroup_1.Name = "_GroupRadioGroup_1"
		Me._GroupRadioGroup_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._GroupRadioGroup_1.Size = New System.Drawing.Size(65, 17)
		Me._GroupRadioGroup_1.TabIndex = 25
		Me._GroupRadioGroup_1.TabStop = True
		Me._GroupRadioGroup_1.Text = "Sensors"
		Me._GroupRadioGroup_1.UseVisualStyleBackColor = False
		'
		'_GroupRadioGroup_0
		'
		Me._GroupRadioGroup_0.BackColor = System.Drawing.SystemColors.Control
		Me._GroupRadioGroup_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._GroupRadioGroup_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupRadioGroup.SetIndex(Me._GroupRadioGroup_0, CType(0, Short))
		Me._GroupRadioGroup_0.Location = New System.Drawing.Point(16, 24)
		Me._GroupRadioGroup_0.Name = "_GroupRadioGroup_0"
		Me._GroupRadioGroup_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._GroupRadioGroup_0.Size = New System.Drawing.Size(57, 17)
		Me._GroupRadioGroup_0.TabIndex = 24
		Me._GroupRadioGroup_0.TabStop = True
		Me._GroupRadioGroup_0.Text = "All"
		Me._GroupRadioGroup_0.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me._TypeRadioGroup_2)
		Me.Frame2.Controls.Add(Me._TypeRadioGroup_1)
		Me.Frame2.Controls.Add(Me._TypeRadioGroup_0)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(16, 72)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(121, 105)
		Me.Frame2.TabIndex = 19
		Me.Frame2.TabStop = False
		Me.Frame2.Text = " Type "
		'
		'_TypeRadioGroup_2
		'
		Me._TypeRadioGroup_2.BackColor = System.Drawing.SystemColors.Control
		Me._TypeRadioGroup_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._TypeRadioGroup_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TypeRadioGroup.SetIndex(Me._TypeRadioGroup_2, CType(2, Short))
		Me._TypeRadioGroup_2.Location = New System.Drawing.Point(16, 72)
		Me._TypeRadioGroup_2.Name = "_TypeRadioGroup_2"
		Me._TypeRadioGroup_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TypeRadioGroup_2.Size = New System.Drawing.Size(81, 17)
		Me._TypeRadioGroup_2.TabIndex = 22
		Me._TypeRadioGroup_2.TabStop = True
		Me._TypeRadioGroup_2.Text = "Alarm"
		Me._TypeRadioGroup_2.UseVisualStyleBackColor = False
		'
		'_TypeRadioGroup_1
		'
		Me._TypeRadioGroup_1.BackColor = System.Drawing.SystemColors.Control
		Me._TypeRadioGroup_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._TypeRadioGroup_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TypeRadioGroup.SetIndex(Me._TypeRadioGroup_1, CType(1, Short))
		Me._TypeRadioGroup_1.Location = New System.Drawing.Point(16, 48)
		Me._TypeRadioGroup_1.Name = "_TypeRadioGroup_1"
		Me._TypeRadioGroup_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TypeRadioGroup_1.Size = New System.Drawing.Size(81, 17)
		Me._TypeRadioGroup_1.TabIndex = 21
		Me._TypeRadioGroup_1.TabStop = True
		Me._TypeRadioGroup_1.Text = "Normal"
		Me._TypeRadioGroup_1.UseVisualStyleBackColor = False
		'
		'_TypeRadioGroup_0
		'
		Me._TypeRadioGroup_0.BackColor = System.Drawing.SystemColors.Control
		Me._TypeRadioGroup_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._TypeRadioGroup_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TypeRadioGroup.SetIndex(Me._TypeRadioGroup_0, CType(0, Short))
		Me._TypeRadioGroup_0.Location = New System.Drawing.Point(16, 24)
		Me._TypeRadioGroup_0.Name = "_TypeRadioGroup_0"
		Me._TypeRadioGroup_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TypeRadioGroup_0.Size = New System.Drawing.Size(73, 17)
		Me._TypeRadioGroup_0.TabIndex = 20
		Me._TypeRadioGroup_0.TabStop = True
		Me._TypeRadioGroup_0.Text = "All"
		Me._TypeRadioGroup_0.UseVisualStyleBackColor = False
		'
		'CsvCheckBox
		'
		Me.CsvCheckBox.BackColor = System.Drawing.SystemColors.Control
		Me.CsvCheckBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.CsvCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CsvCheckBox.Location = New System.Drawing.Point(16, 32)
		Me.CsvCheckBox.Name = "CsvCheckBox"
		Me.CsvCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CsvCheckBox.Size = New System.Drawing.Size(129, 17)
		Me.CsvCheckBox.TabIndex = 18
		Me.CsvCheckBox.Text = "Download CVS format"
		Me.CsvCheckBox.UseVisualStyleBackColor = False
		'
		'GetLogfileButton
		'
		Me.GetLogfileButton.BackColor = System.Drawing.SystemColors.Control
		Me.GetLogfileButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.GetLogfileButton.Enabled = False
		Me.GetLogfileButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GetLogfileButton.Location = New System.Drawing.Point(528, 344)
		Me.GetLogfileButton.Name = "GetLogfileButton"
		Me.GetLogfileButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GetLogfileButton.Size = New System.Drawing.Size(105, 25)
		Me.GetLogfileButton.TabIndex = 14
		Me.GetLogfileButton.Text = "Get logfile"
		Me.GetLogfileButton.UseVisualStyleBackColor = False
		'
		'DeleteButton
		'
		Me.DeleteButton.BackColor = System.Drawing.SystemColors.Control
		Me.DeleteButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.DeleteButton.Enabled = False
		Me.DeleteButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DeleteButton.Location = New System.Drawing.Point(416, 344)
		Me.DeleteButton.Name = "DeleteButton"
		Me.DeleteButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DeleteButton.Size = New System.Drawing.Size(105, 25)
		Me.DeleteButton.TabIndex = 13
		Me.DeleteButton.Text = "Delete"
		Me.DeleteButton.UseVisualStyleBackColor = False
		'
		'DeleteAllButton
		'
		Me.DeleteAllButton.BackColor = System.Drawing.SystemColors.Control
		Me.DeleteAllButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.DeleteAllButton.Enabled = False
		Me.DeleteAllButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DeleteAllButton.Location = New System.Drawing.Point(304, 344)
		Me.DeleteAllButton.Name = "DeleteAllButton"
		Me.DeleteAllButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DeleteAllButton.Size = New System.Drawing.Size(105, 25)
		Me.DeleteAllButton.TabIndex = 12
		Me.DeleteAllButton.Text = "Delete all"
		Me.DeleteAllButton.UseVisualStyleBackColor = False
		'
		'LogListBox
		'
		Me.LogListBox.BackColor = System.Drawing.SystemColors.Window
		Me.LogListBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.LogListBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LogListBox.Location = New System.Drawing.Point(304, 32)
		Me.LogListBox.Name = "LogListBox"
		Me.LogListBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LogListBox.Size = New System.Drawing.Size(329, 108)
		Me.LogListBox.TabIndex = 7
		'
		'StatusBar
		'
		Me.StatusBar.AcceptsReturn = True
		Me.StatusBar.BackColor = System.Drawing.SystemColors.Window
		Me.StatusBar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.StatusBar.Enabled = False
		Me.StatusBar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.StatusBar.Location = New System.Drawing.Point(0, 376)
		Me.StatusBar.MaxLength = 0
		Me.StatusBar.Name = "StatusBar"
		Me.StatusBar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StatusBar.Size = New System.Drawing.Size(633, 20)
		Me.StatusBar.TabIndex = 2
		Me.StatusBar.Text = "Done"
		'
		'FramePoseidonList
		'
		Me.FramePoseidonList.BackColor = System.Drawing.SystemColors.Control
		Me.FramePoseidonList.Controls.Add(Me.PassEdit)
		Me.FramePoseidonList.Controls.Add(Me.UserEdit)
		Me.FramePoseidonList.Controls.Add(Me.OpenCloseButton)
		Me.FramePoseidonList.Controls.Add(Me.SearchButton)
		Me.FramePoseidonList.Controls.Add(Me.PortEdit)
		Me.FramePoseidonList.Controls.Add(Me.IPEdit)
		Me.FramePoseidonList.Controls.Add(Me.Label4)
		Me.FramePoseidonList.Controls.Add(Me.Label3)
		Me.FramePoseidonList.Controls.Add(Me.Label2)
		Me.FramePoseidonList.Controls.Add(Me.Label1)
		Me.FramePoseidonList.Controls.Add(Me._LabelList2_0)
		Me.FramePoseidonList.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FramePoseidonList.Location = New System.Drawing.Point(8, 8)
		Me.FramePoseidonList.Name = "FramePoseidonList"
		Me.FramePoseidonList.Padding = New System.Windows.Forms.Padding(0)
		Me.FramePoseidonList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FramePoseidonList.Size = New System.Drawing.Size(281, 161)
		Me.FramePoseidonList.TabIndex = 0
		Me.FramePoseidonList.TabStop = False
		Me.FramePoseidonList.Text = " Device "
		'
		'PassEdit
		'
		Me.PassEdit.AcceptsReturn = True
		Me.PassEdit.BackColor = System.Drawing.SystemColors.Window
		Me.PassEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PassEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PassEdit.Location = New System.Drawing.Point(152, 88)
		Me.PassEdit.MaxLength = 0
		Me.PassEdit.Name = "PassEdit"
		Me.PassEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PassEdit.Size = New System.Drawing.Size(113, 20)
		Me.PassEdit.TabIndex = 11
		'
		'UserEdit
		'
		Me.UserEdit.AcceptsReturn = True
		Me.UserEdit.BackColor = System.Drawing.SystemColors.Window
		Me.UserEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.UserEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UserEdit.Location = New System.Drawing.Point(16, 88)
		Me.UserEdit.MaxLength = 0
		Me.UserEdit.Name = "UserEdit"
		Me.UserEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UserEdit.Size = New System.Drawing.Size(121, 20)
		Me.UserEdit.TabIndex = 8
		'
		'OpenCloseButton
		'
		Me.OpenCloseButton.BackColor = System.Drawing.SystemColors.Control
		Me.OpenCloseButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.OpenCloseButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpenCloseButton.Location = New System.Drawing.Point(152, 120)
		Me.OpenCloseButton.Name = "OpenCloseButton"
		Me.OpenCloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OpenCloseButton.Size = New System.Drawing.Size(113, 25)
		Me.OpenCloseButton.TabIndex = 6
		Me.OpenCloseButton.Text = "Open this device"
		Me.OpenCloseButton.UseVisualStyleBackColor = False
		'
		'SearchButton
		'
		Me.SearchButton.BackColor = System.Drawing.SystemColors.Control
		Me.SearchButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.SearchButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SearchButton.Location = New System.Drawing.Point(192, 37)
		Me.SearchButton.Name = "SearchButton"
		Me.SearchButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SearchButton.Size = New System.Drawing.Size(73, 25)
		Me.SearchButton.TabIndex = 5
		Me.SearchButton.Text = "Search..."
		Me.SearchButton.UseVisualStyleBackColor = False
		'
		'PortEdit
		'
		Me.PortEdit.AcceptsReturn = True
		Me.PortEdit.BackColor = System.Drawing.SystemColors.Window
		Me.PortEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PortEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PortEdit.Location = New System.Drawing.Point(128, 40)
		Me.PortEdit.MaxLength = 0
		Me.PortEdit.Name = "PortEdit"
		Me.PortEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PortEdit.Size = New System.Drawing.Size(49, 20)
		Me.PortEdit.TabIndex = 4
		Me.PortEdit.Text = "80"
		'
		'IPEdit
		'
		Me.IPEdit.AcceptsReturn = True
		Me.IPEdit.BackColor = System.Drawing.SystemColors.Window
		Me.IPEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.IPEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.IPEdit.Location = New System.Drawing.Point(16, 40)
		Me.IPEdit.MaxLength = 0
		Me.IPEdit.Name = "IPEdit"
		Me.IPEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IPEdit.Size = New System.Drawing.Size(97, 20)
		Me.IPEdit.TabIndex = 3
		Me.IPEdit.Text = "monitor.example"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(128, 24)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(41, 17)
		Me.Label4.TabIndex = 16
		Me.Label4.Text = "Port:"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(16, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(65, 17)
		Me.Label3.TabIndex = 15
		Me.Label3.Text = "IP:"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(152, 72)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(81, 17)
		Me.Label2.TabIndex = 10
		Me.Label2.Text = "Password:"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 72)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(57, 17)
		Me.Label1.TabIndex = 9
		Me.Label1.Text = "Username:"
		'
		'_LabelList2_0
		'
		Me._LabelList2_0.BackColor = System.Drawing.SystemColors.Control
		Me._LabelList2_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabelList2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelList2.SetIndex(Me._LabelList2_0, CType(0, Short))
		Me._LabelList2_0.Location = New System.Drawing.Point(120, 40)
		Me._LabelList2_0.Name = "_LabelList2_0"
		Me._LabelList2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabelList2_0.Size = New System.Drawing.Size(9, 17)
		Me._LabelList2_0.TabIndex = 1
		Me._LabelList2_0.Text = ":"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(304, 16)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(65, 17)
		Me.Label8.TabIndex = 35
		Me.Label8.Text = "Log list:"
		'
		'FormMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(640, 395)
		Me.Controls.Add(Me.ClearButton)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.GetLogfileButton)
		Me.Controls.Add(Me.DeleteButton)
		Me.Controls.Add(Me.DeleteAllButton)
		Me.Controls.Add(Me.LogListBox)
		Me.Controls.Add(Me.StatusBar)
		Me.Controls.Add(Me.FramePoseidonList)
		Me.Controls.Add(Me.Label8)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "FormMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "EX416: Poseidon 2250 Downloader"
		Me.Frame5.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.FramePoseidonList.ResumeLayout(False)
		Me.FramePoseidonList.PerformLayout()
		CType(Me.GroupRadioGroup, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelList2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TypeRadioGroup, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
