Imports UdpsAx
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MainForm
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
            If Not _Initialized Then
                Form_Terminate_Renamed()
                _Initialized = True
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
    Public WithEvents DHCPCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents TCPCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents TEACheckBox As System.Windows.Forms.CheckBox
    Public WithEvents NameEdit As System.Windows.Forms.TextBox
    Public WithEvents NVTCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents ApplyButton As System.Windows.Forms.Button
    Public WithEvents SearchButton As System.Windows.Forms.Button
    Public WithEvents GatewayEdit As System.Windows.Forms.TextBox
    Public WithEvents MaskEdit As System.Windows.Forms.TextBox
    Public WithEvents PortEdit As System.Windows.Forms.TextBox
    Public WithEvents IPEdit As System.Windows.Forms.TextBox
    Public WithEvents ModulesListBox As System.Windows.Forms.ListBox
    Public WithEvents DevTypeNumLabel As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents DevTypeLabel As System.Windows.Forms.Label
    Public WithEvents FirmwareLabel As System.Windows.Forms.Label
    Public WithEvents StatusLabel As System.Windows.Forms.Label
    Public WithEvents NameLabel As System.Windows.Forms.Label
    Public WithEvents GatewayLabel As System.Windows.Forms.Label
    Public WithEvents MaskLabel As System.Windows.Forms.Label
    Public WithEvents PortLabel As System.Windows.Forms.Label
    Public WithEvents IPLabel As System.Windows.Forms.Label
    Public WithEvents MACLabel As System.Windows.Forms.Label
    Public WithEvents UDPSetupGroupBox As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.UDPSetupGroupBox = New System.Windows.Forms.GroupBox
        Me.DHCPCheckBox = New System.Windows.Forms.CheckBox
        Me.TCPCheckBox = New System.Windows.Forms.CheckBox
        Me.TEACheckBox = New System.Windows.Forms.CheckBox
        Me.NameEdit = New System.Windows.Forms.TextBox
        Me.NVTCheckBox = New System.Windows.Forms.CheckBox
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.SearchButton = New System.Windows.Forms.Button
        Me.GatewayEdit = New System.Windows.Forms.TextBox
        Me.MaskEdit = New System.Windows.Forms.TextBox
        Me.PortEdit = New System.Windows.Forms.TextBox
        Me.IPEdit = New System.Windows.Forms.TextBox
        Me.ModulesListBox = New System.Windows.Forms.ListBox
        Me.DevTypeNumLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.DevTypeLabel = New System.Windows.Forms.Label
        Me.FirmwareLabel = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.NameLabel = New System.Windows.Forms.Label
        Me.GatewayLabel = New System.Windows.Forms.Label
        Me.MaskLabel = New System.Windows.Forms.Label
        Me.PortLabel = New System.Windows.Forms.Label
        Me.IPLabel = New System.Windows.Forms.Label
        Me.MACLabel = New System.Windows.Forms.Label
        Me.UDPSetupGroupBox.SuspendLayout()
        Me.SuspendLayout()
        Me.ToolTip1.Active = True
        '
        'MainForm
        '
        Me.Text = "EX401: UDP Setup"
        Me.ClientSize = New System.Drawing.Size(354, 323)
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
        '
        'UDPSetupGroupBox
        '
        Me.UDPSetupGroupBox.Text = "UDP setup"
        Me.UDPSetupGroupBox.Size = New System.Drawing.Size(337, 313)
        Me.UDPSetupGroupBox.Location = New System.Drawing.Point(8, 8)
        Me.UDPSetupGroupBox.TabIndex = 0
        Me.UDPSetupGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.UDPSetupGroupBox.Enabled = True
        Me.UDPSetupGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UDPSetupGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UDPSetupGroupBox.Visible = True
        Me.UDPSetupGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.UDPSetupGroupBox.Name = "UDPSetupGroupBox"
        '
        'DHCPCheckBox
        '
        Me.DHCPCheckBox.Text = "DHCP enable"
        Me.DHCPCheckBox.Size = New System.Drawing.Size(113, 17)
        Me.DHCPCheckBox.Location = New System.Drawing.Point(200, 272)
        Me.DHCPCheckBox.TabIndex = 22
        Me.DHCPCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DHCPCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.DHCPCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.DHCPCheckBox.CausesValidation = True
        Me.DHCPCheckBox.Enabled = True
        Me.DHCPCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DHCPCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.DHCPCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DHCPCheckBox.Appearance = System.Windows.Forms.Appearance.Normal
        Me.DHCPCheckBox.TabStop = True
        Me.DHCPCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.DHCPCheckBox.Visible = True
        Me.DHCPCheckBox.Name = "DHCPCheckBox"
        '
        'TCPCheckBox
        '
        Me.TCPCheckBox.Text = "TCP Setup enable"
        Me.TCPCheckBox.Size = New System.Drawing.Size(113, 17)
        Me.TCPCheckBox.Location = New System.Drawing.Point(200, 256)
        Me.TCPCheckBox.TabIndex = 21
        Me.TCPCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TCPCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.TCPCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.TCPCheckBox.CausesValidation = True
        Me.TCPCheckBox.Enabled = True
        Me.TCPCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TCPCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TCPCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCPCheckBox.Appearance = System.Windows.Forms.Appearance.Normal
        Me.TCPCheckBox.TabStop = True
        Me.TCPCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.TCPCheckBox.Visible = True
        Me.TCPCheckBox.Name = "TCPCheckBox"
        '
        'TEACheckBox
        '
        Me.TEACheckBox.Text = "TEA enable"
        Me.TEACheckBox.Size = New System.Drawing.Size(97, 17)
        Me.TEACheckBox.Location = New System.Drawing.Point(200, 240)
        Me.TEACheckBox.TabIndex = 20
        Me.TEACheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TEACheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.TEACheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.TEACheckBox.CausesValidation = True
        Me.TEACheckBox.Enabled = True
        Me.TEACheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TEACheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TEACheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEACheckBox.Appearance = System.Windows.Forms.Appearance.Normal
        Me.TEACheckBox.TabStop = True
        Me.TEACheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.TEACheckBox.Visible = True
        Me.TEACheckBox.Name = "TEACheckBox"
        '
        'NameEdit
        '
        Me.NameEdit.AutoSize = False
        Me.NameEdit.Size = New System.Drawing.Size(121, 19)
        Me.NameEdit.Location = New System.Drawing.Point(200, 40)
        Me.NameEdit.TabIndex = 14
        Me.NameEdit.AcceptsReturn = True
        Me.NameEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.NameEdit.BackColor = System.Drawing.SystemColors.Window
        Me.NameEdit.CausesValidation = True
        Me.NameEdit.Enabled = True
        Me.NameEdit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NameEdit.HideSelection = True
        Me.NameEdit.ReadOnly = False
        Me.NameEdit.Maxlength = 0
        Me.NameEdit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NameEdit.MultiLine = False
        Me.NameEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NameEdit.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.NameEdit.TabStop = True
        Me.NameEdit.Visible = True
        Me.NameEdit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NameEdit.Name = "NameEdit"
        '
        'NVTCheckBox
        '
        Me.NVTCheckBox.Text = "NVT enable"
        Me.NVTCheckBox.Size = New System.Drawing.Size(121, 17)
        Me.NVTCheckBox.Location = New System.Drawing.Point(200, 224)
        Me.NVTCheckBox.TabIndex = 13
        Me.NVTCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NVTCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.NVTCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.NVTCheckBox.CausesValidation = True
        Me.NVTCheckBox.Enabled = True
        Me.NVTCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NVTCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.NVTCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NVTCheckBox.Appearance = System.Windows.Forms.Appearance.Normal
        Me.NVTCheckBox.TabStop = True
        Me.NVTCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.NVTCheckBox.Visible = True
        Me.NVTCheckBox.Name = "NVTCheckBox"
        '
        'ApplyButton
        '
        Me.ApplyButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ApplyButton.Text = "Apply changes"
        Me.ApplyButton.Size = New System.Drawing.Size(169, 25)
        Me.ApplyButton.Location = New System.Drawing.Point(16, 240)
        Me.ApplyButton.TabIndex = 12
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.CausesValidation = True
        Me.ApplyButton.Enabled = True
        Me.ApplyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplyButton.TabStop = True
        Me.ApplyButton.Name = "ApplyButton"
        '
        'SearchButton
        '
        Me.SearchButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.SearchButton.Text = "Search"
        Me.SearchButton.Size = New System.Drawing.Size(169, 25)
        Me.SearchButton.Location = New System.Drawing.Point(16, 208)
        Me.SearchButton.TabIndex = 11
        Me.SearchButton.BackColor = System.Drawing.SystemColors.Control
        Me.SearchButton.CausesValidation = True
        Me.SearchButton.Enabled = True
        Me.SearchButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SearchButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SearchButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SearchButton.TabStop = True
        Me.SearchButton.Name = "SearchButton"
        '
        'GatewayEdit
        '
        Me.GatewayEdit.AutoSize = False
        Me.GatewayEdit.Size = New System.Drawing.Size(121, 19)
        Me.GatewayEdit.Location = New System.Drawing.Point(200, 200)
        Me.GatewayEdit.TabIndex = 9
        Me.GatewayEdit.AcceptsReturn = True
        Me.GatewayEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.GatewayEdit.BackColor = System.Drawing.SystemColors.Window
        Me.GatewayEdit.CausesValidation = True
        Me.GatewayEdit.Enabled = True
        Me.GatewayEdit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GatewayEdit.HideSelection = True
        Me.GatewayEdit.ReadOnly = False
        Me.GatewayEdit.Maxlength = 0
        Me.GatewayEdit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GatewayEdit.MultiLine = False
        Me.GatewayEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GatewayEdit.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GatewayEdit.TabStop = True
        Me.GatewayEdit.Visible = True
        Me.GatewayEdit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GatewayEdit.Name = "GatewayEdit"
        '
        'MaskEdit
        '
        Me.MaskEdit.AutoSize = False
        Me.MaskEdit.Size = New System.Drawing.Size(121, 19)
        Me.MaskEdit.Location = New System.Drawing.Point(200, 160)
        Me.MaskEdit.TabIndex = 7
        Me.MaskEdit.AcceptsReturn = True
        Me.MaskEdit.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.MaskEdit.BackColor = System.Drawing.SystemColors.Window
        Me.MaskEdit.CausesValidation = True
        Me.MaskEdit.Enabled = True
        Me.MaskEdit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MaskEdit.HideSelection = True
        Me.MaskEdit.ReadOnly = False
        Me.MaskEdit.Maxlength = 0
        Me.MaskEdit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MaskEdit.MultiLine = False
        Me.MaskEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaskEdit.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MaskEdit.TabStop = True
        Me.MaskEdit.Visible = True
        Me.MaskEdit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MaskEdit.Name = "MaskEdit"
        '
        'PortEdit
        '
        Me.PortEdit.AutoSize = False
        Me.PortEdit.Size = New System.Drawing.Size(121, 19)
        Me.PortEdit.Location = New System.Drawing.Point(200, 120)
        Me.PortEdit.TabIndex = 5
        Me.PortEdit.Text = "0"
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
        '
        'IPEdit
        '
        Me.IPEdit.AutoSize = False
        Me.IPEdit.Size = New System.Drawing.Size(121, 19)
        Me.IPEdit.Location = New System.Drawing.Point(200, 80)
        Me.IPEdit.TabIndex = 3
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
        '
        'ModulesListBox
        '
        Me.ModulesListBox.Size = New System.Drawing.Size(169, 111)
        Me.ModulesListBox.Location = New System.Drawing.Point(16, 40)
        Me.ModulesListBox.TabIndex = 2
        Me.ModulesListBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ModulesListBox.BackColor = System.Drawing.SystemColors.Window
        Me.ModulesListBox.CausesValidation = True
        Me.ModulesListBox.Enabled = True
        Me.ModulesListBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ModulesListBox.IntegralHeight = True
        Me.ModulesListBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ModulesListBox.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.ModulesListBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModulesListBox.Sorted = False
        Me.ModulesListBox.TabStop = True
        Me.ModulesListBox.Visible = True
        Me.ModulesListBox.MultiColumn = False
        Me.ModulesListBox.Name = "ModulesListBox"
        '
        'DevTypeNumLabel
        '
        Me.DevTypeNumLabel.Text = "Unknown"
        Me.DevTypeNumLabel.Size = New System.Drawing.Size(121, 17)
        Me.DevTypeNumLabel.Location = New System.Drawing.Point(16, 152)
        Me.DevTypeNumLabel.TabIndex = 23
        Me.DevTypeNumLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.DevTypeNumLabel.BackColor = System.Drawing.SystemColors.Control
        Me.DevTypeNumLabel.Enabled = True
        Me.DevTypeNumLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DevTypeNumLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DevTypeNumLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DevTypeNumLabel.UseMnemonic = True
        Me.DevTypeNumLabel.Visible = True
        Me.DevTypeNumLabel.AutoSize = False
        Me.DevTypeNumLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DevTypeNumLabel.Name = "DevTypeNumLabel"
        '
        'Label1
        '
        Me.Label1.Text = "Status:"
        Me.Label1.Size = New System.Drawing.Size(33, 17)
        Me.Label1.Location = New System.Drawing.Point(16, 288)
        Me.Label1.TabIndex = 19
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
        '
        'DevTypeLabel
        '
        Me.DevTypeLabel.Text = "Unknown"
        Me.DevTypeLabel.Size = New System.Drawing.Size(169, 17)
        Me.DevTypeLabel.Location = New System.Drawing.Point(16, 168)
        Me.DevTypeLabel.TabIndex = 18
        Me.DevTypeLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.DevTypeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.DevTypeLabel.Enabled = True
        Me.DevTypeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DevTypeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DevTypeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DevTypeLabel.UseMnemonic = True
        Me.DevTypeLabel.Visible = True
        Me.DevTypeLabel.AutoSize = False
        Me.DevTypeLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DevTypeLabel.Name = "DevTypeLabel"
        '
        'FirmwareLabel
        '
        Me.FirmwareLabel.Text = "Unknown"
        Me.FirmwareLabel.Size = New System.Drawing.Size(169, 17)
        Me.FirmwareLabel.Location = New System.Drawing.Point(16, 184)
        Me.FirmwareLabel.TabIndex = 17
        Me.FirmwareLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.FirmwareLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FirmwareLabel.Enabled = True
        Me.FirmwareLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirmwareLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirmwareLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirmwareLabel.UseMnemonic = True
        Me.FirmwareLabel.Visible = True
        Me.FirmwareLabel.AutoSize = False
        Me.FirmwareLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FirmwareLabel.Name = "FirmwareLabel"
        '
        'StatusLabel
        '
        Me.StatusLabel.Text = "Ready"
        Me.StatusLabel.Size = New System.Drawing.Size(273, 17)
        Me.StatusLabel.Location = New System.Drawing.Point(56, 288)
        Me.StatusLabel.TabIndex = 16
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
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
        '
        'NameLabel
        '
        Me.NameLabel.Text = "Name:"
        Me.NameLabel.Size = New System.Drawing.Size(49, 17)
        Me.NameLabel.Location = New System.Drawing.Point(200, 24)
        Me.NameLabel.TabIndex = 15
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
        '
        'GatewayLabel
        '
        Me.GatewayLabel.Text = "Gateway"
        Me.GatewayLabel.Size = New System.Drawing.Size(121, 17)
        Me.GatewayLabel.Location = New System.Drawing.Point(200, 184)
        Me.GatewayLabel.TabIndex = 10
        Me.GatewayLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.GatewayLabel.BackColor = System.Drawing.SystemColors.Control
        Me.GatewayLabel.Enabled = True
        Me.GatewayLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GatewayLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.GatewayLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GatewayLabel.UseMnemonic = True
        Me.GatewayLabel.Visible = True
        Me.GatewayLabel.AutoSize = False
        Me.GatewayLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GatewayLabel.Name = "GatewayLabel"
        '
        'MaskLabel
        '
        Me.MaskLabel.Text = "Mask:"
        Me.MaskLabel.Size = New System.Drawing.Size(121, 17)
        Me.MaskLabel.Location = New System.Drawing.Point(200, 144)
        Me.MaskLabel.TabIndex = 8
        Me.MaskLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MaskLabel.BackColor = System.Drawing.SystemColors.Control
        Me.MaskLabel.Enabled = True
        Me.MaskLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MaskLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaskLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaskLabel.UseMnemonic = True
        Me.MaskLabel.Visible = True
        Me.MaskLabel.AutoSize = False
        Me.MaskLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskLabel.Name = "MaskLabel"
        '
        'PortLabel
        '
        Me.PortLabel.Text = "Port"
        Me.PortLabel.Size = New System.Drawing.Size(121, 17)
        Me.PortLabel.Location = New System.Drawing.Point(200, 104)
        Me.PortLabel.TabIndex = 6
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
        '
        'IPLabel
        '
        Me.IPLabel.Text = "IP:"
        Me.IPLabel.Size = New System.Drawing.Size(121, 17)
        Me.IPLabel.Location = New System.Drawing.Point(200, 64)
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
        '
        'MACLabel
        '
        Me.MACLabel.Text = "Device's MAC list:"
        Me.MACLabel.Size = New System.Drawing.Size(129, 17)
        Me.MACLabel.Location = New System.Drawing.Point(16, 24)
        Me.MACLabel.TabIndex = 1
        Me.MACLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MACLabel.BackColor = System.Drawing.SystemColors.Control
        Me.MACLabel.Enabled = True
        Me.MACLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MACLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MACLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MACLabel.UseMnemonic = True
        Me.MACLabel.Visible = True
        Me.MACLabel.AutoSize = False
        Me.MACLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MACLabel.Name = "MACLabel"
        '
        'MainForm
        '
        Me.Controls.Add(UDPSetupGroupBox)
        Me.UDPSetupGroupBox.Controls.Add(DHCPCheckBox)
        Me.UDPSetupGroupBox.Controls.Add(TCPCheckBox)
        Me.UDPSetupGroupBox.Controls.Add(TEACheckBox)
        Me.UDPSetupGroupBox.Controls.Add(NameEdit)
        Me.UDPSetupGroupBox.Controls.Add(NVTCheckBox)
        Me.UDPSetupGroupBox.Controls.Add(ApplyButton)
        Me.UDPSetupGroupBox.Controls.Add(SearchButton)
        Me.UDPSetupGroupBox.Controls.Add(GatewayEdit)
        Me.UDPSetupGroupBox.Controls.Add(MaskEdit)
        Me.UDPSetupGroupBox.Controls.Add(PortEdit)
        Me.UDPSetupGroupBox.Controls.Add(IPEdit)
        Me.UDPSetupGroupBox.Controls.Add(ModulesListBox)
        Me.UDPSetupGroupBox.Controls.Add(DevTypeNumLabel)
        Me.UDPSetupGroupBox.Controls.Add(Label1)
        Me.UDPSetupGroupBox.Controls.Add(DevTypeLabel)
        Me.UDPSetupGroupBox.Controls.Add(FirmwareLabel)
        Me.UDPSetupGroupBox.Controls.Add(StatusLabel)
        Me.UDPSetupGroupBox.Controls.Add(NameLabel)
        Me.UDPSetupGroupBox.Controls.Add(GatewayLabel)
        Me.UDPSetupGroupBox.Controls.Add(MaskLabel)
        Me.UDPSetupGroupBox.Controls.Add(PortLabel)
        Me.UDPSetupGroupBox.Controls.Add(IPLabel)
        Me.UDPSetupGroupBox.Controls.Add(MACLabel)
        Me.UDPSetupGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region 
End Class
