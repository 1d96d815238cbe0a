<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
	Public WithEvents PortEdit As System.Windows.Forms.TextBox
	Public WithEvents IPEdit As System.Windows.Forms.TextBox
	Public WithEvents RemoveButton As System.Windows.Forms.Button
	Public WithEvents AddManuallyButton As System.Windows.Forms.Button
	Public WithEvents ClearButton As System.Windows.Forms.Button
	Public WithEvents DeviceList As System.Windows.Forms.ListBox
	Public WithEvents ShowButton As System.Windows.Forms.Button
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager
		resources = New System.Resources.ResourceManager(GetType(MainForm))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.PortEdit = New System.Windows.Forms.TextBox()
		Me.IPEdit = New System.Windows.Forms.TextBox()
		Me.RemoveButton = New System.Windows.Forms.Button()
		Me.AddManuallyButton = New System.Windows.Forms.Button()
		Me.ClearButton = New System.Windows.Forms.Button()
		Me.DeviceList = New System.Windows.Forms.ListBox()
		Me.ShowButton = New System.Windows.Forms.Button()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.Text = "EX408: Show Installation Wizard"
		Me.ClientSize = New System.Drawing.Size(259, 241)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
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
		Me.Name = "MainForm"
		Me.PortEdit.AutoSize = False
		Me.PortEdit.Size = New System.Drawing.Size(41, 19)
		Me.PortEdit.Location = New System.Drawing.Point(120, 208)
		Me.PortEdit.TabIndex = 8
		Me.PortEdit.Text = "80"
		Me.PortEdit.AcceptsReturn = True
		Me.PortEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.PortEdit.BackColor = System.Drawing.SystemColors.Window
		Me.PortEdit.CausesValidation = True
		Me.PortEdit.Enabled = True
		Me.PortEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PortEdit.HideSelection = True
		Me.PortEdit.ReadOnly = False
		Me.PortEdit.Maxlength = 0
		Me.PortEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PortEdit.MultiLine = False
		Me.PortEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PortEdit.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.PortEdit.TabStop = True
		Me.PortEdit.Visible = True
		Me.PortEdit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PortEdit.Name = "PortEdit"
		Me.IPEdit.AutoSize = False
		Me.IPEdit.Size = New System.Drawing.Size(97, 19)
		Me.IPEdit.Location = New System.Drawing.Point(8, 208)
		Me.IPEdit.TabIndex = 6
		Me.IPEdit.Text = "203.0.113.10"
		Me.IPEdit.AcceptsReturn = True
		Me.IPEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.IPEdit.BackColor = System.Drawing.SystemColors.Window
		Me.IPEdit.CausesValidation = True
		Me.IPEdit.Enabled = True
		Me.IPEdit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.IPEdit.HideSelection = True
		Me.IPEdit.ReadOnly = False
		Me.IPEdit.Maxlength = 0
		Me.IPEdit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.IPEdit.MultiLine = False
		Me.IPEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IPEdit.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.IPEdit.TabStop = True
		Me.IPEdit.Visible = True
		Me.IPEdit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IPEdit.Name = "IPEdit"
		Me.RemoveButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.RemoveButton.Text = "Remove"
		Me.RemoveButton.Size = New System.Drawing.Size(81, 25)
		Me.RemoveButton.Location = New System.Drawing.Point(88, 152)
		Me.RemoveButton.TabIndex = 5
		Me.RemoveButton.BackColor = System.Drawing.SystemColors.Control
		Me.RemoveButton.CausesValidation = True
		Me.RemoveButton.Enabled = True
		Me.RemoveButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RemoveButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.RemoveButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RemoveButton.TabStop = True
		Me.RemoveButton.Name = "RemoveButton"
		Me.AddManuallyButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.AddManuallyButton.Text = "Add Manually"
		Me.AddManuallyButton.Size = New System.Drawing.Size(81, 25)
		Me.AddManuallyButton.Location = New System.Drawing.Point(168, 208)
		Me.AddManuallyButton.TabIndex = 4
		Me.AddManuallyButton.BackColor = System.Drawing.SystemColors.Control
		Me.AddManuallyButton.CausesValidation = True
		Me.AddManuallyButton.Enabled = True
		Me.AddManuallyButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.AddManuallyButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.AddManuallyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AddManuallyButton.TabStop = True
		Me.AddManuallyButton.Name = "AddManuallyButton"
		Me.ClearButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ClearButton.Text = "Clean"
		Me.ClearButton.Size = New System.Drawing.Size(73, 25)
		Me.ClearButton.Location = New System.Drawing.Point(8, 152)
		Me.ClearButton.TabIndex = 3
		Me.ClearButton.BackColor = System.Drawing.SystemColors.Control
		Me.ClearButton.CausesValidation = True
		Me.ClearButton.Enabled = True
		Me.ClearButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ClearButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.ClearButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ClearButton.TabStop = True
		Me.ClearButton.Name = "ClearButton"
		Me.DeviceList.Size = New System.Drawing.Size(241, 124)
		Me.DeviceList.Location = New System.Drawing.Point(8, 24)
		Me.DeviceList.TabIndex = 1
		Me.DeviceList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DeviceList.BackColor = System.Drawing.SystemColors.Window
		Me.DeviceList.CausesValidation = True
		Me.DeviceList.Enabled = True
		Me.DeviceList.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DeviceList.IntegralHeight = True
		Me.DeviceList.Cursor = System.Windows.Forms.Cursors.Default
		Me.DeviceList.SelectionMode = System.Windows.Forms.SelectionMode.One
		Me.DeviceList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DeviceList.Sorted = False
		Me.DeviceList.TabStop = True
		Me.DeviceList.Visible = True
		Me.DeviceList.MultiColumn = False
		Me.DeviceList.Name = "DeviceList"
		Me.ShowButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ShowButton.Text = "Add..."
		Me.ShowButton.Size = New System.Drawing.Size(73, 25)
		Me.ShowButton.Location = New System.Drawing.Point(176, 152)
		Me.ShowButton.TabIndex = 0
		Me.ShowButton.BackColor = System.Drawing.SystemColors.Control
		Me.ShowButton.CausesValidation = True
		Me.ShowButton.Enabled = True
		Me.ShowButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ShowButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.ShowButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowButton.TabStop = True
		Me.ShowButton.Name = "ShowButton"
		Me.Label2.Text = ":"
		Me.Label2.Size = New System.Drawing.Size(9, 17)
		Me.Label2.Location = New System.Drawing.Point(112, 208)
		Me.Label2.TabIndex = 9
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
		Me.Label1.Text = "Add device manually:"
		Me.Label1.Size = New System.Drawing.Size(113, 25)
		Me.Label1.Location = New System.Drawing.Point(8, 192)
		Me.Label1.TabIndex = 7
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
		Me.Label3.Text = "Device list:"
		Me.Label3.Size = New System.Drawing.Size(65, 17)
		Me.Label3.Location = New System.Drawing.Point(8, 8)
		Me.Label3.TabIndex = 2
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
		Me.Controls.Add(PortEdit)
		Me.Controls.Add(IPEdit)
		Me.Controls.Add(RemoveButton)
		Me.Controls.Add(AddManuallyButton)
		Me.Controls.Add(ClearButton)
		Me.Controls.Add(DeviceList)
		Me.Controls.Add(ShowButton)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.Controls.Add(Label3)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
