''' <summary>
''' Main window for a tool that finds a device on the network, opens a log session to it, and
''' downloads or deletes its stored log records. Udps does the network search and fills in the IP
''' and port, and PosLog carries out the session and its commands. Button handlers only start
''' operations; the results come back as PosLog and Udps events, which update the status bar, the
''' byte counter, the log list and which controls are enabled. A session must be opened before any
''' command is run, because the command buttons are enabled only after the opened status event
''' arrives. Every command ends in OnDownload, OnDelete or OnError, and each of these turns the
''' command buttons back on.
''' </summary>
Friend Class FormMain
	Inherits System.Windows.Forms.Form
	Private WithEvents Udps As UdpsAx.Udps
	Private WithEvents PosLog As PosDamAx.PosLog
	Dim Counter As Integer
    Private Sub FormMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Both components are created here rather than where they are declared, so their events
        ' are wired to the handlers only once the form loads.
        Udps = New UdpsAx.UdpsClass()
        PosLog = New PosDamAx.PosLogClass()
        FilenameEdit.Text = My.Application.Info.DirectoryPath & "\spilog.csv"
        ' Selecting the first option in each radio group means OpenCloseButton_Click always finds
        ' a record type and a record group already chosen.
        TypeRadioGroup(0).Checked = True
        GroupRadioGroup(0).Checked = True
    End Sub
    Private Sub Form_Terminate_Renamed()
        'Clean up objects
        Udps = Nothing
        PosLog = Nothing
    End Sub
    '=== Log list processing
    Private Sub LogMessage(ByVal AMsg As String)
        Call LogListBox.Items.Add(AMsg)
    End Sub
    Private Sub ClearButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClearButton.Click
        Call LogListBox.Items.Clear()
    End Sub
    '=== Udps search
    Private Sub SearchButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SearchButton.Click
        Call Udps.Search()
    End Sub
    Private Sub Udps_OnSearching() Handles Udps.OnSearching
        SearchButton.Enabled = False
        StatusBar.Text = "Searching..."
    End Sub
    Private Sub Udps_OnSearch() Handles Udps.OnSearch
        SearchButton.Enabled = True
        StatusBar.Text = "Done"
        Dim R, Index As Short
        ' The dialog reports the chosen device through Index. Its IP and port are copied only when
        ' the dialog returns 1 and GetDevice does not return -1.
        R = UdpsModule.ShowUdpsDialog(Udps, Index)
        If R = 1 Then
            If Udps.GetDevice(Index) <> -1 Then
                IPEdit.Text = Udps.IP
                PortEdit.Text = CStr(Udps.Port)
            End If
        End If
    End Sub
    Private Sub Udps_OnError(ByVal Code As UdpsAx.UdpsErrorT) Handles Udps.OnError
        SearchButton.Enabled = True
        StatusBar.Text = "Error"
    End Sub
    '=== PosLog open/close
    Private Sub OpenCloseButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpenCloseButton.Click
        ' The same button opens or closes the session. A closed status triggers a fresh open using
        ' the current settings, and any other status closes the session.
        If PosLog.GetStatus = PosDamAx.PosLogStatusT.posclose Then
            ' If the IP is empty or the port is not numeric, the method returns without opening
            ' and without any message.
            If (IPEdit.Text = "") Or Not IsNumeric(PortEdit.Text) Then Exit Sub
            PosLog.IP = IPEdit.Text
            PosLog.Port = CInt(PortEdit.Text)
            PosLog.Username = UserEdit.Text
            PosLog.Password = PassEdit.Text
            ' CheckState is tested as a number, so both Checked (1) and Indeterminate (2) count as
            ' true and set Csv to 1.
            If CsvCheckBox.CheckState Then
                PosLog.Csv = 1
            Else
                PosLog.Csv = 0
            End If
            ' Only one button in a group can be checked, so at most one of these assignments takes
            ' effect. If none is checked, the value from the previous open stays in place.
            If TypeRadioGroup(0).Checked Then
				PosLog.RecType = PosDamAx.PosLogRecTypeT.postypeall
            End If
            If TypeRadioGroup(1).Checked Then
				PosLog.RecType = PosDamAx.PosLogRecTypeT.postypenormal
            End If
            If TypeRadioGroup(2).Checked Then
				PosLog.RecType = PosDamAx.PosLogRecTypeT.postypealarm
            End If
            If GroupRadioGroup(0).Checked Then
				PosLog.RecGroup = PosDamAx.PosLogRecGroupT.posgroupall
            End If
            If GroupRadioGroup(1).Checked Then
				PosLog.RecGroup = PosDamAx.PosLogRecGroupT.posgroupsens
            End If
            If GroupRadioGroup(2).Checked Then
				PosLog.RecGroup = PosDamAx.PosLogRecGroupT.posgroupbin
            End If
            If GroupRadioGroup(3).Checked Then
				PosLog.RecGroup = PosDamAx.PosLogRecGroupT.posgroupin
            End If
            If GroupRadioGroup(4).Checked Then
				PosLog.RecGroup = PosDamAx.PosLogRecGroupT.posgroupout
            End If
            PosLog.Open()
        Else
            PosLog.Close()
        End If
    End Sub
    '=== PosLog commands
    Private Sub GetLogfileButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GetLogfileButton.Click
        PosLog.GetLogFile()
    End Sub
    Private Sub DeleteAllButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DeleteAllButton.Click
        PosLog.DeleteAll()
    End Sub
    Private Sub DeleteButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DeleteButton.Click
        PosLog.Delete()
    End Sub
    '=== PosLog events
    Private Sub PosLog_OnStatus(ByVal AStatusEvent As PosDamAx.PosLogStatusEventT, ByVal AStatus As PosDamAx.PosLogStatusT) Handles PosLog.OnStatus
        ' The opened and closed events swap between two states: settings editable with commands
        ' disabled, or the reverse. The start and progress events then mark the stages of each
        ' command.
        Select Case AStatusEvent
            Case PosDamAx.PosLogStatusEventT.posopened
                UpdateGUI(False)
                OpenCloseButton.Text = "Close"
                StatusBar.Text = "Opened"
                ' The log list is cleared on open so it shows only messages from this session.
                Call ClearButton_Click(ClearButton, New System.EventArgs())
            Case PosDamAx.PosLogStatusEventT.posclosed
                UpdateGUI(True)
                OpenCloseButton.Text = "Open this device"
                StatusBar.Text = "Closed"
            Case PosDamAx.PosLogStatusEventT.posstart
                ' The byte counter restarts at each command, and OnRead adds to it from zero.
                Counter = 0
                CountLabel.Text = "0 bytes"
                Call ClearButton_Click(ClearButton, New System.EventArgs())
                Select Case AStatus
                    Case PosDamAx.PosLogStatusT.posdowncsv : LogMessage("Download CSV file start")
                    Case PosDamAx.PosLogStatusT.posdownbin : LogMessage("Download BIN file start")
                    Case PosDamAx.PosLogStatusT.posdel : LogMessage("Delete start")
                    Case PosDamAx.PosLogStatusT.posdelall : LogMessage("Delete all start")
                End Select
                ' The command buttons stay disabled until OnDownload, OnDelete or OnError calls
                ' UpdateButtons(True). This stops a second command from starting while one is
                ' still running.
                UpdateButtons(False)
                StatusBar.Text = "Running..."
            Case PosDamAx.PosLogStatusEventT.posprogress
                Select Case AStatus
                    Case PosDamAx.PosLogStatusT.posdowncsv : LogMessage("Downloading CSV file...")
                    Case PosDamAx.PosLogStatusT.posdownbin : LogMessage("Downloading BIN file...")
                    Case PosDamAx.PosLogStatusT.posdel : LogMessage("Deleting...")
                    Case PosDamAx.PosLogStatusT.posdelall : LogMessage("Deleting all...")
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' En = True is the closed state: connection settings are editable and the three command
    ''' buttons are disabled. En = False is the reverse.
    ''' </summary>
    Private Sub UpdateGUI(ByVal En As Boolean)
        SearchButton.Enabled = En
        IPEdit.Enabled = En
        PortEdit.Enabled = En
        UserEdit.Enabled = En
        PassEdit.Enabled = En
        FilenameEdit.Enabled = En
        CsvCheckBox.Enabled = En
        DeleteButton.Enabled = Not En
        DeleteAllButton.Enabled = Not En
        GetLogfileButton.Enabled = Not En
        Dim tI As Byte
        For tI = 0 To TypeRadioGroup.Count - 1
            TypeRadioGroup(tI).Enabled = En
        Next tI
        For tI = 0 To GroupRadioGroup.Count - 1
            GroupRadioGroup(tI).Enabled = En
        Next tI
    End Sub
    Private Sub UpdateButtons(ByVal En As Boolean)
        DeleteButton.Enabled = En
        DeleteAllButton.Enabled = En
        GetLogfileButton.Enabled = En
    End Sub
    Private Sub PosLog_OnRead(ByVal ASize As Integer) Handles PosLog.OnRead
        ' Str puts a leading space before a positive number. For example, 512 bytes read after
        ' 1024 gives Counter 1536 and the label shows " 1536 bytes".
        Counter = Counter + ASize
        CountLabel.Text = Str(Counter) & " bytes"
    End Sub
    Private Sub SaveToFile(ByVal ACsv As Integer)
        Dim tSize As Integer
        ' WriteToFile returns 0 on success and reports through tSize how many bytes it skipped.
        ' Any other return value only logs a failure.
        If PosLog.WriteToFile(FilenameEdit.Text, tSize) = 0 Then
            LogMessage("Write to file successful, " & Str(tSize) & " bytes skipped")
        Else
            LogMessage("Write to file failed")
            Exit Sub
        End If
    End Sub
    Private Sub PrintToLogList(ByVal ACsv As Integer)
        ' A binary download must first be converted to CSV before it has text lines to read. If
        ' the conversion returns a negative value, the method stops and nothing is printed.
        If ACsv = 0 Then
            If PosLog.ConvertBin2Csv() < 0 Then Exit Sub
            LogMessage("Convert from BIN to CSV succesfull")
        End If
        Dim tText As String
        tText = PosLog.ReadLnStr()
        ' The loop ends at the first empty string ReadLnStr returns, so printing also stops at an
        ' empty line.
        Do While tText <> ""
            LogMessage(tText)
            tText = PosLog.ReadLnStr()
        Loop
    End Sub
    Private Sub PosLog_OnDownload(ByVal ACsv As Integer, ByVal ACount As Integer) Handles PosLog.OnDownload
        If ACsv = 1 Then
            LogMessage("Download CSV file done")
        Else
            LogMessage("Download BIN file done")
        End If
        ' The file is written before the lines are printed. If saving fails, the records are still
        ' printed, and the buttons are enabled again either way.
        Call SaveToFile(ACsv)
        Call PrintToLogList(ACsv)
        StatusBar.Text = "Done"
        UpdateButtons(True)
    End Sub
    Private Sub PosLog_OnDelete(ByVal AAll As Integer) Handles PosLog.OnDelete
        If AAll = 1 Then
            LogMessage("Delete all done")
        Else
            LogMessage("Delete done")
        End If
        StatusBar.Text = "Done"
        UpdateButtons(True)
    End Sub
    Private Sub PosLog_OnError(ByVal ACode As PosDamAx.PosLogErrorT) Handles PosLog.OnError
        Dim tID As Integer
        Dim tMsg, tInfo As String
        Dim tCode As Integer
        ' GetLastError fills in the message text that is added to each log line below. An error
        ' code not listed in the cases logs nothing, but the status and buttons are still reset.
        PosLog.GetLastError(tID, tCode, tMsg, tInfo, 0)
        Select Case ACode
            Case PosDamAx.PosLogErrorT.poserropen : LogMessage("Open device error: " & tMsg)
            Case PosDamAx.PosLogErrorT.poserrclose : LogMessage("Close device error: " & tMsg)
            Case PosDamAx.PosLogErrorT.poserrconnect : LogMessage("Connect error: " & tMsg)
            Case PosDamAx.PosLogErrorT.poserrdowncsv : LogMessage("Download CSV error: " & tMsg)
            Case PosDamAx.PosLogErrorT.poserrdownbin : LogMessage("Download BIN error: " & tMsg)
            Case PosDamAx.PosLogErrorT.poserrdel : LogMessage("Delete error: " & tMsg)
            Case PosDamAx.PosLogErrorT.poserrdelall : LogMessage("Delete all error: " & tMsg)
            Case PosDamAx.PosLogErrorT.poserrwrite : LogMessage("Write to file error: " & tMsg)
            Case PosDamAx.PosLogErrorT.poserrconvertbin2csv : LogMessage("Convert BON to CSV error: " & tMsg)
        End Select
        StatusBar.Text = "Done"
        ' Re-enabling the buttons here means a failed command does not leave the form stuck with
        ' every command disabled.
        UpdateButtons(True)
    End Sub
End Class
