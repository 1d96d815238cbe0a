' Shared by the VB test projects: runs the device stand-in in-process and pumps the form's messages.
Imports System.Threading
Imports System.Windows.Forms
Imports DeviceStandIn
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class FormTest
    Implements IDisposable

    Protected Devices As Devices

    Public Sub New()
        ' Events of the stand-ins are posted to the context of the thread that creates them.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
    End Sub

    ' Starts the device stand-in on free ports and points the search at it
    Protected Sub StartDevices(ParamArray options As String())
        Devices = Program.Start({"--udp", "0", "--io", "0", "--setup", "0", "--buffer", "0", "--http", "0"}.Concat(options).ToArray())
        Environment.SetEnvironmentVariable("UDPS_PORT", CStr(Devices.UdpPort))
        Environment.SetEnvironmentVariable("TCPS_PORT", CStr(Device(Of IoModule)().SetupPort))
    End Sub

    Protected Function Device(Of T As Device)() As T
        Return Devices.All.OfType(Of T)().First()
    End Function

    ' Pumps messages until the condition holds
    Protected Shared Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 10)
        Dim ends = DateTime.Now.AddSeconds(seconds)
        While Not condition() And DateTime.Now < ends
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Assert.True(condition(), "timed out")
    End Sub

    ' Acts on the first form of type T once it is shown (a modal dialog, say)
    Protected Shared Sub WhenShown(Of T As Form)(action As Action(Of T))
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim shown = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                If shown Is Nothing Then Exit Sub
                timer.Stop()
                action(shown)
            End Sub
        timer.Start()
    End Sub

    ' Pumps messages for a while
    Protected Shared Sub Pump(milliseconds As Integer)
        Dim ends = DateTime.Now.AddMilliseconds(milliseconds)
        While DateTime.Now < ends
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        If Devices IsNot Nothing Then Devices.Stop()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Close()
        Next
        Application.DoEvents()
    End Sub

End Class
