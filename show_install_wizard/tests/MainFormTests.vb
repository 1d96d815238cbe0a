Imports System.Windows.Forms
Imports Xunit

Public Class MainFormTests
    Implements IDisposable

    Private ReadOnly Form As New MainForm

    ''' <summary>
    ''' Showing the form raises Load, which creates the wizard object. DoEvents lets that finish
    ''' before any button is clicked.
    ''' </summary>
    Public Sub New()
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, which releases the wizard object.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
    End Sub

    ' Answers the wizard's dialog as soon as it is shown
    Private Sub AnswerWizard(ip As String, port As String, result As DialogResult)
        ' Polls every 50 ms because the wizard is modal. ShowButton's click blocks until the
        ' dialog closes, so the answer must be armed beforehand. Setting DialogResult closes the
        ' dialog.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f.Text = "Installation Wizard" Then
                        timer.Stop()
                        f.Controls("IPEdit").Text = ip
                        f.Controls("PortEdit").Text = port
                        f.DialogResult = result
                        Exit Sub
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    Private Sub AddManually(ip As String, port As String)
        Form.IPEdit.Text = ip
        Form.PortEdit.Text = port
        Form.AddManuallyButton.PerformClick()
    End Sub

    Private Function Items() As String()
        Return Form.DeviceList.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub AddShowsTheWizardsDeviceInTheList()
        AnswerWizard("10.0.0.5", "80", DialogResult.OK)
        Form.ShowButton.PerformClick()
        ' Str puts a space before each number, so index 0 shows as " 1: " and port 80 as " : 80".
        Assert.Equal({" 1: 10.0.0.5 : 80"}, Items())
    End Sub

    <Fact>
    Public Sub AddCancelledLeavesTheList()
        AddManually("10.0.0.7", "8080")
        ' After a cancel the list keeps only the manual entry.
        AnswerWizard("10.0.0.5", "80", DialogResult.Cancel)
        Form.ShowButton.PerformClick()
        Assert.Equal({" 1: 10.0.0.7 : 8080"}, Items())
    End Sub

    <Fact>
    Public Sub AddManuallyAddsTheTypedDevice()
        AddManually("10.0.0.7", "8080")
        AddManually("10.0.0.8", "81")
        ' "x" is not a number, so nothing is added.
        AddManually("10.0.0.9", "x")
        Assert.Equal({" 1: 10.0.0.7 : 8080", " 2: 10.0.0.8 : 81"}, Items())
    End Sub

    <Fact>
    Public Sub RemoveRemovesTheSelectedDeviceAndRenumbers()
        AddManually("10.0.0.7", "8080")
        AddManually("10.0.0.8", "81")
        Form.DeviceList.SelectedIndex = 0
        Form.RemoveButton.PerformClick()
        Assert.Equal({" 1: 10.0.0.8 : 81"}, Items())
        ' Rebuilding the list cleared the selection, so RemoveDevice gets -1 and the list stays as
        ' it was.
        Form.RemoveButton.PerformClick()
        Assert.Equal({" 1: 10.0.0.8 : 81"}, Items())
    End Sub

    <Fact>
    Public Sub CleanEmptiesTheList()
        AddManually("10.0.0.7", "8080")
        Form.ClearButton.PerformClick()
        Assert.Empty(Items())
    End Sub

End Class
