Imports System.Reflection
Imports System.Windows.Forms
Imports DeviceStandIn
Imports Xunit

''' <summary>
''' Drives MainForm through its buttons and checks its fields against the IoModule device object.
''' Devices are started and the form is shown in the constructor. Most tests then call Connect,
''' which runs SearchAndPick before the connect click. After every click the test waits on a status
''' or data text before asserting. Tests either set the device's five-element Serial array before
''' connecting or read it after a write, so the mapping between that array and the combo box texts
''' is checked in both directions.
''' </summary>
Public Class MainFormTests
    Inherits FormTest

    Private ReadOnly Form As New MainForm

    Public Sub New()
        StartDevices()
        Form.Show()
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to 0 on an empty ListBox throws, so the pick waits until the status
    ''' reports the search as done.
    ''' </summary>
    Private Sub SearchAndPick()
        Form.SearchButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Searching DONE")
        Form.ModulesListBox.SelectedIndex = 0
    End Sub

    Private Sub Connect()
        SearchAndPick()
        Form.ConDisconButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Get settings done")
    End Sub

    <Fact>
    Public Sub SearchAndPickFillsTheDevice()
        SearchAndPick()
        Assert.Equal({"127.0.0.1", CStr(Device(Of IoModule)().Port)}, {Form.IPEdit.Text, Form.PortEdit.Text})
        Assert.True(Form.NVTCheckBox.Checked)
    End Sub

    <Fact>
    Public Sub ConnectReadsTheDeviceSettings()
        ' The assertions below expect these five codes to show as baud, data size, parity,
        ' handshake and stop bits, in that order; for example 7 shows as 38400 and parity 1 as
        ' Odd.
        Device(Of IoModule)().Serial = {7, 0, 1, 2, 1}
        Connect()
        Assert.Equal("Disconnect", Form.ConDisconButton.Text)
        Assert.Equal({"38400", "7", "Odd", "RTS/CTS", "2"},
                     {Form.BaudrateComboBox.Text, Form.DatasizeComboBox.Text, Form.ParityComboBox.Text, Form.HandshakeComboBox.Text, Form.StopbitsComboBox.Text})
    End Sub

    <Fact>
    Public Sub WriteSetsTheSettingsAndReadShowsThem()
        Connect()
        ' The expected array {6, 1, 2, 0, 0} shows that the chosen combo indexes reach the device
        ' as they are. Resetting the baud box to 0 before the read means that 19200 can only come
        ' back from the device.
        Form.BaudrateComboBox.SelectedIndex = 6
        Form.ParityComboBox.SelectedIndex = 2
        Form.SetSerialButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Set settings done")
        Assert.Equal({6, 1, 2, 0, 0}, Device(Of IoModule)().Serial)
        Form.BaudrateComboBox.SelectedIndex = 0
        Form.GetSerialButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Get settings done")
        Assert.Equal({"19200", "Even"}, {Form.BaudrateComboBox.Text, Form.ParityComboBox.Text})
    End Sub

    <Fact>
    Public Sub SendComesBackIntoTheDataBox()
        Connect()
        Form.SendButton.PerformClick()
        WaitFor(Function() Form.DataText.Text = "Example data...")
    End Sub

    <Fact>
    Public Sub TypedKeysAreSentAndComeBack()
        Connect()
        ' OnKeyPress is protected on Control, so it is called through reflection to raise KeyPress
        ' on DataText as typing would.
        Dim keyPress = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        keyPress.Invoke(Form.DataText, {New KeyPressEventArgs("h"c)})
        keyPress.Invoke(Form.DataText, {New KeyPressEventArgs("i"c)})
        WaitFor(Function() Form.DataText.Text = "hi")
    End Sub

    <Fact>
    Public Sub TextTheDeviceReceivesIsShown()
        Connect()
        Devices.Command("serial hello")
        WaitFor(Function() Form.DataText.Text = "hello")
    End Sub

    <Fact>
    Public Sub ReadWithNvtOffIsAnError()
        SearchAndPick()
        ' With NVT off, the connect click still runs, but both the get and the set are expected to
        ' report errors.
        Form.NVTCheckBox.Checked = False
        Form.ConDisconButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Get settings error")
        Form.SetSerialButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Set settings error")
    End Sub

    <Fact>
    Public Sub ConnectWithAPortThatIsNoNumberDoesNothing()
        SearchAndPick()
        ' The assertion follows the click with no wait, because a non-numeric port is expected to
        ' leave the button caption at Connect.
        Form.PortEdit.Text = "x"
        Form.ConDisconButton.PerformClick()
        Assert.Equal("Connect", Form.ConDisconButton.Text)
    End Sub

    <Fact>
    Public Sub DisconnectCloses()
        Connect()
        ' The same button disconnects once connected, and afterwards get and set are both expected
        ' to fail.
        Form.ConDisconButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Disconnected")
        Assert.Equal("Connect", Form.ConDisconButton.Text)
        Form.GetSerialButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Get settings error")
        Form.SetSerialButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Set settings error")
    End Sub

End Class
