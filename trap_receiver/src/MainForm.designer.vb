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
	Public WithEvents TrapsList As System.Windows.Forms.ListBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents PortEdit As System.Windows.Forms.TextBox
	Public WithEvents StartStopButton As System.Windows.Forms.Button
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents StatusLabel As System.Windows.Forms.Label
	Public WithEvents MainGroupBox As System.Windows.Forms.GroupBox
	'Note: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.TrapsList = New System.Windows.Forms.ListBox
		Me.MainGroupBox = New System.Windows.Forms.GroupBox
		Me.PortEdit = New System.Windows.Forms.TextBox
		Me.StartStopButton = New System.Windows.Forms.Button
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.StatusLabel = New System.Windows.Forms.Label
		Me.Frame1.SuspendLayout()
		Me.MainGroupBox.SuspendLayout()
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.Text = "EX406: Poseidon & Damocles SNMP Traps"
		Me.ClientSize = New System.Drawing.Size(705, 272)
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
		Me.Frame1.Text = " Trap List "
		Me.Frame1.Size = New System.Drawing.Size(521, 257)
		Me.Frame1.Location = New System.Drawing.Point(176, 8)
		Me.Frame1.TabIndex = 3
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Enabled = True
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Visible = True
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.Name = "Frame1"
		Me.TrapsList.Size = New System.Drawing.Size(505, 228)
		Me.TrapsList.Location = New System.Drawing.Point(8, 24)
		Me.TrapsList.TabIndex = 4
		Me.TrapsList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TrapsList.BackColor = System.Drawing.SystemColors.Window
		Me.TrapsList.CausesValidation = True
		Me.TrapsList.Enabled = True
		Me.TrapsList.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TrapsList.IntegralHeight = True
		Me.TrapsList.Cursor = System.Windows.Forms.Cursors.Default
		Me.TrapsList.SelectionMode = System.Windows.Forms.SelectionMode.One
		Me.TrapsList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TrapsList.Sorted = False
		Me.TrapsList.TabStop = True
		Me.TrapsList.Visible = True
		Me.TrapsList.MultiColumn = False
		Me.TrapsList.Name = "TrapsList"
		Me.MainGroupBox.Text = " Trap Destination "
		Me.MainGroupBox.Size = New System.Drawing.Size(161, 257)
		Me.MainGroupBox.Location = New System.Drawing.Point(8, 8)
		Me.MainGroupBox.TabIndex = 0
		Me.MainGroupBox.BackColor = System.Drawing.SystemColors.Control
		Me.MainGroupBox.Enabled = True
		Me.MainGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.MainGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MainGroupBox.Visible = True
		Me.MainGroupBox.Padding = New System.Windows.Forms.Padding(0)
		Me.MainGroupBox.Name = "MainGroupBox"
		Me.PortEdit.AutoSize = False
		Me.PortEdit.Size = New System.Drawing.Size(65, 19)
		Me.PortEdit.Location = New System.Drawing.Point(24, 48)
		Me.PortEdit.TabIndex = 6
		Me.PortEdit.Text = "162"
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
		Me.StartStopButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.StartStopButton.Text = "Start Receiver"
		Me.StartStopButton.Size = New System.Drawing.Size(137, 25)
		Me.StartStopButton.Location = New System.Drawing.Point(16, 216)
		Me.StartStopButton.TabIndex = 1
		Me.StartStopButton.BackColor = System.Drawing.SystemColors.Control
		Me.StartStopButton.CausesValidation = True
		Me.StartStopButton.Enabled = True
		Me.StartStopButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StartStopButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.StartStopButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartStopButton.TabStop = True
		Me.StartStopButton.Name = "StartStopButton"
		Me.Label3.Text = "Port:"
		Me.Label3.Size = New System.Drawing.Size(33, 17)
		Me.Label3.Location = New System.Drawing.Point(24, 32)
		Me.Label3.TabIndex = 7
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
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Label2.Text = "SNMP receiver Status:"
		Me.Label2.Size = New System.Drawing.Size(145, 17)
		Me.Label2.Location = New System.Drawing.Point(8, 112)
		Me.Label2.TabIndex = 5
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
		Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.StatusLabel.Text = "Stop"
		Me.StatusLabel.Size = New System.Drawing.Size(145, 17)
		Me.StatusLabel.Location = New System.Drawing.Point(8, 144)
		Me.StatusLabel.TabIndex = 2
		Me.StatusLabel.BackColor = System.Drawing.SystemColors.Control
		Me.StatusLabel.Enabled = True
		Me.StatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StatusLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.StatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StatusLabel.UseMnemonic = True
		Me.StatusLabel.Visible = True
		Me.StatusLabel.AutoSize = False
		Me.StatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.StatusLabel.Name = "StatusLabel"
		Me.Controls.Add(Frame1)
		Me.Controls.Add(MainGroupBox)
		Me.Frame1.Controls.Add(TrapsList)
		Me.MainGroupBox.Controls.Add(PortEdit)
		Me.MainGroupBox.Controls.Add(StartStopButton)
		Me.MainGroupBox.Controls.Add(Label3)
		Me.MainGroupBox.Controls.Add(Label2)
		Me.MainGroupBox.Controls.Add(StatusLabel)
		Me.Frame1.ResumeLayout(False)
		Me.MainGroupBox.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
