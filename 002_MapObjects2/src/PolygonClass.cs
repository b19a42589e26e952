/*
 * Exposes a polygon from the MapObjects2 COM library to .NET code, with no managed logic of its
 * own: every member is extern, and each call goes to the native object. Centroid, Extent,
 * IsPointIn, DistanceTo and GetCrossings measure the polygon against points or other shapes.
 * Offset takes x and y deltas and returns nothing. Union, Xor, Difference, Intersect and Buffer
 * each return a new shape built from this polygon.
 */
namespace MapObjects2
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport and the Guid identify the native class to create, FCanCreate permits creating it
    /// with new, and ClassInterfaceType.None means callers reach members through IMoPolygon or
    /// Polygon; "_Parts" is recorded as the default member for late-bound callers.
    /// </summary>
    [ComImport, DefaultMember("_Parts"), ClassInterface(ClassInterfaceType.None), Guid("9BD6A662-CE75-11D1-AF04-204C4F4F5020"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class PolygonClass : IMoPolygon, Polygon
    {
        /// <summary>
        /// Both read-only properties return COM interface pointers, which the runtime wraps as
        /// Point and Rectangle objects.
        /// </summary>
        [DispId(3)]
        public virtual extern Point Centroid { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(4)]
        public virtual extern Rectangle Extent { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        public extern virtual bool IsPointIn([MarshalAs(UnmanagedType.Interface)] Point Point);
        /// <summary>
        /// The other shape is marshaled as IDispatch, so any automation object compiles here and
        /// only the native side checks its type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual Points GetCrossings([MarshalAs(UnmanagedType.IDispatch)] object shape);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        public extern virtual void Offset(double deltaX, double deltaY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        public extern virtual double DistanceTo([MarshalAs(UnmanagedType.IDispatch)] object shape);
        /// <summary>
        /// Union, Xor, Difference and Intersect share one signature: the other shape goes as
        /// IDispatch, the optional Extent as a VARIANT, and the result comes back as an untyped
        /// object the caller must cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(13)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        /// <summary>
        /// Buffer takes a distance and no second shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object Buffer(double distance, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        /// <summary>
        /// Intersect uses DispId 14, between Difference's 12 and Buffer's 15; late-bound calls
        /// match on this number, not on source order.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(14)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
    }
}
