' Dialog that records whether the user confirmed or cancelled, then hides itself so the caller can
' read that choice through Result.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class FormEditCalib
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
	
	Private Sub FormEditCalib_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Reset on every activation so an Ok from an earlier showing is not reported when the
        ' dialog is dismissed without either button.
        mResult = MsgBoxResult.Cancel
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		mResult = MsgBoxResult.Ok
        Me.Hide()
	End Sub
End Class
