/*
 * Declares late-bound COM dispatch interfaces for a layer collection, lines, map layers, part
 * collections, a place-name locator and points. Every call goes through IDispatch::Invoke, and the
 * DispId on each member selects the operation, so member order here does not matter but each
 * number must match the type library. Arguments and results cross as BSTR strings, VARIANTs
 * (object marked Struct), bare IDispatch objects or typed interface pointers, as each MarshalAs
 * states. The interfaces hold no shared managed state. Objects from one are passed into another,
 * for example a points object handed to IMoParts.Add.
 */
namespace MapObjects2
{
	using System;
	using System.Security;
	using System.Reflection;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	/// Layer collection with a visible Item at DispId 2 and a hidden _Item at DispId 0. DispId 0 is
	/// the dispatch value slot, so late-bound clients that call the default member reach _Item.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[Guid("9BD6A652-CE75-11D1-AF04-204C4F4F5020")]
	[DefaultMember("_Item")]
	[ComImport]
	public interface IMoLayers
	{
		/// <summary>
		/// The index crosses as a VARIANT, so the callee sees the boxed type of the argument (a
		/// short versus a string, for example). The result is a bare IDispatch object that the
		/// caller must cast.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Item([MarshalAs(UnmanagedType.Struct)] object index);
		/// <summary>
		/// The layer goes in as IDispatch, and the bool result crosses as a VARIANT_BOOL. That
		/// result is the only success signal this declaration exposes.
		/// </summary>
		[DispId(3)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		bool Add([MarshalAs(UnmanagedType.IDispatch)] object layer);
		/// <summary>
		/// Indices on this interface are 16-bit, so no position outside -32768 to 32767 can be
		/// passed from managed code.
		/// </summary>
		[DispId(4)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Remove(short index);
		[DispId(5)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Clear();
		/// <summary>
		/// Takes two short positions in one call, whereas MoveToTop and MoveToBottom take a single
		/// position.
		/// </summary>
		[DispId(6)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void MoveTo(short fromIndex, short toIndex);
		[DispId(7)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void MoveToTop(short index);
		[DispId(8)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void MoveToBottom(short index);
		/// <summary>
		/// Takes the same VARIANT index as Item. FHidden only hides it from browsing tools; it
		/// stays callable.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(0)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object _Item([MarshalAs(UnmanagedType.Struct)] object Item);
	}

	/// <summary>
	/// Line geometry at DispIds 6 to 21. The set operations return untyped IDispatch objects, so
	/// callers must test the concrete shape type before casting.
	/// </summary>
	[Guid("9BD6A663-CE75-11D1-AF04-204C4F4F5020")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[DefaultMember("_Parts")]
	[ComImport]
	public interface IMoLine
	{
		[DispId(6)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Offset(double deltaX, double deltaY);
		/// <summary>
		/// Accepts any IDispatch shape and returns a double computed by the COM object.
		/// </summary>
		[DispId(7)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		double DistanceTo([MarshalAs(UnmanagedType.IDispatch)] object shape);
		[DispId(8)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Points GetCrossings([MarshalAs(UnmanagedType.IDispatch)] object shape);
		/// <summary>
		/// Returns typed Points as an interface pointer, unlike the set operations below, which
		/// return plain objects.
		/// </summary>
		[DispId(9)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Points ReturnPointEvents(double Measure);
		/// <summary>
		/// Takes a start and an end measure as doubles and returns a typed Line.
		/// </summary>
		[DispId(10)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Line ReturnLineEvent(double start, double end);
		/// <summary>
		/// A Point goes in as an interface pointer and a single double comes back.
		/// </summary>
		[DispId(11)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		double ReturnMeasure([MarshalAs(UnmanagedType.Interface)] Point location);
		/// <summary>
		/// This method and the four measure methods after it all return void, so any change they
		/// make is seen only by reading the line again through other calls.
		/// </summary>
		[DispId(12)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void UpdateMeasures();
		[DispId(13)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void SetMeasures(double start, double end);
		[DispId(14)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void SetMeasuresAsLength();
		[DispId(15)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void OffsetMeasures(double Offset);
		[DispId(16)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void MultiplyMeasures(double factor);
		/// <summary>
		/// The same method names carry different numbers on different interfaces. Union is 17 here
		/// but 9 on IMoPoint, so a member copied between the two needs its DispId changed as well.
		/// </summary>
		[DispId(17)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherLine, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
		/// <summary>
		/// Extent is optional and, like the other shape argument, crosses as a VARIANT.
		/// </summary>
		[DispId(18)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
		[DispId(19)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
		[DispId(20)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
		/// <summary>
		/// Takes a double distance in place of a second shape, but keeps the optional Extent
		/// VARIANT and the IDispatch result.
		/// </summary>
		[DispId(21)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Buffer(double distance, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
	}

	/// <summary>
	/// Map layer with properties at DispIds 1 to 6 and methods from 22 upward. Each number must
	/// match the type library, gaps included.
	/// </summary>
	[Guid("9BD6A655-CE75-11D1-AF04-204C4F4F5020")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[ComImport]
	public interface IMoMapLayer
	{
		/// <summary>
		/// Both the getter and the setter cross as typed interface pointers.
		/// </summary>
		[DispId(1)]
		GeoDataset GeoDataset { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
		[DispId(2)]
		Symbol Symbol { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
		/// <summary>
		/// Records has only a getter, so the record set cannot be replaced through this interface.
		/// </summary>
		[DispId(3)]
		Recordset Records { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
		/// <summary>
		/// Renderer travels as a VARIANT in both directions, so any object can be assigned here
		/// without a typed interface.
		/// </summary>
		[DispId(4)]
		object Renderer { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Struct)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Struct)] set; }
		/// <summary>
		/// A plain bool, marshalled as VARIANT_BOOL over IDispatch.
		/// </summary>
		[DispId(5)]
		bool Visible { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		[DispId(6)]
		Rectangle Extent { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
		/// <summary>
		/// The expression is passed as a BSTR and interpreted by the COM object. The matches come
		/// back as a Recordset.
		/// </summary>
		[DispId(22)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Recordset SearchExpression([MarshalAs(UnmanagedType.BStr)] string expression);
		/// <summary>
		/// Takes two BSTR field names around a Table pointer, then an optional CheckFields VARIANT,
		/// and returns a bool.
		/// </summary>
		[DispId(23)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		bool AddRelate([MarshalAs(UnmanagedType.BStr)] string toField, [MarshalAs(UnmanagedType.Interface)] Table Table, [MarshalAs(UnmanagedType.BStr)] string fromField, [Optional, MarshalAs(UnmanagedType.Struct)] object CheckFields);
		[DispId(24)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void RemoveRelates();
		/// <summary>
		/// This method and SearchShape both take a shape as IDispatch plus a BSTR expression and
		/// return a Recordset. They differ only in the middle argument: a double distance here, a
		/// SearchMethodConstants value there.
		/// </summary>
		[DispId(25)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Recordset SearchByDistance([MarshalAs(UnmanagedType.IDispatch)] object shape, double distance, [MarshalAs(UnmanagedType.BStr)] string expression);
		[DispId(26)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Recordset SearchShape([MarshalAs(UnmanagedType.IDispatch)] object shape, SearchMethodConstants searchMethod, [MarshalAs(UnmanagedType.BStr)] string expression);
		/// <summary>
		/// Takes only the force flag, while IMoPlaceLocator.BuildIndex also takes a field name.
		/// Both return bool.
		/// </summary>
		[DispId(27)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		bool BuildIndex(bool force);
	}

	/// <summary>
	/// Collection of point sets with the same Item and _Item pairing as IMoLayers, here at DispIds
	/// 6 and 0.
	/// </summary>
	[DefaultMember("_Item")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[Guid("9BD6A696-CE75-11D1-AF04-204C4F4F5020")]
	[ComImport]
	public interface IMoParts
	{
		/// <summary>
		/// Add, Set and Insert all take the point set as IDispatch. Set and Insert also take a
		/// short position; Add takes none.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Add([MarshalAs(UnmanagedType.IDispatch)] object Points);
		[DispId(3)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Set(short index, [MarshalAs(UnmanagedType.IDispatch)] object Points);
		/// <summary>
		/// The position is a 16-bit short, the same as on IMoLayers.Remove.
		/// </summary>
		[DispId(4)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Remove(short index);
		[DispId(5)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Insert(short index, [MarshalAs(UnmanagedType.IDispatch)] object Points);
		/// <summary>
		/// Returns an IDispatch object for a VARIANT index, the same signature as the hidden _Item
		/// below.
		/// </summary>
		[DispId(6)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Item([MarshalAs(UnmanagedType.Struct)] object Item);
		[DispId(0)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object _Item([MarshalAs(UnmanagedType.Struct)] object Item);
	}

	/// <summary>
	/// Place-name lookup over BSTR strings, with one index-building method and three queries.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[Guid("9BD6A694-CE75-11D1-AF04-204C4F4F5020")]
	[ComImport]
	public interface IMoPlaceLocator
	{
		[DispId(3)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		bool BuildIndex([MarshalAs(UnmanagedType.BStr)] string Field, bool force);
		/// <summary>
		/// Returns typed Points, while the two Find methods below return Strings.
		/// </summary>
		[DispId(4)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Points Locate([MarshalAs(UnmanagedType.BStr)] string placeName);
		[DispId(5)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Strings FindApproximateMatches([MarshalAs(UnmanagedType.BStr)] string placeName);
		[DispId(6)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Strings FindAllPlaceNames([MarshalAs(UnmanagedType.BStr)] string prefix);
	}

	/// <summary>
	/// The methods here start at DispId 6, the same as on the line interface. Equal numbers on different
	/// interfaces are separate entries and must not be merged.
	/// </summary>
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[Guid("9BD6A65B-CE75-11D1-AF04-204C4F4F5020")]
	[ComImport]
	public interface IMoPoint
	{
		/// <summary>
		/// X and Y are read-write doubles at DispIds 1 and 2. Each accessor is a separate dispatch
		/// call, so setting both takes two Invoke round trips.
		/// </summary>
		[DispId(1)]
		double X { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		[DispId(2)]
		double Y { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		[DispId(6)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		double DistanceTo([MarshalAs(UnmanagedType.IDispatch)] object shape);
		/// <summary>
		/// Both segment ends must be typed Point interface pointers, not the arbitrary IDispatch
		/// shape that DistanceTo accepts.
		/// </summary>
		[DispId(7)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		double DistanceToSegment([MarshalAs(UnmanagedType.Interface)] Point point1, [MarshalAs(UnmanagedType.Interface)] Point point2);
		[DispId(8)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Points GetCrossings([MarshalAs(UnmanagedType.IDispatch)] object shape);
		/// <summary>
		/// The set operations run from DispId 9 to 13 here, eight lower than on IMoLine, and each
		/// returns an untyped IDispatch result.
		/// </summary>
		[DispId(9)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
		[DispId(10)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
		[DispId(11)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
		[DispId(12)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
		/// <summary>
		/// Buffer ends the interface at DispId 13. A new member needs the number the type library
		/// assigns, not simply the next free one.
		/// </summary>
		[DispId(13)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object Buffer(double distance, [Optional, MarshalAs(UnmanagedType.Struct)] object Extent);
	}
}
