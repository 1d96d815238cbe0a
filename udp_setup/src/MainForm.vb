' Gives a window for finding UDP-configurable devices and changing their network settings through
' the Udps component. A click on Search calls Search. The component then raises OnSearching, and
' the form clears its fields and disables both buttons. On OnSearch the form lists each usable
' device by MAC and records its device index. Selecting an entry reads that device's settings into
' the fields, and Apply writes them back through Setup. OnSetup, OnSetupRunning and OnError toggle
' the buttons and status text, and a finished setup starts a new search.
Imports UdpsAx
Friend Class MainForm

    Private _Initialized As Boolean

    <System.STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(My.Forms.MainForm)
    End Sub

    ''' <summary>
    ''' Declared WithEvents, so the handlers below attach as soon as the component is assigned on
    ''' load.
    ''' </summary>
    Private WithEvents UdpSetup As Udps
    ' The device index of each list entry
    Private DeviceIndexes As New List(Of Short)

#Region " UI handlers"
    Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        UdpSetup = New UdpsClass

    End Sub


    Private Sub Form_Terminate_Renamed()

        UdpSetup = Nothing

    End Sub

#Region " Searching"
    Private Sub SearchButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SearchButton.Click

        UdpSetup.Search()

    End Sub

    Private Sub UdpSetup_OnSearching() Handles UdpSetup.OnSearching

        ModulesListBox.Items.Clear()

        NameEdit.Text = ""
        IPEdit.Text = ""
        PortEdit.Text = "0"
        MaskEdit.Text = ""
        GatewayEdit.Text = ""
        NVTCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        TEACheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        TCPCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        DHCPCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        DHCPCheckBox.Enabled = True
        FirmwareLabel.Text = "Unknown"
        DevTypeLabel.Text = "Unknown"
        DevTypeNumLabel.Text = "Unknown"

        ' Both buttons stay disabled until OnSearch or OnError re-enables them, so no search or
        ' setup can start while one is running.
        SearchButton.Enabled = False
        ApplyButton.Enabled = False

        StatusLabel.Text = "Searching..."


    End Sub

    Private Sub UdpSetup_OnSearch() Handles UdpSetup.OnSearch

        Dim i As Short

        DeviceIndexes.Clear()
        ' GetDevice is called before MAC is read, and the MAC is taken to belong to that device.
        For i = 0 To UdpSetup.GetCount - 1
            If UdpSetup.GetDevice(i) <> -1 Then
                ModulesListBox.Items.Add(UdpSetup.MAC)
                DeviceIndexes.Add(i)
            End If
        Next i

        SearchButton.Enabled = True
        ApplyButton.Enabled = True

        ' GetCount includes devices that were skipped, so this total can exceed the number of list
        ' entries.
        StatusLabel.Text = "Searching DONE (" & Str(UdpSetup.GetCount) & " dev.)"


    End Sub

    Private Sub ModulesListBox_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ModulesListBox.SelectedIndexChanged
        Dim index As Short

        ' SelectedIndex is -1 when nothing is selected, and that maps to -1 so no device is read.
        index = If(ModulesListBox.SelectedIndex < 0, -1, DeviceIndexes(ModulesListBox.SelectedIndex))
        If index >= 0 And UdpSetup.GetDevice(index) <> -1 Then

            NameEdit.Text = UdpSetup.Name
            IPEdit.Text = UdpSetup.IP
            PortEdit.Text = UdpSetup.Port
            MaskEdit.Text = UdpSetup.Mask
            GatewayEdit.Text = UdpSetup.Gateway
            ' The integer flags from the component are used directly as CheckState values, so 0
            ' shows unchecked and 1 shows checked.
            NVTCheckBox.CheckState = UdpSetup.NvtEnable
            TEACheckBox.CheckState = UdpSetup.TeaEnable
            TCPCheckBox.CheckState = UdpSetup.TcpSetupEnable
            DHCPCheckBox.CheckState = UdpSetup.DhcpEnable
            DHCPCheckBox.Enabled = (UdpSetup.DhcpSupport <> 0)
            FirmwareLabel.Text = UdpSetup.Firmware
            DevTypeLabel.Text = UdpSetup.DevType
            DevTypeNumLabel.Text = UdpSetup.DevTypeNum

        End If
    End Sub

#End Region

#Region " Setup "
    Private Sub ApplyButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApplyButton.Click
        Dim index As Short

        index = If(ModulesListBox.SelectedIndex < 0, -1, DeviceIndexes(ModulesListBox.SelectedIndex))

        ' Setup runs only for a numeric port and when GetDevice returns exactly 0, which is
        ' stricter than the <> -1 test used when listing.
        If IsNumeric(PortEdit.Text) And UdpSetup.GetDevice(index) = 0 Then

            UdpSetup.Name = NameEdit.Text
            UdpSetup.IP = IPEdit.Text
            UdpSetup.Port = PortEdit.Text
            UdpSetup.Mask = MaskEdit.Text
            UdpSetup.Gateway = GatewayEdit.Text
            UdpSetup.NvtEnable = NVTCheckBox.CheckState
            UdpSetup.TeaEnable = TEACheckBox.CheckState
            UdpSetup.TcpSetupEnable = TCPCheckBox.CheckState
            UdpSetup.DhcpEnable = DHCPCheckBox.CheckState

            UdpSetup.Setup(index)
        End If


    End Sub

    Private Sub UdpSetup_OnSetupRunning() Handles UdpSetup.OnSetupRunning
        SearchButton.Enabled = False
        ApplyButton.Enabled = False

        StatusLabel.Text = "Setup running..."
    End Sub

    Private Sub UdpSetup_OnSetup() Handles UdpSetup.OnSetup
        SearchButton.Enabled = True
        ApplyButton.Enabled = True

        StatusLabel.Text = "Setup DONE"

        ' Searching again refreshes the list and fields so they show the settings just applied.
        UdpSetup.Search()
    End Sub

#End Region

#Region " Error handling"
    Private Sub UdpSetup_OnError(ByVal Code As UdpsErrorT) Handles UdpSetup.OnError

        SearchButton.Enabled = True
        ApplyButton.Enabled = True

        ' For codes other than these two, the buttons are re-enabled but the status text stays as
        ' it was.
        Select Case Code
            Case UdpsErrorT.UDPS_ERROR_SEARCH
                StatusLabel.Text = "Searching ERROR"
            Case UdpsErrorT.UDPS_ERROR_SETUP
                StatusLabel.Text = "Setup ERROR"
        End Select

    End Sub
#End Region

#End Region
End Class
