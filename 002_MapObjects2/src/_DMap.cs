/*
 * Declares the managed view of a COM dispatch interface for a map control. Through it, .NET code
 * reads and sets the control's view and display settings, converts between control and map
 * coordinates, draws and tracks shapes, and refreshes, prints or exports the map. No member has a
 * managed body: the runtime forwards every call through IDispatch to the COM object, which holds
 * all the state. Calls bind by DispId rather than by position, so reordering members is harmless,
 * but changing any DispId breaks the call it names. Hidden WrapperN accessors at DispIds 136 to
 * 180 return the library's other object types.
 */
namespace MapObjects2
{
	using System;
	using System.Reflection;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	
	/// <summary>
	/// _DMap Interface
	/// </summary>
	[ComImport, Guid("9bd6a649-ce75-11d1-af04-204c4f4f5020"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), DefaultMember("_Layers")]
	public interface _DMap
	{
		/// <summary>
		/// Custom properties take DispIds 1 to 16 in declaration order, and stock properties use
		/// the standard negative IDs instead. Layers at DispId 1 and _Layers at DispId 0 share a
		/// type but are distinct dispatch members, and only _Layers is the default member.
		/// </summary>
		[DispId(1)]
		Layers Layers { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
		/// <summary>
		/// Getter and setter pass the Rectangle as an interface pointer, so a null argument reaches
		/// the control as a null interface pointer.
		/// </summary>
		[DispId(2)]
		Rectangle Extent { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
		/// <summary>
		/// Same marshaling as Extent, but DispId 3 is a separate member, so the two rectangles are
		/// read and written independently through this interface.
		/// </summary>
		[DispId(3)]
		Rectangle FullExtent { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
		/// <summary>
		/// OLE_COLOR packs colour as 0x00BBGGRR in the uint, so pure red is 0x000000FF and pure
		/// blue is 0x00FF0000. A high byte of 0x80 marks a system colour index instead of RGB.
		/// DispId -501 is the standard stock BackColor ID.
		/// </summary>
		[DispId(-501)]
		uint BackColor { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: ComAliasName("stdole.OLE_COLOR")] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: ComAliasName("stdole.OLE_COLOR")] set; }
		/// <summary>
		/// DispId -504 is the stock BorderStyle ID, and the short travels as a 16-bit VT_I2.
		/// </summary>
		[DispId(-504)]
		short BorderStyle { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		/// <summary>
		/// A C# bool crosses the dispatch boundary as a VARIANT_BOOL, where true is -1, and the
		/// runtime converts it in both directions.
		/// </summary>
		[DispId(4)]
		bool ScrollBars { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		/// <summary>
		/// A plain 32-bit VT_I4 property at DispId 5, so it needs no marshaling attribute.
		/// </summary>
		[DispId(5)]
		int SecretIdentity { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		/// <summary>
		/// The enum travels as its underlying integer, so an int cast to an undefined member still
		/// reaches the control without any check on the managed side.
		/// </summary>
		[DispId(6)]
		CancelActionConstants CancelAction { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		/// <summary>
		/// DispId 7 is distinct from Wrapper22 at 0x9c (156), although both return TrackingLayer.
		/// </summary>
		[DispId(7)]
		TrackingLayer TrackingLayer { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
		/// <summary>
		/// DispId 0 is DISPID_VALUE, and it matches DefaultMember("_Layers") on the interface.
		/// Late-bound callers that treat the map object as a value or index it therefore reach this
		/// property.
		/// </summary>
		[DispId(0)]
		Layers _Layers { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
		[DispId(8)]
		int RefreshCount { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		/// <summary>
		/// DispId -514 is the stock Enabled ID.
		/// </summary>
		[DispId(-514)]
		bool Enabled { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		/// <summary>
		/// DispId -515 is the stock ID for this member, and its value is carried in a 32-bit int.
		/// </summary>
		[DispId(-515)]
		int hWnd { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		/// <summary>
		/// DispId -520 is the stock Appearance ID.
		/// </summary>
		[DispId(-520)]
		AppearanceConstants Appearance { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		/// <summary>
		/// A double travels as VT_R8, so no precision is lost either way.
		/// </summary>
		[DispId(9)]
		double MinWidth { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		[DispId(10)]
		MousePointerConstants MousePointer { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		[DispId(11)]
		bool FullRedrawOnPan { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		/// <summary>
		/// MarshalAs(Struct) makes the value a VARIANT, so the getter can hand back any VARIANT
		/// content. An empty VARIANT arrives as null, so check the runtime type before casting.
		/// </summary>
		[DispId(12)]
		object CoordinateSystem { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Struct)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Struct)] set; }
		[DispId(13)]
		int MaxFileBuffer { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		[DispId(14)]
		WindowModeConstants WindowMode { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		[DispId(15)]
		double RotationAngle { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
		/// <summary>
		/// Also VARIANT-typed, with the same null and type checks as CoordinateSystem.
		/// </summary>
		[DispId(16)]
		object VisibleRegion { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Struct)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Struct)] set; }
		/// <summary>
		/// Methods continue the custom numbering from 17 up to 0x25 (37) without gaps, so a new
		/// member inserted among them needs an unused ID.
		/// </summary>
		[DispId(17), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Pan();
		/// <summary>
		/// Takes control-side coordinates as two VT_R4 floats and returns the map position as a
		/// Point interface. FromMapPoint at 0x19 goes in the opposite direction.
		/// </summary>
		[DispId(18), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Point ToMapPoint(float X, float Y);
		/// <summary>
		/// The shape is typed as a dispatch object rather than one geometry interface, so the
		/// signature does not restrict which shape kind is passed. nTimes is 16-bit and caps at
		/// 32767.
		/// </summary>
		[DispId(19), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void FlashShape([MarshalAs(UnmanagedType.IDispatch)] object shape, short nTimes);
		/// <summary>
		/// DispId -550 is the stock Refresh method ID.
		/// </summary>
		[DispId(-550), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Refresh();
		/// <summary>
		/// The shape goes as IDispatch and the Symbol as its own interface pointer.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(20)]
		void DrawShape([MarshalAs(UnmanagedType.IDispatch)] object shape, [MarshalAs(UnmanagedType.Interface)] Symbol Symbol);
		/// <summary>
		/// 0x15 is 21, which follows DrawShape at 20. The text is marshaled as a BSTR, and a null
		/// string becomes a null BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x15)]
		void DrawText([MarshalAs(UnmanagedType.BStr)] string text, 
			[MarshalAs(UnmanagedType.IDispatch)] object shape, 
			[MarshalAs(UnmanagedType.Interface)] TextSymbol Symbol);
		/// <summary>
		/// 22 is written in decimal, and the next two IDs, 0x17 and 0x18, are 23 and 24, so the
		/// sequence stays contiguous despite the mixed notation.
		/// </summary>
		[DispId(22), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Ellipse TrackCircle();
		[DispId(0x17), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Line TrackLine();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x18)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Rectangle TrackRectangle();
		/// <summary>
		/// Results come back through the two ref floats, passed by reference as VT_BYREF|VT_R4. C#
		/// requires both variables to be assigned before the call, even though their incoming
		/// values are simply overwritten by whatever the control returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x19)]
		void FromMapPoint([MarshalAs(UnmanagedType.Interface)] Point Point, ref float X, ref float Y);

		/// <summary>
		/// Converts a float control-side distance to a double map distance.
		/// </summary>
		[DispId(0x1a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		double ToMapDistance(float distance);

		/// <summary>
		/// The double-to-float narrowing keeps about seven significant digits, so a map distance of
		/// 12345678.9 comes back as 12345679.
		/// </summary>
		[DispId(0x1b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		float FromMapDistance(double distance);

		/// <summary>
		/// 0x1c is 28, in sequence after FromMapDistance at 0x1b (27).
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1c)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Polygon TrackPolygon();
		/// <summary>
		/// The device context handle is carried as a 32-bit int under the OLE_HANDLE alias, at 0x1d
		/// (29).
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1d)]
		void OutputMap([ComAliasName("stdole.OLE_HANDLE")] int hDC);
		/// <summary>
		/// DispId 30 is written in decimal. landscapeOrientation travels as a VARIANT_BOOL, and
		/// both strings go as BSTRs.
		/// </summary>
		[DispId(30), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void PrintMap([MarshalAs(UnmanagedType.BStr)] string docName, [MarshalAs(UnmanagedType.BStr)] string outputFile, bool landscapeOrientation);
		/// <summary>
		/// 0x1f is 31. ExportMap2 at 0x23 (35) adds an optional fourth argument, and the two remain
		/// separate dispatch members.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1f)]
		void ExportMap(ExportMapConstants exportType, [MarshalAs(UnmanagedType.BStr)] string outputFile, double scaleFactor);
		/// <summary>
		/// 0x20 is 32, and scaleFactor is the only argument.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x20)]
		void CopyMap(double scaleFactor);
		/// <summary>
		/// 0x21 is 33, and both coordinates are doubles, unlike the float control coordinates taken
		/// by ToMapPoint.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x21)]
		void CenterAt(double X, double Y);
		/// <summary>
		/// When C# omits the optional rect, it passes Type.Missing, which marshals as a
		/// missing-argument VARIANT (VT_ERROR with DISP_E_PARAMNOTFOUND). The index is 16-bit.
		/// </summary>
		[DispId(0x22), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void RefreshLayer(short index, [Optional, MarshalAs(UnmanagedType.Struct)] object rect);
		/// <summary>
		/// 0x23 is 35, and useSourceDepth is an optional VARIANT handled like rect in RefreshLayer.
		/// </summary>
		[DispId(0x23), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void ExportMap2(ExportMapConstants exportType, [MarshalAs(UnmanagedType.BStr)] string outputFile, double scaleFactor, [Optional, MarshalAs(UnmanagedType.Struct)] object useSourceDepth);

		/// <summary>
		/// 0x24 is 36. X, Y, Width and Height go as 32-bit ints, and an omitted DrawFlags arrives
		/// as a missing-argument VARIANT.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x24)]
		void OutputMap2([ComAliasName("stdole.OLE_HANDLE")] int hDC, 
			int X, 
			int Y, 
			int Width, 
			int Height, 
			[MarshalAs(UnmanagedType.Struct), Optional] object DrawFlags);

		/// <summary>
		/// 0x25 (37) ends the contiguous method run. It takes the Rectangle as a typed interface
		/// rather than RefreshLayer's VARIANT, so a value that isn't a Rectangle can't be passed.
		/// Numbering resumes at 0x26 after the Wrapper block.
		/// </summary>
		[DispId(0x25), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void RefreshRect([MarshalAs(UnmanagedType.Interface)] Rectangle rect);

		/// <summary>
		/// FHidden hides the Wrapper members from object browsers. Each Wrapper returns one of the
		/// library's object types by interface. Like the other members, they are bound by DispId, so
		/// those values must stay as they are.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x88), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		GeoDatasets Wrapper2();

		/// <summary>
		/// Each accessor follows DispId = 134 + N, so Wrapper3 sits at 0x89 (137).
		/// </summary>
		[DispId(0x89), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		DataConnection Wrapper3();

		[TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x8a)]
		[return: MarshalAs(UnmanagedType.Interface)]
		GeoDataset Wrapper4();

		[DispId(0x8b), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Layers Wrapper5();

		/// <summary>
		/// 140 in decimal equals 0x8c, so Wrapper6 keeps the 134 + N sequence.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(140), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		MapLayer Wrapper6();

		[DispId(0x8d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Rectangle Wrapper7();

		[TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x8e)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Recordset Wrapper8();

		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x8f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Point Wrapper9();

		[DispId(0x90), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Fields Wrapper10();

		[DispId(0x91), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Field Wrapper11();

		[DispId(0x92), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Polygon Wrapper12();

		[DispId(0x93), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Line Wrapper13();

		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x94), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Points Wrapper14();

		[DispId(0x95), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Symbol Wrapper15();

		/// <summary>
		/// 150 equals 0x96, which is 134 + 16.
		/// </summary>
		[DispId(150), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ValueMapRenderer Wrapper16();

		[DispId(0x97), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Strings Wrapper17();

		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x98), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Statistics Wrapper18();

		[TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x99)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ClassBreaksRenderer Wrapper19();

		[DispId(0x9a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		DotDensityRenderer Wrapper20();

		[DispId(0x9b), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		LabelRenderer Wrapper21();

		/// <summary>
		/// 0x9c is 156, which is 134 + 22, and it is separate from the TrackingLayer property at
		/// DispId 7.
		/// </summary>
		[DispId(0x9c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		TrackingLayer Wrapper22();

		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x9d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		GeoEvent Wrapper23();

		[DispId(0x9e), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Ellipse Wrapper24();

		[DispId(0x9f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ImageLayer Wrapper25();

		/// <summary>
		/// 160 equals 0xa0, which is 134 + 26.
		/// </summary>
		[DispId(160), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Table Wrapper26();

		[DispId(0xa1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		TextSymbol Wrapper27();

		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0xa2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		TableDesc Wrapper28();

		[DispId(0xa3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		AddressLocation Wrapper29();

		[DispId(0xa4), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		PlaceLocator Wrapper30();

		[DispId(0xa5), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Parts Wrapper31();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0xa6)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Projection Wrapper32();

		[DispId(0xa7), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ProjCoordSys Wrapper33();

		[TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xa8)]
		[return: MarshalAs(UnmanagedType.Interface)]
		GeoCoordSys Wrapper34();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0xa9)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Unit Wrapper35();

		/// <summary>
		/// 170 equals 0xaa, which is 134 + 36.
		/// </summary>
		[DispId(170), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Datum Wrapper36();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xab), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Spheroid Wrapper37();

		[DispId(0xac), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		PrimeMeridian Wrapper38();

		[DispId(0xad), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		GeoTransformation Wrapper39();

		[DispId(0xae), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Standardizer Wrapper40();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xaf), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Geocoder Wrapper41();

		[DispId(0xb0), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ZRenderer Wrapper42();

		[DispId(0xb1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		GroupRenderer Wrapper43();

		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0xb2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ChartRenderer Wrapper44();

		[DispId(0xb3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		LabelPlacer Wrapper45();

		/// <summary>
		/// 0xb4 is 180, the last of 45 accessors filling 136 to 180 with no gaps.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xb4)]
		[return: MarshalAs(UnmanagedType.Interface)]
		EventRenderer Wrapper46();

		/// <summary>
		/// 0x26 (38) resumes right after RefreshRect at 37. The license string goes as a BSTR.
		/// </summary>
		[DispId(0x26), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void EnableTIFFLZW([MarshalAs(UnmanagedType.BStr)] string licenseCode);

		/// <summary>
		/// 0x27 is 39, with the same BSTR marshaling as EnableTIFFLZW.
		/// </summary>
		[DispId(0x27), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void EnableGIF([MarshalAs(UnmanagedType.BStr)] string licenseCode);

		/// <summary>
		/// DispId -552 is the stock AboutBox ID.
		/// </summary>
		[DispId(-552), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void AboutBox();
	}
}
