''' <summary>
''' A Windows Forms window that finds I/O modules on the network with UdpSetup and then connects to
''' one through IoNvt to read its inputs and read or set its outputs. A search fills ModulesListBox,
''' and DeviceIndexes maps each list entry back to its search index. Selecting an entry copies that
''' device's settings into the edit boxes and checkboxes, and ConDisconButton opens the connection
''' from those fields. Requests return at once, and their results arrive later through the OnStatus,
''' OnBinaryEvent and OnError handlers. The result handlers spread an integer's low eight bits over
''' eight input or output checkboxes. Both component objects are created in Load, so every handler
''' depends on Load having run first.
''' </summary>
Friend Class MainForm
	Inherits System.Windows.Forms.Form

	Private WithEvents UdpSetup As UdpsAx.Udps
	Private WithEvents IoNvt As IoNvtAx.IoNvt
	' The device index of each list entry
	Private DeviceIndexes As New List(Of Short)
	
	''' <summary>
	''' Starts the message loop on the default instance of this form. The STAThread attribute is
	''' there because the form and the components it creates need a single-threaded apartment.
	''' </summary>
	<System.STAThread()> Public Shared Sub Main()
		System.Windows.Forms.Application.Run(My.Forms.MainForm)
	End Sub
	
#Region "MainForm_Events"
	
	Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Assigning to the WithEvents fields here connects the Handles clauses below to these new
		' instances.
		UdpSetup = New UdpsAx.UdpsClass
		IoNvt = New IoNvtAx.IoNvtClass
	End Sub
	
	Private Sub MainForm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Setting the WithEvents fields to Nothing also unhooks their event handlers.
		UdpSetup = Nothing
		IoNvt = Nothing
	End Sub
	
#End Region
	
#Region "UdpSetup_Events"
	
	Private Sub SearchButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SearchButton.Click
		UdpSetup.Search()
	End Sub
	
	Private Sub ModulesListBox_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ModulesListBox.SelectedIndexChanged
		' A SelectedIndex of -1 means nothing is selected and maps to -1. Otherwise the list
		' position is translated to the search index. For example, if device 1 of 3 failed,
		' DeviceIndexes is {0, 2}, so the second list entry gives 2.
		Dim Index As Short = If(ModulesListBox.SelectedIndex < 0, -1, DeviceIndexes(ModulesListBox.SelectedIndex))
        If Index >= 0 And UdpSetup.GetDevice(Index) <> -1 Then
            ' These properties are read only after GetDevice returned something other than -1 for
            ' this index, so they describe the selected device.
            IPEdit.Text = UdpSetup.IP
            PortEdit.Text = UdpSetup.Port
            NVTCheckBox.CheckState = UdpSetup.NvtEnable
            TEACheckBox.CheckState = UdpSetup.TeaEnable
            DeviceTypeLabel.Text = UdpSetup.DevType
            FirmwareLabel.Text = UdpSetup.Firmware
		End If
	End Sub
	
	''' <summary>
	''' Runs before results arrive. It clears the old list and fields and disables Search until
	''' OnSearch or OnError enables it again.
	''' </summary>
	Private Sub UdpSetup_OnSearching() Handles UdpSetup.OnSearching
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
		' ModulesListBox was already cleared in OnSearching, so clearing DeviceIndexes here keeps
		' the two in step.
		DeviceIndexes.Clear()
		For i = 0 To UdpSetup.GetCount - 1
			' Devices for which GetDevice returns -1 are skipped, so list positions can differ
			' from search indexes. With a count of 0, the loop does not run.
			If UdpSetup.GetDevice(i) <> -1 Then
				ModulesListBox.Items.Add(UdpSetup.MAC)
				DeviceIndexes.Add(i)
			End If
		Next 
        SearchButton.Enabled = True
		StatusLabel.Text = "Searching DONE"
	End Sub
	
	Private Sub UdpSetup_OnError(ByVal Code As UdpsAx.UdpsErrorT) Handles UdpSetup.OnError
		' Search is enabled again for every error code. Codes other than these two leave the
		' status text unchanged.
		SearchButton.Enabled = True
		Select Case Code
			Case UdpsAx.UdpsErrorT.UDPS_ERROR_SEARCH
				StatusLabel.Text = "Searching ERROR"
			Case UdpsAx.UdpsErrorT.UDPS_ERROR_SETUP
				StatusLabel.Text = "Setup ERROR"
		End Select
	End Sub
	
#End Region
	
