Imports PosDamInstWizAx

Friend Class MainForm

    ' Device Agent Installation Wizard object
    Dim PDW As PosDamInstWizAx.InstWiz

    ' Form Load event procedure
    Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Create Installation Wizard Object
        PDW = New PosDamInstWizAx.InstWiz

    End Sub

    ' Form Closed
    Private Sub MainForm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Release Installation Wizard object
        PDW = Nothing

    End Sub

    ' Print Device list
    Private Sub PrintDeviceList()

        Dim cnt As Integer, idx As Integer
        Dim dev As String
        Dim port As Integer

        ' Cleared first so that rebuilding does not duplicate entries.
        DeviceList.Items.Clear()
        cnt = PDW.GetCount()
        For idx = 0 To cnt
            If PDW.GetDevice(idx, dev, port) = 0 Then
                DeviceList.Items.Add(Str(idx + 1) & ": " & dev & " :" & Str(port))
            End If
        Next

    End Sub

    ' Show the installation wizard
    Private Sub ShowButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShowButton.Click

        ' The list is rebuilt only when Show returns a positive value.
        If PDW.Show() > 0 Then PrintDeviceList()

    End Sub

    ' Manually add device
	Private Sub AddManuallyButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AddManuallyButton.Click

        ' A port that is no number adds nothing.
        If Not IsNumeric(PortEdit.Text) Then Exit Sub
        PDW.AddDevice(IPEdit.Text, CInt(PortEdit.Text))
        PrintDeviceList()

    End Sub

    ' Delete from the list
    Private Sub RemoveButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RemoveButton.Click

        ' The list position is used as the device index, so the list must stay unsorted and in
        ' wizard order.
        PDW.RemoveDevice(DeviceList.SelectedIndex)
        PrintDeviceList()

    End Sub

    ' Clear the list
    Private Sub ClearButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClearButton.Click

        PDW.Clear()
        PrintDeviceList()

    End Sub
End Class
