// Collects replication errors and listens to the agent's status through Interop.REPLERRXLib,
// with the component played by the COM stand-in (stubs/Com).
using System;
using System.Runtime.InteropServices;
using ComStandIn;
using REPLERRXLib;
using ERRORSOURCE_TYPE = SQLDISTXLib.ERRORSOURCE_TYPE;
using ISQLReplError = SQLDISTXLib.ISQLReplError;

static class Program
{
    static void Main()
    {
        // The host's part: installing the component registers its class. The example keeps the
        // last component created, to let it raise Notify as the agent would.
        ReplErrorsStandIn component = null;
        ComRegistry.Register(ReplErrorsStandIn.ClassId, () => component = new ReplErrorsStandIn());

        SQLReplErrors other = new SQLReplErrors();
        other.AddReplError("Timeout expired.", "Merge Agent", -2, ERRORSOURCE_TYPE.ODBC_API, "HYT00");
        SQLReplErrors errors = new SQLReplErrors();
        errors.AddReplError("Login failed for user 'repl'.", "Distribution Agent", 18456, ERRORSOURCE_TYPE.SQLSERVER_ENGINE, "18456");
        errors.AddReplError("The process could not connect to Distributor.", "Distribution Agent", 20084, ERRORSOURCE_TYPE.REPL_CONTROL, "20084");
        errors.Add(other[1]);
        Console.WriteLine("Count: " + errors.Count);
        Console.WriteLine("Item 2: " + errors[2].Description);
        foreach (ISQLReplError error in errors)
        {
            Console.WriteLine("  " + error.ErrorNumber + " " + error.SourceType + " (" + error.Source + "): " + error.Description);
        }
        errors.ClearErrors();
        Console.WriteLine("Count after ClearErrors: " + errors.Count);

        // Mono does not create ComEventInterface providers, so the caller does what the .NET
        // runtime would: the provider named by the event interface, with the COM object as container.
        var events = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(_ReplErrorEvents_Event), typeof(ComEventInterfaceAttribute));
        var provider = (_ReplErrorEvents_Event)Activator.CreateInstance(events.EventProvider, new object[] { errors });
        _ReplErrorEvents_NotifyEventHandler print = (status, message) => Console.WriteLine("  Notify " + status + ": " + message);
        _ReplErrorEvents_NotifyEventHandler count = (status, message) => Console.WriteLine("  (second handler)");
        provider.Notify += print;
        provider.Notify += count;
        component.Notify((int)AGENT_STATUS.REPLAGENT_IN_PROGRESS, "Delivering replicated transactions");
        provider.Notify -= count;
        provider.Notify -= print;
        component.Notify((int)AGENT_STATUS.REPLAGENT_FAIL, "nobody is listening");
        provider.Notify += print;
        component.Notify((int)AGENT_STATUS.REPLAGENT_SUCCEED, "Agent finished");
        ((IDisposable)provider).Dispose();
        Console.WriteLine("Sinks after Dispose: " + component.NotifyPoint.SinkCount);
    }
}
