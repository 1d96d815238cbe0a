Imports DeviceStandIn
Imports Xunit

''' <summary>
''' Each test builds and shows a fresh MainForm and drives it through its buttons and list, using
''' the StartDevices, Devices, Device(Of T) and WaitFor helpers it inherits or imports.
''' </summary>
Public Class MainFormTests
    Inherits FormTest

    Private ReadOnly Form As New MainForm
    ''' <summary>
    ''' Keeps every text the status label takes, in order, so a test can see a short-lived status
    ''' such as "Setup DONE" even after a later search has overwritten it.
    ''' </summary>
    Private ReadOnly Status As New List(Of String)

    Public Sub New()
        Form.Show()
        AddHandler Form.StatusLabel.TextChanged, Sub() Status.Add(Form.StatusLabel.Text)
    End Sub

    Private Sub Search()
        Form.SearchButton.PerformClick()
        ' Searching finishes asynchronously, so the wait matches only the final status prefix,
        ' whatever device count it reports.
        WaitFor(Function() Form.StatusLabel.Text.StartsWith("Searching DONE"))
    End Sub

    <Fact>
    Public Sub SearchListsTheDevices()
        StartDevices()
        Search()
        ' Assert.Equal on sequences compares element by element, so the list box must show the
        ' MACs in the same order that Devices.All yields them.
        Assert.Equal(Devices.All.Select(Function(d) d.MAC), Form.ModulesListBox.Items.Cast(Of String))
        Assert.Equal("Searching DONE ( 3 dev.)", Form.StatusLabel.Text)
    End Sub

    <Fact>
    Public Sub SelectingADeviceFillsEveryField()
        StartDevices()
        Dim io = Device(Of IoModule)()
        ' These values are set before the search so the search reply carries them; the test then
        ' expects TEA checked and the DHCP box both unchecked and disabled.
        io.Tea = 1
        io.DhcpSupport = 0
        Search()
        ' Setting SelectedIndex raises the selection change at once, so the fields are filled
        ' before the asserts below run.
        Form.ModulesListBox.SelectedIndex = 0
        Assert.Equal(io.Name, Form.NameEdit.Text)
        Assert.Equal("127.0.0.1", Form.IPEdit.Text)
        Assert.Equal(CStr(io.Port), Form.PortEdit.Text)
        Assert.Equal(io.Mask, Form.MaskEdit.Text)
        Assert.Equal(io.Gateway, Form.GatewayEdit.Text)
        Assert.True(Form.NVTCheckBox.Checked And Form.TEACheckBox.Checked And Form.TCPCheckBox.Checked)
        Assert.False(Form.DHCPCheckBox.Checked Or Form.DHCPCheckBox.Enabled)
        Assert.Equal({io.Firmware, io.DevType, "1"}, {Form.FirmwareLabel.Text, Form.DevTypeLabel.Text, Form.DevTypeNumLabel.Text})
    End Sub

    <Fact>
    Public Sub ApplyChangesTheDeviceAndSearchesAgain()
        StartDevices()
        Search()
        Form.ModulesListBox.SelectedIndex = 1
        ' Binding to port 0 makes the OS pick a free port; stopping the listener releases it so
        ' the device can take it.
        Dim port = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        port.Start()
        Dim free = CType(port.LocalEndpoint, Net.IPEndPoint).Port
        port.Stop()
        Form.NameEdit.Text = "Store 7"
        ' "x" is not a port number, so this Apply must not start a setup: the status still reads
        ' the last "Searching DONE" straight after the click.
        Form.PortEdit.Text = "x"
        Form.ApplyButton.PerformClick()
        Assert.StartsWith("Searching DONE", Form.StatusLabel.Text)
        Form.PortEdit.Text = CStr(free)
        Form.ApplyButton.PerformClick()
        Assert.Equal("Setup running...", Form.StatusLabel.Text)
        ' Clearing drops older entries, so only a "Setup DONE" from this Apply satisfies the wait
        ' below.
        Status.Clear()
        WaitFor(Function() Status.Contains("Setup DONE") And Form.StatusLabel.Text.StartsWith("Searching DONE"))
        Dim buffer = Device(Of BufferDevice)()
        Assert.Equal({"Store 7", CStr(free)}, {buffer.Name, CStr(buffer.Port)})
        ' Reselecting after the automatic search reloads the fields from the new search results.
        Form.ModulesListBox.SelectedIndex = 1
        Assert.Equal({"Store 7", CStr(free)}, {Form.NameEdit.Text, Form.PortEdit.Text})
        ' The TcpClient constructor throws if nothing listens, so connecting proves the device now
        ' serves on the new port.
        Using client As New Net.Sockets.TcpClient("127.0.0.1", free)
        End Using
    End Sub

    <Fact>
    Public Sub SearchWithNoDeviceFindsNone()
        StartDevices()
        Devices.Stop()
        Search()
        Assert.Equal("Searching DONE ( 0 dev.)", Form.StatusLabel.Text)
    End Sub

    <Fact>
    Public Sub ApplyThatNoDeviceConfirmsIsAnError()
        StartDevices()
        Search()
        ' The devices stay in the list from the search but can no longer answer, so the Apply gets
        ' no confirmation.
        Devices.Stop()
        Form.ModulesListBox.SelectedIndex = 0
        Form.ApplyButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Setup ERROR")
        Assert.True(Form.SearchButton.Enabled)
    End Sub

End Class
