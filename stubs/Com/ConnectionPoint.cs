// Part of the COM stand-in: a connection point (IConnectionPoint) and the container that hands
// them out (IConnectionPointContainer). Raising an event calls every advised sink by dispid, as
// IDispatch::Invoke on the sink would.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;

namespace ComStandIn
{
    public sealed class ConnectionPoint : NativeComObject
    {
        static readonly Guid IConnectionPoint = new Guid("B196B286-BAB4-101A-B69C-00AA00341D07");

        [UnmanagedFunctionPointer(CallingConvention.StdCall)]
        delegate int AdviseMethod(IntPtr self, IntPtr sink, out int cookie);
        [UnmanagedFunctionPointer(CallingConvention.StdCall)]
        delegate int UnadviseMethod(IntPtr self, int cookie);

        readonly Dictionary<int, object> sinks = new Dictionary<int, object>();
        int lastCookie;

        public Guid EventInterface { get; }

        // Vtable order: GetConnectionInterface, GetConnectionPointContainer, Advise, Unadvise,
        // EnumConnections; the program calls Advise and Unadvise only.
        public ConnectionPoint(Guid eventInterface)
            : base(IConnectionPoint)
        {
            EventInterface = eventInterface;
            Build((NotImplementedMethod)NotImplemented, (NotImplementedMethod)NotImplemented,
                (AdviseMethod)Advise, (UnadviseMethod)Unadvise, (NotImplementedMethod)NotImplemented);
        }

        public int SinkCount
        {
            get { lock (sinks) return sinks.Count; }
        }

        int Advise(IntPtr self, IntPtr sink, out int cookie)
        {
            lock (sinks)
            {
                cookie = ++lastCookie;
                sinks[cookie] = Marshal.GetObjectForIUnknown(sink);
            }
            return S_OK;
        }

        int Unadvise(IntPtr self, int cookie)
        {
            lock (sinks)
            {
                return sinks.Remove(cookie) ? S_OK : unchecked((int)0x80040200); // CONNECT_E_NOCONNECTION
            }
        }

        // Calls the member with this dispid on every sink, in the order they were advised, and
        // returns what each returned.
        public List<object> Raise(int dispId, params object[] arguments)
        {
            List<object> current;
            lock (sinks)
            {
                current = sinks.OrderBy(s => s.Key).Select(s => s.Value).ToList();
            }
            var results = new List<object>();
            foreach (object sink in current)
            {
                MethodInfo method = sink.GetType().GetInterfaces().Where(i => i.GUID == EventInterface)
                    .SelectMany(i => i.GetMethods())
                    .First(m => m.GetCustomAttribute<DispIdAttribute>()?.Value == dispId);
                ParameterInfo[] parameters = method.GetParameters();
                object[] values = arguments.Select((a, i) => parameters[i].ParameterType.IsEnum ? Enum.ToObject(parameters[i].ParameterType, a) : a).ToArray();
                results.Add(method.Invoke(sink, values));
            }
            return results;
        }
    }

    // The component's own declaration of IConnectionPointContainer: a connection point goes out as
    // the pointer of its native object, so the caller's wrapper alone holds the reference it gets.
    [ComVisible(true)]
    [Guid("B196B284-BAB4-101A-B69C-00AA00341D07")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IConnectionPointContainer
    {
        [PreserveSig]
        int EnumConnectionPoints(out IntPtr enumerator);

        [PreserveSig]
        int FindConnectionPoint(ref Guid eventInterface, out IntPtr connectionPoint);
    }

    // A component's connection points, one for each event interface, found by its IID.
    public abstract class ConnectionPointContainer : IConnectionPointContainer
    {
        readonly Dictionary<Guid, ConnectionPoint> points = new Dictionary<Guid, ConnectionPoint>();

        protected ConnectionPoint AddConnectionPoint(Guid eventInterface)
        {
            var point = new ConnectionPoint(eventInterface);
            points.Add(eventInterface, point);
            return point;
        }

        public int EnumConnectionPoints(out IntPtr enumerator)
        {
            enumerator = IntPtr.Zero;
            return unchecked((int)0x80004001); // E_NOTIMPL
        }

        public int FindConnectionPoint(ref Guid eventInterface, out IntPtr connectionPoint)
        {
            ConnectionPoint point;
            connectionPoint = IntPtr.Zero;
            if (!points.TryGetValue(eventInterface, out point)) return unchecked((int)0x80040200); // CONNECT_E_NOCONNECTION
            Marshal.AddRef(point.Pointer);
            connectionPoint = point.Pointer;
            return 0;
        }
    }
}
