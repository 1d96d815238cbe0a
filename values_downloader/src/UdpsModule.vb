Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module UdpsModule

    '    --------------------------------------------------------------------------------
    '     UdpsModule.ShowUdpsDialog
    '    --------------------------------------------------------------------------------
    Function ShowUdpsDialog(ByRef AUdps As UdpsAx.Udps, ByRef AIndex As Short) As Short

        Dim i As Short
        ' The device index of each list entry: entries where GetDevice returns -1 are skipped
        Dim Indexes As New List(Of Short)

        For i = 0 To AUdps.GetCount - 1
            If AUdps.GetDevice(i) <> -1 Then
                FormUdpSearch.ListDevices.Items.Add(AUdps.IP & " - " & AUdps.Name & " " & "(" & AUdps.DevType & ")")
                Indexes.Add(i)
            End If
        Next i

        VB6.ShowForm(FormUdpSearch, 1, FormMain)
        If FormUdpSearch.Result = MsgBoxResult.Ok Then
            ' Holds the device index; it is -1 if OK was pressed with nothing selected.
            AIndex = If(FormUdpSearch.ListDevices.SelectedIndex < 0, -1, Indexes(FormUdpSearch.ListDevices.SelectedIndex))
            ShowUdpsDialog = 1
        Else
            ShowUdpsDialog = 0

        End If
        FormUdpSearch.Close()

    End Function
End Module
