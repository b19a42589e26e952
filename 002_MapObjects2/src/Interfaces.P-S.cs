/*
 * Declares late-bound COM interfaces for geometry, coordinate-system, recordset and
 * address-standardizing objects, so managed code can drive an unmanaged library through
 * runtime-callable wrappers. Each interface is marked InterfaceIsIDispatch, so the runtime turns
 * every member call into IDispatch::Invoke with the DispId shown. That makes the DispId values the
 * contract with the server, and declaration order does not matter. Shape arguments typed object
 * are sent as IDispatch pointers, optional arguments as VARIANTs, and strings as BSTRs. Results
 * come back as interface pointers wrapped in managed wrappers.
 */
namespace MapObjects2
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid must match the server's dispinterface IID, or casting a COM object to this type
    /// fails. DefaultMember names _Item, the hidden DispId 0 member below, so languages that honour
    /// default members can index the collection directly.
    /// </summary>
    [ComImport, DefaultMember("_Item"), Guid("9BD6A665-CE75-11D1-AF04-204C4F4F5020"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMoPoints
    {
        /// <summary>
        /// The index is marshaled as a VARIANT rather than an int, so what kinds of key the server
        /// accepts is up to the server. The returned interface pointer is wrapped as a managed
        /// Point.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Point Item([MarshalAs(UnmanagedType.Struct)] object Item);
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Add([MarshalAs(UnmanagedType.Interface)] Point Point);
        /// <summary>
        /// Unlike Item, the positional editing methods Set, Remove and Insert take a plain 32-bit
        /// int index. Callers must convert keys themselves when mixing these with Item.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Set(int index, [MarshalAs(UnmanagedType.Interface)] Point Point);
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Remove(int index);
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Insert(int index, [MarshalAs(UnmanagedType.Interface)] Point Point);
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Reverse();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        void Offset(double deltaX, double deltaY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        double DistanceTo([MarshalAs(UnmanagedType.IDispatch)] object shape);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Points GetCrossings([MarshalAs(UnmanagedType.IDispatch)] object shape);
        /// <summary>
        /// The set operations return a bare IDispatch object because the result type is not fixed
        /// by the signature. Callers must cast it to whichever interface they expect. Extent is an
        /// optional VARIANT that callers may leave out.
        /// </summary>
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        [DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Buffer(double distance, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        /// <summary>
        /// DispId 0 is DISPID_VALUE, the default member, and FHidden keeps it out of browsers. Its
        /// signature mirrors Item at DispId 4, so both are reached the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Point _Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }

    /// <summary>
    /// The same operation names carry different DispIds here than on IMoPoints; Union, for example,
    /// is 11 here and 13 there. DispIds therefore cannot be copied between these interfaces when
    /// adding or changing members.
    /// </summary>
    [ComImport, Guid("9BD6A661-CE75-11D1-AF04-204C4F4F5020"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), DefaultMember("_Parts")]
    public interface IMoPolygon
    {
        /// <summary>
        /// Centroid and Extent declare only a getter, so assigning them does not compile. Reads are
        /// issued as property-get invocations on DispIds 3 and 4.
        /// </summary>
        [DispId(3)]
        Point Centroid { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(4)]
        Rectangle Extent { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        bool IsPointIn([MarshalAs(UnmanagedType.Interface)] Point Point);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
        void Offset(double deltaX, double deltaY);
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        double DistanceTo([MarshalAs(UnmanagedType.IDispatch)] object shape);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Points GetCrossings([MarshalAs(UnmanagedType.IDispatch)] object shape);
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Buffer(double distance, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
    }

    /// <summary>
    /// Exposes parameter access, shape transformation between coordinate systems, export to a named
    /// output and a text description. All of it goes through IDispatch on DispIds 7 to 11.
    /// </summary>
    [ComImport, Guid("F9C06023-DA8D-11D1-AF16-006097DA3688"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IMoProjCoordSys
    {
        /// <summary>
        /// The ParameterTypeConstants argument crosses as its underlying integer value.
        /// SetParameter and GetParameter are meant to be used with the same constant to write and
        /// read one parameter.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        void SetParameter(ParameterTypeConstants ParameterType, double ParameterValue);
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        double GetParameter(ParameterTypeConstants ParameterType);
        /// <summary>
        /// FromCoordSys and FromShape are required IDispatch objects. DensificationTolerance and
        /// GeoTransformation are optional VARIANTs, so a caller can pass just the first two. The
        /// transformed shape comes back untyped and must be cast.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Transform([MarshalAs(UnmanagedType.IDispatch)] object FromCoordSys, [MarshalAs(UnmanagedType.IDispatch)] object FromShape, [MarshalAs(UnmanagedType.Struct), Optional] object DensificationTolerance, [Optional, MarshalAs(UnmanagedType.Struct)] object GeoTransformation);
        /// <summary>
        /// OutName is marshaled as a BSTR, so a managed null arrives as a null BSTR rather than an
        /// empty string.
        /// </summary>
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Export([MarshalAs(UnmanagedType.BStr)] string OutName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReturnDescription();
    }

    /// <summary>
    /// Exposes cursor movement, field access, editing, statistics, export and transaction control
    /// over a set of records, all dispatched by DispId. The DispIds are written partly in decimal
    /// and partly in hex, so check the numeric value when comparing or adding members.
    /// </summary>
    [ComImport, Guid("9BD6A659-CE75-11D1-AF04-204C4F4F5020"), TypeLibType(TypeLibTypeFlags.FDispatchable), DefaultMember("IMoFields"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMoRecordset
    {
        /// <summary>
        /// EOF and Count are read-only here: only property-get invocations on DispIds 1 and 2 are
        /// declared.
        /// </summary>
        [DispId(1)]
        bool EOF { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; }
        [DispId(2)]
        int Count { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; }
        [DispId(3)]
        Fields Fields { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MoveFirst();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        void MoveNext();
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MovePrevious();
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Statistics CalculateStatistics([MarshalAs(UnmanagedType.BStr)] string FieldName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        void Delete();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        void Edit();
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AddNew();
        [DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Update();
        [DispId(0x11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void CancelUpdate();
        [DispId(0x12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void StopEditing();
        /// <summary>
        /// OutCoordSys is an optional VARIANT, so Export can be called with only the output name.
        /// The returned interface pointer is wrapped as GeoDataset.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x13)]
        [return: MarshalAs(UnmanagedType.Interface)]
        GeoDataset Export([MarshalAs(UnmanagedType.BStr)] string OutName, [MarshalAs(UnmanagedType.Struct), Optional] object OutCoordSys);
        /// <summary>
        /// DispId(20) is decimal, which is 0x14. It is followed by 0x15 and 0x16, so the three
        /// transaction calls occupy consecutive ids 20, 21 and 22 despite the mixed notation.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(20)]
        void StartTransaction();
        [DispId(0x15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RollbackTransaction();
        [DispId(0x16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void CommitTransaction();
    }

    /// <summary>
    /// The six bounds and size properties have both accessors, so each can be read and written. A
    /// write becomes a property-put invocation on the same DispId as the read.
    /// </summary>
    [ComImport, Guid("9BD6A657-CE75-11D1-AF04-204C4F4F5020"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMoRectangle
    {
        [DispId(1)]
        double Left { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(2)]
        double Top { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(3)]
        double Right { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(4)]
        double Bottom { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(5)]
        double Width { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(6)]
        double Height { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Center has only a getter. Reading it returns a Point wrapper built from the interface
        /// pointer the server hands back.
        /// </summary>
        [DispId(7)]
        Point Center { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        void ScaleRectangle(double scaleFactor);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        void Offset(double deltaX, double deltaY);
        [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Inset(double deltaX, double deltaY);
        /// <summary>
        /// IsPointIn takes a strongly typed Point, while DistanceTo and the set operations accept
        /// any IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        bool IsPointIn([MarshalAs(UnmanagedType.Interface)] Point Point);
        /// <summary>
        /// Intersects (0x10) takes a typed Rectangle and returns a bool. Intersect (20) takes any
        /// IDispatch shape and returns a new object. These are separate members that are easy to
        /// confuse.
        /// </summary>
        [DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool Intersects([MarshalAs(UnmanagedType.Interface)] Rectangle Rectangle);
        [DispId(0x11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        double DistanceTo([MarshalAs(UnmanagedType.IDispatch)] object shape);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Points GetCrossings([MarshalAs(UnmanagedType.IDispatch)] object shape);
        /// <summary>
        /// On this interface the set operations run Difference, Intersect, Xor, Union in DispId
        /// order (0x13 to 0x16), which differs from the other shape interfaces.
        /// </summary>
        [DispId(0x13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [DispId(20), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x15)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [DispId(0x16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x17)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Buffer(double distance, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
    }

    /// <summary>
    /// Exposes address parsing and per-field access to the parsed result, using DispIds 6 and 8.
    /// </summary>
    [ComImport, Guid("2637C6F3-0472-11D2-909C-00600826393D"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IMoStandardizer
    {
        /// <summary>
        /// The address crosses as a BSTR, and the bool result is converted from the server's return
        /// value.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool StandardizeAddress([MarshalAs(UnmanagedType.BStr)] string address);
        /// <summary>
        /// FieldValue is a property that takes a parameter, which C# cannot declare as a named
        /// property. It is therefore exposed as SpecialName accessor methods that share DispId 8.
        /// The server tells them apart by invoke kind: property-get here, property-put below.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName, DispId(8)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_FieldValue([MarshalAs(UnmanagedType.BStr)] string FieldName);
        /// <summary>
        /// The value to store comes after the FieldName key, following the property-put convention
        /// that the assigned value is the last argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName, DispId(8)]
        void set_FieldValue([MarshalAs(UnmanagedType.BStr)] string FieldName, [MarshalAs(UnmanagedType.BStr)] string value);
    }
}
