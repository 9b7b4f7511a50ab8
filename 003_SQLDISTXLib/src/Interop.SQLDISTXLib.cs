/*
 * COM interop declarations for a distribution component: a creatable coclass with its dual
 * interface, an error collection, option enums, and the plumbing that turns the component's
 * outgoing Status calls into a .NET event. Subscribing to Status finds the component's connection
 * point on first use, then advises one sink helper per delegate; the COM side calls the helper,
 * which forwards to the delegate and passes its SUCCESS or CANCEL answer back. All helpers live in
 * one list guarded by a lock on the provider. Removing the last handler, Dispose or finalization
 * unadvises the sinks and releases the connection point, and a later subscription finds it again.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace SQLDISTXLib
{
    /// <summary>
    /// Sink object handed to IConnectionPoint.Advise; one instance exists per subscribed delegate,
    /// so each handler gets its own cookie.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _SQLDistributionEvents_SinkHelper : _SQLDistributionEvents
    {
        /// <summary>
        /// Called by the component during its work; with no delegate attached it answers
        /// default(STATUS_RETURN_CODE), which is SUCCESS (0), so the operation is not cancelled.
        /// </summary>
        public STATUS_RETURN_CODE Status(string Message, int Percent)
        {
            if (this.m_StatusDelegate != null)
            {
                return this.m_StatusDelegate(Message, Percent);
            }
            return default(STATUS_RETURN_CODE);
        }

        internal _SQLDistributionEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_StatusDelegate = null;
        }

        /// <summary>
        /// Compared with Equals during removal to find which helper belongs to the handler being
        /// removed.
        /// </summary>
        public _SQLDistributionEvents_StatusEventHandler m_StatusDelegate;
        /// <summary>
        /// Cookie returned by Advise; Unadvise needs exactly this value to detach the sink later.
        /// </summary>
        public int m_dwCookie;
    }

    sealed partial class _SQLDistributionEvents_EventProvider : _SQLDistributionEvents_Event, IDisposable
    {
        public event _SQLDistributionEvents_StatusEventHandler Status
        {
            add
            {
                // The same lock on the provider instance is taken in remove and in the finalizer,
                // so the helper list and connection point are never changed by two of them at
                // once.
                System.Threading.Monitor.Enter(this);
                try
                {
                    // The connection point is null both before the first subscription and after
                    // the last handler was removed, so each new subscription after a full removal
                    // runs Init again.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    _SQLDistributionEvents_SinkHelper helper = new _SQLDistributionEvents_SinkHelper();
                    int cookie = 0;
                    // If Advise throws, the helper is never added to the list and the exception
                    // leaves after the lock is released in finally.
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_StatusDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Removes at most one subscription per call: the first listed helper whose delegate
            // equals the one given.
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // The list is null when nothing was ever added or after the last handler was
                    // removed, so removal then does nothing.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            do
                            {
                                _SQLDistributionEvents_SinkHelper helper = (_SQLDistributionEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                                // A handler added twice has two helpers; one removal detaches only
                                // the earlier one, e.g. add H, add H, remove H leaves one helper
                                // still advised.
                                if (((helper.m_StatusDelegate != null) && helper.m_StatusDelegate.Equals(value)))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(index);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    // count was read before RemoveAt, so count of 1 means the list
                                    // is now empty; the connection point is then released and both
                                    // fields reset so the next add re-initializes.
                                    if (count <= 1)
                                    {
                                        Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                        this.m_ConnectionPoint = null;
                                        this.m_aEventSinkHelpers = null;
                                    }
                                    // Leaving right after the removal means the shifted indexes
                                    // and the stale count are never used.
                                    break;
                                }
                                index++;
                            }
                            while (index < count);
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// The cast throws InvalidCastException if the object does not implement
        /// IConnectionPointContainer; no connection is made until the first handler is added.
        /// </summary>
        public _SQLDistributionEvents_EventProvider(object connectionPointContainerObject)
        {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)connectionPointContainerObject;
        }

        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            // The event interface's GUID, taken from its Guid attribute, selects which connection
            // point the container returns.
            Guid tmpGuid = typeof(_SQLDistributionEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpGuid, out tempConnectionPoint);
            this.m_ConnectionPoint = tempConnectionPoint;
            // A fresh list is created on every Init, replacing the null left behind by the last
            // removal or the finalizer.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        public void Dispose()
        {
            // Runs the finalizer body through reflection, then suppresses the real finalizer so
            // the runtime does not run the same cleanup again later.
            typeof(_SQLDistributionEvents_EventProvider).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Set once in the constructor and kept for the provider's lifetime, so Init can be
        /// repeated after every full removal.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds the sink helpers in subscription order; non-null exactly while the connection
        /// point is held.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint = null;
    }

    sealed partial class _SQLDistributionEvents_EventProvider
    {
        /// <summary>
        /// Dispose runs this through reflection: it unadvises every sink still listed and releases
        /// the connection point.
        /// </summary>
        ~_SQLDistributionEvents_EventProvider()
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Guarded by the null check, so a second run, or a run after every handler was
                // removed, does nothing.
                if (this.m_ConnectionPoint != null)
                {
                    foreach (_SQLDistributionEvents_SinkHelper helper in this.m_aEventSinkHelpers)
                    {
                        // Each sink is detached with its own cookie before the connection point
                        // itself is released.
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
    }

    /// <summary>
    /// Ties this event interface to its source interface and to the provider class, so event add
    /// and remove on the coclass are routed to _SQLDistributionEvents_EventProvider.
    /// </summary>
    [ComEventInterface(typeof(_SQLDistributionEvents), typeof(_SQLDistributionEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface _SQLDistributionEvents_Event
    {
        event _SQLDistributionEvents_StatusEventHandler Status;
    }

    /// <summary>
    /// Outgoing dispatch interface the component calls; the sink helper implements it.
    /// </summary>
    [ComImport]
    [Guid("B372E863-8293-4950-99C2-D9C877895244")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _SQLDistributionEvents
    {
        /// <summary>
        /// PreserveSig keeps the STATUS_RETURN_CODE as the real return value of the call instead of
        /// treating it as an HRESULT.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        STATUS_RETURN_CODE Status([In][MarshalAs(UnmanagedType.BStr)] string Message, [In] int Percent);
    }

    /// <summary>
    /// Members are reached through the dual interface; each DispId must match the component's type
    /// library.
    /// </summary>
    [ComImport]
    [Guid("D4D04FBD-67BE-4B59-93F4-3D6E255891F2")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface ISQLDistribution
    {
        [DispId(32)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Initialize();
        [DispId(33)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AddSubscription([In] DBADDOPTION DBADDOPTION, [In] SUBSCRIPTION_HOST SubscriptionHost);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(34)]
        void DropSubscription([In] DBDROPOPTION DBDROPOPTION);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(35)]
        void Run();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(36)]
        void Terminate();
        [DispId(37)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ReinitializeSubscription();
        /// <summary>
        /// When the option is omitted, CREATE_NEW_FILE (0) is passed.
        /// </summary>
        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CopySubscription([In][MarshalAs(UnmanagedType.BStr)] string bstrSubscriptionFileName, [In] FILECREATE_OPTION FileCreateOption = FILECREATE_OPTION.CREATE_NEW_FILE);
        [DispId(51)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetFailoverMode([In] REPL_FAILOVER_MODE failoverMode);
        [DispId(60)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool IsSnapshotRequired();
    }

    /// <summary>
    /// Shares the GUID of ISQLDistribution; the CoClass attribute lets code write new
    /// SQLDistribution() and get a SQLDistributionClass instance.
    /// </summary>
    [ComImport]
    [Guid("D4D04FBD-67BE-4B59-93F4-3D6E255891F2")]
    [CoClass(typeof(SQLDistributionClass))]
    public interface SQLDistribution : ISQLDistribution, _SQLDistributionEvents_Event
    {
    }

    /// <summary>
    /// Every member is extern, so each call goes to the COM object this wrapper stands for; the
    /// ComSourceInterfaces string lists the source interface and ends in the double null the
    /// attribute expects.
    /// </summary>
    [ComImport]
    [Guid("99A65736-5E89-4FE0-B083-69E57025A6BC")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("SQLDISTXLib._SQLDistributionEvents\0\0")]
    public class SQLDistributionClass : ISQLDistribution, SQLDistribution, _SQLDistributionEvents_Event
    {
        [DispId(32)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(33)]
        public virtual extern void AddSubscription([In] DBADDOPTION DBADDOPTION, [In] SUBSCRIPTION_HOST SubscriptionHost);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(34)]
        public virtual extern void DropSubscription([In] DBDROPOPTION DBDROPOPTION);
        [DispId(35)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Run();
        [DispId(36)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Terminate();
        [DispId(37)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ReinitializeSubscription();
        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CopySubscription([In][MarshalAs(UnmanagedType.BStr)] string bstrSubscriptionFileName, [In] FILECREATE_OPTION FileCreateOption = FILECREATE_OPTION.CREATE_NEW_FILE);
        [DispId(51)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetFailoverMode([In] REPL_FAILOVER_MODE failoverMode);
        [DispId(60)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool IsSnapshotRequired();
        /// <summary>
        /// Adding or removing a Status handler here goes through the event provider named on
        /// _SQLDistributionEvents_Event.
        /// </summary>
        public virtual extern event _SQLDistributionEvents_StatusEventHandler Status;
    }

    public enum FILE_TRANSFER_TYPE
    {
        FILETRANSFERUNC = 0,
        FILETRANSFERFTP = 1
    }

    public enum NETWORK_TYPE
    {
        DEFAULT_NETWORK = 0,
        TCPIP_SOCKETS = 1,
        MULTI_PROTOCOL = 2
    }

    /// <summary>
    /// BASIC_AUTHENTICATION and DB_AUTHENTICATION share the value 0, so they compare equal and
    /// cannot both appear as case labels in one switch.
    /// </summary>
    public enum SECURITY_TYPE
    {
        DB_AUTHENTICATION = 0,
        NT_AUTHENTICATION = 1,
        BASIC_AUTHENTICATION = 0
    }

    /// <summary>
    /// Returned from Status handlers to the component; CANCEL is the only non-zero answer.
    /// </summary>
    public enum STATUS_RETURN_CODE
    {
        SUCCESS = 0,
        CANCEL = 1
    }

    public enum SUBSCRIPTION_TYPE
    {
        PUSH = 0,
        PULL = 1,
        ANONYMOUS = 2,
        LIGHTWEIGHT = 3
    }

    public enum SUBSCRIPTION_UPDATE_MODE
    {
        UPDMODE_READONLY = 0,
        UPDMODE_SYNCTRAN = 1,
        UPDMODE_QUEUEDTRAN = 2,
        UPDMODE_FAILOVER = 3
    }

    /// <summary>
    /// Values start at 1, so default(SYNCHRONIZATION_TYPE), which is 0, matches no named member.
    /// </summary>
    public enum SYNCHRONIZATION_TYPE
    {
        AUTOMATIC = 1,
        NOSYNC = 2
    }

    [ComImport]
    [Guid("CFA5923D-FEB8-414E-A4F3-0869BA78495A")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface ISQLReplError
    {
        [DispId(1)]
        string Description { [DispId(1), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)]  get; [DispId(1), MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.BStr)]  set; }
        [DispId(2)]
        string Source { [DispId(2), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)]  get; [DispId(2), MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.BStr)]  set; }
        [DispId(3)]
        int ErrorNumber { [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]  get; [DispId(3), MethodImpl(MethodImplOptions.InternalCall)][param: In]  set; }
        [DispId(4)]
        ERRORSOURCE_TYPE SourceType { [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]  get; [DispId(4), MethodImpl(MethodImplOptions.InternalCall)][param: In]  set; }
        [DispId(5)]
        string ErrorNumberString { [DispId(5), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)]  get; [DispId(5), MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.BStr)]  set; }
    }

    /// <summary>
    /// Enumerable collection of replication errors; foreach works through GetEnumerator below.
    /// </summary>
    [ComImport]
    [Guid("C1DBB920-C68A-464D-9024-6762ADBEDBBE"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface ISQLReplErrors : IEnumerable
    {
        /// <summary>
        /// DispId -4 is the COM enumerator slot; the custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        [DispId(1)]
        int Count { [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]  get; }
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        void AddReplError([In, MarshalAs(UnmanagedType.BStr)] string bstrDescription, [In, MarshalAs(UnmanagedType.BStr)] string bstrSource, [In] int lErrorNumber, [In] ERRORSOURCE_TYPE ErrorSourceType, [In, MarshalAs(UnmanagedType.BStr)] string bstrErrorNumberString);
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        void ClearErrors();
        /// <summary>
        /// The index is marshaled as a VARIANT, so the caller may pass any value the collection
        /// accepts as an index.
        /// </summary>
        [DispId(0)]
        ISQLReplError this[[In, MarshalAs(UnmanagedType.Struct)] object varIndex] { [DispId(0), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]  get; }
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        void Add([In, MarshalAs(UnmanagedType.Interface)] ISQLReplError pISQLReplError);
    }

    /// <summary>
    /// The values are 0 and 2; 1 has no name here.
    /// </summary>
    public enum REPLRPC_SECURITY_TYPE
    {
        RPC_STANDARD_MODE = 0,
        RPC_STATIC_MODE = 2
    }

    public enum REPL_FAILOVER_MODE
    {
        FAILOVER_NONE = 0,
        FAILOVER_IMMEDIATE = 1,
        FAILOVER_QUEUED = 2
    }

    public enum DATASOURCE_TYPE
    {
        SQL_SERVER = 0,
        ODBC_DSN = 1,
        JET4_DATABASE = 2,
        OLEDB_DATASOURCE = 3,
        EXCHANGE = 4,
        ORACLE = 5,
        DB2_UNIVERSAL = 6,
        SQL_SERVER_CE = 7,
        XML_DATASOURCE = 8
    }

    public enum DBADDOPTION
    {
        EXISTING_DATABASE = 0,
        CREATE_DATABASE = 1,
        ATTACH_DATABASE = 2,
        ATTACH_SUBSCRIPTION = 3,
        REGISTER_SUBSCRIPTION = 4
    }

    public enum DBDROPOPTION
    {
        LEAVE_DATABASE = 0,
        DROP_DATABASE = 1,
        UNREGISTER_SUBSCRIPTION = 2
    }

    public enum ERRORSOURCE_TYPE
    {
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
        REPL_OLEDB = 13
    }

    public enum FILECREATE_OPTION
    {
        CREATE_NEW_FILE = 0,
        OVERWRITE_EXISTING_FILE = 1
    }

    public enum SUBSCRIPTION_HOST
    {
        NONE = 0,
        SYNC_MANAGER = 1
    }

    /// <summary>
    /// Whatever the handler returns is handed back to the component as the answer to that Status
    /// call.
    /// </summary>
    [ComVisible(false)]
    public delegate STATUS_RETURN_CODE _SQLDistributionEvents_StatusEventHandler([In][MarshalAs(UnmanagedType.BStr)] string Message, [In] int Percent);
}
