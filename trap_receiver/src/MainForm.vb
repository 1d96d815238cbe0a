' Runs a desktop SNMP trap receiver on top of the PosDamAx SnmpTraps component: the form creates
' the component when it loads, and a single button starts or stops it on the port typed by the
' user. The component raises events back into the form. Status events keep the label and button in
' step with the receiver's state. Input, sensor, alarm and agent trap events are each turned into
' one text line and appended to the list box.
Imports PosDamAx

Friend Class MainForm

    Private WithEvents SnmpTraps As SnmpTraps

    Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'create the PosDamAx object
        SnmpTraps = New SnmpTrapsClass
        ' The MIB folder is a fixed path, set once right after the object is created and before
        ' any Start call can happen.
        SnmpTraps.MibsDir = "C:\Users\Public\Documents\TorviDor\HWg-SDK\mibs"
    End Sub

    ''' <summary>
    ''' Dropping the reference also drops the WithEvents hookup, so no further trap handlers run on
    ''' this form.
    ''' </summary>
    Private Sub MainForm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Cancel the PosDamAx object
        SnmpTraps = Nothing

    End Sub

    ''' <summary>
    ''' The action comes from the receiver's reported status rather than the button caption, so the
    ''' two cannot disagree. Statuses other than Stopped and Started make a click do nothing. A port
    ''' box holding "abc" or nothing exits silently, while "162" starts the receiver on port 162.
    ''' </summary>
    Private Sub StartStopButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StartStopButton.Click

        'Check current status
        Select Case SnmpTraps.GetStatus

            'If it is stopped - then start
            Case SnmpTrapsStatusT.SnmpTrapsStStopped
                'If PortEdit empty or no number
                If Not IsNumeric(PortEdit.Text) Then Exit Sub
                'Set port number
                SnmpTraps.Port = PortEdit.Text
                'Run the SNMP receiver
                SnmpTraps.Start()

                'If it is started - then stop
            Case SnmpTrapsStatusT.SnmpTrapsStStarted
                'Stop the receiver
                SnmpTraps.Stop()

        End Select

    End Sub

#Region "SnmpTraps Events Default Handlers"

    ''' <summary>
    ''' The button is disabled while the receiver is starting so it cannot be started twice. It is
    ''' enabled again on Started or Error. Stopped only changes the caption and leaves the enabled
    ''' state as it was.
    ''' </summary>
    Private Sub SnmpTraps_OnStatus(ByVal AStatus As PosDamAx.SnmpTrapsStatusT, ByVal ACode As PosDamAx.SnmpTrapsCodeT) Handles SnmpTraps.OnStatus

        'Check status
        Select Case AStatus
            Case SnmpTrapsStatusT.SnmpTrapsStStarting
                'The receiver is starting
                StatusLabel.Text = "Starting..."
                StartStopButton.Enabled = False
            Case SnmpTrapsStatusT.SnmpTrapsStStarted
                'The receiver is running
                StatusLabel.Text = "Run"
                StartStopButton.Text = "Stop Receiver"
                StartStopButton.Enabled = True
            Case SnmpTrapsStatusT.SnmpTrapsStStopped
                'The receiver is stopped
                StatusLabel.Text = "Stop"
                StartStopButton.Text = "Start Receiver"
            Case SnmpTrapsStatusT.SnmpTrapsStError
                'A snmp receiver error
                StatusLabel.Text = "Receiver Error"
                StartStopButton.Enabled = True
        End Select
    End Sub

    Private Sub SnmpTraps_OnInput(ByVal AName As String, ByVal AAlarm As Boolean, ByVal AValue As Boolean, ByVal ASrcIdx As Integer, ByVal AIP As String, ByVal APort As Integer, ByVal ADevName As String, ByVal AMAC As String) Handles SnmpTraps.OnInput

        ' Str puts a leading space before non-negative numbers, so source 3 on port 162 reads "In
        ' No. 3, ... : 162".
        Dim TraceStr As String
        'Building the Input-trap string

        TraceStr = "In No." & Str(ASrcIdx) & ", Name: " & AName & ", Value:" & Str(AValue) _
                  & ", Alarm:" & Str(AAlarm) & ", " & ADevName & ": " & AIP & " :" & Str(APort) & " (" & AMAC & ")"

        'Add to the list box
        TrapsList.Items.Add(TraceStr)

    End Sub

    Private Sub SnmpTraps_OnSensor(ByVal AName As String, ByVal AId As Integer, ByVal AState As PosDamAx.SnmpTrapsSensStateT, ByVal AValue As Double, ByVal AUnit As PosDamAx.SnmpTrapsUnitT, ByVal ASrcIdx As Integer, ByVal AIP As String, ByVal APort As Integer, ByVal ADevName As String, ByVal AMAC As String) Handles SnmpTraps.OnSensor

        'Set the Unit string
        Dim UnitS As String

        ' Any other unit leaves UnitS as Nothing, which concatenates as empty, so the value is
        ' shown with no suffix.
        Select Case AUnit
            Case SnmpTrapsUnitT.SNMPTRAPS_UNIT_CELSIUS
                UnitS = "°C"
            Case SnmpTrapsUnitT.SNMPTRAPS_UNIT_FAHRENHEIT
                UnitS = "°F"
            Case SnmpTrapsUnitT.SNMPTRAPS_UNIT_KELVIN
                UnitS = "K"
        End Select

        Dim TraceStr As String
        'Building the Sensor-trap string

        TraceStr = "Sens No." & Str(ASrcIdx) & ", Name: " & AName & ", Value:" & Str(AValue) & UnitS _
                 & ", State:" & Str(AState) & ", " & ADevName & ": " & AIP & " :" & Str(APort) & " (" & AMAC & ")"

        'Add to the list box
        TrapsList.Items.Add(TraceStr)

    End Sub

    Private Sub SnmpTraps_OnAlarm(ByVal ANewAlarm As Boolean, ByVal AId As Integer, ByVal ADesc As PosDamAx.SnmpTrapsAlarmDescT, ByVal ASrcIdx As Integer, ByVal ACommunity As String, ByVal AIP As String, ByVal APort As Integer, ByVal ADevName As String, ByVal AMAC As String) Handles SnmpTraps.OnAlarm

        Dim TraceStr As String, NewStr As String
        'Building the Alarm-trap string

        If ANewAlarm = True Then
            NewStr = "New alarm"
        Else
            NewStr = "Alarm end"
        End If

        ' NewStr has no trailing space because Str(AId) adds one, so alarm 5 reads "New alarm 5".
        ' The description is also printed as its enum number.
        TraceStr = NewStr & Str(AId) & ", Source:" & Str(ASrcIdx) & ", Description: " & Str(ADesc) _
                  & ", " & ADevName & ": " & AIP & " :" & Str(APort) & " (" & AMAC & ")"

        'Add to the list box
        TrapsList.Items.Add(TraceStr)

    End Sub

    Private Sub SnmpTraps_OnAgent(ByVal AType As PosDamAx.SnmpTrapsAgentTypeT, ByVal AIP As String, ByVal APort As Integer, ByVal ADevName As String, ByVal AMAC As String) Handles SnmpTraps.OnAgent

        Dim TraceStr As String

        'Building the Agent-trap string
        If AType = SnmpTrapsAgentTypeT.SnmpTrapsAtLinkUp Then
            TraceStr = "LinkUp: " & AIP & " :" & Str(APort)
        Else
            TraceStr = "ColdStart: " & AIP & " :" & Str(APort)
        End If

        'Add to the list box
        TrapsList.Items.Add(TraceStr)

    End Sub

#End Region

End Class
