''' <summary>
''' Dialog that records which button dismissed it. Each activation resets Result to Cancel; OK and
''' Cancel set Result and only hide the form, so the caller can still read Result and the selection
''' afterwards.
''' </summary>
Friend Class FormUdpSearch
	Inherits System.Windows.Forms.Form
	
	Private mResult As MsgBoxResult
	
	ReadOnly Property Result() As MsgBoxResult
		Get
			Result = mResult
		End Get
	End Property
	
	Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
		mResult = MsgBoxResult.Cancel
		Me.Hide()
	End Sub
	
	''' <summary>
	''' Because of this reset, closing the dialog any other way reports Cancel.
	''' </summary>
	Private Sub FormUdpSearch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		mResult = MsgBoxResult.Cancel
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		mResult = MsgBoxResult.Ok
		Me.Hide()
	End Sub
End Class
