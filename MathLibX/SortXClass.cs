/*
 * Wraps a COM class whose sort routines run in an external component. Creating it with new asks
 * COM for the object by the class ID in the Guid attribute, and each extern method is forwarded to
 * it. Column sorts take a reference to the data plus row count, column count and sort column, and
 * return an int. Vector sorts take the data and a length and return a VARIANT.
 */
namespace MathLibX
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None generates no class interface, so calls go through the listed
    /// interfaces. ComSourceInterfaces names __SortX as the event source, written as a
    /// null-separated list ending in a double null.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FControl), ComSourceInterfaces("MathLibX.__SortX\0\0"), Guid("C9A52EC5-FF62-11D3-888F-60B657C10000"), ClassInterface(ClassInterfaceType.None), ComImport]
    public class SortXClass : _SortX, SortX, __SortX_Event
    {
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int ColumnSort_Double([In, Out] ref double Data, [In] int numrows, [In] int numcol, [In] int SortCol);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030006)]
        public virtual extern int ColumnSort_Single([In, Out] ref float Data, [In] int numrows, [In] int numcol, [In] int SortCol);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030008)]
        public virtual extern int ColumnSort_Long([In, Out] ref int Data, [In] int numrows, [In] int numcol, [In] int SortCol);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030009)]
        public virtual extern int ColumnSort_Integer([In, Out] ref short Data, [In] int numrows, [In] int numcol, [In] int SortCol);
        [DispId(0x6003000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object VectorSort_Double([In, Out] ref double Data, [In] int num);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000e)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object VectorSort_Single([In, Out] ref float Datad, [In] int num);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030010)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object VectorSort_Long([In, Out] ref int Data, [In] int num);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030011)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object VectorSort_Integer([In, Out] ref short Data, [In] int num);
    }
}
