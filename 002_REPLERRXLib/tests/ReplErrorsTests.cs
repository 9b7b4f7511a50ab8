// The error collection and its agent status events, through Interop.REPLERRXLib, with the component
// played by the COM stand-in.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using ComStandIn;
using REPLERRXLib;
using Xunit;
using ERRORSOURCE_TYPE = SQLDISTXLib.ERRORSOURCE_TYPE;
using ISQLReplError = SQLDISTXLib.ISQLReplError;

/// <summary>
/// Every COM creation of the collection class runs the registered factory, which overwrites
/// component, so each test reads it right after creating its own collection.
/// </summary>
public class ReplErrorsTests
{
    static ReplErrorsStandIn component;

    static ReplErrorsTests()
    {
        // Registration is keyed by class id, so this factory sits alongside those of other
        // classes.
        ComRegistry.Register(ReplErrorsStandIn.ClassId, () => component = new ReplErrorsStandIn());
    }

    // The event provider as the .NET runtime creates it for `comObject.Notify += handler`.
    static _ReplErrorEvents_Event Events(object comObject)
    {
        var events = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(_ReplErrorEvents_Event), typeof(ComEventInterfaceAttribute));
        // The attribute names _ReplErrorEvents_EventProvider, built here with the COM object as
        // its one constructor argument.
        return (_ReplErrorEvents_Event)Activator.CreateInstance(events.EventProvider, comObject);
    }

    [Fact]
    public void CollectsCountsIndexesEnumeratesAndClearsErrors()
    {
        SQLReplErrors other = new SQLReplErrors();
        other.AddReplError("Timeout expired.", "Merge Agent", -2, ERRORSOURCE_TYPE.ODBC_API, "HYT00");
        SQLReplErrors errors = new SQLReplErrors();
        errors.AddReplError("Login failed.", "Distribution Agent", 18456, ERRORSOURCE_TYPE.SQLSERVER_ENGINE, "18456");
        errors.AddReplError("No Distributor.", "Distribution Agent", 20084, ERRORSOURCE_TYPE.REPL_CONTROL, "20084");
        errors.Add(other[1]);

        Assert.Equal(3, errors.Count);
        Assert.Equal("No Distributor.", errors[2].Description);
        Assert.Equal(ERRORSOURCE_TYPE.REPL_CONTROL, errors[2].SourceType);
        var all = new List<ISQLReplError>();
        // Enumeration goes through an IEnumVARIANT over a copy of the list in insertion order,
        // hence 18456, 20084, then -2.
        foreach (ISQLReplError error in errors) all.Add(error);
        Assert.Equal(new[] { 18456, 20084, -2 }, all.Select(e => e.ErrorNumber));
        Assert.Equal("HYT00", all[2].ErrorNumberString);
        errors.ClearErrors();
        Assert.Equal(0, errors.Count);
    }

    [Fact]
    public void NotifyReachesTheHandlerUntilItIsRemoved()
    {
        var errors = new SQLReplErrorsClass();
        var events = Events(errors);
        var heard = new List<string>();
        _ReplErrorEvents_NotifyEventHandler handler = (status, message) => heard.Add(status + " " + message);
        events.Notify += handler;
        // The raised int is converted to the handler's enum parameter type, which is why the
        // expected text holds the status name rather than 1.
        component.Notify(1, "Delivering");
        events.Notify -= handler;
        component.Notify(4, "Failed");
        Assert.Equal(new[] { "REPLAGENT_IN_PROGRESS Delivering" }, heard);
    }

    [Fact]
    public void AHandlerAddedTwiceNeedsTwoRemovesAndAnUnknownOneIsIgnored()
    {
        var events = Events(new SQLReplErrors());
        int calls = 0;
        _ReplErrorEvents_NotifyEventHandler handler = (status, message) => calls++;
        events.Notify += handler;
        events.Notify += handler;
        // A new lambda is a different delegate from handler, so removing it leaves both
        // registrations in place.
        events.Notify -= (status, message) => { };
        component.Notify(1, "twice");
        Assert.Equal(2, calls);
        // One registration is left, so the next Notify adds 1, giving 3.
        events.Notify -= handler;
        component.Notify(1, "once");
        Assert.Equal(3, calls);
        events.Notify -= handler;
        component.Notify(1, "none");
        Assert.Equal(3, calls);
    }

    [Fact]
    public void RemovingTheLastHandlerReleasesTheConnectionPointAndTheNextAddFindsItAgain()
    {
        var events = Events(new SQLReplErrors());
        ConnectionPoint point = component.NotifyPoint;
        int calls = 0;
        _ReplErrorEvents_NotifyEventHandler handler = (status, message) => calls++;
        events.Notify += handler;
        // References starts at 1, the creator's; the connection point that FindConnectionPoint
        // AddRefs for the provider raises it while a handler is attached.
        Assert.True(point.References > 1);
        events.Notify -= handler;
        // Back to 1 shows the provider released the connection point with its last handler, so the
        // next add must find it again.
        Assert.Equal(1, point.References);
        events.Notify += handler;
        component.Notify(2, "again");
        Assert.Equal(1, calls);
        events.Notify -= handler;
    }

    [Fact]
    public void DisposeUnadvisesEverySinkLeftAndReleasesTheConnectionPoint()
    {
        var events = Events(new SQLReplErrors());
        ConnectionPoint point = component.NotifyPoint;
        events.Notify += (status, message) => { };
        events.Notify += (status, message) => { };
        Assert.Equal(2, point.SinkCount);
        ((IDisposable)events).Dispose();
        Assert.Equal(0, point.SinkCount);
        Assert.Equal(1, point.References);
    }
}
