Imports System.IO
Imports System.Text
Imports DeviceStandIn
Imports Xunit

Public Class FormMainTests
    Inherits FormTest

    ' The program's own main form: the search dialog is shown over it
    Private ReadOnly Form As FormMain = Global.ps_downloader.My.MyProject.Forms.FormMain

    Public Sub New()
        Form.Show()
        ' Removes the output file named in the form, so Saved sees only what this test writes.
        ' File.Delete does nothing when the file is absent.
        File.Delete(Form.FileNameEdit.Text)
    End Sub

    Private ReadOnly Property Buffer As BufferDevice
        Get
            Return Device(Of BufferDevice)()
        End Get
    End Property

    Private Function Log() As String()
        Return Form.LogListBox.Items.Cast(Of String).ToArray()
    End Function

    Private Function Saved() As String
        ' A missing file reads as an empty string, so an expected "" also covers the case where
        ' nothing was saved.
        Return If(File.Exists(Form.FileNameEdit.Text), File.ReadAllText(Form.FileNameEdit.Text), "")
    End Function

    ' Search..., then OK on the buffer device in the dialog
    Private Sub SearchAndPick()
        Dim listed As String() = Nothing
        ' The handler is armed before the click because the search dialog is modal. PerformClick
        ' does not return until OK closes the dialog, and the timer ticks inside the dialog's own
        ' message loop.
        WhenShown(Of FormUdpSearch)(
            Sub(dialog)
                listed = dialog.ListDevices.Items.Cast(Of String).ToArray()
                dialog.ListDevices.SelectedIndex = 1
                dialog.OKButton.PerformClick()
            End Sub)
        Form.SearchButton.PerformClick()
        ' Picking a device fills the IP field. The wait makes sure the main form has taken the
        ' choice before the asserts.
        WaitFor(Function() Form.IPEdit.Text = "127.0.0.1")
        ' The dialog lists three entries and the buffer device is the second, which is why index 1
        ' is selected.
        Assert.Equal(3, listed.Length)
        Assert.Equal("127.0.0.1 - Buffer device (Buffer device)", listed(1))
    End Sub

    Private Sub Mode(index As Short)
        ' The tests use index 0 for raw download, 1 for RepBuf and 2 for autodetect.
        Form.ModeRadioGroup(index).Checked = True
    End Sub

    Private Sub Click(button As Windows.Forms.Button, logged As String)
        button.PerformClick()
        ' The operation ends asynchronously, so the click counts as done only once its log line
        ' appears. The text must match the form's log line exactly, spelling included.
        WaitFor(Function() Log().Contains(logged))
    End Sub

    Private Sub StartWithData(ParamArray options As String())
        StartDevices(options)
        ' Queues two lines on the device: "first" plus a line feed is 6 bytes and "second" plus a
        ' line feed is 7, so 13 bytes in all, the figure the download tests expect.
        Devices.Command("data first")
        Devices.Command("data second")
    End Sub

    <Fact>
    Public Sub SearchFillsIPAndPort()
        StartDevices()
        SearchAndPick()
        ' The port field must hold the buffer device's port as a plain number with no leading
        ' space.
        Assert.Equal(CStr(Buffer.Port), Form.PortEdit.Text)
    End Sub

    <Fact>
    Public Sub RawDownloadWritesTheBuffer()
        StartWithData()
        SearchAndPick()
        Mode(0)
        Click(Form.GetButton, "Download data was sufccessful")
        Assert.Equal("first" & vbLf & "second" & vbLf, Saved())
        Assert.Equal(" 13 bytes", Form.CountLabel.Text)
        ' After the download the button shows its idle caption again. The ampersand marks the
        ' access key.
        Assert.Equal("Down&load", Form.GetButton.Text)
    End Sub

    <Fact>
    Public Sub RepBufGetsNewDataAllAndDeletes()
        StartWithData()
        SearchAndPick()
        Mode(1)
        Click(Form.GetButton, "Download data was sufccessful")
        ' This line is added after the first RepBuf download, so only it counts as new data.
        Devices.Command("data third")
        Click(Form.GetButton, "Download data was sufccessful")
        ' The second download gets only the new line: "third" plus a line feed, 6 bytes.
        Assert.Equal(" 6 bytes", Form.CountLabel.Text)
        Click(Form.GetAllButton, "Download all data was sufccessful")
        ' Download all fetches the whole buffer again, 13 + 6 = 19 bytes, and appends it, so the
        ' file holds all three lines twice.
        Assert.Equal(" 19 bytes", Form.CountLabel.Text)
        Assert.Equal("first" & vbLf & "second" & vbLf & "third" & vbLf & "first" & vbLf & "second" & vbLf & "third" & vbLf, Saved())
        Click(Form.DeleteButton, "Delete buffer was sufccessful")
        Assert.Empty(Buffer.Buffer)
    End Sub

    <Fact>
    Public Sub AutodetectTellsTheDeviceConfiguration()
        StartWithData()
        SearchAndPick()
        Mode(2)
        Click(Form.GetButton, "Download data was sufccessful")
        ' Str puts a space before each number, which is why two spaces follow "NVT:" and "TEA:".
        Assert.Contains("Detected device configuration: RepBuf mode, NVT:  0, TEA:  0", Log())
        Assert.Equal("first" & vbLf & "second" & vbLf, Saved())
    End Sub

    <Fact>
    Public Sub ServerReceivesWhatTheDevicePushes()
        StartWithData()
        Mode(0)
        ' Ticking the server box turns the download button into a listener.
        Form.ServerCheckBox.CheckState = Windows.Forms.CheckState.Checked
        ' Binding port 0 lets the system choose a free port. Stopping the listener frees it again
        ' for the form.
        Dim listener = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Form.PortEdit.Text = CStr(CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
        listener.Stop()
        ' Str puts a space before the number and the log text has its own, so port 5000 is logged
        ' as "Listening on port  5000 successfully".
        Click(Form.GetButton, "Listening on port " & Str(CInt(Form.PortEdit.Text)) & " successfully")
        Assert.Equal("&Close", Form.GetButton.Text)
        ' Written after the server starts. The final check shows that pushed data is appended
        ' after this line rather than replacing the file.
        File.WriteAllText(Form.FileNameEdit.Text, "kept" & vbLf)
        ' The device connects out to the form's listening port and sends its buffer.
        Devices.Command("push 127.0.0.1:" & Form.PortEdit.Text)
        WaitFor(Function() Log().Contains("Download data was sufccessful"))
        Assert.Equal("kept" & vbLf & "first" & vbLf & "second" & vbLf, Saved())
        Click(Form.GetButton, "Close server listening on port " & Str(CInt(Form.PortEdit.Text)))
        Assert.Equal("&Listen", Form.GetButton.Text)
    End Sub

    <Fact>
    Public Sub TeaWithWrongKeysFailsAuthorization()
        ' The device requires TEA with this key. Until the same key is typed into the form, the
        ' download is refused.
        StartWithData("--key", "01020304:05060708:090A0B0C:0D0E0F11")
        SearchAndPick()
        Mode(0)
        Form.TeaCheckBox.CheckState = Windows.Forms.CheckState.Checked
        Click(Form.GetButton, "Error: Authorization failed")
        Form.KeysEdit.Text = "01020304:05060708:090A0B0C:0D0E0F11"
        Click(Form.GetButton, "Download data was sufccessful")
        ' Autodetect logs in with the keys by itself, the TEA box greyed out and unticked
        Form.TeaCheckBox.CheckState = Windows.Forms.CheckState.Unchecked
        Mode(2)
        ' Differs from the device key only in the last digit, which is enough to make autodetect
        ' fail authorization.
        Form.KeysEdit.Text = "01020304:05060708:090A0B0C:0D0E0F10"
        Click(Form.GetButton, "Error: Authorization failed")
        Form.KeysEdit.Text = "01020304:05060708:090A0B0C:0D0E0F11"
        Click(Form.GetButton, "Download data was sufccessful")
        ' "TEA:  1" shows that autodetect found encryption turned on in the device.
        Assert.Contains("Detected device configuration: RepBuf mode, NVT:  0, TEA:  1", Log())
    End Sub

    <Fact>
    Public Sub DownloadWhereNothingListensFails()
        StartDevices()
        SearchAndPick()
        Devices.Stop()
        Click(Form.GetButton, "Error: Connect to device 127.0.0.1: " & Form.PortEdit.Text & " failed")
        Assert.Equal("Down&load", Form.GetButton.Text)
        ' A port that is not a number starts nothing, so the button keeps its download caption.
        Form.PortEdit.Text = "x"
        Form.GetButton.PerformClick()
        Assert.Equal("Down&load", Form.GetButton.Text)
    End Sub

End Class
