' Fills the range form with the sensor's current Min and Max and shows it over FormMain. On an Ok
' result it converts both edit boxes back into AMin and AMax; neither is written on cancel.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports PosDamAx

Module EditRangeModule
Public Function ShowRangeDialog( _
  ByVal AName As String, _
  ByVal AIP As String, _
  ByRef ASensor As XmlSensorT, _
  ByRef AMin As Double, _
  ByRef AMax As Double) As Short
  ' return codes: 0 - cancel, 1 - apply
  FormEditRange.NameLabel.Text = AName
  FormEditRange.IPLabel.Text = AIP
  FormEditRange.PortLabel.Text = ASensor.Port
  FormEditRange.IDLabel.Text = ASensor.Id
  FormEditRange.MinEdit.Text = ASensor.Min
  FormEditRange.MaxEdit.Text = ASensor.Max
  ShowForm(FormEditRange, _
           1, _
           FormMain)
  If (FormEditRange.Result = MsgBoxResult.Ok) Then
    ' Both texts convert implicitly to Double. If the max text is non-numeric, AMin is already set
    ' when that conversion throws.
    AMin = FormEditRange.MinEdit.Text
    AMax = FormEditRange.MaxEdit.Text
    ShowRangeDialog = 1
  Else
    ShowRangeDialog = 0
  End If
  FormEditRange.Close()
End Function
End Module
