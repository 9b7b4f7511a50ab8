/*
 * Wraps a COM collection of replication errors and its Notify event for managed callers.
 * SQLReplErrorsClass and ISQLReplErrors forward every member to the COM object through the
 * runtime, so nothing here runs managed logic for them. Event wiring works as follows:
 * _ReplErrorEvents_EventProvider finds the object's connection point for _ReplErrorEvents, then
 * advises one _ReplErrorEvents_SinkHelper per added delegate. The COM side calls the helper's
 * Notify, which passes the AGENT_STATUS and message on to that delegate. The cookie from each
 * Advise is kept on its helper so remove_Notify can Unadvise exactly that subscription.
 */
#pragma warning disable 1591

namespace REPLERRXLib {
    
    /// <summary>
    /// COM calls this object's Notify through the _ReplErrorEvents dispatch interface; each
    /// instance serves exactly one managed delegate.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _ReplErrorEvents_SinkHelper : _ReplErrorEvents {
        /// <summary>
        /// Left null until add_Notify assigns it after Advise, so a callback arriving before then
        /// is silently dropped.
        /// </summary>
        public _ReplErrorEvents_NotifyEventHandler m_NotifyDelegate;
        /// <summary>
        /// Holds the cookie returned by Advise, which is the only value Unadvise accepts to cancel
        /// this helper's subscription.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Forwards the event on the COM caller's thread; any exception the delegate throws
        /// propagates back into that call.
        /// </summary>
        public void Notify(AGENT_STATUS status, string Message) {
            if ((this.m_NotifyDelegate != null)) {
                this.m_NotifyDelegate(status, Message);
            }
        }
        /// <summary>
        /// Only this assembly creates helpers, and add_Notify fills both fields after construction.
        /// </summary>
        internal _ReplErrorEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_NotifyDelegate = null;
        }
    }
    
    internal sealed partial class _ReplErrorEvents_EventProvider : _ReplErrorEvents_Event, System.IDisposable {
        /// <summary>
        /// Kept for the provider's lifetime so Init can look up the connection point again after
        /// the last handler is removed.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one helper per live subscription; it is null before the first add and again after
        /// the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means not yet subscribed or fully torn down; add_Notify uses that to decide whether
        /// Init must run.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Called lazily from add_Notify under the lock, and it resets the helper list along with
        /// the connection point.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP;
            // FindConnectionPoint looks up the point that raises Notify by the event interface's GUID.
            System.Guid tmp = typeof(_ReplErrorEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmp, out pCP);
            this.m_ConnectionPoint = pCP;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Each call advises a new sink, even for a delegate already added, so adding the same
        /// handler twice makes it fire twice.
        /// </summary>
        public void add_Notify(_ReplErrorEvents_NotifyEventHandler NotifyDelegate) {
            // Locking on the provider serialises add and remove, which share the connection point
            // and the helper list.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _ReplErrorEvents_SinkHelper helper = new _ReplErrorEvents_SinkHelper();
                int cookie = 0;
                // If Advise throws, the helper never reaches the list and the lock is still
                // released by the finally block.
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_NotifyDelegate = NotifyDelegate;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes at most one subscription per call: the first helper whose delegate equals the
        /// argument.
        /// </summary>
        public void remove_Notify(_ReplErrorEvents_NotifyEventHandler NotifyDelegate) {
            System.Threading.Monitor.Enter(this);
            try {
                // With no handlers ever added, or all removed, the list is null and the call does
                // nothing.
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperCount = this.m_aEventSinkHelpers.Count;
                    int sinkIndex = 0;
                    for (
                    ; (sinkIndex < helperCount); 
                    sinkIndex = (sinkIndex + 1)) {
                        _ReplErrorEvents_SinkHelper helper = ((_ReplErrorEvents_SinkHelper)(this.m_aEventSinkHelpers[sinkIndex]));
                        // Delegate equality compares target and method, so a new delegate wrapping
                        // the same instance method still matches.
                        if (((helper.m_NotifyDelegate != null) 
                                    && helper.m_NotifyDelegate.Equals(NotifyDelegate))) {
                            // The helper leaves the list before Unadvise; if Unadvise throws, the
                            // list no longer tracks that sink.
                            this.m_aEventSinkHelpers.RemoveAt(sinkIndex);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // helperCount was read before the removal, so 1 means the list is now
                            // empty and the connection point is released.
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Stopping here also keeps the loop from indexing past the shortened
                            // list.
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Casting a COM object here performs a QueryInterface, which throws InvalidCastException
        /// if the object has no connection points.
        /// </summary>
        public _ReplErrorEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        /// <summary>
        /// Runs finalization cleanup immediately and then tells the garbage collector not to run it
        /// a second time.
        /// </summary>
        public void Dispose() {
            this.Finalize();
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// The values are fixed by the COM type library; no member is zero, so default(AGENT_STATUS)
    /// matches no named status.
    /// </summary>
    public enum AGENT_STATUS {
        REPLAGENT_IN_PROGRESS = 1,
        REPLAGENT_SUCCEED = 2,
        REPLAGENT_RETRY = 3,
        REPLAGENT_FAIL = 4,
    }

    /// <summary>
    /// Zero is reserved for an invalid source, so an unset value reads as INVALID_SOURCE_TYPE.
    /// </summary>
    public enum ERRORSOURCE_TYPE {
        INVALID_SOURCE_TYPE = 0,
        SQL_COMMAND = 1,
        REPL_CONTROL = 2,
        OPERATING_SYSTEM = 3,
        ODBC_API = 4,
        SQLSERVER_ENGINE = 5,
        NET_LIBRARY = 6,
        SQLDMO = 7,
        MERGE_PROVIDER = 8,
        MERGE_PROCESS = 9,
        REPL_TRANSPORT = 10,
        REPL_SSCE = 11,
        REPL_OCI = 12,
        REPL_OLEDB = 13,
    }
    
    /// <summary>
    /// The string names the event source interface, using null characters to separate entries and a
    /// double null to end the list.
    /// </summary>
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("REPLERRXLib._ReplErrorEvents\0\0")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("B177290B-B550-40EE-8920-2BD459A7E382")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class SQLReplErrorsClass : SQLDISTXLib.ISQLReplErrors, SQLReplErrors, _ReplErrorEvents_Event, System.Collections.IEnumerable {
        
        /// <summary>
        /// DispId -4 is the standard new-enumerator id, and the marshaler turns the object's
        /// IEnumVARIANT into an IEnumerator for foreach.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, C" +
            "ustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a" +
            "3a")]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Read from the COM object on every access; nothing is cached on the managed side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern int Count {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Strings cross as BSTRs; the error source parameter uses the SQLDISTXLib enum of the same
        /// name, not this namespace's enum.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AddReplError([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string bstrDescription, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string bstrSource, [System.Runtime.InteropServices.InAttribute()] int lErrorNumber, [System.Runtime.InteropServices.InAttribute()] SQLDISTXLib.ERRORSOURCE_TYPE ErrorSourceType, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string bstrErrorNumberString);
        
        /// <summary>
        /// FRestricted hides this member from macro and scripting environments, but it remains
        /// callable from C#.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ClearErrors();
        
        /// <summary>
        /// DispId 0 makes this the default member; the index travels as a VARIANT, so its accepted
        /// types depend on the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        public virtual extern SQLDISTXLib.ISQLReplError this[[System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object varIndex] {
            [System.Runtime.InteropServices.DispIdAttribute(0)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// The error is passed as a COM interface pointer, so any ISQLReplError implementation can
        /// be added.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Add([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] SQLDISTXLib.ISQLReplError pISQLReplError);
        
        /// <summary>
        /// Handlers get the agent's status and message whenever the COM object fires
        /// _ReplErrorEvents.Notify.
        /// </summary>
        public virtual extern event _ReplErrorEvents_NotifyEventHandler Notify;
    }
    
    /// <summary>
    /// Dual interface: callers may reach the object through its vtable or late-bound through
    /// IDispatch.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("C1DBB920-C68A-464D-9024-6762ADBEDBBE")]
    public interface ISQLReplErrors : System.Collections.IEnumerable {
        
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, C" +
            "ustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a" +
            "3a")]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        System.Collections.IEnumerator GetEnumerator();
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddReplError([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string bstrDescription, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string bstrSource, [System.Runtime.InteropServices.InAttribute()] int lErrorNumber, [System.Runtime.InteropServices.InAttribute()] ERRORSOURCE_TYPE ErrorSourceType, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string bstrErrorNumberString);
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearErrors();
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Add([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] SQLReplError pISQLReplError);
    }

    /// <summary>
    /// Marked not COM-visible because only managed code uses it; COM reaches the handler through
    /// the sink helper.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _ReplErrorEvents_NotifyEventHandler([System.Runtime.InteropServices.InAttribute()] AGENT_STATUS status, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Message);
    
    /// <summary>
    /// Dispatch-only, so the COM source raises events through IDispatch::Invoke using the DispIds
    /// declared here.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("09E481D5-1A52-44AB-B077-95A8A0D350B2")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface _ReplErrorEvents {
        
        /// <summary>
        /// DispId 1 is the id the source invokes; the sink helper's Notify receives it because the
        /// helper implements this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Notify([System.Runtime.InteropServices.InAttribute()] AGENT_STATUS status, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string Message);
    }
}
#pragma warning restore 1591
