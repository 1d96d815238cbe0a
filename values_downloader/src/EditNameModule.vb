' Fills the rename form and shows it over FormMain. On an Ok result it returns the edited text in
' AValue, which stays untouched on cancel.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports PosDamAx

Module EditNameModule
Public Function ShowNameDialog( _
  ByVal AName As String, _
  ByVal AIP As String, _
  ByRef ASensor As XmlSensorT, _
  ByRef AValue As String) As Short
  ' return codes: 0 - cancel, 1 - apply
  FormEditName.NameLabel.Text = AName
  FormEditName.IPLabel.Text = AIP
  FormEditName.PortLabel.Text = ASensor.Port
  FormEditName.IDLabel.Text = ASensor.Id
  ' The edit box starts from the passed name, not from any sensor field.
  FormEditName.NameEdit.Text = AName
  ShowForm(FormEditName, _
           1, _
           FormMain)
  If (FormEditName.Result = MsgBoxResult.Ok) Then
    AValue = FormEditName.NameEdit.Text
    ShowNameDialog = 1
  Else
    ShowNameDialog = 0
  End If
  FormEditName.Close()
End Function
End Module
