namespace MathLibX
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The default interface of SortXClass. The type library is not at hand, so this GUID was
    /// made here and is not the one the registered control carries.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("5EF59A27-530D-4D17-BC0A-31B690593299"), ComImport]
    public interface _SortX
    {
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ColumnSort_Double([In, Out] ref double Data, [In] int numrows, [In] int numcol, [In] int SortCol);
        [DispId(0x60030006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ColumnSort_Single([In, Out] ref float Data, [In] int numrows, [In] int numcol, [In] int SortCol);
        [DispId(0x60030008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ColumnSort_Long([In, Out] ref int Data, [In] int numrows, [In] int numcol, [In] int SortCol);
        [DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ColumnSort_Integer([In, Out] ref short Data, [In] int numrows, [In] int numcol, [In] int SortCol);
        [DispId(0x6003000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object VectorSort_Double([In, Out] ref double Data, [In] int num);
        [DispId(0x6003000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object VectorSort_Single([In, Out] ref float Datad, [In] int num);
        [DispId(0x60030010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object VectorSort_Long([In, Out] ref int Data, [In] int num);
        [DispId(0x60030011), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object VectorSort_Integer([In, Out] ref short Data, [In] int num);
    }

    /// <summary>
    /// The coclass interface: it shares the GUID of _SortX, and new SortX() makes a SortXClass.
    /// </summary>
    [ComImport, Guid("5EF59A27-530D-4D17-BC0A-31B690593299"), CoClass(typeof(SortXClass))]
    public interface SortX : _SortX
    {
    }

    /// <summary>
    /// The event interface of the source interface that SortXClass names. The control raises no
    /// events, so it has no members.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __SortX_Event
    {
    }
}
