// Stand-in for SQL Server replication's error collection component (REPLERRXLib), which cannot be
// had here. It keeps the errors that AddReplError and Add give it, counts them, hands them out by
// index (from 1) and through an IEnumVARIANT, and clears them. Notify stands for the agent
// reporting its status: it raises _ReplErrorEvents.Notify to every advised sink.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using SQLDISTXLib;

namespace ComStandIn
{
    // The component's own declaration of ISQLReplErrors, in the same vtable order as the interop
    // library's; the enumerator goes out as the pointer of an IEnumVARIANT.
    [ComVisible(true)]
    [Guid("C1DBB920-C68A-464D-9024-6762ADBEDBBE")]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface IReplErrors
    {
        IntPtr GetEnumerator();
        int Count { get; }
        void AddReplError([MarshalAs(UnmanagedType.BStr)] string description, [MarshalAs(UnmanagedType.BStr)] string source, int number, ERRORSOURCE_TYPE sourceType, [MarshalAs(UnmanagedType.BStr)] string numberString);
        void ClearErrors();
        ISQLReplError this[[MarshalAs(UnmanagedType.Struct)] object index] { [return: MarshalAs(UnmanagedType.Interface)] get; }
        void Add([MarshalAs(UnmanagedType.Interface)] ISQLReplError error);
    }

    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ReplErrorsStandIn : ConnectionPointContainer, IReplErrors
    {
        public static readonly Guid ClassId = new Guid("B177290B-B550-40EE-8920-2BD459A7E382");

        readonly List<ISQLReplError> errors = new List<ISQLReplError>();
        readonly ConnectionPoint notify;

        public ReplErrorsStandIn()
        {
            notify = AddConnectionPoint(new Guid("09E481D5-1A52-44AB-B077-95A8A0D350B2"));
        }

        public ConnectionPoint NotifyPoint => notify;

        public IntPtr GetEnumerator()
        {
            return new EnumVariant(errors.ToArray()).Pointer;
        }

        public int Count => errors.Count;

        public void AddReplError(string description, string source, int number, ERRORSOURCE_TYPE sourceType, string numberString)
        {
            errors.Add(new ReplError { Description = description, Source = source, ErrorNumber = number, SourceType = sourceType, ErrorNumberString = numberString });
        }

        public void ClearErrors()
        {
            errors.Clear();
        }

        public ISQLReplError this[object index] => errors[Convert.ToInt32(index) - 1];

        public void Add(ISQLReplError error)
        {
            errors.Add(error);
        }

        // _ReplErrorEvents.Notify has dispid 1.
        public void Notify(int status, string message)
        {
            notify.Raise(1, status, message);
        }
    }

    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ReplError : ISQLReplError
    {
        public string Description { get; set; }
        public string Source { get; set; }
        public int ErrorNumber { get; set; }
        public ERRORSOURCE_TYPE SourceType { get; set; }
        public string ErrorNumberString { get; set; }
    }
}
