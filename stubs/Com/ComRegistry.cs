// Part of the COM stand-in: the class registry that installing a component would fill. The native
// stand-in of ole32 (ole32.c) asks it for each CoCreateInstance.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace ComStandIn
{
    public static class ComRegistry
    {
        [UnmanagedFunctionPointer(CallingConvention.StdCall)]
        delegate int ClassFactory(ref Guid clsid, ref Guid iid, out IntPtr instance);

        [DllImport("ole32.dll")]
        static extern void RegisterClassFactory(ClassFactory create);

        static readonly Dictionary<Guid, Func<object>> classes = new Dictionary<Guid, Func<object>>();
        static readonly ClassFactory factory = Create;

        /// <summary>
        /// Registration lives only in this process's memory, unlike installing a real COM class,
        /// which writes its class id to the system registry.
        /// </summary>
        public static void Register(Guid clsid, Func<object> create)
        {
            lock (classes)
            {
                classes[clsid] = create;
            }
            RegisterClassFactory(factory);
        }

        static int Create(ref Guid clsid, ref Guid iid, out IntPtr instance)
        {
            Func<object> create;
            instance = IntPtr.Zero;
            lock (classes)
            {
                if (!classes.TryGetValue(clsid, out create)) return unchecked((int)0x80040154);
            }
            IntPtr unknown = Marshal.GetIUnknownForObject(create());
            try
            {
                return Marshal.QueryInterface(unknown, ref iid, out instance);
            }
            finally
            {
                Marshal.Release(unknown);
            }
        }
    }
}
