' A Windows form that finds network modules over UDP, shows the chosen module's network settings,
' and opens a connection through which text is sent and received and serial port settings are read
' or written. Search results arrive by events: OnSearching clears the fields, OnSearch fills the
' list box and DeviceIndexes in step, and a selection maps the list position back to a device
' index. The connection component reports progress through OnStatus; on connect it either pushes
' the form's serial settings or requests the device's, and the reply comes back through OnSerial
' into the combo boxes. GUIToStruct and StructToGUI translate between combo box positions and
' serial settings in both directions.
Option Explicit On

Namespace serial_control
Friend Class MainForm
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Declared WithEvents so the Handles clauses below bind to whatever instance is assigned; no
  ''' events arrive until MainForm_Load creates the object.
  ''' </summary>
  Private WithEvents UdpSetup As UdpsAx.Udps
  Private WithEvents IoNvt As IoNvtAx.IoNvt
  ' The device index of each list entry
  Private DeviceIndexes As New List(Of Short)

  Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    UdpSetup = New UdpsAx.Udps
    IoNvt = New IoNvtAx.IoNvt
  End Sub

  ''' <summary>
  ''' Assigning Nothing to a WithEvents field also detaches its Handles handlers, so no component
  ''' event reaches the closed form.
  ''' </summary>
  Private Sub MainForm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    UdpSetup = Nothing
    IoNvt = Nothing
  End Sub

  Private Sub SearchButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SearchButton.Click
    UdpSetup.Search()
  End Sub

  Private Sub ModulesListBox_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ModulesListBox.SelectedIndexChanged
    Dim LId As Short
    ' DeviceIndexes translates list position to device index, because devices for which GetDevice
    ' fails are skipped; if device 1 was skipped, list entry 1 maps to device 2.
    LId = If(ModulesListBox.SelectedIndex < 0, -1, DeviceIndexes(ModulesListBox.SelectedIndex))
    ' GetDevice returns -1 when it cannot select the device.
    If ((LId >= 0) And (UdpSetup.GetDevice(LId) <> -1)) Then
      ' These properties are read right after a successful GetDevice, so they describe the device
      ' just selected.
      IPEdit.Text = UdpSetup.IP
      PortEdit.Text = CStr(UdpSetup.Port)
      NVTCheckBox.CheckState = UdpSetup.NvtEnable
      TEACheckBox.CheckState = UdpSetup.TeaEnable
      DeviceTypeLabel.Text = UdpSetup.DevType
      FirmwareLabel.Text = UdpSetup.Firmware
    End If
  End Sub

  ''' <summary>
  ''' Runs before results arrive: it empties the list box and resets every field, and disables
  ''' Search until OnSearch or OnError enables it again.
  ''' </summary>
  Private Sub UdpSetup_OnSearching() Handles UdpSetup.OnSearching
    ModulesListBox.Items.Clear()
    IPEdit.Text = ""
    PortEdit.Text = ""
    NVTCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
    TEACheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked

    DeviceTypeLabel.Text = "-"
    FirmwareLabel.Text = "0.0.0"

    SearchButton.Enabled = False
    StatusLabel.Text = "Searching..."
  End Sub

  Private Sub UdpSetup_OnSearch() Handles UdpSetup.OnSearch
    Dim i As Short
    ' Only the index list is cleared here; the list box was emptied in OnSearching, so both stay
    ' aligned as long as OnSearching fires before each OnSearch.
    DeviceIndexes.Clear()
    ' With a count of zero the loop body never runs and the list stays empty.
    For i = 0 To UdpSetup.GetCount - 1
      If (UdpSetup.GetDevice(i) <> -1) Then
        ' The MAC is read after GetDevice(i) succeeds, and the index is added at the same time,
        ' keeping list entry n and DeviceIndexes(n) for the same device.
        ModulesListBox.Items.Add(UdpSetup.MAC)
        DeviceIndexes.Add(i)
      End If
    Next i

    SearchButton.Enabled = True
    StatusLabel.Text = "Searching DONE"
  End Sub

  Private Sub UdpSetup_OnError(ByVal Code As UdpsAx.UdpsErrorT) Handles UdpSetup.OnError
    ' Search is re-enabled for any error code; codes other than the two below leave the status
    ' text unchanged.
    SearchButton.Enabled = True

    Select Case Code
      Case UdpsAx.UdpsErrorT.UDPS_ERROR_SEARCH
        StatusLabel.Text = "Searching ERROR"
      Case UdpsAx.UdpsErrorT.UDPS_ERROR_SETUP
        StatusLabel.Text = "Setup ERROR"
    End Select
  End Sub

  Private Sub ConDisconButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ConDisconButton.Click
    ' The button toggles: only a closed connection is opened, and in any other state, including
    ' while connecting, a click closes it.
    If (IoNvt.GetStatus = IoNvtAx.IoNvtStatusT.IONVT_STATUS_CLOSED) Then
      ' An empty IP or a port that is no number silently cancels the connect.
      If ((IPEdit.Text = "") Or Not IsNumeric(PortEdit.Text)) Then Exit Sub
      IoNvt.IP = IPEdit.Text
      IoNvt.Port = CInt(PortEdit.Text)
      ' CheckState is compared with 0 (Unchecked), so both Checked and Indeterminate turn the
      ' option on.
      If (NVTCheckBox.CheckState <> 0) Then IoNvt.Nvt = 1 Else IoNvt.Nvt = 0
      If (TEACheckBox.CheckState <> 0) Then IoNvt.Tea = 1 Else IoNvt.Tea = 0
      IoNvt.TeaKeys = TeaKeysEdit.Text
      IoNvt.Open()
    Else
      IoNvt.Close()
    End If
  End Sub

  Private Sub SendButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendButton.Click
    IoNvt.WriteStr(TextToSend.Text)
  End Sub

  Private Sub GetSerialButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GetSerialButton.Click
    ' Only starts the request; the settings appear later through IoNvt_OnSerial, or an error
    ' through IoNvt_OnError.
    IoNvt.GetSerial(2)
    StatusLabel.Text = "Reading settings..."
  End Sub

  Private Sub SetSerialButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetSerialButton.Click
    Dim LSerial As IoNvtAx.IoNvtSerialT
    ' The structure is filled entirely from the combo boxes before sending, so every field has a
    ' value even when nothing is selected.
    GUIToStruct(LSerial)
    IoNvt.SetSerial(LSerial, 2)
    StatusLabel.Text = "Writing settings..."
  End Sub

  Private Sub DataText_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DataText.KeyPress
    Dim LCode As Short
    ' Each key press is sent at once as a one-element array holding the character's code, rather
    ' than waiting for Send.
    LCode = Asc(eventArgs.KeyChar)
    Dim LArray As Object
    LArray = New Object(0) {}
    LArray(0) = LCode
    IoNvt.WriteArray(LArray)
    eventArgs.KeyChar = Chr(LCode)
    ' The key is not consumed, so the typed character also appears in DataText, except for code 0.
    If (LCode = 0) Then eventArgs.Handled = True
  End Sub

  Private Sub IoNvt_OnStatus(ByVal AIP As String, ByVal APort As Integer, ByVal AStatus As IoNvtAx.IoNvtStatusEventT) Handles IoNvt.OnStatus
    Dim LSerial As IoNvtAx.IoNvtSerialT
    Select Case AStatus
      Case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_CONNECTING
        StatusLabel.Text = "Connecting..."
        ' While connecting the button reads Close, since a click in this state calls IoNvt.Close.
        ConDisconButton.Text = "Close"
      Case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_CONNECT
        ConDisconButton.Text = "Disconnect"
        StatusLabel.Text = "Connected"
        ' The checkbox decides the direction on connect: checked pushes the form's serial settings
        ' to the device, unchecked reads the device's settings into the form.
        If (SerialPortCheckBox.CheckState <> 0) Then
          GUIToStruct(LSerial)
          IoNvt.SetSerial(LSerial, 2)
          StatusLabel.Text = "Writing settings..."
        Else
          IoNvt.GetSerial(2)
          StatusLabel.Text = "Reading settings..."
        End If
      Case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_DISCONNECT
        ConDisconButton.Text = "Connect"
        StatusLabel.Text = "Disconnected"
    End Select
  End Sub

  Private Sub IoNvt_OnReceive(ByVal ASize As Integer) Handles IoNvt.OnReceive
    Dim LArray As Object
    Dim LCount As Integer
    LArray = IoNvt.ReadArray(ASize)
    ' The count comes from the upper bound: for 3 received bytes UBound is 2, giving 3.
    LCount = UBound(CType(LArray, Array)) + 1
    If (LCount > 0) Then
      Dim LBuffer(LCount - 1) As Byte
      LBuffer = CType(LArray, Byte())
      ' The received bytes are decoded as UTF-8 and appended, so DataText keeps the whole
      ' session's incoming text.
      DataText.Text = DataText.Text & System.Text.Encoding.UTF8.GetString(LBuffer)
    End If
  End Sub

  Private Sub IoNvt_OnSerial(ByVal ABaudrate As IoNvtAx.IoNvtBaudrateT, ByVal ADatasize As IoNvtAx.IoNvtDatasizeT, ByVal AParity As IoNvtAx.IoNvtParityT, ByVal AHandshake As IoNvtAx.IoNvtHandshakeT, ByVal AStopbits As IoNvtAx.IoNvtStopbitsT, ByVal ASet As Integer) Handles IoNvt.OnSerial
    ' ASet is an Integer used as a condition: any nonzero value means the reply follows a
    ' SetSerial, zero a GetSerial.
    If (ASet) Then
      StatusLabel.Text = "Set settings done"
    Else
      StatusLabel.Text = "Get settings done"
    End If

    Dim LSerial As IoNvtAx.IoNvtSerialT
    LSerial.Baudrate = ABaudrate
    LSerial.Datasize = ADatasize
    LSerial.Parity = AParity
    LSerial.Handshake = AHandshake
    LSerial.Stopbits = AStopbits
    ' Both after a read and after a write the combo boxes are refreshed from the values the device
    ' reported.
    StructToGUI(LSerial)
  End Sub

  Private Sub IoNvt_OnError(ByVal ACode As IoNvtAx.IoNvtErrorT) Handles IoNvt.OnError
    Select Case ACode
      ' Open, TEA authentication and thread exit errors reset the button to Connect; send and
      ' serial errors only change the status text.
      Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_OPEN
        StatusLabel.Text = "Connection error"
        ConDisconButton.Text = "Connect"
      Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_SEND
        StatusLabel.Text = "Send data error"
      Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_SET_SERIAL
        StatusLabel.Text = "Set settings error"
      Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_GET_SERIAL
        StatusLabel.Text = "Get settings error"
      Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_TEA_AUTH
        StatusLabel.Text = "TEA auth. eror"
        ConDisconButton.Text = "Connect"
      Case IoNvtAx.IoNvtErrorT.IONVT_ERROR_THREAD_EXIT
        StatusLabel.Text = "Thread exit"
        ConDisconButton.Text = "Connect"
    End Select
  End Sub

  ''' <summary>
  ''' Maps each combo box position to a serial setting, written into the caller's structure through
  ''' ByRef. For example, baud rate position 6 gives 19200. No selection (-1) or an unknown position
  ''' falls back to 9600 baud, no parity, 8 data bits, no handshake and 1 stop bit.
  ''' </summary>
  Private Sub GUIToStruct(ByRef ASettings As IoNvtAx.IoNvtSerialT)
    Select Case BaudrateComboBox.SelectedIndex
      Case 0 : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_300
      Case 1 : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_600
      Case 2 : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_1200
      Case 3 : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_2400
      Case 4 : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_4800
      Case 5 : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_9600
      Case 6 : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_19200
      Case 7 : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_38400
      Case 8 : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_57600
      Case 9 : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_115200
      Case Else : ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_9600
    End Select

    Select Case ParityComboBox.SelectedIndex
      Case 0 : ASettings.Parity = IoNvtAx.IoNvtParityT.IONVT_PARITY_NONE
      Case 1 : ASettings.Parity = IoNvtAx.IoNvtParityT.IONVT_PARITY_ODD
      Case 2 : ASettings.Parity = IoNvtAx.IoNvtParityT.IONVT_PARITY_EVEN
      Case 3 : ASettings.Parity = IoNvtAx.IoNvtParityT.IONVT_PARITY_MARK
      Case Else : ASettings.Parity = IoNvtAx.IoNvtParityT.IONVT_PARITY_NONE
    End Select

    Select Case DatasizeComboBox.SelectedIndex
      Case 0 : ASettings.Datasize = IoNvtAx.IoNvtDatasizeT.IONVT_DATASIZE_7
      Case 1 : ASettings.Datasize = IoNvtAx.IoNvtDatasizeT.IONVT_DATASIZE_8
      Case Else : ASettings.Datasize = IoNvtAx.IoNvtDatasizeT.IONVT_DATASIZE_8
    End Select

    Select Case HandshakeComboBox.SelectedIndex
      Case 0 : ASettings.Handshake = IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_NONE
      Case 1 : ASettings.Handshake = IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_RTSCTS
      Case 2 : ASettings.Handshake = IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_XONXOFF
      Case Else : ASettings.Handshake = IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_NONE
    End Select

    Select Case StopbitsComboBox.SelectedIndex
      Case 0 : ASettings.Stopbits = IoNvtAx.IoNvtStopbitsT.IONVT_STOPBITS_1
      Case 1 : ASettings.Stopbits = IoNvtAx.IoNvtStopbitsT.IONVT_STOPBITS_2
      Case Else : ASettings.Stopbits = IoNvtAx.IoNvtStopbitsT.IONVT_STOPBITS_1
    End Select
  End Sub

  ''' <summary>
  ''' The reverse of GUIToStruct, using the same positions and the same fallbacks, so an unknown
  ''' value shows as the default. Setting SelectedIndex needs each combo box to hold its entries in
  ''' this order, for example at least 10 baud rates.
  ''' </summary>
  Private Sub StructToGUI(ByRef ASettings As IoNvtAx.IoNvtSerialT)
    Select Case ASettings.Baudrate
      Case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_300 : BaudrateComboBox.SelectedIndex = 0
      Case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_600 : BaudrateComboBox.SelectedIndex = 1
      Case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_1200 : BaudrateComboBox.SelectedIndex = 2
      Case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_2400 : BaudrateComboBox.SelectedIndex = 3
      Case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_4800 : BaudrateComboBox.SelectedIndex = 4
      Case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_9600 : BaudrateComboBox.SelectedIndex = 5
      Case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_19200 : BaudrateComboBox.SelectedIndex = 6
      Case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_38400 : BaudrateComboBox.SelectedIndex = 7
      Case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_57600 : BaudrateComboBox.SelectedIndex = 8
      Case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_115200 : BaudrateComboBox.SelectedIndex = 9
      Case Else : BaudrateComboBox.SelectedIndex = 5
    End Select

    Select Case ASettings.Parity
      Case IoNvtAx.IoNvtParityT.IONVT_PARITY_NONE : ParityComboBox.SelectedIndex = 0
      Case IoNvtAx.IoNvtParityT.IONVT_PARITY_ODD : ParityComboBox.SelectedIndex = 1
      Case IoNvtAx.IoNvtParityT.IONVT_PARITY_EVEN : ParityComboBox.SelectedIndex = 2
      Case IoNvtAx.IoNvtParityT.IONVT_PARITY_MARK : ParityComboBox.SelectedIndex = 3
      Case Else : ParityComboBox.SelectedIndex = 0
    End Select

    Select Case ASettings.Datasize
      Case IoNvtAx.IoNvtDatasizeT.IONVT_DATASIZE_7 : DatasizeComboBox.SelectedIndex = 0
      Case IoNvtAx.IoNvtDatasizeT.IONVT_DATASIZE_8 : DatasizeComboBox.SelectedIndex = 1
      Case Else : DatasizeComboBox.SelectedIndex = 1
    End Select

    Select Case ASettings.Handshake
      Case IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_NONE : HandshakeComboBox.SelectedIndex = 0
      Case IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_RTSCTS : HandshakeComboBox.SelectedIndex = 1
      Case IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_XONXOFF : HandshakeComboBox.SelectedIndex = 2
      Case Else : HandshakeComboBox.SelectedIndex = 0
    End Select

    Select Case ASettings.Stopbits
      Case IoNvtAx.IoNvtStopbitsT.IONVT_STOPBITS_1 : StopbitsComboBox.SelectedIndex = 0
      Case IoNvtAx.IoNvtStopbitsT.IONVT_STOPBITS_2 : StopbitsComboBox.SelectedIndex = 1
      Case Else : StopbitsComboBox.SelectedIndex = 0
    End Select
  End Sub
End Class
End Namespace
