// Part of the COM stand-in: a COM object built in unmanaged memory, a pointer to a vtable of
// function pointers made from delegates. Marshal.GetObjectForIUnknown makes it a real
// System.__ComObject, which Marshal.ReleaseComObject accepts.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using System.Threading;

namespace ComStandIn
{
    public abstract class NativeComObject
    {
        protected const int S_OK = 0, S_FALSE = 1, E_NOTIMPL = unchecked((int)0x80004001), E_NOINTERFACE = unchecked((int)0x80004002);
        static readonly Guid IUnknown = new Guid("00000000-0000-0000-C000-000000000046");

        [UnmanagedFunctionPointer(CallingConvention.StdCall)]
        delegate int QueryInterfaceMethod(IntPtr self, ref Guid iid, out IntPtr instance);
        [UnmanagedFunctionPointer(CallingConvention.StdCall)]
        delegate int ReferenceMethod(IntPtr self);
        [UnmanagedFunctionPointer(CallingConvention.StdCall)]
        protected delegate int NotImplementedMethod(IntPtr self, IntPtr argument);

        readonly Guid iid;
        readonly List<Delegate> methods;
        int references = 1;

        public IntPtr Pointer { get; private set; }

        // The references that COM callers hold; it starts at 1, the creator's own.
        public int References => Volatile.Read(ref references);

        protected NativeComObject(Guid iid)
        {
            this.iid = iid;
            methods = new List<Delegate> { (QueryInterfaceMethod)QueryInterface, (ReferenceMethod)AddRef, (ReferenceMethod)Release };
        }

        // Lays out the vtable: the methods of the interface iid follow IUnknown's, in their order.
        protected void Build(params Delegate[] interfaceMethods)
        {
            methods.AddRange(interfaceMethods);
            IntPtr vtable = Marshal.AllocHGlobal(IntPtr.Size * methods.Count);
            for (int i = 0; i < methods.Count; i++)
            {
                Marshal.WriteIntPtr(vtable, i * IntPtr.Size, Marshal.GetFunctionPointerForDelegate(methods[i]));
            }
            Pointer = Marshal.AllocHGlobal(IntPtr.Size);
            Marshal.WriteIntPtr(Pointer, vtable);
        }

        protected static int NotImplemented(IntPtr self, IntPtr argument)
        {
            return E_NOTIMPL;
        }

        int QueryInterface(IntPtr self, ref Guid requested, out IntPtr instance)
        {
            if (requested == iid || requested == IUnknown)
            {
                AddRef(self);
                instance = Pointer;
                return S_OK;
            }
            instance = IntPtr.Zero;
            return E_NOINTERFACE;
        }

        int AddRef(IntPtr self)
        {
            return Interlocked.Increment(ref references);
        }

        int Release(IntPtr self)
        {
            return Interlocked.Decrement(ref references);
        }
    }
}
