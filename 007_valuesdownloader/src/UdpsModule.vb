Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module UdpsModule

    '    --------------------------------------------------------------------------------
    '     UdpsModule.ShowUdpsDialog
    '    --------------------------------------------------------------------------------
    Function ShowUdpsDialog(ByRef AUdps As UdpsAx.Udps, ByRef AIndex As Short) As Short

        Dim i As Short

        ' Entries where GetDevice returns -1 are skipped, so list positions can differ from device
        ' indexes.
        For i = 0 To AUdps.GetCount - 1
            If AUdps.GetDevice(i) <> -1 Then
                FormUdpSearch.ListDevices.Items.Add(AUdps.IP & " - " & AUdps.Name & " " & "(" & AUdps.DevType & ")")
            End If
        Next i

        VB6.ShowForm(FormUdpSearch, 1, FormMain)
        If FormUdpSearch.Result = MsgBoxResult.Ok Then
            ' Holds the list position; it is -1 if OK was pressed with nothing selected.
            AIndex = CShort(FormUdpSearch.ListDevices.SelectedIndex)
            ShowUdpsDialog = 1
        Else
            ShowUdpsDialog = 0

        End If
        FormUdpSearch.Close()

    End Function
End Module
