/*
 * Declares a dual COM interface with one component-implemented call taking a password, a string
 * passed by reference so its contents can be replaced, and a ref bool flag.
 */
namespace MathLibX
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;

    [Guid("613897E1-783B-11D5-889C-D0581BF6A371"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport]
    public interface _EncryptX
    {
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool encrypt([In, MarshalAs(UnmanagedType.BStr)] string Password, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string stringdata, [In, Out] ref bool forward);
    }
}
