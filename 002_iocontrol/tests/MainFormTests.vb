' Both I/O control programs run these tests (002 with 8 inputs and 8 outputs, 008 with 12 and 4).
Imports DeviceStandIn
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Each test works the form through clicks and field edits, waits for the status text that the form
''' sets from device events, and then checks the checkboxes against the device values.
''' </summary>
Public Class MainFormTests
    Inherits FormTest

    Private ReadOnly Form As New MainForm
    ''' <summary>
    ''' Holds every StatusLabel text in the order it was set, so a test can see texts such as
    ''' "Connecting..." that later events overwrite.
    ''' </summary>
    Private ReadOnly Status As New List(Of String)

    Public Sub New()
        Form.Show()
        ' The handler is attached after Show, so texts set while the form loads are not recorded.
        AddHandler Form.StatusLabel.TextChanged, Sub() Status.Add(Form.StatusLabel.Text)
    End Sub

    Private ReadOnly Property Io As IoModule
        Get
            Return Device(Of IoModule)()
        End Get
    End Property

    ''' <summary>
    ''' Selecting entry 0 makes the form fill the IP, port and device fields from the first device
    ''' found, so the search must have finished before the selection.
    ''' </summary>
    Private Sub SearchAndPick()
        Form.SearchButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Searching DONE")
        Form.ModulesListBox.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The device starts with inputs 2 (binary 10) and outputs 4 (binary 100), which
    ''' ConnectReadsInputsAndOutputs expects to read back. Status is cleared just before the click,
    ''' so Take(2) holds only this connect's first two texts.
    ''' </summary>
    Private Sub Connect()
        StartDevices()
        Io.Inputs = 2
        Io.Outputs = 4
        SearchAndPick()
        Status.Clear()
        Form.ConDisconButton.PerformClick()
        ' Setting the boxes from the outputs read sends each changed pin back
        WaitFor(Function() Status.Contains("Get outputs done") And Form.StatusLabel.Text.EndsWith("done"))
        Assert.Equal({"Connecting...", "Connected"}, Status.Take(2))
    End Sub

    ''' <summary>
    ''' Rebuilds a number from the boxes, with box i adding bit i. For example, boxes 0 and 2
    ''' checked give 1 Or 4 = 5.
    ''' </summary>
    Private Function Checked(boxes As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray) As Integer
        Dim value = 0
        For i As Short = 0 To boxes.Count - 1
            If boxes(i).Checked Then value = value Or (1 << i)
        Next
        Return value
    End Function

    <Fact>
    Public Sub SearchAndPickFillsIPAndPort()
        StartDevices()
        SearchAndPick()
        Assert.Equal({"127.0.0.1", CStr(Io.Port)}, {Form.IPEdit.Text, Form.PortEdit.Text})
        Assert.Equal(Io.DevType, Form.DeviceTypeLabel.Text)
    End Sub

    <Fact>
    Public Sub ConnectReadsInputsAndOutputs()
        Connect()
        Assert.Equal("Disconnect", Form.ConDisconButton.Text)
        Assert.Equal({2, 4}, {Checked(Form.InCheckBox), Checked(Form.OutCheckBox)})
    End Sub

    <Fact>
    Public Sub ReadValuesReadsInputsAndOutputs()
        Connect()
        Io.Inputs = 1
        Form.ReadInputsButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Get inputs done")
        Assert.Equal(1, Checked(Form.InCheckBox))
        Io.Outputs = 8
        Form.ReadOutputsButton.PerformClick()
        WaitFor(Function() Checked(Form.OutCheckBox) = 8)
    End Sub

    <Fact>
    Public Sub SetOutputsSetsTheDevice()
        Connect()
        Form.OutEdit.Text = "5"
        Form.SetOutputsButton.PerformClick()
        WaitFor(Function() Status.Contains("Set outputs done"))
        Assert.Equal(5, Checked(Form.OutCheckBox))
        Assert.Equal(5, Io.Outputs)
    End Sub

    <Fact>
    Public Sub TickingAnOutputSetsThatPin()
        Connect()
        Status.Clear()
        ' Outputs start at 4, so ticking box 1 adds 2 and the device holds 6. Unticking box 2 then
        ' removes 4 and leaves 2.
        Form.OutCheckBox(1).CheckState = CheckState.Checked
        WaitFor(Function() Status.Contains("Set output pin done"))
        Assert.Equal(6, Io.Outputs)
        Form.OutCheckBox(2).CheckState = CheckState.Unchecked
        WaitFor(Function() Io.Outputs = 2)
    End Sub

    <Fact>
    Public Sub InputChangesAreShown()
        Connect()
        Devices.Command("in 3")
        WaitFor(Function() Form.StatusLabel.Text = "Change input")
        Assert.Equal(3, Checked(Form.InCheckBox))
        ' 008 reads 12 inputs (InCount 1), 002 the first 8
        Devices.Command("in 2049")
        ' 2049 is 2048 + 1. With 12 boxes the mask is 4095 and all of 2049 shows; with 8 boxes the
        ' mask is 255 and only 1 shows.
        WaitFor(Function() Checked(Form.InCheckBox) = (2049 And (1 << Form.InCheckBox.Count) - 1))
    End Sub

    <Fact>
    Public Sub PortOrOutputsThatAreNoNumberDoNothing()
        Form.IPEdit.Text = "127.0.0.1"
        Form.PortEdit.Text = "x"
        Form.ConDisconButton.PerformClick()
        Form.OutEdit.Text = ""
        Form.SetOutputsButton.PerformClick()
        Assert.Empty(Status)
    End Sub

    <Fact>
    Public Sub DisconnectCloses()
        Connect()
        Form.ConDisconButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Disconnected")
        Assert.Equal("Connect", Form.ConDisconButton.Text)
    End Sub

    <Fact>
    Public Sub TeaWithWrongKeysIsRefusedAndTheRightKeyConnects()
        ' The device requires this key, and the form's initial key text is refused. Once the
        ' matching key is typed in, the same button connects.
        StartDevices("--key", "01020304:05060708:090A0B0C:0D0E0F11")
        SearchAndPick()
        Assert.True(Form.TEACheckBox.Checked)
        Form.ConDisconButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "TEA auth. eror")
        Assert.Equal("Connect", Form.ConDisconButton.Text)
        Form.TeaKeysEdit.Text = "01020304:05060708:090A0B0C:0D0E0F11"
        Status.Clear()
        Form.ConDisconButton.PerformClick()
        ' Setting the boxes from the outputs read sends each changed pin back
        WaitFor(Function() Status.Contains("Get outputs done") And Form.StatusLabel.Text.EndsWith("done"))
        Assert.Equal({"Connecting...", "Connected"}, Status.Take(2))
    End Sub

    <Fact>
    Public Sub ConnectWhereNothingListensIsAConnectionError()
        StartDevices()
        ' The port is taken from the started device, and then the device stops, so the connect
        ' targets a port where nothing answers.
        Devices.Stop()
        Form.IPEdit.Text = "127.0.0.1"
        Form.PortEdit.Text = CStr(Io.Port)
        Form.ConDisconButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Connection error")
        Assert.Equal("Connect", Form.ConDisconButton.Text)
    End Sub

    <Fact>
    Public Sub AnEmptyPortDoesNothing()
        ' An empty port fails IsNumeric. Pump(300) leaves time for any late event, and the label
        ' must still hold its earlier text.
        Dim status = Form.StatusLabel.Text
        Form.IPEdit.Text = "127.0.0.1"
        Form.PortEdit.Text = ""
        Form.ConDisconButton.PerformClick()
        Pump(300)
        Assert.Equal(status, Form.StatusLabel.Text)
        Assert.Equal("Connect", Form.ConDisconButton.Text)
    End Sub

End Class
