Imports System.Windows.Forms
Imports DeviceStandIn
Imports Xunit

''' <summary>
''' Tests drive FormMain through its buttons against started devices and wait on the status bar,
''' because Udps and IoXml report through events.
''' </summary>
Public Class FormMainTests
    Inherits FormTest

    ' The program's own main form: the dialogs are shown over it
    Private ReadOnly Form As FormMain = Global.values_downloader.My.MyProject.Forms.FormMain

    Public Sub New()
        Form.Show()
    End Sub

    Private Function Log() As String()
        Return Form.LogListBox.Items.Cast(Of String).ToArray()
    End Function

    ' The grid's cell of the sensor's row
    Private Function Cell(name As String, column As Integer) As String
        ' Column 3 holds the sensor name; First throws when no row has that name, which fails the
        ' test.
        Return Form.SensorFlexGrid.Items.Cast(Of ListViewItem).First(Function(row) row.SubItems(3).Text = name).SubItems(column).Text
    End Function

    Private Function Sensor(id As Integer) As SensorMonitor.Sensor
        ' Reads the device's own sensor state, so asserts check what reached the device and not
        ' just the grid.
        Return Device(Of SensorMonitor)().Sensors.Find(Function(s) s.Id = id)
    End Function

    Private Sub Open(Optional password As String = "")
        ' The answer is registered before the click because the dialog appears during it; entry 2
        ' must be the sensor monitor, whose port the wait below expects.
        WhenShown(Of FormUdpSearch)(
            Sub(dialog)
                dialog.ListDevices.SelectedIndex = 2
                dialog.OKButton.PerformClick()
            End Sub)
        Form.SearchButton.PerformClick()
        WaitFor(Function() Form.PortEdit.Text = CStr(Device(Of SensorMonitor)().Port))
        Form.PassEdit.Text = password
        Form.OpenCloseButton.PerformClick()
        WaitFor(Function() Form.StatusBar.Text = "Opened")
    End Sub

    Private Sub Read(xml As Integer)
        Form.XmlComboBox.SelectedIndex = xml
        ' Clearing first keeps the wait from matching a "Done" left by an earlier action.
        Form.StatusBar.Text = ""
        Form.ReadButton.PerformClick()
        WaitFor(Function() Form.StatusBar.Text = "Done")
    End Sub

    ' Selects the sensor's row, clicks the button and answers its dialog
    Private Sub Edit(Of T As Form)(name As String, button As Button, answer As Action(Of T))
        ' Selecting the row raises SelectedIndexChanged, which sets the button states the assert
        ' checks.
        Form.SensorFlexGrid.Items.Cast(Of ListViewItem).First(Function(row) row.SubItems(3).Text = name).Selected = True
        Assert.True(button.Enabled)
        WhenShown(answer)
        Form.StatusBar.Text = ""
        button.PerformClick()
    End Sub

    <Fact>
    Public Sub SearchAndOpen()
        StartDevices()
        Open()
        Assert.Equal("127.0.0.1", Form.IPEdit.Text)
        Assert.Equal("Close", Form.OpenCloseButton.Text)
    End Sub

    <Fact>
    Public Sub ReadValuesListsEverySensor()
        StartDevices()
        Open()
        Read(0)
        ' OpcxOpened resets the counter, so the first read after opening is action 1.
        Assert.Contains("Action number 1 done", Log())
        Assert.Equal(7, Form.SensorFlexGrid.Items.Count)
        Assert.Equal({"1", "21.5", "°C"}, {Cell("Temperature 1", 4), Cell("Temperature 1", 5), Cell("Temperature 1", 6)})
        Assert.Equal({"Sensor monitor", ""}, {Cell("Humidity", 0), Cell("Relay 1", 8)})
        Assert.Equal("On", Cell("Relay 2", 5))
    End Sub

    <Fact>
    Public Sub ReadSetupListsTheRanges()
        StartDevices()
        Open()
        Read(1)
        ' The space after the colon comes from Str in the form's log message.
        Assert.Contains("Download setup from 127.0.0.1: " & Form.PortEdit.Text, Log())
        Assert.Equal({"20.0", "80.0", "1.0"}, {Cell("Humidity", 8), Cell("Humidity", 9), Cell("Humidity", 10)})
    End Sub

    <Fact>
    Public Sub TimedReadingReadsAgain()
        StartDevices()
        Open()
        ' 0.3 seconds gives 300 ms ticks, and three completed reads need at least three ticks.
        Form.IntervalEdit.Text = "0.3"
        Form.ReadCheckBox.CheckState = CheckState.Checked
        Assert.False(Form.IntervalEdit.Enabled)
        WaitFor(Function() Log().Contains("Action number 3 done"))
        Form.ReadCheckBox.CheckState = CheckState.Unchecked
        Assert.True(Form.IntervalEdit.Enabled)
    End Sub

    <Fact>
    Public Sub SetOutputSwitchesTheRelay()
        StartDevices()
        Open()
        Read(1)
        Edit(Of FormBinOut)("Relay 1", Form.SetOutputButton,
            Sub(dialog)
                dialog.OnRadioButton.Checked = True
                dialog.OKButton.PerformClick()
            End Sub)
        WaitFor(Function() Form.StatusBar.Text = "Done")
        Assert.Equal(1, Sensor(6).Value)
        Assert.Equal("On", Cell("Relay 1", 5))
        Assert.Contains("Set output finished. Download new setup from 127.0.0.1: " & Form.PortEdit.Text, Log())
    End Sub

    <Fact>
    Public Sub EditNameRangeAndCalibration()
        StartDevices()
        Open()
        Read(1)
        Edit(Of FormEditName)("Temperature 1", Form.EditNameButton,
            Sub(dialog)
                dialog.NameEdit.Text = "Server room"
                dialog.OKButton.PerformClick()
            End Sub)
        WaitFor(Function() Form.StatusBar.Text = "Done")
        ' The set operation triggers a fresh setup download, so the grid row now carries the new
        ' name.
        Edit(Of FormEditRange)("Server room", Form.EditRangeButton,
            Sub(dialog)
                Assert.Equal("10", dialog.MinEdit.Text)
                dialog.MinEdit.Text = "15"
                dialog.MaxEdit.Text = "25.5"
                dialog.OKButton.PerformClick()
            End Sub)
        WaitFor(Function() Form.StatusBar.Text = "Done")
        Edit(Of FormEditCalib)("Server room", Form.EditCalibButton,
            Sub(dialog)
                dialog.CalibEdit.Text = "-1.5"
                dialog.OKButton.PerformClick()
            End Sub)
        WaitFor(Function() Form.StatusBar.Text = "Done")
        Assert.Equal({"15.0", "25.5", "-1.5", "20.0"}, {Cell("Server room", 8), Cell("Server room", 9), Cell("Server room", 11), Cell("Server room", 5)})
        Assert.Equal({15, 25.5, -1.5}, {Sensor(1).Min, Sensor(1).Max, Sensor(1).Calib})
    End Sub

    <Fact>
    Public Sub CancelChangesNothing()
        StartDevices()
        Open()
        Read(1)
        Edit(Of FormEditName)("Temperature 2", Form.EditNameButton,
            Sub(dialog)
                dialog.NameEdit.Text = "Changed"
                dialog.CancelButton_Renamed.PerformClick()
            End Sub)
        ' Pump keeps processing messages for 500 ms, giving any started action time to change the
        ' status.
        Pump(500)
        Assert.Equal("", Form.StatusBar.Text)
        Assert.Equal("Temperature 2", Sensor(2).Name)
        Assert.Equal("Temperature 2", Cell("Temperature 2", 3))
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsADownloadError()
        StartDevices("--user", "", "--password", "secret")
        Open("wrong")
        Read(0)
        ' "Download values error: " is 23 characters, so a longer line carries a nonempty error
        ' message.
        Assert.Contains(Log(), Function(line) line.StartsWith("Download values error: ") And line.Length > 23)
    End Sub

    <Fact>
    Public Sub CloseCloses()
        StartDevices()
        Open()
        ' The connection is not idle here, so the same button closes it.
        Form.OpenCloseButton.PerformClick()
        WaitFor(Function() Form.StatusBar.Text = "Closed")
        Assert.False(Form.ReadButton.Enabled)
    End Sub

End Class
