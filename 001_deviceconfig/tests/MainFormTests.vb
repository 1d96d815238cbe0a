Imports Xunit

Public Class MainFormTests
    Inherits FormTest

    Private ReadOnly Form As New MainForm

    Public Sub New()
        StartDevices()
        Form.Show()
        Form.IPEdit.Text = "127.0.0.1"
    End Sub

    <Fact>
    Public Sub ReadOpensTheDevice()
        Form.ReadButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Open")
    End Sub

    <Fact>
    Public Sub ClosingTheWindowClosesTheConnection()
        Dim setup As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        setup.Start()
        Environment.SetEnvironmentVariable("TCPS_PORT", CStr(CType(setup.LocalEndpoint, Net.IPEndPoint).Port))
        Form.ReadButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Open")
        Dim connection = setup.AcceptTcpClient()
        Form.Close()
        Assert.True(Form.IsDisposed)
        connection.ReceiveTimeout = 5000
        Assert.Equal(0, connection.GetStream().Read(New Byte(0) {}, 0, 1))
        setup.Stop()
    End Sub

    <Fact>
    Public Sub ReadWithTheDeviceStoppedLeavesTheStatus()
        Devices.Stop()
        Form.ReadButton.PerformClick()
        Pump(1000)
        Assert.Equal("Done", Form.StatusLabel.Text)
        Form.ReadButton.PerformClick()
        Pump(500)
        Assert.Equal("Done", Form.StatusLabel.Text)
    End Sub

End Class
