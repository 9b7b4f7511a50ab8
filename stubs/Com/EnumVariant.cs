// Part of the COM stand-in: an IEnumVARIANT over a fixed list of items, built in unmanaged memory
// because Mono cannot hand a managed enumerator out to COM.
using System;
using System.Runtime.InteropServices;

namespace ComStandIn
{
    public sealed class EnumVariant : NativeComObject
    {
        static readonly Guid IEnumVARIANT = new Guid("00020404-0000-0000-C000-000000000046");
        static readonly int VariantSize = 8 + 2 * IntPtr.Size;

        [UnmanagedFunctionPointer(CallingConvention.StdCall)]
        delegate int NextMethod(IntPtr self, int count, IntPtr variants, IntPtr fetched);
        [UnmanagedFunctionPointer(CallingConvention.StdCall)]
        delegate int ResetMethod(IntPtr self);

        readonly object[] items;
        int position;

        // Vtable order: Next, Skip, Reset, Clone; the custom marshaler calls Next and Reset.
        public EnumVariant(object[] items)
            : base(IEnumVARIANT)
        {
            this.items = items;
            Build((NextMethod)Next, (NotImplementedMethod)NotImplemented, (ResetMethod)Reset, (NotImplementedMethod)NotImplemented);
        }

        int Next(IntPtr self, int count, IntPtr variants, IntPtr fetched)
        {
            int n = 0;
            for (; n < count && position < items.Length; n++, position++)
            {
                Marshal.GetNativeVariantForObject(items[position], variants + n * VariantSize);
            }
            if (fetched != IntPtr.Zero) Marshal.WriteInt32(fetched, n);
            return n == count ? S_OK : S_FALSE;
        }

        int Reset(IntPtr self)
        {
            position = 0;
            return S_OK;
        }
    }
}
