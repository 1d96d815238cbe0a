Imports Xunit

Public Class MainFormTests
    Inherits FormTest

    Private ReadOnly Form As New MainForm

    Public Sub New()
        ' The device is started before each test so that Read has something to open.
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
    Public Sub ClosingTheWindowDetachesTheHandler()
        Form.ReadButton.PerformClick()
        WaitFor(Function() Form.StatusLabel.Text = "Open")
        ' Closing runs the FormClosed handler, which closes Tcps and clears the field.
        Form.Close()
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ReadWithTheDeviceStoppedLeavesTheStatus()
        ' With the device stopped, no open event arrives, so the label keeps "Done" after each of
        ' the two clicks.
        Devices.Stop()
        Form.ReadButton.PerformClick()
        Pump(1000)
        Assert.Equal("Done", Form.StatusLabel.Text)
        Form.ReadButton.PerformClick()
        Pump(500)
        Assert.Equal("Done", Form.StatusLabel.Text)
    End Sub

End Class
