/*
 * Declares a dual, dispatchable COM interface whose four transforms run in an external component.
 * Each receives its data by reference so the component can write into it, with the count passed by
 * value.
 */
namespace MathLibX
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;

    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("613897D3-783B-11D5-889C-D0581BF6A371"), ComImport]
    public interface _FFTX
    {
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int FFT([In, Out] ref double Data, [In] int number_of_data);
        [DispId(0x60030005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IFFT([In, Out] ref double Data, [In] int number_of_data);
        /// <summary>
        /// The complex forms take real and imaginary parts as two separate references that share
        /// the single number_of_data count.
        /// </summary>
        [DispId(0x6003000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CFFT([In, Out] ref double Datareal, [In, Out] ref double Dataimaginary, [In] int number_of_data);
        [DispId(0x6003000b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ICFFT([In, Out] ref double Datareal, [In, Out] ref double Dataimaginary, [In] int number_of_data);
    }
}
