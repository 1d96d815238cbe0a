<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBinOut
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
	Public WithEvents OffRadioButton As System.Windows.Forms.RadioButton
	Public WithEvents OnRadioButton As System.Windows.Forms.RadioButton
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents IDLabel As System.Windows.Forms.Label
	Public WithEvents PortLabel As System.Windows.Forms.Label
	Public WithEvents IPLabel As System.Windows.Forms.Label
	Public WithEvents NameLabel As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents CancelButton_Renamed As System.Windows.Forms.Button
	Public WithEvents OKButton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormBinOut))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.OffRadioButton = New System.Windows.Forms.RadioButton
		Me.OnRadioButton = New System.Windows.Forms.RadioButton
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.IDLabel = New System.Windows.Forms.Label
		Me.PortLabel = New System.Windows.Forms.Label
		Me.IPLabel = New System.Windows.Forms.Label
		Me.NameLabel = New System.Windows.Forms.Label
		Me.CancelButton_Renamed = New System.Windows.Forms.Button
		Me.OKButton = New System.Windows.Forms.Button
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Set Binary Output"
		Me.ClientSize = New System.Drawing.Size(217, 212)
		Me.Location = New System.Drawing.Point(184, 250)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "FormBinOut"
		Me.Frame1.Size = New System.Drawing.Size(201, 153)
		Me.Frame1.Location = New System.Drawing.Point(8, 8)
		Me.Frame1.TabIndex = 2
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Enabled = True
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Visible = True
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.Name = "Frame1"
		Me.OffRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.OffRadioButton.Text = "Off"
		Me.OffRadioButton.Size = New System.Drawing.Size(41, 25)
		Me.OffRadioButton.Location = New System.Drawing.Point(64, 120)
		Me.OffRadioButton.TabIndex = 8
		Me.OffRadioButton.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.OffRadioButton.BackColor = System.Drawing.SystemColors.Control
		Me.OffRadioButton.CausesValidation = True
		Me.OffRadioButton.Enabled = True
		Me.OffRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OffRadioButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.OffRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OffRadioButton.Appearance = System.Windows.Forms.Appearance.Normal
		Me.OffRadioButton.TabStop = True
		Me.OffRadioButton.Checked = False
		Me.OffRadioButton.Visible = True
		Me.OffRadioButton.Name = "OffRadioButton"
		Me.OnRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.OnRadioButton.Text = "On"
		Me.OnRadioButton.Size = New System.Drawing.Size(41, 17)
		Me.OnRadioButton.Location = New System.Drawing.Point(64, 104)
		Me.OnRadioButton.TabIndex = 7
		Me.OnRadioButton.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.OnRadioButton.BackColor = System.Drawing.SystemColors.Control
		Me.OnRadioButton.CausesValidation = True
		Me.OnRadioButton.Enabled = True
		Me.OnRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OnRadioButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.OnRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OnRadioButton.Appearance = System.Windows.Forms.Appearance.Normal
		Me.OnRadioButton.TabStop = True
		Me.OnRadioButton.Checked = False
		Me.OnRadioButton.Visible = True
		Me.OnRadioButton.Name = "OnRadioButton"
		Me.Label5.Text = "Value:"
		Me.Label5.Size = New System.Drawing.Size(49, 17)
		Me.Label5.Location = New System.Drawing.Point(16, 104)
		Me.Label5.TabIndex = 13
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Enabled = True
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.UseMnemonic = True
		Me.Label5.Visible = True
		Me.Label5.AutoSize = False
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label5.Name = "Label5"
		Me.Label4.Text = "ID:"
		Me.Label4.Size = New System.Drawing.Size(41, 17)
		Me.Label4.Location = New System.Drawing.Point(16, 80)
		Me.Label4.TabIndex = 12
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
		Me.Label3.Text = "Port:"
		Me.Label3.Size = New System.Drawing.Size(41, 17)
		Me.Label3.Location = New System.Drawing.Point(16, 64)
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
		Me.Label2.Text = "IP:"
		Me.Label2.Size = New System.Drawing.Size(33, 17)
		Me.Label2.Location = New System.Drawing.Point(16, 48)
		Me.Label2.TabIndex = 10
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
		Me.Label1.Text = "Name:"
		Me.Label1.Size = New System.Drawing.Size(41, 17)
		Me.Label1.Location = New System.Drawing.Point(16, 24)
		Me.Label1.TabIndex = 9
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
		Me.IDLabel.Text = "-"
		Me.IDLabel.Size = New System.Drawing.Size(57, 17)
		Me.IDLabel.Location = New System.Drawing.Point(72, 80)
		Me.IDLabel.TabIndex = 6
		Me.IDLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.IDLabel.BackColor = System.Drawing.SystemColors.Control
		Me.IDLabel.Enabled = True
		Me.IDLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDLabel.UseMnemonic = True
		Me.IDLabel.Visible = True
		Me.IDLabel.AutoSize = False
		Me.IDLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.IDLabel.Name = "IDLabel"
		Me.PortLabel.Text = "-"
		Me.PortLabel.Size = New System.Drawing.Size(73, 17)
		Me.PortLabel.Location = New System.Drawing.Point(72, 64)
		Me.PortLabel.TabIndex = 5
		Me.PortLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.PortLabel.BackColor = System.Drawing.SystemColors.Control
		Me.PortLabel.Enabled = True
		Me.PortLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PortLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.PortLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PortLabel.UseMnemonic = True
		Me.PortLabel.Visible = True
		Me.PortLabel.AutoSize = False
		Me.PortLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.PortLabel.Name = "PortLabel"
		Me.IPLabel.Text = "-"
		Me.IPLabel.Size = New System.Drawing.Size(65, 17)
		Me.IPLabel.Location = New System.Drawing.Point(72, 48)
		Me.IPLabel.TabIndex = 4
		Me.IPLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.IPLabel.BackColor = System.Drawing.SystemColors.Control
		Me.IPLabel.Enabled = True
		Me.IPLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IPLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.IPLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IPLabel.UseMnemonic = True
		Me.IPLabel.Visible = True
		Me.IPLabel.AutoSize = False
		Me.IPLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.IPLabel.Name = "IPLabel"
		Me.NameLabel.Text = "-"
		Me.NameLabel.Size = New System.Drawing.Size(121, 17)
		Me.NameLabel.Location = New System.Drawing.Point(72, 24)
		Me.NameLabel.TabIndex = 3
		Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.NameLabel.BackColor = System.Drawing.SystemColors.Control
		Me.NameLabel.Enabled = True
		Me.NameLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NameLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.NameLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NameLabel.UseMnemonic = True
		Me.NameLabel.Visible = True
		Me.NameLabel.AutoSize = False
		Me.NameLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.NameLabel.Name = "NameLabel"
		Me.CancelButton_Renamed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = Me.CancelButton_Renamed
		Me.CancelButton_Renamed.Text = "Cancel"
		Me.CancelButton_Renamed.Size = New System.Drawing.Size(89, 25)
		Me.CancelButton_Renamed.Location = New System.Drawing.Point(8, 176)
		Me.CancelButton_Renamed.TabIndex = 1
		Me.CancelButton_Renamed.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton_Renamed.CausesValidation = True
		Me.CancelButton_Renamed.Enabled = True
		Me.CancelButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CancelButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.CancelButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CancelButton_Renamed.TabStop = True
		Me.CancelButton_Renamed.Name = "CancelButton_Renamed"
		Me.OKButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.OKButton.Text = "OK"
		Me.AcceptButton = Me.OKButton
		Me.OKButton.Size = New System.Drawing.Size(89, 25)
		Me.OKButton.Location = New System.Drawing.Point(120, 176)
		Me.OKButton.TabIndex = 0
		Me.OKButton.BackColor = System.Drawing.SystemColors.Control
		Me.OKButton.CausesValidation = True
		Me.OKButton.Enabled = True
		Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OKButton.TabStop = True
		Me.OKButton.Name = "OKButton"
		Me.Controls.Add(Frame1)
		Me.Controls.Add(CancelButton_Renamed)
		Me.Controls.Add(OKButton)
		Me.Frame1.Controls.Add(OffRadioButton)
		Me.Frame1.Controls.Add(OnRadioButton)
		Me.Frame1.Controls.Add(Label5)
		Me.Frame1.Controls.Add(Label4)
		Me.Frame1.Controls.Add(Label3)
		Me.Frame1.Controls.Add(Label2)
		Me.Frame1.Controls.Add(Label1)
		Me.Frame1.Controls.Add(IDLabel)
		Me.Frame1.Controls.Add(PortLabel)
		Me.Frame1.Controls.Add(IPLabel)
		Me.Frame1.Controls.Add(NameLabel)
		Me.Frame1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
