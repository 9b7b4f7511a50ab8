// Driving, following and cancelling a distribution through Interop.SQLDISTXLib, with the control
// played by the COM stand-in.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using ComStandIn;
using SQLDISTXLib;
using Xunit;

public class DistributionTests
{
    /// <summary>
    /// Holds the last DistributionStandIn the factory created, so after each new distribution it is
    /// that test's control.
    /// </summary>
    static DistributionStandIn control;

    static DistributionTests()
    {
        ComRegistry.Register(DistributionStandIn.ClassId, () => control = new DistributionStandIn());
    }

    // The event provider as the .NET runtime creates it for `comObject.Status += handler`.
    static _SQLDistributionEvents_Event Events(object comObject)
    {
        var events = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(_SQLDistributionEvents_Event), typeof(ComEventInterfaceAttribute));
        // The attribute names the Status event provider, built with the COM object as its one
        // constructor argument.
        return (_SQLDistributionEvents_Event)Activator.CreateInstance(events.EventProvider, comObject);
    }

    [Fact]
    public void EachCallReachesTheControlWithItsArguments()
    {
        SQLDistribution distribution = new SQLDistribution();
        distribution.Initialize();
        distribution.AddSubscription(DBADDOPTION.CREATE_DATABASE, SUBSCRIPTION_HOST.SYNC_MANAGER);
        Assert.True(distribution.IsSnapshotRequired());
        // With no sinks advised, Run raises Status at 0, 25, 50, 75 and 100 to nobody and
        // completes, which sets the flag.
        distribution.Run();
        Assert.False(distribution.IsSnapshotRequired());
        distribution.ReinitializeSubscription();
        Assert.True(distribution.IsSnapshotRequired());
        distribution.CopySubscription("sub.msf", FILECREATE_OPTION.OVERWRITE_EXISTING_FILE);
        // The option left out reaches the control as CREATE_NEW_FILE, as the expected calls show.
        distribution.CopySubscription("new.msf");
        distribution.SetFailoverMode(REPL_FAILOVER_MODE.FAILOVER_QUEUED);
        distribution.DropSubscription(DBDROPOPTION.DROP_DATABASE);
        distribution.Terminate();
        // The list also holds the IsSnapshotRequired calls the asserts made, in order.
        Assert.Equal(new[]
        {
            "Initialize()", "AddSubscription(CREATE_DATABASE, SYNC_MANAGER)", "IsSnapshotRequired()", "Run()",
            "IsSnapshotRequired()", "ReinitializeSubscription()", "IsSnapshotRequired()",
            "CopySubscription(sub.msf, OVERWRITE_EXISTING_FILE)", "CopySubscription(new.msf, CREATE_NEW_FILE)",
            "SetFailoverMode(FAILOVER_QUEUED)", "DropSubscription(DROP_DATABASE)", "Terminate()",
        }, control.Calls);
    }

    [Fact]
    public void StatusFollowsTheRunAndCancelStopsIt()
    {
        var distribution = new SQLDistributionClass();
        var events = Events(distribution);
        var seen = new List<int>();
        _SQLDistributionEvents_StatusEventHandler handler = (message, percent) =>
        {
            // Run builds each message as "Distributing: N% done", so it contains the percent.
            Assert.Contains(percent + "%", message);
            seen.Add(percent);
            // Answering CANCEL at 50 makes Run return before 75, so the run never completes and
            // the snapshot stays required.
            return percent == 50 ? STATUS_RETURN_CODE.CANCEL : STATUS_RETURN_CODE.SUCCESS;
        };
        events.Status += handler;
        distribution.Run();
        Assert.Equal(new[] { 0, 25, 50 }, seen);
        Assert.True(distribution.IsSnapshotRequired());
        events.Status -= handler;
        // With the handler removed this run reaches 100 unheard, so seen keeps three entries and
        // the flag is set.
        distribution.Run();
        Assert.Equal(3, seen.Count);
        Assert.False(distribution.IsSnapshotRequired());
    }

    [Fact]
    public void AHandlerAddedTwiceNeedsTwoRemovesAndTheLastReleasesTheConnectionPoint()
    {
        var distribution = new SQLDistribution();
        var events = Events(distribution);
        ConnectionPoint point = control.StatusPoint;
        int calls = 0;
        _SQLDistributionEvents_StatusEventHandler handler = (message, percent) => { calls++; return STATUS_RETURN_CODE.SUCCESS; };
        events.Status += handler;
        events.Status += handler;
        // This lambda was never added, so removing it does nothing; the next line leaves one of
        // the two registrations.
        events.Status -= (message, percent) => STATUS_RETURN_CODE.CANCEL;
        events.Status -= handler;
        distribution.Run();
        // One handler times five raises per Run gives 5 calls.
        Assert.Equal(5, calls);
        events.Status -= handler;
        // Removing the last handler brings References back to the creator's 1, so the provider
        // released the connection point.
        Assert.Equal(1, point.References);
        events.Status += handler;
        distribution.Run();
        // Added again, the handler hears another five raises: 5 + 5 = 10.
        Assert.Equal(10, calls);
        events.Status -= handler;
    }

    [Fact]
    public void DisposeUnadvisesEverySinkLeftAndReleasesTheConnectionPoint()
    {
        var events = Events(new SQLDistribution());
        ConnectionPoint point = control.StatusPoint;
        events.Status += (message, percent) => STATUS_RETURN_CODE.SUCCESS;
        events.Status += (message, percent) => STATUS_RETURN_CODE.SUCCESS;
        Assert.Equal(2, point.SinkCount);
        ((IDisposable)events).Dispose();
        Assert.Equal(0, point.SinkCount);
        Assert.Equal(1, point.References);
    }
}
