Friend Class FormBinOut
	Inherits System.Windows.Forms.Form
	
	' MODULE NAME:   Form_BinOut.frm
	'
	' DATE CREATED:   10/25/03
	'
	' PLATFORM:   Windows 95/98/NT
	'
	' COMPILER:   VB6.0
	'
	' ORGINAL HEADER:
	'
	' FILE:       form09.frm
	'
	' PROJECT:      SMN
	'
	' DATE:         1/8/96
	'
	' DESCRIPTION:  This form is for setting binary outputs
	
	
	Private mResult As MsgBoxResult
	
	Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
		
		mResult = MsgBoxResult.Cancel
		Me.Hide()
		
	End Sub
	
	''' <summary>
	''' Resetting on every activation means any exit except OK reports Cancel.
	''' </summary>
	Private Sub FormBinOut_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
		' Event triggered when form is activated.
		
		' Force the Cancel result if the user clicks the big red X on the form.
		mResult = MsgBoxResult.Cancel
		
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		
		mResult = MsgBoxResult.Ok
		' Hides instead of closing so the caller can still read Result afterwards.
		Me.Hide()
		
	End Sub
	
	''' <summary>
	''' Ok only if OK was clicked since the last activation.
	''' </summary>
	Public ReadOnly Property Result() As MsgBoxResult
		Get
			Result = mResult
		End Get
	End Property
End Class
