Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports Xunit

Public Class MainFormTests
    Inherits FormTest

    Private ReadOnly Form As New MainForm
    Private ReadOnly Port As Integer

    Public Sub New()
        Form.Show()
        ' Binding port 0 lets the system pick a free loopback port. Stopping the listener frees it
        ' again for the receiver, which takes its port from PortEdit.
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Form.PortEdit.Text = CStr(Port)
    End Sub

    Private Function Traps() As String()
        Return Form.TrapsList.Items.Cast(Of String).ToArray()
    End Function

    Private Sub StartReceiver()
        Form.StartStopButton.PerformClick()
        ' Start is reported asynchronously through OnStatus, so the test waits for "Run".
        WaitFor(Function() Form.StatusLabel.Text = "Run")
    End Sub

    ' BER, as an SNMPv1 trap carries it
    Private Shared Function Tlv(tag As Byte, ParamArray contents As Byte()()) As Byte()
        Dim body = contents.SelectMany(Function(c) c).ToArray()
        ' A body under 128 bytes takes one length byte. Longer bodies use 0x81 plus one length
        ' byte, which limits bodies to 255 bytes.
        Dim length = If(body.Length < 128, New Byte() {CByte(body.Length)}, New Byte() {&H81, CByte(body.Length)})
        Return {tag}.Concat(length).Concat(body).ToArray()
    End Function

    Private Shared Function Oid(ParamArray parts As Integer()) As Byte()
        ' The first two parts share one byte, 40 × first + second, so 1.3 gives 43. Later parts
        ' under 128 take one byte. Larger ones are split into 7-bit groups, with the high bit set
        ' on all but the last, so 99999 becomes 0x86 0x8D 0x1F.
        Dim body As New List(Of Byte) From {CByte(parts(0) * 40 + parts(1))}
        For Each part In parts.Skip(2)
            If part >= 128 Then body.AddRange({CByte(&H80 Or part >> 14 And &H7F), CByte(&H80 Or part >> 7 And &H7F)})
            body.Add(CByte(part And &H7F))
        Next
        Return Tlv(6, body.ToArray())
    End Function

    Private Shared Function Int(value As Integer) As Byte()
        ' The value must fit in one byte, 0 to 255. CByte throws on anything else.
        Return Tlv(2, {CByte(value)})
    End Function

    Private Sub SendTrap(generic As Integer, specific As Integer, ParamArray fields As Byte()())
        ' Each field becomes a variable binding named 1.3.6.1.4.1.99999 followed by its position,
        ' starting at 1.
        Dim bindings = fields.Select(Function(field, i) Tlv(&H30, Oid(1, 3, 6, 1, 4, 1, 99999, i + 1), field)).ToArray()
        Dim pdu = Tlv(&HA4, Oid(1, 3, 6, 1, 4, 1, 99999), Tlv(&H40, {127, 0, 0, 1}), Int(generic), Int(specific), Tlv(&H43, {1}), Tlv(&H30, bindings))
        ' Version 0 marks SNMPv1, and the community is "private".
        Dim message = Tlv(&H30, Int(0), Tlv(4, Encoding.ASCII.GetBytes("private")), pdu)
        Using udp As New UdpClient()
            udp.Send(message, message.Length, New IPEndPoint(IPAddress.Loopback, Port))
        End Using
    End Sub

    <Fact>
    Public Sub StartReceiverRuns()
        StartReceiver()
        Assert.Equal("Stop Receiver", Form.StartStopButton.Text)
        Assert.True(Form.StartStopButton.Enabled)
    End Sub

    <Fact>
    Public Sub TheDevicesTrapsAreListed()
        StartReceiver()
        StartDevices("--traps", "127.0.0.1:" & Port)
        WaitFor(Function() Traps().Length = 1)
        Assert.StartsWith("ColdStart: 127.0.0.1 :", Traps()(0))
        Devices.Command("in 2")
        WaitFor(Function() Traps().Length = 2)
        ' Str gives " 2" and "True", which produce "In No. 2" and "Value:True".
        Assert.StartsWith("In No. 2, Name: Input 2, Value:True, Alarm:False, IO module: 127.0.0.1 :", Traps()(1))
        Devices.Command("sensor 1 23.4")
        WaitFor(Function() Traps().Length = 3)
        ' Str(23.4) gives " 23.4", followed directly by the Celsius unit. State 0 shows as " 0".
        Assert.StartsWith("Sens No. 1, Name: Temperature 1, Value: 23.4°C, State: 0, Sensor monitor: 127.0.0.1 :", Traps()(2))
    End Sub

    <Fact>
    Public Sub LinkUpAndAlarmTrapsAreListed()
        StartReceiver()
        ' Generic trap 3 is a link-up, listed as LinkUp.
        SendTrap(3, 0)
        WaitFor(Function() Traps().Length = 1)
        Assert.StartsWith("LinkUp: 127.0.0.1 :", Traps()(0))
        ' Generic 6 with specific 3 is the alarm trap. The expected line takes id 5, source 2 and
        ' description 1 from these bindings, with "Store" as the device name.
        SendTrap(6, 3, Int(1), Int(5), Int(1), Int(2), Tlv(4, Encoding.ASCII.GetBytes("Store")), Tlv(4, Encoding.ASCII.GetBytes("00:0A:59:00:00:03")))
        WaitFor(Function() Traps().Length = 2)
        Assert.StartsWith("New alarm 5, Source: 2, Description:  1, Store: 127.0.0.1 :", Traps()(1))
        ' An alarm trap with only two bindings and one with specific number 9 add no entry.
        ' Pumping gives them time to arrive before the count is checked.
        SendTrap(6, 3, Int(0), Int(5))
        SendTrap(6, 9)
        Pump(300)
        Assert.Equal(2, Traps().Length)
    End Sub

    <Fact>
    Public Sub StartOnATakenOrImpossiblePortIsAnError()
        ' Holding the port with a UDP socket makes the start fail. The Using block releases it
        ' before the later start on the same port.
        Using taken As New UdpClient(New IPEndPoint(IPAddress.Loopback, Port))
            Form.StartStopButton.PerformClick()
            WaitFor(Function() Form.StatusLabel.Text = "Receiver Error")
        End Using
        ' The Error case re-enables the button, so a new start is possible.
        Assert.True(Form.StartStopButton.Enabled)
        StartReceiver()
        Form.StartStopButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Stop")
        ' 70000 is above the largest port number, 65535, so this start fails too.
        Form.PortEdit.Text = "70000"
        Form.StartStopButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Receiver Error")
        Form.PortEdit.Text = CStr(Port)
        StartReceiver()
    End Sub

    <Fact>
    Public Sub StopReceiverStops()
        StartReceiver()
        Form.StartStopButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Stop")
        Assert.Equal("Start Receiver", Form.StartStopButton.Text)
    End Sub

End Class
