/*
 * Declares a third COM interface matching SigProcX___v0 and SigProcX___v1 member for member,
 * including every DispId, under a separate interface ID. Every member is implemented by the
 * external component. Reference parameters carry data both into and out of each call, and the
 * properties hold gains, kernel sizes and flags on the object between calls.
 */
namespace MathLibX
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The runtime casts a COM object to this type by querying for this Guid, so it must match the
    /// ID the component exposes.
    /// </summary>
    [ComImport, Guid("9C4AC4CD-964A-11D6-889D-00062500CDD9"), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface SigProcX___v2
    {
        [DispId(0x68030006)]
        bool is_c_code { [param: In] set; }
        [DispId(0x68030005)]
        int Low_pass_kernal { get; [param: In] set; }
        [DispId(0x68030004)]
        int High_pass_kernal { get; [param: In] set; }
        [DispId(0x60030007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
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
        string Password { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000f)]
        double Spline_interpolate([In, Out] ref bool initialize, [In] int numpoints, [In, Out] ref double x, [In, Out] ref double y, [In, Out] ref double xwant);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030010)]
        int IIR_Filter([In, Out] ref bool init, [In, Out] ref double x, [In, Out] ref double frequency_cutoff, [In, Out] ref double frequency_sample, [In, Out] ref double lowpass, [In, Out] ref double highpass);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030011)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object FIR_Filter([In, Out] ref bool init, [In, Out] ref double x, [In, Out] ref int num_filter_weights, [In, Out] ref double filter_weights, [In, Out] ref double filter_data);
    }
}
