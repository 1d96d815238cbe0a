' Windows form that finds devices with a UdpsAx.Udps search, shows the chosen device's settings,
' and then uses an IoNvtAx.IoNvt connection to read and set digital inputs and outputs. A search
' runs as events: OnSearching clears the view, OnSearch fills the list, and OnError re-enables the
' button. Connecting copies the edit boxes and check boxes into IoNvt before Open. Each read or
' write request only starts the work; replies come back through OnStatus, OnBinaryEvent and
' OnError, which update the check boxes and the status label.
Imports Microsoft.VisualBasic.Compatibility
Friend Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' WithEvents lets the UdpSetup_ and IoNvt_ handlers below fire once MainForm_Load assigns the
	''' New instances.
	''' </summary>
	Private WithEvents UdpSetup As UdpsAx.Udps
	Private WithEvents IoNvt As IoNvtAx.IoNvt
	' The device index of each list entry
	Private DeviceIndexes As New List(Of Short)
	
	Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		UdpSetup = New UdpsAx.Udps
		IoNvt = New IoNvtAx.IoNvt

        ' Twelve inputs, matching the twelve bits that UpdateInCheckBox unpacks into InCheckBox(0)
        ' to InCheckBox(11).
        IoNvt.InCount = IoNvtAx.IoNvtInCountT.IONVT_IN_COUNT_12

    End Sub
	
	Private Sub MainForm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		UdpSetup = Nothing
		IoNvt = Nothing
	End Sub
	
	Private Sub SearchButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SearchButton.Click
        ' This only starts the search; the results arrive later through OnSearching, OnSearch or
        ' OnError.
        UdpSetup.Search()
    End Sub
	
	Private Sub ModulesListBox_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ModulesListBox.SelectedIndexChanged
        Dim lIndex As Short
        ' A negative SelectedIndex, as when nothing is selected, maps to -1 without indexing
        ' DeviceIndexes. Otherwise the list position is turned back into a device index, so list
        ' entry 1 can be device 2 when device 1 was skipped in OnSearch.
        lIndex = If(ModulesListBox.SelectedIndex < 0, -1, DeviceIndexes(ModulesListBox.SelectedIndex))
        ' The property reads below rely on GetDevice(lIndex) having just been called, as OnSearch
        ' does before reading MAC. A -1 result leaves the edits unchanged.
        If ((lIndex >= 0) And Not (UdpSetup.GetDevice(lIndex) = -1)) Then
            IPEdit.Text = UdpSetup.IP
            PortEdit.Text = UdpSetup.Port
            ' CheckState takes the numeric flag directly, so 0 shows Unchecked and 1 shows
            ' Checked.
            NVTCheckBox.CheckState = UdpSetup.NvtEnable
            TEACheckBox.CheckState = UdpSetup.TeaEnable
            DeviceTypeLabel.Text = UdpSetup.DevType
            FirmwareLabel.Text = UdpSetup.Firmware
        End If
    End Sub
	Private Sub UdpSetup_OnSearching() Handles UdpSetup.OnSearching
        ' Disabling SearchButton below stops a second search from starting; OnSearch or OnError
        ' turns it back on.
        ModulesListBox.Items.Clear()
        IPEdit.Text = ""
        PortEdit.Text = ""
        DeviceTypeLabel.Text = "-"
        FirmwareLabel.Text = "0.0.0"
        SearchButton.Enabled = False
        StatusLabel.Text = "Searching..."
    End Sub
	Private Sub UdpSetup_OnSearch() Handles UdpSetup.OnSearch
        Dim i As Short
        ' The list is rebuilt together with ModulesListBox, so list position k always maps to
        ' DeviceIndexes(k).
        DeviceIndexes.Clear()
        For i = 0 To UdpSetup.GetCount - 1
            ' An index whose GetDevice gives -1 gets no list entry. With GetCount 3 and device 1
            ' failing, the list holds devices 0 and 2, and DeviceIndexes becomes {0, 2}.
            If Not (UdpSetup.GetDevice(i) = -1) Then
                ModulesListBox.Items.Add(UdpSetup.MAC)
                DeviceIndexes.Add(i)
            End If
        Next
        SearchButton.Enabled = True
        StatusLabel.Text = "Searching DONE"
    End Sub
	Private Sub UdpSetup_OnError(ByVal Code As UdpsAx.UdpsErrorT) Handles UdpSetup.OnError
        ' The button is turned back on for any error code, since OnSearching disabled it; codes
        ' other than the two below leave the status text as it was.
        SearchButton.Enabled = True
        Select Case Code
            Case UdpsAx.UdpsErrorT.UDPS_ERROR_SEARCH : StatusLabel.Text = "Searching ERROR"
            Case UdpsAx.UdpsErrorT.UDPS_ERROR_SETUP : StatusLabel.Text = "Setup ERROR"
        End Select
    End Sub
	
	Private Sub ConDisconButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ConDisconButton.Click
        ' Any state other than closed makes the click close the connection, including connecting,
        ' while the button reads "Close".
        If (IoNvt.GetStatus = IoNvtAx.IoNvtStatusT.IONVT_STATUS_CLOSED) Then
            ' An empty IP or a port that is no number makes the click do nothing, with no status message.
            If (IPEdit.Text = "") Or Not IsNumeric(PortEdit.Text) Then
                Exit Sub
            End If

            IoNvt.IP = IPEdit.Text
            IoNvt.Port = PortEdit.Text

            'NVT enable disable
            If NVTCheckBox.CheckState Then
                IoNvt.Nvt = 1
            Else
                IoNvt.Nvt = 0
            End If
            'TEA enable/disable
            If TEACheckBox.CheckState Then
                IoNvt.Tea = 1
            Else
                IoNvt.Tea = 0
            End If
            ' The keys are copied whether or not Tea is enabled.
            IoNvt.TeaKeys = TeaKeysEdit.Text

            'Open connection
            IoNvt.Open()
        Else
            'Close connection
            IoNvt.Close()
        End If
    End Sub
	
	Private Sub ReadInputsButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReadInputsButton.Click
        ' A 0 return means the request was accepted. The value comes back later in OnBinaryEvent
        ' as IONVT_EVENT_GET_INPUTS, or as an error in OnError.
        If (IoNvt.GetInputs(2) = 0) Then
            StatusLabel.Text = "Getting inputs..."
        End If
    End Sub
	
	Private Sub ReadOutputsButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReadOutputsButton.Click
        ' As with inputs, the reply arrives as IONVT_EVENT_GET_OUTPUTS and redraws the four output
        ' boxes.
        If (IoNvt.GetOutputs(2) = 0) Then
            StatusLabel.Text = "Getting outputs..."
        End If
    End Sub
	
	Private Sub SetOutputsButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetOutputsButton.Click
        ' A non-numeric value exits silently. The IONVT_EVENT_SET_OUTPUTS confirmation redraws the
        ' output boxes from the returned value.
        If Not IsNumeric(OutEdit.Text) Then Exit Sub
        If (IoNvt.SetOutputs(OutEdit.Text, 2) = 0) Then
            StatusLabel.Text = "Setting outputs..."
        End If
    End Sub
	
	Private Sub OutCheckBox_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OutCheckBox.CheckStateChanged
        Dim Index As Short
        ' OutCheckBox is a control array: the sender's array index is used as the pin number, and
        ' that box's CheckState as the pin value.
        Index = OutCheckBox.GetIndex(eventSender)
        If (IoNvt.SetOutputPin(Index, OutCheckBox(Index).CheckState, 2) = 0) Then
            StatusLabel.Text = "Setting output pin..."
        End If
    End Sub
	
	Private Function GetBit(ByVal Value As Integer, ByVal BitMask As Integer) As Byte
        ' Any set bit under the mask gives 1. For example, Value 5 with mask 4 gives 1, and with
        ' mask 2 gives 0; callers use the result directly as a CheckState.
        If ((Value And BitMask) > 0) Then
            GetBit = 1
        Else
            GetBit = 0
        End If
    End Function
	
	Private Sub UpdateInCheckBox(ByVal Value As Integer)
        ' Bit n of Value drives box n, so Value 10 (binary 1010) checks boxes 1 and 3; bits above
        ' 2048 are ignored.
        InCheckBox(0).CheckState = GetBit(Value, 1)
        InCheckBox(1).CheckState = GetBit(Value, 2)
        InCheckBox(2).CheckState = GetBit(Value, 4)
        InCheckBox(3).CheckState = GetBit(Value, 8)
        InCheckBox(4).CheckState = GetBit(Value, 16)
        InCheckBox(5).CheckState = GetBit(Value, 32)
        InCheckBox(6).CheckState = GetBit(Value, 64)
        InCheckBox(7).CheckState = GetBit(Value, 128)
        InCheckBox(8).CheckState = GetBit(Value, 256)
        InCheckBox(9).CheckState = GetBit(Value, 512)
        InCheckBox(10).CheckState = GetBit(Value, 1024)
        InCheckBox(11).CheckState = GetBit(Value, 2048)
    End Sub
	
	Private Sub UpdateOutCheckBox(ByVal Value As Integer)
        ' Only the low four bits are shown, so Value 6 checks boxes 1 and 2 and clears boxes 0 and
        ' 3.
        OutCheckBox(0).CheckState = GetBit(Value, 1)
        OutCheckBox(1).CheckState = GetBit(Value, 2)
        OutCheckBox(2).CheckState = GetBit(Value, 4)
        OutCheckBox(3).CheckState = GetBit(Value, 8)
    End Sub
	
	Private Sub IoNvt_OnStatus(ByVal AIP As String, ByVal APort As Integer, ByVal AStatus As IoNvtAx.IoNvtStatusEventT) Handles IoNvt.OnStatus
        Select Case (AStatus)
            Case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_CONNECTING
                StatusLabel.Text = "Connecting..."
                ' Once connecting, GetStatus is no longer closed, so clicking "Close" goes to
                ' IoNvt.Close.
                ConDisconButton.Text = "Close"
            Case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_CONNECT
                ConDisconButton.Text = "Disconnect"
                StatusLabel.Text = "Connected"
                'Get inputs and outputs
                IoNvt.GetInputs(2)
                IoNvt.GetOutputs(2)
            Case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_DISCONNECT
                ConDisconButton.Text = "Connect"
                StatusLabel.Text = "Disconnected"
        End Select
    End Sub
	
	Private Sub IoNvt_OnBinaryEvent(ByVal AEvent As IoNvtAx.IoNvtBinaryEventT, ByVal AValue As Integer) Handles IoNvt.OnBinaryEvent
        Select Case (AEvent)
            Case IoNvtAx.IoNvtBinaryEventT.IONVT_EVENT_GET_INPUTS
                UpdateInCheckBox(AValue)
                StatusLabel.Text = "Get inputs done"
            Case IoNvtAx.IoNvtBinaryEventT.IONVT_EVENT_INPUT_CHANGE
                UpdateInCheckBox(AValue)
                StatusLabel.Text = "Change input"
            Case IoNvtAx.IoNvtBinaryEventT.IONVT_EVENT_SET_OUTPUT_PIN
                ' A pin write does not redraw the output boxes; the clicked box already shows the
                ' state that was sent.
                StatusLabel.Text = "Set output pin done"
            Case IoNvtAx.IoNvtBinaryEventT.IONVT_EVENT_SET_OUTPUTS
                UpdateOutCheckBox(AValue)
                StatusLabel.Text = "Set outputs done"
            Case IoNvtAx.IoNvtBinaryEventT.IONVT_EVENT_GET_OUTPUTS
                UpdateOutCheckBox(AValue)
                StatusLabel.Text = "Get outputs done"
        End Select
    End Sub
	
	Private Sub IoNvt_OnError(ByVal ACode As IoNvtAx.IoNvtErrorT) Handles IoNvt.OnError
        ' Only the open, TEA auth and thread-exit errors reset the button to "Connect"; the read
        ' and write errors leave it as it is.
        Select Case (ACode)
            Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_OPEN
                StatusLabel.Text = "Connection error"
                ConDisconButton.Text = "Connect"
            Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_SET_OUTPUT_PIN
                StatusLabel.Text = "Set output pin error"
            Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_SET_OUTPUTS
                StatusLabel.Text = "Set outputs error"
            Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_GET_OUTPUTS
                StatusLabel.Text = "Get outputs error"
            Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_GET_INPUTS
                StatusLabel.Text = "Get inputs error"
            Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_TEA_AUTH
                StatusLabel.Text = "TEA auth. eror"
                ConDisconButton.Text = "Connect"
            Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_THREAD_EXIT
                StatusLabel.Text = "Thread exit"
                ConDisconButton.Text = "Connect"
        End Select

    End Sub
End Class
