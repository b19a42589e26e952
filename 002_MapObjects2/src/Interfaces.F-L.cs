/*
 * Declares COM dispatch interfaces for collections, coordinate systems, transformations, a
 * geocoder and renderers. Each is bound to its COM type by its Guid and called through IDispatch
 * by DispId. Indexed properties appear as SpecialName get_/set_ pairs that share one DispId. The
 * collections expose a hidden DispId 0 member that acts as their default for late-bound indexing.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MapObjects2
{
    /// <summary>
    /// DefaultMember names _Item, so languages that use default members can index a Fields object
    /// directly through the hidden DispId 0 method.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [DefaultMember("_Item")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("9BD6A65D-CE75-11D1-AF04-204C4F4F5020")]
    [ComImport]
    public interface IMoFields
    {
        /// <summary>
        /// Item and _Item take the key as a VARIANT, so the COM object decides which key types it
        /// accepts. Both return the typed Field interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Field Item([MarshalAs(UnmanagedType.Struct)] object Item);
        /// <summary>
        /// DispId 0 is the IDispatch default-value member. FHidden keeps it out of browsing tools,
        /// while late-bound callers can still reach it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Field _Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }
}
namespace MapObjects2
{
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("F9C06026-DA8D-11D1-AF16-006097DA3688")]
    [ComImport]
    public interface IMoGeoCoordSys
    {
        /// <summary>
        /// Takes the source coordinate system and shape as untyped IDispatch objects plus two
        /// optional VARIANTs, and returns its result untyped, so callers cast it.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Transform([MarshalAs(UnmanagedType.IDispatch)] object FromCoordSys, [MarshalAs(UnmanagedType.IDispatch)] object FromShape, [MarshalAs(UnmanagedType.Struct), Optional] object DensificationTolerance, [MarshalAs(UnmanagedType.Struct), Optional] object GeoTransformation);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        void Export([MarshalAs(UnmanagedType.BStr)] string OutName);
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReturnDescription();
    }
}
namespace MapObjects2
{
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [DefaultMember("_Item")]
    [Guid("9BD6A64C-CE75-11D1-AF04-204C4F4F5020")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport]
    public interface IMoGeoDatasets
    {
        /// <summary>
        /// Unlike IMoFields, items come back as untyped IDispatch objects, so callers must cast
        /// each entry to the type they expect.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([MarshalAs(UnmanagedType.Struct)] object Item);
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object _Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }
}
namespace MapObjects2
{
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("9BD6A67F-CE75-11D1-AF04-204C4F4F5020")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IMoGeoEvent
    {
        /// <summary>
        /// MoveTo (DispId 7) and Move (DispId 8) have identical signatures. Swapping their DispIds
        /// would silently call the other operation instead of failing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        void MoveTo(double X, double Y);
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Move(double X, double Y);
    }
}
namespace MapObjects2
{
    [Guid("F9C06035-DA8D-11D1-AF16-006097DA3688")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IMoGeoTransformation
    {
        /// <summary>
        /// SetParameter and GetParameter are keyed by ParameterTypeConstants. The enum crosses as a
        /// plain integer, so its values must match the COM type library.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        void SetParameter(ParameterTypeConstants ParameterType, double ParameterValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        double GetParameter(ParameterTypeConstants ParameterType);
    }
}
namespace MapObjects2
{
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("2637C6F5-0472-11D2-909C-00600826393D")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IMoGeocoder
    {
        /// <summary>
        /// get_MatchVariable has no setter here, unlike the field-mapping properties below that
        /// pair get_ and set_ on one DispId.
        /// </summary>
        [SpecialName]
        [DispId(25)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_MatchVariable(short index);
        /// <summary>
        /// String-keyed indexed property whose getter and setter share DispId 26. Both the key and
        /// the value cross as BSTRs.
        /// </summary>
        [SpecialName]
        [DispId(26)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        string get_MatchVariableField([MarshalAs(UnmanagedType.BStr)] string variable);
        [DispId(26)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void set_MatchVariableField([MarshalAs(UnmanagedType.BStr)] string variable, [MarshalAs(UnmanagedType.BStr)] string value);
        /// <summary>
        /// LocateCandidate returns a typed AddressLocation for a short index, so unlike most
        /// results here it needs no cast.
        /// </summary>
        [DispId(16)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        AddressLocation LocateCandidate(short index);
        [DispId(27)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_IntersectionMatchVariable(short index);
        /// <summary>
        /// This property takes two keys, a variable name and a LinkGroupConstants value. Its setter
        /// passes the new value as a third argument, all under DispId 28.
        /// </summary>
        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(28)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_MatchVariableIntersectionLink([MarshalAs(UnmanagedType.BStr)] string variable, LinkGroupConstants linkGroup);
        [SpecialName]
        [DispId(28)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void set_MatchVariableIntersectionLink([MarshalAs(UnmanagedType.BStr)] string variable, LinkGroupConstants linkGroup, [MarshalAs(UnmanagedType.BStr)] string value);
        /// <summary>
        /// A separate string-keyed property on DispId 29, distinct from the DispId 26 one above
        /// despite having the same key and value types.
        /// </summary>
        [DispId(29)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        string get_BatchMatchVariableField([MarshalAs(UnmanagedType.BStr)] string variable);
        [SpecialName]
        [DispId(29)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void set_BatchMatchVariableField([MarshalAs(UnmanagedType.BStr)] string variable, [MarshalAs(UnmanagedType.BStr)] string value);
        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Strings ListIndices();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(18)]
        IndexStatusConstants IndexStatus();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(19)]
        bool EraseIndices();
        /// <summary>
        /// Takes a primary field name, a secondary field name and an IndexTypeConstants value, and
        /// returns a bool.
        /// </summary>
        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool AddIndex([MarshalAs(UnmanagedType.BStr)] string FieldName, [MarshalAs(UnmanagedType.BStr)] string secondaryFieldName, IndexTypeConstants indexType);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(21)]
        bool BuildIndices(bool force);
        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        GeocodeSuccessConstants GenerateCandidates();
        /// <summary>
        /// Arguments go positionally through IDispatch, so this order must stay: source table,
        /// address field, data connection, output table name, then output fields. The result is an
        /// int.
        /// </summary>
        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int BatchMatch([MarshalAs(UnmanagedType.Interface)] Table addressTable, [MarshalAs(UnmanagedType.BStr)] string addressField, [MarshalAs(UnmanagedType.Interface)] DataConnection DataConnection, [MarshalAs(UnmanagedType.BStr)] string outputTableName, [MarshalAs(UnmanagedType.Interface)] Strings outputFields);
    }
}
namespace MapObjects2
{
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("83259D40-4A42-11D2-AF7A-006097DA3688")]
    [ComImport]
    public interface IMoGroupRenderer
    {
        /// <summary>
        /// Add takes any renderer as an untyped IDispatch object and returns a short. Remove takes
        /// a short index.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        short Add([MarshalAs(UnmanagedType.IDispatch)] object Renderer);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Remove(short index);
    }
}
namespace MapObjects2
{
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("83259D44-4A42-11D2-AF7A-006097DA3688")]
    [ComImport]
    public interface IMoLabelPlacer
    {
        /// <summary>
        /// Declared with the same name, DispId and types as the Value property of IMoEventRenderer.
        /// </summary>
        [SpecialName]
        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_Value(short index);
        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        void set_Value(short index, [MarshalAs(UnmanagedType.BStr)] string value);
    }
}
