/*
 * Presents a COM map control to .NET as a ComImport class whose members have no managed body, so
 * the runtime forwards each property access and method call to the COM object by its DispId.
 * Creating the class with new activates the COM object registered under the class Guid. Properties
 * carry the control's state (layers, extents, colors, modes) in both directions. Methods draw,
 * convert between control and map coordinates, refresh, print and export through the same dispatch
 * path. Events arrive through the _DMapEvents source interface, which the class exposes as
 * _DMapEvents_Event.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MapObjects2
{
    /// <summary>
    /// FControl marks the class as an ActiveX control and FCanCreate as creatable. ClassInterface
    /// None means no class interface is built from these members, so COM clients reach them only
    /// through _DMap, Map and the event interface. The ComSourceInterfaces string lists source
    /// interfaces separated by null characters and ends with two of them; here it names only
    /// _DMapEvents. DefaultMember makes _Layers the member used when the object is accessed without
    /// a member name.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FControl | TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("9BD6A64B-CE75-11D1-AF04-204C4F4F5020")]
    [ComSourceInterfaces("MapObjects2._DMapEvents\0\0")]
    [ComImport]
    [DefaultMember("_Layers")]
    public class MapClass : _DMap, Map, _DMapEvents_Event
    {
        /// <summary>
        /// Both accessors pass the collection as a COM interface pointer. Layers has the same
        /// interface type as _Layers but is reached through its own DispId.
        /// </summary>
        [DispId(1)]
        public virtual extern Layers Layers { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
        /// <summary>
        /// Extent and FullExtent both travel as Rectangle interfaces in both directions, so a
        /// setter needs a Rectangle object and not four numbers.
        /// </summary>
        [DispId(2)]
        public virtual extern Rectangle Extent { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(3)]
        public virtual extern Rectangle FullExtent { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
        /// <summary>
        /// -501 is the standard OLE stock id for a back color. OLE_COLOR keeps red in the low byte,
        /// so pure red is 0x000000FF and pure blue is 0x00FF0000. A set high bit marks a system
        /// color index instead of an RGB value.
        /// </summary>
        [DispId(-501)]
        public virtual extern uint BackColor { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: ComAliasName("stdole.OLE_COLOR")] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: ComAliasName("stdole.OLE_COLOR")] set; }
        /// <summary>
        /// -504 is the stock border style id. The value is a 16-bit short, so only -32768 to 32767
        /// can be passed.
        /// </summary>
        [DispId(-504)]
        public virtual extern short BorderStyle { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// In COM calls a bool marshals as VARIANT_BOOL, where true travels as -1 and false as 0.
        /// </summary>
        [DispId(4)]
        public virtual extern bool ScrollBars { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(5)]
        public virtual extern int SecretIdentity { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Enum values marshal as their underlying integers. A value outside the declared constants
        /// still reaches the control unchanged, and the control decides what to do with it.
        /// </summary>
        [DispId(6)]
        public virtual extern CancelActionConstants CancelAction { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// The tracking layer is exchanged as an interface pointer. Wrapper22 returns the same type
        /// through a separate DispId.
        /// </summary>
        [DispId(7)]
        public virtual extern TrackingLayer TrackingLayer { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
        /// <summary>
        /// DispId 0 is the standard default-value id, and the class-level DefaultMember names this
        /// property. Late-bound callers that use the object as a value therefore land here, not on
        /// Layers at DispId 1.
        /// </summary>
        [DispId(0)]
        public virtual extern Layers _Layers { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(8)]
        public virtual extern int RefreshCount { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// -514 is the stock Enabled id.
        /// </summary>
        [DispId(-514)]
        public virtual extern bool Enabled { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// -515 is the stock window handle id. The handle travels as a 32-bit int rather than
        /// IntPtr.
        /// </summary>
        [DispId(-515)]
        public virtual extern int hWnd { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// -520 is the stock Appearance id. The AppearanceConstants value passes as its integer.
        /// </summary>
        [DispId(-520)]
        public virtual extern AppearanceConstants Appearance { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// MinWidth and RotationAngle are the only double properties here, so fractional values
        /// survive the call.
        /// </summary>
        [DispId(9)]
        public virtual extern double MinWidth { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(10)]
        public virtual extern MousePointerConstants MousePointer { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(11)]
        public virtual extern bool FullRedrawOnPan { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// MarshalAs Struct makes this a VARIANT. A COM object reaches the control as an interface
        /// pointer, a number or string as the matching variant type, and null as an empty variant.
        /// Reading it back yields whatever variant type the control returns.
        /// </summary>
        [DispId(12)]
        public virtual extern object CoordinateSystem { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Struct)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Struct)] set; }
        [DispId(13)]
        public virtual extern int MaxFileBuffer { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(14)]
        public virtual extern WindowModeConstants WindowMode { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(15)]
        public virtual extern double RotationAngle { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Also a VARIANT, like CoordinateSystem, so any variant-compatible value can be stored or
        /// returned.
        /// </summary>
        [DispId(16)]
        public virtual extern object VisibleRegion { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Struct)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Struct)] set; }
        /// <summary>
        /// Each member is dispatched by its DispId, not by its place in the class. Changing a DispId
        /// calls a different member of the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        public extern virtual void Pan();

        /// <summary>
        /// Coordinates go in as floats, while CenterAt takes doubles. The returned interface is
        /// wrapped as a Point.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(18)]
        public extern virtual Point ToMapPoint(float X, float Y);

        /// <summary>
        /// shape is typed object but marshalled as IDispatch, so it must be a COM object that
        /// supports IDispatch. nTimes is a 16-bit short.
        /// </summary>
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void FlashShape([MarshalAs(UnmanagedType.IDispatch)] object shape, short nTimes);

        /// <summary>
        /// -550 is the stock Refresh id, so containers that call the standard refresh method reach
        /// this member.
        /// </summary>
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Refresh();

        /// <summary>
        /// The shape goes as IDispatch like in FlashShape, while Symbol must already be a Symbol
        /// interface.
        /// </summary>
        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void DrawShape([MarshalAs(UnmanagedType.IDispatch)] object shape,
            [MarshalAs(UnmanagedType.Interface)] Symbol Symbol);

        /// <summary>
        /// text is converted to a BSTR for the call, and a null string is sent as a null BSTR. The
        /// shape and symbol follow the same rules as DrawShape, with a TextSymbol in place of a
        /// Symbol.
        /// </summary>
        [DispId(21)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void DrawText([MarshalAs(UnmanagedType.BStr)] string text,
            [MarshalAs(UnmanagedType.IDispatch)] object shape,
            [MarshalAs(UnmanagedType.Interface)] TextSymbol Symbol);

        /// <summary>
        /// Takes no arguments. The control's result comes back as an interface and is wrapped as an
        /// Ellipse, the same type Wrapper24 returns.
        /// </summary>
        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Ellipse TrackCircle();

        /// <summary>
        /// Same pattern as TrackCircle, with a Line result.
        /// </summary>
        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Line TrackLine();

        /// <summary>
        /// Same pattern, returning a Rectangle, the type used by Extent and FullExtent.
        /// </summary>
        [DispId(24)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Rectangle TrackRectangle();

        /// <summary>
        /// X and Y are passed by reference, so values the control writes into them land in the
        /// caller's variables. Callers must supply assignable float variables, not constants.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(25)]
        public virtual extern void FromMapPoint([MarshalAs(UnmanagedType.Interface)] Point Point, ref float X,
            ref float Y);

        /// <summary>
        /// Takes a float and returns a double. It is the reverse direction of FromMapDistance, and
        /// calling the two in turn narrows through float.
        /// </summary>
        [DispId(26)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double ToMapDistance(float distance);

        /// <summary>
        /// The float result keeps about seven significant digits. A double input of 123456.789 can
        /// come back with its last decimals rounded.
        /// </summary>
        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern float FromMapDistance(double distance);

        /// <summary>
        /// Same pattern as the other tracking methods, with the result wrapped as a Polygon.
        /// </summary>
        [DispId(28)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Polygon TrackPolygon();

        /// <summary>
        /// The device context handle is declared as OLE_HANDLE and passed as a 32-bit int.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void OutputMap([ComAliasName("stdole.OLE_HANDLE")] int hDC);

        /// <summary>
        /// Both strings are converted to BSTRs. landscapeOrientation goes as a VARIANT_BOOL, where
        /// true is -1.
        /// </summary>
        [DispId(30)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void PrintMap([MarshalAs(UnmanagedType.BStr)] string docName,
            [MarshalAs(UnmanagedType.BStr)] string outputFile, bool landscapeOrientation);

        /// <summary>
        /// exportType passes as its integer value, and scaleFactor as a double. ExportMap2 adds an
        /// optional fourth argument at a different DispId.
        /// </summary>
        [DispId(31)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void ExportMap(ExportMapConstants exportType,
            [MarshalAs(UnmanagedType.BStr)] string outputFile, double scaleFactor);

        /// <summary>
        /// Takes only a scale factor, with no file name or type, unlike ExportMap.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(32)]
        public virtual extern void CopyMap(double scaleFactor);

        /// <summary>
        /// X and Y are doubles here, unlike the float coordinates of ToMapPoint and FromMapPoint.
        /// </summary>
        [DispId(33)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void CenterAt(double X, double Y);

        /// <summary>
        /// index is a 16-bit short. A caller that leaves out rect passes Type.Missing, which
        /// marshals as a VT_ERROR variant holding DISP_E_PARAMNOTFOUND, the COM sign of an absent
        /// argument.
        /// </summary>
        [DispId(34)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void RefreshLayer(short index, [Optional] [MarshalAs(UnmanagedType.Struct)] object rect);

        /// <summary>
        /// ExportMap with an optional useSourceDepth, at DispId 35. useSourceDepth is a VARIANT, so
        /// leaving it out lets the control apply its own default.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(35)]
        public virtual extern void ExportMap2(ExportMapConstants exportType,
            [MarshalAs(UnmanagedType.BStr)] string outputFile, double scaleFactor,
            [Optional] [MarshalAs(UnmanagedType.Struct)] object useSourceDepth);

        /// <summary>
        /// X, Y, Width and Height are plain ints. DrawFlags is an optional VARIANT, so leaving it
        /// out sends the COM missing-argument value just as RefreshLayer does for rect.
        /// </summary>
        [DispId(36)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void OutputMap2([ComAliasName("stdole.OLE_HANDLE")] int hDC, int X, int Y, int Width, int Height,
            [Optional] [MarshalAs(UnmanagedType.Struct)] object DrawFlags);

        /// <summary>
        /// Unlike RefreshLayer, the rectangle here is required and typed as a Rectangle interface,
        /// not a VARIANT.
        /// </summary>
        [DispId(37)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void RefreshRect([MarshalAs(UnmanagedType.Interface)] Rectangle rect);

        /// <summary>
        /// FHidden hides these WrapperN members from browsers. Each one only names a return type.
        /// WrapperN has DispId 134 + N (136 to 180), so a new member needs an unused id.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(136)]
        public virtual extern GeoDatasets Wrapper2();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern DataConnection Wrapper3();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(138)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GeoDataset Wrapper4();

        /// <summary>
        /// Returns the same interface type as Layers and _Layers, but through its own DispId 139,
        /// not 0 or 1.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(139)]
        public virtual extern Layers Wrapper5();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(140)]
        public virtual extern MapLayer Wrapper6();

        /// <summary>
        /// Returns the Rectangle type also used by Extent, FullExtent, TrackRectangle and
        /// RefreshRect.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(141)]
        public virtual extern Rectangle Wrapper7();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(142)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Recordset Wrapper8();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(143)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern Point Wrapper9();

        [DispId(144)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Fields Wrapper10();

        [DispId(145)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Field Wrapper11();

        /// <summary>
        /// The Polygon type here is the one TrackPolygon returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(146)]
        public virtual extern Polygon Wrapper12();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(147)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Line Wrapper13();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(148)]
        public virtual extern Points Wrapper14();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(149)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern Symbol Wrapper15();

        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(150)]
        public virtual extern ValueMapRenderer Wrapper16();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(151)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern Strings Wrapper17();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(152)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern Statistics Wrapper18();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(153)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern ClassBreaksRenderer Wrapper19();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(154)]
        public virtual extern DotDensityRenderer Wrapper20();

        [DispId(155)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern LabelRenderer Wrapper21();

        /// <summary>
        /// Shares its return type with the TrackingLayer property at DispId 7.
        /// </summary>
        [DispId(156)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern TrackingLayer Wrapper22();

        [DispId(157)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern GeoEvent Wrapper23();

        /// <summary>
        /// Shares its return type with TrackCircle.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(158)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern Ellipse Wrapper24();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(159)]
        public virtual extern ImageLayer Wrapper25();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(160)]
        public virtual extern Table Wrapper26();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(161)]
        public virtual extern TextSymbol Wrapper27();

        [DispId(162)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TableDesc Wrapper28();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(163)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern AddressLocation Wrapper29();

        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(164)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern PlaceLocator Wrapper30();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(165)]
        public virtual extern Parts Wrapper31();

        [DispId(166)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern Projection Wrapper32();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(167)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern ProjCoordSys Wrapper33();

        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(168)]
        public virtual extern GeoCoordSys Wrapper34();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(169)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Unit Wrapper35();

        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(170)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern Datum Wrapper36();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(171)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern Spheroid Wrapper37();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(172)]
        public virtual extern PrimeMeridian Wrapper38();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(173)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GeoTransformation Wrapper39();

        [DispId(174)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern Standardizer Wrapper40();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(175)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern Geocoder Wrapper41();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(176)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern ZRenderer Wrapper42();

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(177)]
        public virtual extern GroupRenderer Wrapper43();

        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(178)]
        public virtual extern ChartRenderer Wrapper44();

        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(179)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern LabelPlacer Wrapper45();

        /// <summary>
        /// Wrapper46 at DispId 180 takes the last id in the range given for the WrapperN members.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(180)]
        public virtual extern EventRenderer Wrapper46();

        /// <summary>
        /// licenseCode is converted to a BSTR. The method returns nothing, so any result shows only
        /// in later behavior of the control or as a COM error.
        /// </summary>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void EnableTIFFLZW([MarshalAs(UnmanagedType.BStr)] string licenseCode);

        /// <summary>
        /// Same shape as EnableTIFFLZW, with its own DispId 39.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(39)]
        public virtual extern void EnableGIF([MarshalAs(UnmanagedType.BStr)] string licenseCode);

        /// <summary>
        /// -552 is the stock AboutBox id, so containers that call the standard about box reach this
        /// member.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
    }
}