#Region "NVTControl Related Functions: Events"
	
	Private Sub ConDisconButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ConDisconButton.Click
        ' A closed status means no connection, so the click opens one; any other status closes it.
        ' The button text changes only in IoNvt_OnStatus and IoNvt_OnError.
        If IoNvt.GetStatus = IoNvtAx.IoNvtStatusT.IONVT_STATUS_CLOSED Then
            ' Check for valid IP address and port number
            If IPEdit.Text = "" Or Not IsNumeric(PortEdit.Text) Then
                ' Bad input returns silently, with no status message.
                Exit Sub
            End If
            ' Configure connection
            IoNvt.IP = IPEdit.Text
            IoNvt.Port = PortEdit.Text
            ' Set NVT
            If NVTCheckBox.CheckState Then
                ' Any nonzero CheckState counts as true, so Indeterminate also gives 1.
                IoNvt.Nvt = 1
            Else
                IoNvt.Nvt = 0
            End If
            ' Set TEA
            If TEACheckBox.CheckState Then
                IoNvt.Tea = 1
            Else
                IoNvt.Tea = 0
            End If
            ' Set TEA keys
            IoNvt.TeaKeys = TeaKeysEdit.Text
            ' Open connection
            IoNvt.Open()
            ' Returning here keeps the Close call below from running right after Open.
            Exit Sub
        End If
        ' Close connection
        IoNvt.Close()
    End Sub
	
	Private Sub ReadInputsButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReadInputsButton.Click
		' A return of 0 means the request was accepted. The values then arrive through
		' OnBinaryEvent as GET_INPUTS. A nonzero return leaves the status text unchanged.
		If IoNvt.GetInputs(2) = 0 Then
			StatusLabel.Text = "Getting inputs..."
		End If
	End Sub
	
	Private Sub ReadOutputsButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReadOutputsButton.Click
		If IoNvt.GetOutputs(2) = 0 Then
			StatusLabel.Text = "Getting outputs..."
		End If
	End Sub
	
    Private Sub SetOutputsButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetOutputsButton.Click
        If Not IsNumeric(OutEdit.Text) Then Exit Sub
        ' IsNumeric accepts decimals, which CInt rounds. For example, "12.6" sends 13.
        If IoNvt.SetOutputs(CInt(OutEdit.Text), 2) = 0 Then
            StatusLabel.Text = "Setting outputs..."
        End If
    End Sub

    Private Sub OutCheckBox_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OutCheckBox.CheckStateChanged
        ' OutCheckBox is a control array, and GetIndex finds which box raised the event. Setting
        ' CheckState in code also raises this event, so UpdateOutCheckBox sends SetOutputPin for
        ' every box it changes.
        Dim Index As Short = OutCheckBox.GetIndex(eventSender)
        If IoNvt.SetOutputPin(Index, OutCheckBox(Index).CheckState, 2) = 0 Then
            StatusLabel.Text = "Setting output pin..."
        End If
    End Sub
#End Region

#Region "NVTControl Related Functions: Other"
	
	''' <summary>
	''' Returns 1 if any bit of the mask is set in Value. For example, Value &amp;H25 with mask
	''' &amp;H4 gives 1, and with mask &amp;H2 gives 0.
	''' </summary>
	Private Function GetBit(ByVal Value As Integer, ByVal BitMask As Byte) As Byte
		If (Value And BitMask) > 0 Then
			GetBit = 1
		Else
			GetBit = 0
		End If
	End Function
	
	Private Sub UpdateInCheckBox(ByVal Value As Integer)
		' Bit k of Value goes to InCheckBox(k), and bits above 7 are ignored. For example, Value 5
		' checks boxes 0 and 2. The results 1 and 0 convert to Checked and Unchecked.
		InCheckBox(0).CheckState = GetBit(Value, &H1s)
		InCheckBox(1).CheckState = GetBit(Value, &H2s)
		InCheckBox(2).CheckState = GetBit(Value, &H4s)
		InCheckBox(3).CheckState = GetBit(Value, &H8s)
		InCheckBox(4).CheckState = GetBit(Value, &H10s)
		InCheckBox(5).CheckState = GetBit(Value, &H20s)
		InCheckBox(6).CheckState = GetBit(Value, &H40s)
		InCheckBox(7).CheckState = GetBit(Value, &H80s)
	End Sub
	
	Private Sub UpdateOutCheckBox(ByVal Value As Integer)
		' Same bit-to-box mapping as the inputs. Each change here triggers
		' OutCheckBox_CheckStateChanged.
		OutCheckBox(0).CheckState = GetBit(Value, &H1s)
		OutCheckBox(1).CheckState = GetBit(Value, &H2s)
		OutCheckBox(2).CheckState = GetBit(Value, &H4s)
		OutCheckBox(3).CheckState = GetBit(Value, &H8s)
		OutCheckBox(4).CheckState = GetBit(Value, &H10s)
		OutCheckBox(5).CheckState = GetBit(Value, &H20s)
		OutCheckBox(6).CheckState = GetBit(Value, &H40s)
		OutCheckBox(7).CheckState = GetBit(Value, &H80s)
	End Sub
	
	Private Sub IoNvt_OnStatus(ByVal AIP As String, ByVal APort As Integer, ByVal AStatus As IoNvtAx.IoNvtStatusEventT) Handles IoNvt.OnStatus
		Select Case AStatus
			Case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_CONNECTING
				StatusLabel.Text = "Connecting..."
				' While connecting, GetStatus is not closed, so a click on this button calls
				' Close.
				ConDisconButton.Text = "Close"
			Case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_CONNECT
                ConDisconButton.Text = "Disconnect"
                StatusLabel.Text = "Connected"
                ' Get input and output values on connection
                IoNvt.GetInputs(2)
                IoNvt.GetOutputs(2)
            Case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_DISCONNECT
                ConDisconButton.Text = "Connect"
                StatusLabel.Text = "Disconnected"
		End Select
	End Sub
	
    Private Sub IoNvt_OnBinaryEvent(ByVal AEvent As IoNvtAx.IoNvtBinaryEventT, ByVal AValue As Integer) Handles IoNvt.OnBinaryEvent
        Select Case AEvent
            Case IoNvtAx.IoNvtBinaryEventT.IONVT_EVENT_GET_INPUTS
                UpdateInCheckBox(AValue)
                StatusLabel.Text = "Get inputs done"
            Case IoNvtAx.IoNvtBinaryEventT.IONVT_EVENT_INPUT_CHANGE
                UpdateInCheckBox(AValue)
                StatusLabel.Text = "Change input"
            Case IoNvtAx.IoNvtBinaryEventT.IONVT_EVENT_SET_OUTPUT_PIN
                ' No refresh here, because the pin's checkbox already shows the state that was
                ' sent.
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
        Select Case ACode
            ' Only the open, TEA auth and thread exit errors reset the button to Connect. The
            ' other errors leave the connection as it is.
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
#End Region

End Class
