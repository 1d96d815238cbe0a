' Drives a PsDowl control that pulls data from a device over the network, either by connecting as
' a client or by listening as a server, and a Udps control that searches for devices and fills in
' their address. Each action button copies the form's settings into PsDowl through GUIToObject
' before calling Get, Listen, GetAll or Delete. PsDowl then raises status, receive, auto-detect,
' disconnect and error events, which log to the list box and mostly end in UpdateGUI, so the
' controls follow the new status. Received bytes are appended to the file named in FileNameEdit
' and tallied in Counter.
Option Explicit On

Friend Class FormMain
	Inherits System.Windows.Forms.Form
	Private WithEvents PsDowl As IoNvtAx.PsDowl
	Private WithEvents Udps As UdpsAx.Udps
	''' <summary>
	''' Bytes received in the current session: reset to 0 when PsDowl reports CONNECTING or LISTEN,
	''' and increased in PsDowl_OnReceive.
	''' </summary>
	Private Counter As Integer
	
	Private Sub LogMessage(ByVal AMsg As String)
		LogListBox.Items.Add(AMsg)
	End Sub
	
	Private Sub FormMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Both objects must exist before UpdateGUI runs, because it calls PsDowl.GetStatus.
		Udps = New UdpsAx.Udps
		PsDowl = New IoNvtAx.PsDowl
		FileNameEdit.Text = My.Application.Info.DirectoryPath & "\buffer.dat"
		UpdateGUI()
	End Sub
	Private Sub FormMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Udps = Nothing
		PsDowl = Nothing
	End Sub
	''' <summary>
	''' Syncs every control with PsDowl's status and the chosen mode. Settings are editable only
	''' while the status is PSDOWL_STATUS_CLOSE. Download All and Delete work only as a client in RepBuf
	''' mode (index 1).
	''' </summary>
	Private Sub UpdateGUI()
		Dim Enable As Boolean
		Select Case PsDowl.GetStatus
			' The integers convert to Boolean, so 1 gives True and 0 gives False.
			Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_CLOSE : Enable = 1
			Case Else : Enable = 0
		End Select
		' In server mode the one button cycles through Listen, Close and Disconnect, and the
		' buffer-wide actions stay off.
		If ServerCheckBox.CheckState <> 0 Then
			Select Case PsDowl.GetStatus
				Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_CLOSE : GetButton.Text = "&Listen"
				Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_LISTEN : GetButton.Text = "&Close"
				Case Else : GetButton.Text = "&Disconnect"
			End Select
			GetAllButton.Enabled = 0
			DeleteButton.Enabled = 0
		Else
			If Enable Then
				GetButton.Text = "Down&load"
			Else
				GetButton.Text = "&Close"
			End If
			GetAllButton.Enabled = (ModeRadioGroup.Item(1).Checked And Enable)
			DeleteButton.Enabled = (ModeRadioGroup.Item(1).Checked And Enable)
		End If
		SearchButton.Enabled = (Enable)
		TeaCheckBox.Enabled = (Enable)
		ModeRadioGroup.Item(0).Enabled = (Enable)
		ModeRadioGroup.Item(1).Enabled = (Enable)
		ModeRadioGroup.Item(2).Enabled = (Enable)
		PortEdit.Enabled = (Enable)
		If PortEdit.Enabled Then
			PortEdit.BackColor = System.Drawing.SystemColors.Window
		Else
			PortEdit.BackColor = System.Drawing.SystemColors.Control
		End If
		' This mixes a Boolean with a CheckState. True acts as -1 here, so the result is nonzero,
		' and the box enabled, whenever Tea is checked and the status is closed.
		KeysEdit.Enabled = (Enable And TeaCheckBox.CheckState)
		If KeysEdit.Enabled Then
			KeysEdit.BackColor = System.Drawing.SystemColors.Window
		Else
			KeysEdit.BackColor = System.Drawing.SystemColors.Control
		End If
		FileNameEdit.Enabled = (Enable)
		If FileNameEdit.Enabled Then
			FileNameEdit.BackColor = System.Drawing.SystemColors.Window
		Else
			FileNameEdit.BackColor = System.Drawing.SystemColors.Control
		End If
		IPEdit.Enabled = (Enable And ServerCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked)
		If IPEdit.Enabled Then
			IPEdit.BackColor = System.Drawing.SystemColors.Window
		Else
			IPEdit.BackColor = System.Drawing.SystemColors.Control
		End If
		NvtCheckBox.Enabled = (Enable And ModeRadioGroup.Item(0).Checked)
		ServerCheckBox.Enabled = (Enable And (ModeRadioGroup.Item(0).Checked Or ModeRadioGroup.Item(1).Checked))
		' Auto mode forces client mode and keeps the keys editable whenever settings are.
		' Unchecking the server box raises its CheckStateChanged handler, which reruns UpdateGUI
		' before this call finishes.
		If ModeRadioGroup.Item(2).Checked Then
			ServerCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
			TeaCheckBox.Enabled = 0
			KeysEdit.Enabled = (Enable)
			If KeysEdit.Enabled Then
				KeysEdit.BackColor = System.Drawing.SystemColors.Window
			Else
				KeysEdit.BackColor = System.Drawing.SystemColors.Control
			End If
		End If
		If ModeRadioGroup.Item(1).Checked Then
            NvtCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
	End Sub
	Private Sub SearchButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SearchButton.Click
		Udps.Search()
	End Sub
	Private Sub Udps_OnSearching() Handles Udps.OnSearching
		' Stays disabled until OnSearch or OnError turns it back on, so a second search cannot
		' start mid-search.
		SearchButton.Enabled = 0
		StatusBar.Text = "Searching..."
	End Sub
	Private Sub Udps_OnSearch() Handles Udps.OnSearch
		Dim Res As Short
		Dim Index As Short
		SearchButton.Enabled = 1
		StatusBar.Text = "Done"
		Res = UdpsModule.ShowUdpsDialog(Udps, Index)
		' Only a dialog result of 1 with an Index that GetDevice accepts (not -1) copies the
		' device's IP and port into the form.
		If Res = 1 Then
			If Udps.GetDevice(Index) <> - 1 Then
				IPEdit.Text = Udps.IP
				PortEdit.Text = Udps.Port
			End If
		End If
	End Sub
	Private Sub Udps_OnError(ByVal Code As UdpsAx.UdpsErrorT) Handles Udps.OnError
		SearchButton.Enabled = 1
		StatusBar.Text = "Error"
	End Sub
	''' <summary>
	''' Mode priority is index 2 for Auto, then index 1 for RepBuf, and otherwise Raw. Port gets
	''' text that the callers have already checked with IsNumeric.
	''' </summary>
	Private Sub GUIToObject()
		PsDowl.IP = IPEdit.Text
		PsDowl.Port = PortEdit.Text
		If TeaCheckBox.CheckState Then
			PsDowl.Tea = 1
		Else
			PsDowl.Tea = 0
		End If
		PsDowl.TeaKeys = KeysEdit.Text
		If ServerCheckBox.CheckState Then
			PsDowl.Server = 1
		Else
			PsDowl.Server = 0
		End If
		If NvtCheckBox.CheckState Then
			PsDowl.Nvt = 1
		Else
			PsDowl.Nvt = 0
		End If
		If ModeRadioGroup.Item(2).Checked Then
			PsDowl.Mode = IoNvtAx.PsDowlModeT.PSDOWL_MODE_AUTO
		ElseIf ModeRadioGroup.Item(1).Checked Then 
			PsDowl.Mode = IoNvtAx.PsDowlModeT.PSDOWL_MODE_REPBUF
		Else
			PsDowl.Mode = IoNvtAx.PsDowlModeT.PSDOWL_MODE_RAW
		End If
	End Sub
	Private Sub GetButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GetButton.Click
		' With the status closed, this starts a Get (client) or a Listen (server). While
		' listening, it closes. In any other state it calls Close as a client or CloseClient as a
		' server.
		Select Case PsDowl.GetStatus
			Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_CLOSE
				' A non-numeric port silently does nothing, which keeps the Port assignment in
				' GUIToObject from failing.
				If Not IsNumeric(PortEdit.Text) Then Exit Sub
				LogListBox.Items.Clear()
				GUIToObject
				If ServerCheckBox.CheckState = 0 Then
					PsDowl.Get
				Else
					PsDowl.Listen
				End If
			Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_LISTEN : PsDowl.Close
			Case Else
				If ServerCheckBox.CheckState = 0 Then
					PsDowl.Close
				Else
					PsDowl.CloseClient
				End If
		End Select
	End Sub
	Private Sub GetAllButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GetAllButton.Click
		If Not IsNumeric(PortEdit.Text) Then Exit Sub
		LogListBox.Items.Clear()
		GUIToObject
		PsDowl.GetAll
	End Sub
	Private Sub DeleteButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DeleteButton.Click
		If Not IsNumeric(PortEdit.Text) Then Exit Sub
		LogListBox.Items.Clear()
		GUIToObject
		PsDowl.Delete
	End Sub
	
	Private Sub ModeRadioGroup_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ModeRadioGroup.CheckedChanged
		' CheckedChanged fires for the button losing its check and for the one gaining it. Acting
		' only on the checked one runs UpdateGUI once per switch.
		If eventSender.Checked Then
			UpdateGUI()
		End If
	End Sub
	
	Private Sub NvtCheckBox_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NvtCheckBox.CheckStateChanged
        UpdateGUI()
	End Sub
	
	Private Sub ServerCheckBox_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ServerCheckBox.CheckStateChanged
        UpdateGUI()
	End Sub
	
	Private Sub TeaCheckBox_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TeaCheckBox.CheckStateChanged
        UpdateGUI()
	End Sub
	
	
	Private Sub PsDowl_OnStatus(ByVal AIP As String, ByVal APort As Integer, ByVal AStatus As IoNvtAx.PsDowlStatusT) Handles PsDowl.OnStatus
		Select Case AStatus
			Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_CONNECTING
				StatusBar.Text = "Connecting..."
				LogMessage("Connecting to device " & AIP & ":" & Str(APort) & "..")
				Counter = 0
				CountLabel.Text = Str(Counter) & " bytes"
				AutoLabel.Text = "-"
			Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_DOWNLOAD, IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_DOWNLOAD_ALL, IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_DELETE
				StatusBar.Text = "Connected"
				' Server still holds the value written by GUIToObject when the operation started.
				If PsDowl.Server = 1 Then
					LogMessage("Client device " & AIP & ":" & Str(APort) & " connected")
				Else
					LogMessage("Connection to the device " & AIP & ":" & Str(APort))
				End If
				LogMessage("Please, wait...")
			Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_LISTEN
				StatusBar.Text = "Listen"
				LogMessage("Listening on port " & Str(APort) & " successfully")
				Counter = 0
				CountLabel.Text = Str(Counter) & " bytes"
				AutoLabel.Text = "-"
			Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_CLOSE
				StatusBar.Text = "Close"
				LogMessage("Close server listening on port " & Str(APort))
		End Select
		' Runs for every status, including ones no Case matches, so the buttons always reflect the
		' reported state.
		UpdateGUI
	End Sub

    Private Sub PsDowl_OnReceive(ByVal ASize As Integer) Handles PsDowl.OnReceive
        Dim Value As Object
        Dim DSize As Integer
        Dim fndx As Integer
        Dim Data() As Byte
        ' ReadArray returns an array whose UBound plus one is the byte count; for example, a
        ' UBound of 511 means 512 bytes.
        Value = PsDowl.ReadArray(ASize)
        DSize = UBound(Value) + 1
        If DSize > 0 Then
            ' Dir returns an empty string when the file is missing, so an empty file is created
            ' first and FileLen can read its length.
            If Dir(FileNameEdit.Text) = "" Then
                FileOpen(1, FileNameEdit.Text, OpenMode.Binary, OpenAccess.Write, OpenShare.LockWrite)
                FileClose(1)
            End If
            fndx = FileLen(FileNameEdit.Text)
            FileOpen(1, FileNameEdit.Text, OpenMode.Binary, OpenAccess.Default, OpenShare.LockWrite)
            ReDim Data(DSize - 1)
            Data = Value
            ' Binary file positions start at 1, so writing at length + 1 appends; a 1000-byte file
            ' gets the new data from byte 1001.
            FilePut(1, Data, fndx + 1)
            FileClose(1)
        End If
        ' Runs even when no bytes arrived, in which case the label is just refreshed.
        Counter = Counter + DSize
        CountLabel.Text = Str(Counter) & " bytes"
    End Sub

    Private Sub PsDowl_OnAutoDetect(ByVal ARepBuf As Integer, ByVal ANvt As Integer, ByVal ATea As Integer) Handles PsDowl.OnAutoDetect
        ' ARepBuf = 1 means the detected configuration is RepBuf; any other value is reported as
        ' Raw.
        If (ARepBuf = 1) Then
            AutoLabel.Text = "RepBuf mode, NVT: " & Str(ANvt) & ", TEA: " & Str(ATea)
        Else
            AutoLabel.Text = "RAW mode, NVT: " & Str(ANvt) & ", TEA: " & Str(ATea)
        End If
        LogMessage("Detected device configuration: " & AutoLabel.Text)
    End Sub

    Private Sub PsDowl_OnDisconnect(ByVal AIP As String, ByVal APort As Integer, ByVal AStatus As IoNvtAx.PsDowlStatusT, ByVal AReady As Integer) Handles PsDowl.OnDisconnect
        LogMessage("Disconnect device " & AIP & ":" & Str(APort))
        ' Success is logged only when AReady is 1, with AStatus naming the operation that
        ' finished.
        If AReady = 1 Then
            Select Case AStatus
                Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_DOWNLOAD
                    LogMessage("Download data was sufccessful")
                Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_DOWNLOAD_ALL
                    LogMessage("Download all data was sufccessful")
                Case IoNvtAx.PsDowlStatusT.PSDOWL_STATUS_DELETE
                    LogMessage("Delete buffer was sufccessful")
            End Select
        End If
        UpdateGUI()
    End Sub

    Private Sub PsDowl_OnError(ByVal ACode As IoNvtAx.PsDowlErrorT, ByVal ASdkCode As Integer, ByVal ASdkDesc As String) Handles PsDowl.OnError
        Select Case ACode
            ' IP and Port are read back from PsDowl, so they show the values GUIToObject copied
            ' in, not whatever the form shows now.
            Case IoNvtAx.PsDowlErrorT.PSDOWL_ERROR_CONNECT : LogMessage("Error: Connect to device " & PsDowl.IP & ":" & Str(PsDowl.Port) & " failed")
            Case IoNvtAx.PsDowlErrorT.PSDOWL_ERROR_LISTEN : LogMessage("Error: Listening on port " & Str(PsDowl.Port) & " failed")
            Case IoNvtAx.PsDowlErrorT.PSDOWL_ERROR_TEA_AUTH : LogMessage("Error: Authorization failed")
            Case IoNvtAx.PsDowlErrorT.PSDOWL_ERROR_SDK : LogMessage("Error: " & ASdkDesc)
            Case Else : LogMessage("Error " & Str(ASdkCode) & ": " & ASdkDesc)
        End Select
        ' Refreshes the controls after any error, so settings become editable again once the
        ' status falls back to closed.
        UpdateGUI()
    End Sub
End Class
