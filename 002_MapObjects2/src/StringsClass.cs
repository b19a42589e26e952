/*
 * Wraps a COM string collection. Count, Item and Find read it; Add and Clear change it; and the
 * PopulateWith methods take no strings from the caller. DefaultMember names the hidden _Item, so
 * default-member access goes to _Item rather than to Item, even though both have the same
 * signature.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Reflection;

namespace MapObjects2
{
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("9BD6A673-CE75-11D1-AF04-204C4F4F5020"), DefaultMember("_Item")]
    public class StringsClass : IMoStrings, Strings
    {
        [DispId(1)]
        public virtual extern int Count { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// The key is a VARIANT, so a number or a string can be passed without separate overloads.
        /// Which kinds the COM object accepts is decided on its side.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Item([MarshalAs(UnmanagedType.Struct)] object Item);
        /// <summary>
        /// The @ prefix lets the keyword string serve as the parameter name. The bool result is the
        /// COM object's answer to the add.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool Add([MarshalAs(UnmanagedType.BStr)] string @string);
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Clear();
        /// <summary>
        /// Find returns an int. startPos is an optional VARIANT, so omitting it sends a
        /// missing-parameter marker and the COM object picks where to begin.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int Find([MarshalAs(UnmanagedType.BStr)] string itemName, [MarshalAs(UnmanagedType.Struct), Optional] object startPos);
        /// <summary>
        /// Each PopulateWith method takes no arguments except PopulateWithParameters, which needs a
        /// projection.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void PopulateWithUnits();
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void PopulateWithSpheroids();
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void PopulateWithDatums();
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void PopulateWithMeridians();
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void PopulateWithProjections();
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void PopulateWithProjectedCoordSys();
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void PopulateWithGeographicCoordSys();
        [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void PopulateWithGeoTransformations();
        /// <summary>
        /// The projection is marshaled as its integer value; for example, moProjection_Mercator
        /// arrives as 43004.
        /// </summary>
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void PopulateWithParameters(ProjectionConstants Projection);
        /// <summary>
        /// Hidden; DispId 0 is the default member used for indexing.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string _Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }
}
