/*
 * Declares a rectangle whose edges, size, center and shape operations all live in a COM object
 * that this class forwards to. Left, Top, Right, Bottom, Width and Height are each readable and
 * writable, while Center is read-only. How setting one edge affects Width or Height is decided by
 * the COM object, not here. The set operations return untyped IDispatch objects that callers must
 * cast to the shape interface they expect.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MapObjects2
{
    /// <summary>
    /// Because the class is ComImport and FCanCreate, new RectangleClass() asks COM to create the
    /// object by this Guid rather than running a managed constructor.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("9BD6A658-CE75-11D1-AF04-204C4F4F5020"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class RectangleClass : IMoRectangle, Rectangle
    {
        /// <summary>
        /// The edges are plain doubles with no managed check on how they relate to one another or
        /// to Width and Height.
        /// </summary>
        [DispId(1)]
        public virtual extern double Left { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(2)]
        public virtual extern double Top { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(3)]
        public virtual extern double Right { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(4)]
        public virtual extern double Bottom { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(5)]
        public virtual extern double Width { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(6)]
        public virtual extern double Height { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Center is get-only and returns a Point interface pointer, so moving the rectangle goes
        /// through Offset or the edge setters instead.
        /// </summary>
        [DispId(7)]
        public virtual extern Point Center { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// ScaleRectangle takes one factor for both axes, whereas Offset and Inset take separate X
        /// and Y deltas.
        /// </summary>
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void ScaleRectangle(double scaleFactor);
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Offset(double deltaX, double deltaY);
        [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Inset(double deltaX, double deltaY);
        /// <summary>
        /// IsPointIn and Intersects take typed interface pointers. DistanceTo and GetCrossings
        /// accept any shape as an IDispatch object, so any object compiles as their argument.
        /// </summary>
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IsPointIn([MarshalAs(UnmanagedType.Interface)] Point Point);
        [DispId(16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool Intersects([MarshalAs(UnmanagedType.Interface)] Rectangle Rectangle);
        [DispId(17), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double DistanceTo([MarshalAs(UnmanagedType.IDispatch)] object shape);
        [DispId(18), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Points GetCrossings([MarshalAs(UnmanagedType.IDispatch)] object shape);
        /// <summary>
        /// Difference, Intersect, Xor and Union share one form: another shape as IDispatch plus an
        /// optional Extent VARIANT, where omitting Extent sends a missing-parameter marker. The
        /// untyped result must be cast before use.
        /// </summary>
        [DispId(19), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [DispId(20), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        [DispId(21), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [DispId(22), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        /// <summary>
        /// Buffer takes a distance instead of a second shape but uses the same optional Extent and
        /// the same untyped return.
        /// </summary>
        [DispId(23), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Buffer(double distance, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
    }
}
