' Fills the binary-output form from the sensor and shows it over FormMain. On an Ok result it
' writes the chosen on/off state to AValue; the form is closed either way.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports PosDamAx

Module BinOutModule
Public Function ShowBinaryDialog(ByVal AName As String, _
                                 ByVal AIP As String, _
                                 ByRef ASensor As XmlSensorT, _
                                 ByRef AValue As Short) As Short
  ' return codes: 0 - cancel, 1 - apply
  FormBinOut.NameLabel.Text = AName
  FormBinOut.IPLabel.Text = AIP
  FormBinOut.PortLabel.Text = ASensor.Port
  FormBinOut.IDLabel.Text = ASensor.Id
  ' Any nonzero value preselects On, so a sensor value of 5 comes back as 1 if applied.
  If (ASensor.Value <> 0) Then
    FormBinOut.OnRadioButton.Checked = True
  Else
    FormBinOut.OffRadioButton.Checked = True
  End If
  ShowForm(FormBinOut, _
           1, _
           FormMain)
  If (FormBinOut.Result = MsgBoxResult.Ok) Then
    If (FormBinOut.OnRadioButton.Checked) Then
      AValue = 1
    Else
      AValue = 0
    End If
    ShowBinaryDialog = 1
  Else
    ShowBinaryDialog = 0
  End If
  FormBinOut.Close()
End Function
End Module
