using System;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using DeviceStandIn;
using ex503_serial_control;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

public class Form1Tests : IDisposable
{
    private readonly Form1 form = new Form1();
    private readonly Devices devices;

    public Form1Tests()
    {
        // Events posted to this context run only while WaitFor pumps messages with DoEvents.
        SynchronizationContext.SetSynchronizationContext(new WindowsFormsSynchronizationContext());
        devices = DeviceStandIn.Program.Start("--udp", "0", "--io", "0", "--setup", "0", "--buffer", "0", "--http", "0");
        Environment.SetEnvironmentVariable("UDPS_PORT", devices.UdpPort.ToString());
        form.Show();
    }

    public void Dispose()
    {
        devices.Stop();
        form.Close();
        // Lets messages queued by the stop and close be processed before the next test builds its
        // own form.
        Application.DoEvents();
    }

    private IoModule Io { get { return devices.All.OfType<IoModule>().First(); } }

    // The form's own (private) controls
    private T Get<T>(string name)
    {
        // GetField gives null for a misspelled or renamed field, which fails here with a
        // NullReferenceException rather than an assertion.
        return (T)typeof(Form1).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
    }

    private string Status { get { return Get<Label>("StatusLabel").Text; } }

    private static void WaitFor(Func<bool> condition)
    {
        DateTime ends = DateTime.Now.AddSeconds(10);
        while (!condition() && DateTime.Now < ends)
        {
            Application.DoEvents();
            Thread.Sleep(10);
        }
        // Checks once more after the loop, so a condition that became true at the last moment
        // still passes.
        Assert.True(condition(), "timed out");
    }

    private void SearchAndPick()
    {
        Get<Button>("SearchButton").PerformClick();
        WaitFor(() => Status == "Searching DONE");
        Get<ListBox>("ModulesListBox").SelectedIndex = 0;
    }

    private void Connect()
    {
        SearchAndPick();
        Get<Button>("ConDisconButton").PerformClick();
        WaitFor(() => Status == "Get settings done");
    }

    [Fact]
    public void SearchAndPickFillsTheDevice()
    {
        SearchAndPick();
        Assert.Equal(new[] { "127.0.0.1", Io.Port.ToString() }, new[] { Get<TextBox>("IPEdit").Text, Get<TextBox>("PortEdit").Text });
        Assert.True(Get<CheckBox>("NVTCheckBox").Checked);
    }

    [Fact]
    public void ConnectReadsTheDeviceSettings()
    {
        // Order is baud, datasize, parity, handshake, stop bits, as in the combo list below. The
        // device's handshake 2 is expected to show as index 1.
        Io.Serial = new[] { 7, 0, 1, 2, 1 };
        Connect();
        Assert.Equal("Disconnect", Get<Button>("ConDisconButton").Text);
        Assert.Equal(new[] { 7, 0, 1, 1, 1 }, new[] { "BaudrateComboBox", "DatasizeComboBox", "ParityComboBox", "HandshakeComboBox", "StopbitsComboBox" }
            .Select(name => Get<ComboBox>(name).SelectedIndex));
    }

    [Fact]
    public void WriteSetsTheSettingsAndReadShowsThem()
    {
        Connect();
        Get<ComboBox>("BaudrateComboBox").SelectedIndex = 6;
        Get<ComboBox>("ParityComboBox").SelectedIndex = 2;
        Get<Button>("SetSerialButton").PerformClick();
        WaitFor(() => Status == "Set settings done");
        // The device receives all five fields in that order, with baud 6 and parity 2 taken from
        // the combos.
        Assert.Equal(new[] { 6, 1, 2, 0, 0 }, Io.Serial);
        // Resetting baud to 0 means only the read back from the device can restore index 6.
        Get<ComboBox>("BaudrateComboBox").SelectedIndex = 0;
        Get<Button>("GetSerialButton").PerformClick();
        WaitFor(() => Status == "Get settings done");
        Assert.Equal(new[] { 6, 2 }, new[] { Get<ComboBox>("BaudrateComboBox").SelectedIndex, Get<ComboBox>("ParityComboBox").SelectedIndex });
    }

    [Fact]
    public void SendComesBackIntoTheDataBox()
    {
        Connect();
        Get<Button>("SendButton").PerformClick();
        WaitFor(() => Get<TextBox>("DataText").Text == "Example data...");
    }

    [Fact]
    public void TypedKeysAreSentAndComeBack()
    {
        Connect();
        // OnKeyPress is protected, so it is invoked through reflection to fire the box's KeyPress
        // handlers as typing would.
        MethodInfo keyPress = typeof(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic | BindingFlags.Instance);
        keyPress.Invoke(Get<TextBox>("DataText"), new object[] { new KeyPressEventArgs('h') });
        keyPress.Invoke(Get<TextBox>("DataText"), new object[] { new KeyPressEventArgs('i') });
        WaitFor(() => Get<TextBox>("DataText").Text == "hi");
    }

    [Fact]
    public void TextTheDeviceReceivesIsShown()
    {
        Connect();
        devices.Command("serial hello");
        WaitFor(() => Get<TextBox>("DataText").Text == "hello");
    }

    [Fact]
    public void ReadWithNvtOffIsAnError()
    {
        SearchAndPick();
        // Connecting still runs the settings read, which must end in the error status with NVT
        // off.
        Get<CheckBox>("NVTCheckBox").Checked = false;
        Get<Button>("ConDisconButton").PerformClick();
        WaitFor(() => Status == "Get settings error");
        Get<Button>("SetSerialButton").PerformClick();
        WaitFor(() => Status == "Set settings error");
    }

    [Fact]
    public void ConnectWithAPortThatIsNoNumberDoesNothing()
    {
        SearchAndPick();
        // The text is digits but exceeds int range, so parsing fails. The button is checked right
        // after the click, with no wait.
        Get<TextBox>("PortEdit").Text = "99999999999";
        Get<Button>("ConDisconButton").PerformClick();
        Assert.Equal("Connect", Get<Button>("ConDisconButton").Text);
    }

    [Fact]
    public void DisconnectCloses()
    {
        Connect();
        Get<Button>("ConDisconButton").PerformClick();
        WaitFor(() => Status == "Disconnected");
        Assert.Equal("Connect", Get<Button>("ConDisconButton").Text);
        // After disconnect, get and set must report their error statuses rather than hang.
        Get<Button>("GetSerialButton").PerformClick();
        WaitFor(() => Status == "Get settings error");
        Get<Button>("SetSerialButton").PerformClick();
        WaitFor(() => Status == "Set settings error");
    }
}
