' Dialog that records whether the user confirmed or cancelled. It hides itself instead of closing,
' so the caller can still read Result afterwards.
Option Explicit On

Friend Class FormEditName
	Inherits System.Windows.Forms.Form
	
	Dim mResult As MsgBoxResult 
	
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
	''' Resetting on each activation means only OK yields Ok, so a stale Ok from an earlier showing
	''' never carries over.
	''' </summary>
	Private Sub FormEditName_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		mResult = MsgBoxResult.Cancel
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		mResult = MsgBoxResult.Ok
		Me.Hide()
	End Sub
End Class
