Imports System.IO
Imports DeviceStandIn
Imports Xunit

''' <summary>
''' Drives the poslog_downloader main form against a SensorMonitor device object, covering search,
''' open and close, CSV and BIN downloads, record filters, deletes and login. The helpers chain:
''' Open runs SearchAndPick, then sets the CSV box and waits for "Opened". Reopen closes the device,
''' applies a change and opens it again, because the form reads the CSV, type and group settings
''' only when it opens. GetLogfile waits for "Done". Records keeps only the log lines that contain
''' ";", which the tests treat as downloaded records, apart from the status messages.
''' </summary>
Public Class FormMainTests
    Inherits FormTest

    ' The program's own main form: the search dialog is shown over it
    Private ReadOnly Form As FormMain = Global.poslog_downloader.My.MyProject.Forms.FormMain

    Public Sub New()
        Form.Show()
        ' Removing the output file first makes the first download in a test skip 0 bytes.
        File.Delete(Form.FilenameEdit.Text)
    End Sub

    Private Function Log() As String()
        Return Form.LogListBox.Items.Cast(Of String).ToArray()
    End Function

    ' The log records listed after a download
    Private Function Records() As String()
        Return Log().Where(Function(line) line.Contains(";")).ToArray()
    End Function

    Private Sub SearchAndPick()
        ' The handler is registered before the search click, so it is in place when the search
        ' result opens the dialog. Index 2 picks the third listed device, which the wait confirms
        ' through the SensorMonitor port.
        WhenShown(Of FormUdpSearch)(
            Sub(dialog)
                dialog.ListDevices.SelectedIndex = 2
                dialog.OKButton.PerformClick()
            End Sub)
        Form.SearchButton.PerformClick()
        WaitFor(Function() Form.PortEdit.Text = CStr(Device(Of SensorMonitor)().Port))
    End Sub

    Private Sub Open(Optional csv As Boolean = True)
        SearchAndPick()
        Form.CsvCheckBox.Checked = csv
        Form.OpenCloseButton.PerformClick()
        WaitFor(Function() Form.StatusBar.Text = "Opened")
    End Sub

    ' Closes the device and opens it again with the settings that change makes
    Private Sub Reopen(change As Action)
        Form.OpenCloseButton.PerformClick()
        WaitFor(Function() Form.StatusBar.Text = "Closed")
        change()
        Form.OpenCloseButton.PerformClick()
        WaitFor(Function() Form.StatusBar.Text = "Opened")
    End Sub

    Private Sub GetLogfile()
        ' Clearing the status keeps a "Done" left from an earlier download from satisfying the
        ' wait.
        Form.StatusBar.Text = ""
        Form.GetLogfileButton.PerformClick()
        WaitFor(Function() Form.StatusBar.Text = "Done")
    End Sub

    <Fact>
    Public Sub SearchFillsIPAndPort()
        StartDevices()
        SearchAndPick()
        Assert.Equal("127.0.0.1", Form.IPEdit.Text)
    End Sub

    <Fact>
    Public Sub OpenAndClose()
        StartDevices()
        Open()
        Assert.Equal("Close", Form.OpenCloseButton.Text)
        Assert.True(Form.GetLogfileButton.Enabled)
        Form.OpenCloseButton.PerformClick()
        WaitFor(Function() Form.StatusBar.Text = "Closed")
        Assert.False(Form.GetLogfileButton.Enabled)
        ' With an empty port the open click returns early, so the status stays "Closed".
        Form.PortEdit.Text = ""
        Form.OpenCloseButton.PerformClick()
        Assert.Equal("Closed", Form.StatusBar.Text)
    End Sub

    <Fact>
    Public Sub GetLogfileListsAndWritesTheCsvLog()
        StartDevices()
        Open()
        GetLogfile()
        ' Str puts a leading space before non-negative numbers, which gives the double space in
        ' "successful,  0". A second download into the same file is expected to skip exactly the
        ' first file's length and leave its bytes unchanged.
        Assert.Contains("Write to file successful,  0 bytes skipped", Log())
        Assert.Equal(8, Records().Length)
        Assert.StartsWith("1;", Records()(0))
        Dim written = File.ReadAllBytes(Form.FilenameEdit.Text)
        Assert.Equal(Str(written.Length) & " bytes", Form.CountLabel.Text)
        GetLogfile()
        Assert.Contains("Write to file successful, " & Str(written.Length) & " bytes skipped", Log())
        Assert.Equal(written, File.ReadAllBytes(Form.FilenameEdit.Text))
    End Sub

    <Fact>
    Public Sub BinLogIsConvertedToTheSameLines()
        StartDevices()
        Open()
        GetLogfile()
        Dim csv = Records()
        ' With CSV off the device sends BIN, which the form converts. The test expects the
        ' converted records to match the CSV records line for line.
        Reopen(Sub() Form.CsvCheckBox.Checked = False)
        GetLogfile()
        Assert.Contains("Convert from BIN to CSV succesfull", Log())
        Assert.Equal(csv, Records())
    End Sub

    <Fact>
    Public Sub TypeAndGroupFilterTheRecords()
        StartDevices()
        SearchAndPick()
        ' The filter radios are checked before Open because they take effect only at open time.
        ' Alarm type gives 3 records. Type all with group index 3 gives 2 records with ";Input;".
        ' Group index 2 gives 4 records, none of them Sensor.
        Form.TypeRadioGroup(2).Checked = True
        Open()
        GetLogfile()
        Assert.Equal(3, Records().Length)
        Assert.All(Records(), Sub(line) Assert.Contains(";Alarm;", line))
        Reopen(Sub()
                   Form.TypeRadioGroup(0).Checked = True
                   Form.GroupRadioGroup(3).Checked = True
               End Sub)
        GetLogfile()
        Assert.Equal(2, Records().Length)
        Assert.All(Records(), Sub(line) Assert.Contains(";Input;", line))
        Reopen(Sub() Form.GroupRadioGroup(2).Checked = True)
        GetLogfile()
        Assert.Equal(4, Records().Length)
        Assert.All(Records(), Sub(line) Assert.DoesNotContain(";Sensor;", line))
    End Sub

    <Fact>
    Public Sub DeleteAndDeleteAll()
        StartDevices()
        SearchAndPick()
        Form.TypeRadioGroup(2).Checked = True
        Open()
        GetLogfile()
        ' Delete takes the records of the last download, whatever the CSV box says now
        Reopen(Sub() Form.CsvCheckBox.Checked = False)
        Form.DeleteButton.PerformClick()
        WaitFor(Function() Log().Contains("Delete done"))
        ' Of the 8 records, the 3 downloaded under the alarm filter are deleted, which leaves 5.
        Assert.Equal(5, Device(Of SensorMonitor)().Log.Count)
        Assert.DoesNotContain(Device(Of SensorMonitor)().Log, Function(r) r.Type = 1)
        Form.DeleteAllButton.PerformClick()
        WaitFor(Function() Log().Contains("Delete all done"))
        GetLogfile()
        Assert.Empty(Records())
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsAnOpenError()
        StartDevices("--user", "admin", "--password", "secret")
        SearchAndPick()
        Form.UserEdit.Text = "admin"
        Form.PassEdit.Text = "wrong"
        Form.OpenCloseButton.PerformClick()
        ' "Open device error: " is 19 characters long, so a longer line means the error carried a
        ' message. Retrying with the right password reopens without a new search, because IP and
        ' port stay filled.
        WaitFor(Function() Log().Any(Function(line) line.StartsWith("Open device error: ") And line.Length > 19))
        Form.PassEdit.Text = "secret"
        Form.OpenCloseButton.PerformClick()
        WaitFor(Function() Form.StatusBar.Text = "Opened")
    End Sub

End Class
