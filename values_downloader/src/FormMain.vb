Option Strict Off
Option Explicit On

Imports UdpsAx
Imports PosDamAx

''' <summary>
''' Finds a device through a Udps search, opens an IoXml connection to it, and downloads either its
''' values or its setup into SensorFlexGrid; the edit buttons change one sensor at a time. Every
''' IoXml request returns at once and reports through OnStatus, OnValuesXml, OnSetupXml or OnError,
''' which update the grid, the log and the button states.
''' </summary>
Friend Class FormMain
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Column indices in the order PrintSensor fills a row: 0 is the item text, the rest are
	''' subitems added in sequence.
	''' </summary>
	Private Const DEVICE_NAME_COLUMN As Short = 0
	Private Const MAC_COLUMN As Short = 1
	Private Const IP_COLUMN As Short = 2
	Private Const NAME_COLUMN As Short = 3
	Private Const ID_COLUMN As Short = 4
	Private Const VALUE_COLUMN As Short = 5
	Private Const UNITS_COLUMN As Short = 6
	Private Const COUNTER_COLUMN As Short = 7
	Private Const MIN_COLUMN As Short = 8
	Private Const MAX_COLUMN As Short = 9
	Private Const HYST_COLUMN As Short = 10
	Private Const CALIB_COLUMN As Short = 11
	Private Const TYPE_COLUMN As Short = 12
	Private Const MODE_COLUMN As Short = 13
	Private Const ALARM_COLUMN As Short = 14
	Private Const STATE_COLUMN As Short = 15
	Private Const TIME_COLUMN As Short = 16
	
	''' <summary>
	''' WithEvents lets the Handles clauses below bind to the components' events; both objects are
	''' created in FormMain_Load.
	''' </summary>
	Private WithEvents Udps As UdpsAx.Udps
	Private WithEvents IoXml As PosDamAx.IoXml
	
	''' <summary>
	''' 0 after a values download, 1 after a setup download; it is passed with the grid row index to
	''' every GetSensor call.
	''' </summary>
	Private SetupFlag As Short
	''' <summary>
	''' Completed actions since the last open: reset on OpcxOpened and raised by OnValuesXml,
	''' OnSetupXml and OnError alike.
	''' </summary>
	Private Counter As Short
	
	Private Sub FormMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Udps = New UdpsAx.UdpsClass
		IoXml = New PosDamAx.IoXmlClass
		' Index 0 makes ReadButton_Click download values; any other index downloads the setup.
		XmlComboBox.SelectedIndex = 0
	End Sub
	
	Private Sub Form_Terminate_Renamed()
		Udps = Nothing
		IoXml = Nothing
	End Sub
	
	Private Sub StringGridClean()
		SensorFlexGrid.Items.Clear()
	End Sub
	
	Private Sub LogMessage(ByVal AMsg As String)
		LogListBox.Items.Add(AMsg)
	End Sub
	
	Private Sub SearchButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SearchButton.Click
		' The result comes back through events: OnSearching first, then OnSearch or OnError.
		Udps.Search()
	End Sub
	
	Private Sub Udps_OnSearching() Handles Udps.OnSearching
		SearchButton.Enabled = False
		StatusBar.Text = "Searching..."
	End Sub
	
	Private Sub Udps_OnSearch() Handles Udps.OnSearch
		Dim LIndex As Short
		Dim LResult As Short
		
		SearchButton.Enabled = True
		StatusBar.Text = "Done"
		' ShowUdpsDialog lists the devices found; a result of 1 means one was confirmed and its
		' entry is in LIndex.
		LResult = ShowUdpsDialog(Udps, LIndex)
		If LResult = 1 Then
			' GetDevice returns -1 on failure; otherwise it loads the chosen device's address into
			' Udps.IP and Udps.Port, which are copied into the edit fields.
			If Udps.GetDevice(LIndex) <> -1 Then
				IPEdit.Text = Udps.IP
				PortEdit.Text = CStr(Udps.Port)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Code is not inspected; the handler only restores the search button and the status text.
	''' </summary>
	Private Sub Udps_OnError(ByVal Code As UdpsAx.UdpsErrorT) Handles Udps.OnError
		SearchButton.Enabled = True
		StatusBar.Text = "Error"
	End Sub
	
	Private Sub OpenCloseButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpenCloseButton.Click
		' One button toggles the connection: when idle it opens with the field values, and in any
		' other status it closes. The outcome arrives later as an OnStatus event.
		If IoXml.GetStatus = IoXmlStatusT.OpcxIdle Then
			' The handler returns only when both fields are empty; with just one of them filled it
			' goes on.
			If IPEdit.Text = "" And PortEdit.Text = "" Then
				Exit Sub
			End If
			IoXml.IP = IPEdit.Text
			IoXml.Port = CInt(PortEdit.Text)
			IoXml.Username = UserEdit.Text
			IoXml.Password = PassEdit.Text
			' With Option Strict Off, CheckState converts to Boolean: Unchecked (0) is False,
			' while Checked and Indeterminate are True.
			If OldXmlCheckBox.CheckState Then
				IoXml.OldVerSupport = 1
			Else
				IoXml.OldVerSupport = 0
			End If
			IoXml.Open()
		Else
			IoXml.Close()
		End If
	End Sub
	
	Private Sub ReadButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReadButton.Click
		' The download completes through OnValuesXml or OnSetupXml, or fails through OnError.
		If XmlComboBox.SelectedIndex = 0 Then
			IoXml.GetValuesXml()
		Else
			IoXml.GetSetupXml()
		End If
	End Sub
	
	Private Sub MainTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainTimer.Tick
		' Reads only in the Ready status, so a tick that falls during a running action, or while
		' closed, is skipped rather than queued.
		If IoXml.GetStatus = IoXmlStatusT.OpcxReady Then
			ReadButton_Click(ReadButton, New System.EventArgs())
		End If
	End Sub
	
	Private Sub ReadCheckBox_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReadCheckBox.CheckStateChanged
		' Converts seconds to milliseconds, for example "0.3" gives 0.3 * 1000 = 300; CDbl parses
		' with the current culture. Timer.Interval throws for values below 1, so "0" fails here.
		MainTimer.Interval = CInt(CDbl(IntervalEdit.Text) * 1000)
		MainTimer.Enabled = ReadCheckBox.CheckState
		' The interval field stays locked while timed reading is on.
		IntervalEdit.Enabled = Not ReadCheckBox.Checked
	End Sub
	
	Private Sub SetOutputButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetOutputButton.Click
		Dim LIndex As Short
		Dim LIP, LDevName, LMAC, LState As String
		Dim LSensor As XmlSensorT
		Dim LResult, LNewState As Short
		
		' All four edit handlers follow one pattern: the selected row index goes to GetSensor,
		' which returns 0 on success and fills the device name, MAC and sensor record. A nonzero
		' dialog result means OK, and the set call then reports through OnSetupXml.
		If SensorFlexGrid.SelectedItems.Count = 0 Then Exit Sub
		
		' The grid row index is used as the sensor index; rows are appended in the loop order of
		' the last download.
		LIndex = SensorFlexGrid.SelectedItems.Item(0).Index
		If IoXml.GetSensor(LIndex, LDevName, LIP, LMAC, LState, LSensor, SetupFlag) = 0 Then
			' The return value is used as a Boolean here, so any nonzero value counts, while the
			' selection handler compares it with 1.
			If IoXml.IsBinaryOutput(LSensor.SensType) Then
				LResult = ShowBinaryDialog(LDevName, LMAC, LSensor, LNewState)
				If LResult Then
					IoXml.SetOutput(LSensor.Id, LNewState)
				End If
			End If
		End If
	End Sub
	
	Private Sub EditNameButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EditNameButton.Click
		Dim LIndex As Short
		Dim LIP, LDevName, LMAC, LState As String
		Dim LSensor As XmlSensorT
		Dim LResult As Short
		Dim LNewName As String
		
		If SensorFlexGrid.SelectedItems.Count = 0 Then Exit Sub
		
		LIndex = SensorFlexGrid.SelectedItems.Item(0).Index
		If IoXml.GetSensor(LIndex, LDevName, LIP, LMAC, LState, LSensor, SetupFlag) = 0 Then
			LResult = ShowNameDialog(LDevName, LMAC, LSensor, LNewName)
			If LResult Then
				IoXml.SetSensName(LSensor.Id, LNewName)
			End If
		End If
	End Sub
	
	Private Sub EditRangeButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EditRangeButton.Click
		Dim LIndex As Short
		Dim LIP, LDevName, LMAC As String
		Dim LSensor As XmlSensorT
		Dim LResult As Short
		Dim LSafeMax As Double
		Dim LSafeMin As Double
		Dim LState As String
		
		If SensorFlexGrid.SelectedItems.Count = 0 Then Exit Sub
		
		LIndex = SensorFlexGrid.SelectedItems.Item(0).Index
		If IoXml.GetSensor(LIndex, LDevName, LIP, LMAC, LState, LSensor, SetupFlag) = 0 Then
			' Range and calibration apply only to analog inputs, the same rule that enables their
			' buttons.
			If IoXml.IsAnalogInput(LSensor.SensType) Then
				LResult = ShowRangeDialog(LDevName, LMAC, LSensor, LSafeMin, LSafeMax)
				If LResult Then
					IoXml.SetRange(LSensor.Id, LSafeMin, LSafeMax)
				End If
			End If
		End If
	End Sub
	
	Private Sub EditCalibButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EditCalibButton.Click
		Dim LIndex As Short
		Dim LIP, LDevName, LMAC, LState As String
		Dim LSensor As XmlSensorT
		Dim LResult As Short
		Dim LCalib As Double
		
		If SensorFlexGrid.SelectedItems.Count = 0 Then Exit Sub
		
		LIndex = SensorFlexGrid.SelectedItems.Item(0).Index
		If IoXml.GetSensor(LIndex, LDevName, LIP, LMAC, LState, LSensor, SetupFlag) = 0 Then
			If IoXml.IsAnalogInput(LSensor.SensType) Then
				LResult = ShowCalibDialog(LDevName, LMAC, LSensor, LCalib)
				If LResult Then
					IoXml.SetCalib(LSensor.Id, LCalib)
				End If
			End If
		End If
	End Sub
	
	Private Sub SensorFlexGrid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorFlexGrid.SelectedIndexChanged
		Dim LIndex As Short
		Dim LIP, LDevName, LMAC, LState As String
		Dim LSensor As XmlSensorT
		
		If SensorFlexGrid.SelectedItems.Count = 0 Then Exit Sub
		
		LIndex = SensorFlexGrid.SelectedItems.Item(0).Index
		' And does not short-circuit, so GetSensor always runs and LSensor.Family is read even
		' when GetSensor fails. Virtual sensors, and failed lookups, disable every edit button.
		If IoXml.GetSensor(LIndex, LDevName, LIP, LMAC, LState, LSensor, SetupFlag) = 0 And (LSensor.Family <> XmlFamilyT.SensVirtual) Then
			EditNameButton.Enabled = True
			' Name editing is allowed for any non-virtual sensor; Set output is allowed for binary
			' outputs only, and range and calibration for analog inputs only.
			If IoXml.IsBinaryOutput(LSensor.SensType) = 1 Then
				SetOutputButton.Enabled = True
			Else
				SetOutputButton.Enabled = False
			End If
			If IoXml.IsAnalogInput(LSensor.SensType) = 1 Then
				EditRangeButton.Enabled = True
				EditCalibButton.Enabled = True
			Else
				EditRangeButton.Enabled = False
				EditCalibButton.Enabled = False
			End If
		Else
			EditNameButton.Enabled = False
			SetOutputButton.Enabled = False
			EditRangeButton.Enabled = False
			EditCalibButton.Enabled = False
		End If
	End Sub
	
	Private Sub IoXml_OnStatus(ByVal AStatusEvent As PosDamAx.IoXmlStatusEventT, ByVal AStatus As PosDamAx.IoXmlStatusT) Handles IoXml.OnStatus
		Select Case AStatusEvent
			Case IoXmlStatusEventT.OpcxOpened
				' Once opened, the connection fields and the search are locked until the Closed
				' event, and the action counter restarts.
				StringGridClean()
				OpenCloseButton.Text = "Close"
				StatusBar.Text = "Opened"
				ReadButton.Enabled = True
				SearchButton.Enabled = False
				IPEdit.Enabled = False
				PortEdit.Enabled = False
				UserEdit.Enabled = False
				PassEdit.Enabled = False
				OldXmlCheckBox.Enabled = False
				Counter = 0

			Case IoXmlStatusEventT.OpcxClosed
				OpenCloseButton.Text = "Open this device"
				StatusBar.Text = "Closed"
				ReadButton.Enabled = False
				SearchButton.Enabled = True
				IPEdit.Enabled = True
				PortEdit.Enabled = True
				UserEdit.Enabled = True
				PassEdit.Enabled = True
				OldXmlCheckBox.Enabled = True
				
			Case IoXmlStatusEventT.OpcxBusy
				' The grid is cleared and reading is blocked until a result or error handler
				' enables Read again.
				StringGridClean()
				StatusBar.Text = "Running..."
				ReadButton.Enabled = False
				
			Case IoXmlStatusEventT.OpcxAction
				Select Case AStatus
					Case IoXmlStatusT.OpcxReadValuesXml
						LogMessage("Downloading values...")
					Case IoXmlStatusT.OpcxReadSetupXml
						LogMessage("Downloading setup...")
				End Select
				' Only SensorFlexGrid_SelectedIndexChanged enables these again, so a row must be
				' reselected after each action.
				EditNameButton.Enabled = False
				SetOutputButton.Enabled = False
				EditRangeButton.Enabled = False
				EditCalibButton.Enabled = False
		End Select
	End Sub
	
	Private Sub IoXml_OnValuesXml(ByVal ACount As Integer) Handles IoXml.OnValuesXml
		Dim LDevName, LMAC As String
		Dim LIP As String
		Dim LSensor As XmlSensorT
		Dim I As Short
		Dim LResult As Short
		Dim LName As String
		
		' The grid is rebuilt from scratch with ACount rows; any sensor for which GetValuesSensor
		' returns nonzero is skipped.
		StringGridClean()
		For I = 0 To ACount - 1
			LResult = IoXml.GetValuesSensor(I, LName, LDevName, LIP, LMAC, LSensor)
			If LResult = 0 Then
				PrintSensor(I, LName, LDevName, LIP, LMAC, LSensor)
			End If
		Next I
		
		LogMessage("Download values from " & LIP & ":" & Str(LSensor.Port))
		' Marks the grid as holding the values list for later GetSensor calls.
		SetupFlag = 0
		
		ReadButton.Enabled = True
		StatusBar.Text = "Done"
		
		Counter = Counter + 1
		' Str(1) is " 1", which gives "Action number 1 done".
		LogMessage("Action number" & Str(Counter) & " done")
	End Sub
	
	''' <summary>
	''' Fires for a setup download and also after each set operation; AStatus tells which, and only
	''' the log line differs.
	''' </summary>
	Private Sub IoXml_OnSetupXml(ByVal AStatus As PosDamAx.IoXmlStatusT, ByVal ACount As Integer) Handles IoXml.OnSetupXml
		Dim LDevName, LMAC As String
		Dim LIP As String
		Dim LSensor As XmlSensorT
		Dim I As Short
		Dim LResult As Short
		Dim LName As String
		
		StringGridClean()
		For I = 0 To ACount - 1
			LResult = IoXml.GetSetupSensor(I, LName, LDevName, LIP, LMAC, LSensor)
			If LResult = 0 Then
				PrintSensor(I, LName, LDevName, LIP, LMAC, LSensor)
			End If
		Next I

		Select Case AStatus
			Case IoXmlStatusT.OpcxReadSetupXml
				LogMessage("Download setup from " & LIP & ":" & Str(LSensor.Port))
			Case IoXmlStatusT.OpcxSetOutput
				LogMessage("Set output finished. Download new setup from " & LIP & ":" & Str(LSensor.Port))
			Case IoXmlStatusT.OpcxSetRange
				LogMessage("Set range finished. Download new setup from " & LIP & ":" & Str(LSensor.Port))
			Case IoXmlStatusT.OpcxSetName
				LogMessage("Set name finished. Download new setup from " & LIP & ":" & Str(LSensor.Port))
			Case IoXmlStatusT.OpcxSetCalib
				LogMessage("Set calibration finished. Download new setup from " & LIP & ":" & Str(LSensor.Port))
			Case IoXmlStatusT.OpcxSendSetup
				LogMessage("Send setup finished. Download new setup from " & LIP & ":" & Str(LSensor.Port))
		End Select
		' Marks the grid as holding the setup list for later GetSensor calls.
		SetupFlag = 1
		
		ReadButton.Enabled = True
		StatusBar.Text = "Done"
		
		Counter = Counter + 1
		LogMessage("Action number" & Str(Counter) & " done")
	End Sub
	
	''' <summary>
	''' Appends one row of 17 cells: device name as the item text, then MAC, IP and name, then 13
	''' sensor fields in the column-constant order, each formatted by XmlSensorEnumToStr.
	''' </summary>
	Sub PrintSensor(ByRef i As Short, ByVal Name_Renamed As String, ByVal DevName As String, ByVal IP As String, ByVal MAC As String, ByRef Sensor As PosDamAx.XmlSensorT)
		Dim item As ListViewItem

		item = New ListViewItem()
		item.Text = DevName
		item.SubItems.Add(MAC)
		item.SubItems.Add(IP)
		item.SubItems.Add(Name_Renamed)
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_ID))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_VALUE))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_UNITS))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_COUNTER))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_MIN))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_MAX))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_HYST))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_CALIB))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_SENSTYPE))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_MODE))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_ALARM))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_STATE))
		item.SubItems.Add(IoXml.XmlSensorEnumToStr(Sensor, XmlSensorEnumToStrT.XMLE2S_TIME))

		SensorFlexGrid.Items.Add(item)
	End Sub
	
	Private Sub IoXml_OnError(ByVal ACode As PosDamAx.IoXmlErrorT) Handles IoXml.OnError
		Dim LCode, LData As Integer
		Dim LMsg, LScreen As String

		' Fills the code, data, message and screen text through its arguments; only the message is
		' logged.
		IoXml.GetLastError(LCode, LData, LMsg, LScreen, 0)
		Select Case ACode
			Case IoXmlErrorT.OpcxErrReadValuesXml
				LogMessage("Download values error: " & LMsg)
			Case IoXmlErrorT.OpcxErrReadSetupXml
				LogMessage("Download setup error: " & LMsg)
			Case IoXmlErrorT.OpcxErrSetOutput
				LogMessage("Set output error: " & LMsg)
			Case IoXmlErrorT.OpcxErrSetRange
				LogMessage("Set range error: " & LMsg)
			Case IoXmlErrorT.OpcxErrSetName
				LogMessage("Set name error: " & LMsg)
			Case IoXmlErrorT.OpcxErrSetCalib
				LogMessage("Set calibration error: " & LMsg)
			Case IoXmlErrorT.OpcxErrSendSetup
				LogMessage("Send setup error: " & LMsg)
		End Select
		
		' Error codes not matched above log no specific line, but every error still re-enables
		' Read, shows "Done" and counts as an action.
		ReadButton.Enabled = True
		StatusBar.Text = "Done"
		
		Counter = Counter + 1
		LogMessage("Action number" & Str(Counter) & " done")
	End Sub
End Class
