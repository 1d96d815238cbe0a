' Fills the calibration form from the sensor and shows it over FormMain. On an Ok result it
' returns the edited text as ACalib, which is left untouched on cancel.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports PosDamAx

Module EditCalibModule
Public Function ShowCalibDialog( _
  ByVal AName As String, _
  ByVal AIP As String, _
  ByRef ASensor As XmlSensorT, _
  ByRef ACalib As Double) As Short
  ' return codes: 0 - cancel, 1 - apply
  FormEditCalib.NameLabel.Text = AName
  FormEditCalib.IPLabel.Text = AIP
  FormEditCalib.PortLabel.Text = ASensor.Port
  FormEditCalib.IDLabel.Text = ASensor.Id
  FormEditCalib.CalibEdit.Text = ASensor.Calib
  ShowForm(FormEditCalib, _
           1, _
           FormMain)
  If (FormEditCalib.Result = MsgBoxResult.Ok) Then
    ' The text converts implicitly to Double, so non-numeric text throws here.
    ACalib = FormEditCalib.CalibEdit.Text
    ShowCalibDialog = 1
  Else
    ShowCalibDialog = 0
  End If
  FormEditCalib.Close()
End Function
End Module
