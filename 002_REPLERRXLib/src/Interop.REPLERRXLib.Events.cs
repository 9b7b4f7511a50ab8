#pragma warning disable 1591

namespace REPLERRXLib {

    /// <summary>
    /// The coclass interface of SQLReplErrorsClass; new SQLReplErrors() creates the component. The
    /// collection's members are those of the full ISQLReplErrors declaration.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C1DBB920-C68A-464D-9024-6762ADBEDBBE")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(SQLReplErrorsClass))]
    public interface SQLReplErrors : SQLDISTXLib.ISQLReplErrors, _ReplErrorEvents_Event {
    }

    /// <summary>
    /// The coclass interface of a replication error; its members are those of ISQLReplError.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("CFA5923D-FEB8-414E-A4F3-0869BA78495A")]
    public interface SQLReplError : SQLDISTXLib.ISQLReplError {
    }

    [System.Runtime.InteropServices.ComEventInterfaceAttribute(typeof(_ReplErrorEvents), typeof(_ReplErrorEvents_EventProvider))]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public interface _ReplErrorEvents_Event {
        event _ReplErrorEvents_NotifyEventHandler Notify;
    }

    internal sealed partial class _ReplErrorEvents_EventProvider {
        event _ReplErrorEvents_NotifyEventHandler _ReplErrorEvents_Event.Notify {
            add { this.add_Notify(value); }
            remove { this.remove_Notify(value); }
        }

#pragma warning disable 0465
        /// <summary>
        /// Dispose runs this: it unadvises every sink still listed and releases the connection
        /// point.
        /// </summary>
        private void Finalize() {
#pragma warning restore 0465
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint != null)) {
                    foreach (_ReplErrorEvents_SinkHelper sinkHelper in this.m_aEventSinkHelpers) {
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}
#pragma warning restore 1591
