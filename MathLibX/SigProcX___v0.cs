/*
 * Declares a COM interface whose members all run inside an external component, with the runtime's
 * COM interop layer forwarding each call. Scalar counts go in by value. Most numeric arguments go
 * by reference with In and Out, so the component can read them and write results back into the
 * caller's variables. The gain, kernel and filter properties are state held on the COM object
 * between calls.
 */
namespace MathLibX
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid is the interface ID the runtime requests from the COM object when casting to this
    /// type. Changing it means a different interface is asked for.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden), Guid("613897D9-783B-11D5-889C-D0581BF6A371")]
    public interface SigProcX___v0
    {
        [DispId(0x68030006)]
        bool is_c_code { [param: In] set; }
        [DispId(0x68030005)]
        int Low_pass_kernal { get; [param: In] set; }
        [DispId(0x68030004)]
        int High_pass_kernal { get; [param: In] set; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030007)]
        int Data([In, Out] ref double x, [In, Out] ref double lowpass, [In, Out] ref double midpass, [In, Out] ref double highpass);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030008)]
        double interpolate([In] int numpoints, [In, Out] ref double x, [In, Out] ref double y, [In, Out] ref double xwant);
        [DispId(0x68030003)]
        bool Init_Filter { get; [param: In] set; }
        [DispId(0x6003000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int alpha_beta([In, Out] ref double x, [In, Out] ref double alpha, [In, Out] ref double beta);
        [DispId(0x68030002)]
        double Alpha_Gain { get; [param: In] set; }
        [DispId(0x68030001)]
        double Beta_Gain { get; [param: In] set; }
        [DispId(0x68030000)]
        string Password { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr), In] set; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000f)]
        double Spline_interpolate([In, Out] ref bool initialize, [In] int numpoints, [In, Out] ref double x, [In, Out] ref double y, [In, Out] ref double xwant);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030010)]
        int IIR_Filter([In, Out] ref bool init, [In, Out] ref double x, [In, Out] ref double frequency_cutoff, [In, Out] ref double frequency_sample, [In, Out] ref double lowpass, [In, Out] ref double highpass);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030011)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object FIR_Filter([In, Out] ref bool init, [In, Out] ref double x, [In, Out] ref int num_filter_weights, [In, Out] ref double filter_weights, [In, Out] ref double filter_data);
    }
}
