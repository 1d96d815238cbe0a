/*
 * Tests that OnStatus handlers on the Tcps component can be added, removed and added again
 * independently. Each test opens the component toward a loopback listener and records which
 * handlers fire. Every test gets a fresh listener on a free port, whose number is published in
 * TCPS_PORT, and a fresh component aimed at 127.0.0.1.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using IoNvtAx;
using Xunit;

public class EventProviderTests : IDisposable
{
    private readonly TcpListener device = new TcpListener(IPAddress.Loopback, 0);
    private readonly List<string> calls = new List<string>();
    private readonly Tcps tcps;

    public EventProviderTests()
    {
        // With no current context, a component that posts its events to the creating thread's
        // context runs handlers directly instead of queuing them to a message loop that this test
        // never pumps.
        SynchronizationContext.SetSynchronizationContext(null);
        device.Start();
        Environment.SetEnvironmentVariable("TCPS_PORT", ((IPEndPoint)device.LocalEndpoint).Port.ToString());
        tcps = new TcpsClass { IP = "127.0.0.1" };
    }

    public void Dispose()
    {
        device.Stop();
    }

    private void First(TcpsStatusEventT status) { lock (calls) calls.Add("first"); }
    private void Second(TcpsStatusEventT status) { lock (calls) calls.Add("second"); }

    // Opens and waits until the handlers have been called, or a while when none is expected
    private string[] Open(int expected)
    {
        lock (calls) calls.Clear();
        tcps.Open();
        // Waits up to 10 seconds for the expected calls. When none is expected it waits a full
        // second, so that an unwanted call has time to show up.
        DateTime ends = DateTime.Now.AddSeconds(expected == 0 ? 1 : 10);
        while (DateTime.Now < ends && calls.Count < expected) Thread.Sleep(10);
        // The extra 100 ms lets surplus calls beyond the expected count arrive before the list is
        // read.
        Thread.Sleep(100);
        // Sorting makes the assertion independent of the order in which handlers ran.
        lock (calls) { calls.Sort(); return calls.ToArray(); }
    }

    [Fact]
    public void EveryAddedHandlerIsCalledAndRemovingOneKeepsTheOther()
    {
        tcps.OnStatus += First;
        tcps.OnStatus += Second;
        Assert.Equal(new[] { "first", "second" }, Open(2));
        tcps.OnStatus -= First;
        Assert.Equal(new[] { "second" }, Open(1));
    }

    [Fact]
    public void AddingAgainAfterTheLastHandlerWasRemovedWorks()
    {
        tcps.OnStatus += First;
        tcps.OnStatus -= First;
        Assert.Empty(Open(0));
        tcps.OnStatus += First;
        Assert.Equal(new[] { "first" }, Open(1));
    }

    [Fact]
    public void RemovingAHandlerNeverAddedChangesNothing()
    {
        tcps.OnStatus -= Second;
        tcps.OnStatus += First;
        tcps.OnStatus -= Second;
        // Subscribing to another event must not disturb the OnStatus list.
        tcps.OnError += (code, sdk, text) => { };
        Assert.Equal(new[] { "first" }, Open(1));
    }
}
