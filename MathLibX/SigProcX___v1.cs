/*
 * Declares a COM interface with the same members, signatures and DispIds as SigProcX___v0 but its
 * own interface ID, so an object is reached through whichever of these IDs it exposes. The runtime
 * routes each call to the external component. Parameters marked In and Out let the component both
 * read inputs and write results back.
 */
namespace MathLibX
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// This Guid tells this interface apart from SigProcX___v0 and SigProcX___v2 and must match the
    /// ID the component exposes for the cast to succeed.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden), Guid("80CA6F2A-7C77-11D5-889C-DC5D28A3A371")]
    public interface SigProcX___v1
    {
        [DispId(0x68030006)]
        bool is_c_code { [param: In] set; }
        [DispId(0x68030005)]
        int Low_pass_kernal { get; [param: In] set; }
        [DispId(0x68030004)]
        int High_pass_kernal { get; [param: In] set; }
        [DispId(0x60030007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Data([In, Out] ref double x, [In, Out] ref double lowpass, [In, Out] ref double midpass, [In, Out] ref double highpass);
        [DispId(0x60030008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double interpolate([In] int numpoints, [In, Out] ref double x, [In, Out] ref double y, [In, Out] ref double xwant);
        [DispId(0x68030003)]
        bool Init_Filter { get; [param: In] set; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000e)]
        int alpha_beta([In, Out] ref double x, [In, Out] ref double alpha, [In, Out] ref double beta);
        [DispId(0x68030002)]
        double Alpha_Gain { get; [param: In] set; }
        [DispId(0x68030001)]
        double Beta_Gain { get; [param: In] set; }
        [DispId(0x68030000)]
        string Password { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr), In] set; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000f)]
        double Spline_interpolate([In, Out] ref bool initialize, [In] int numpoints, [In, Out] ref double x, [In, Out] ref double y, [In, Out] ref double xwant);
        [DispId(0x60030010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IIR_Filter([In, Out] ref bool init, [In, Out] ref double x, [In, Out] ref double frequency_cutoff, [In, Out] ref double frequency_sample, [In, Out] ref double lowpass, [In, Out] ref double highpass);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030011)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object FIR_Filter([In, Out] ref bool init, [In, Out] ref double x, [In, Out] ref int num_filter_weights, [In, Out] ref double filter_weights, [In, Out] ref double filter_data);
    }
}
