Imports IoNvtAx

Friend Class MainForm
  
	'Create TCP object
	Private WithEvents Tcps As IoNvtAx.Tcps
	
	' Handles the Form Load event
	Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Assigning the WithEvents field attaches Tcps_OnStatus; this must happen before Read is
		' clicked, since the click handler uses Tcps.
		Tcps = New TcpsClass()
	End Sub
	
	' Handles the Form Closed event
	Private Sub MainForm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Closing ends the connection that Read opened; clearing the WithEvents field detaches the
		' OnStatus handler.
		Tcps.Close()
		Tcps = Nothing
	End Sub
	
	' Handles the read button click
	Private Sub ReadButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReadButton.Click
		'Set the IP Address
		Tcps.IP = IPEdit.Text
		'Open the IP Address
		Tcps.Open()
	End Sub
	
	' Handles the Tcps.OnStatus event
	Private Sub Tcps_OnStatus(ByVal AStatus As IoNvtAx.TcpsStatusEventT) Handles Tcps.OnStatus
		If AStatus = IoNvtAx.TcpsStatusEventT.TCPS_STATUS_EVENT_OPEN Then StatusLabel.Text = "Open"
	End Sub
End Class
