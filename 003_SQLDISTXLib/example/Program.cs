// Drives a distribution and follows its runs through Interop.SQLDISTXLib, with the control
// played by the COM stand-in (stubs/Com).
using System;
using System.Runtime.InteropServices;
using ComStandIn;
using SQLDISTXLib;

static class Program
{
    static void Main()
    {
        // The host's part: installing the control registers its class.
        DistributionStandIn control = null;
        ComRegistry.Register(DistributionStandIn.ClassId, () => control = new DistributionStandIn());

        SQLDistribution distribution = new SQLDistribution();
        distribution.Initialize();
        distribution.AddSubscription(DBADDOPTION.EXISTING_DATABASE, SUBSCRIPTION_HOST.NONE);
        Console.WriteLine("Snapshot required: " + distribution.IsSnapshotRequired());

        // Mono does not create ComEventInterface providers, so the caller does what the .NET
        // runtime would: the provider named by the event interface, with the COM object as container.
        var events = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(_SQLDistributionEvents_Event), typeof(ComEventInterfaceAttribute));
        var provider = (_SQLDistributionEvents_Event)Activator.CreateInstance(events.EventProvider, new object[] { distribution });
        _SQLDistributionEvents_StatusEventHandler progress = (message, percent) =>
        {
            Console.WriteLine("  Status " + percent + "%: " + message);
            return STATUS_RETURN_CODE.SUCCESS;
        };
        _SQLDistributionEvents_StatusEventHandler cancelAtHalf = (message, percent) =>
            percent >= 50 ? STATUS_RETURN_CODE.CANCEL : STATUS_RETURN_CODE.SUCCESS;
        provider.Status += progress;
        provider.Status += cancelAtHalf;
        distribution.Run();
        Console.WriteLine("Snapshot required after the cancelled run: " + distribution.IsSnapshotRequired());
        provider.Status -= cancelAtHalf;
        provider.Status -= progress;
        distribution.Run();
        Console.WriteLine("Snapshot required after a run with no handler: " + distribution.IsSnapshotRequired());
        ((IDisposable)provider).Dispose();

        distribution.CopySubscription("subscription.msf");
        distribution.SetFailoverMode(REPL_FAILOVER_MODE.FAILOVER_IMMEDIATE);
        distribution.ReinitializeSubscription();
        distribution.DropSubscription(DBDROPOPTION.LEAVE_DATABASE);
        distribution.Terminate();
        Console.WriteLine("Calls the control received:");
        foreach (string call in control.Calls)
        {
            Console.WriteLine("  " + call);
        }
    }
}
