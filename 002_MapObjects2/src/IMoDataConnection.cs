/*
 * Declares the dispatch interface of a COM data connection, which callers reach only through
 * IDispatch by DispId. The string Database property crosses as a BSTR. The find and add methods
 * return either typed interfaces or bare IDispatch objects that the caller must cast before use.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MapObjects2
{
    [Guid("9BD6A64E-CE75-11D1-AF04-204C4F4F5020")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [DefaultMember("_Database")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport]
    public interface IMoDataConnection
    {
        [DispId(1)]
        string Database { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.BStr)] set; }
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        bool Connect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        void Disconnect();
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        GeoDataset FindGeoDataset([MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// HasZ and HasMeasure are optional VARIANTs, so callers may leave them out. The name,
        /// shape type and table description are required positional arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(14)]
        [return: MarshalAs(UnmanagedType.Interface)]
        GeoDataset AddGeoDataset([MarshalAs(UnmanagedType.BStr)] string Name, ShapeTypeConstants shapeType, [MarshalAs(UnmanagedType.Interface)] TableDesc TableDesc, [MarshalAs(UnmanagedType.Struct), Optional] object HasZ, [MarshalAs(UnmanagedType.Struct), Optional] object HasMeasure);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        bool DeleteGeoDataset([MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Returns an untyped IDispatch object rather than a declared interface, unlike
        /// FindGeoDataset, so the result must be cast or used late-bound before its members can be
        /// reached.
        /// </summary>
        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object FindCoordinateSystem([MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        void ClearConnectError();
        /// <summary>
        /// Like FindCoordinateSystem, this returns its result as a plain IDispatch object, and that
        /// result needs a cast.
        /// </summary>
        [DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object FindArcInfoCoordinateSystem([MarshalAs(UnmanagedType.BStr)] string Name);
    }
}
