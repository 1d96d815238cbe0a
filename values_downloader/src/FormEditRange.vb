''' <summary>
''' Records whether the user confirmed or cancelled; the OK and Cancel buttons set the outcome and
''' hide the form instead of closing it, so the caller can still read Result afterwards.
''' </summary>
Friend Class FormEditRange
	Inherits System.Windows.Forms.Form
Private mResult As MsgBoxResult

Public ReadOnly Property Result() As MsgBoxResult
    Get
        Result = mResult
    End Get
End Property

Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
	mResult = MsgBoxResult.Cancel
	Me.Hide()
End Sub

Private Sub FormEditRange_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
	
	' Resetting on each activation makes any dismissal other than OK report Cancel, not an OK left
	' over from an earlier showing.
	mResult = MsgBoxResult.Cancel
	
End Sub

Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
	mResult = MsgBoxResult.Ok
	Me.Hide()
End Sub
End Class
